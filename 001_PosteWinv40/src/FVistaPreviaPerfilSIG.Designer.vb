<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVistaPreviaPerfilSIG
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVistaPreviaPerfilSIG))
        Me.perfilGUI = New AxVECAD_OCXLib.AxVecad()
        Me.PanelImagen = New System.Windows.Forms.Panel()
        Me.Imagen = New System.Windows.Forms.PictureBox()
        CType(Me.perfilGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelImagen.SuspendLayout()
        CType(Me.Imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'perfilGUI
        '
        Me.perfilGUI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.perfilGUI.Enabled = True
        Me.perfilGUI.Location = New System.Drawing.Point(0, 0)
        Me.perfilGUI.Name = "perfilGUI"
        Me.perfilGUI.OcxState = CType(resources.GetObject("perfilGUI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.perfilGUI.Size = New System.Drawing.Size(782, 555)
        Me.perfilGUI.TabIndex = 0
        '
        'PanelImagen
        '
        Me.PanelImagen.BackColor = System.Drawing.Color.Transparent
        Me.PanelImagen.Controls.Add(Me.Imagen)
        Me.PanelImagen.ForeColor = System.Drawing.Color.Transparent
        Me.PanelImagen.Location = New System.Drawing.Point(0, 0)
        Me.PanelImagen.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelImagen.Name = "PanelImagen"
        Me.PanelImagen.Size = New System.Drawing.Size(33, 31)
        Me.PanelImagen.TabIndex = 1
        '
        'Imagen
        '
        Me.Imagen.BackColor = System.Drawing.Color.Transparent
        Me.Imagen.BackgroundImage = CType(resources.GetObject("Imagen.BackgroundImage"), System.Drawing.Image)
        Me.Imagen.Image = CType(resources.GetObject("Imagen.Image"), System.Drawing.Image)
        Me.Imagen.Location = New System.Drawing.Point(0, 0)
        Me.Imagen.Margin = New System.Windows.Forms.Padding(0)
        Me.Imagen.Name = "Imagen"
        Me.Imagen.Size = New System.Drawing.Size(33, 31)
        Me.Imagen.TabIndex = 2
        Me.Imagen.TabStop = False
        '
        'FVistaPreviaPerfilSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 555)
        Me.Controls.Add(Me.PanelImagen)
        Me.Controls.Add(Me.perfilGUI)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FVistaPreviaPerfilSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Vista previa perfil SIG"
        Me.TopMost = True
        CType(Me.perfilGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelImagen.ResumeLayout(False)
        CType(Me.Imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents perfilGUI As AxVECAD_OCXLib.AxVecad
    Friend WithEvents PanelImagen As System.Windows.Forms.Panel
    Friend WithEvents Imagen As System.Windows.Forms.PictureBox
End Class
