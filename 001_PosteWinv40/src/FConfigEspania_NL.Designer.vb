<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfigEspania_NL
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConfigEspania_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.GBConfig = New System.Windows.Forms.GroupBox()
        Me.CBEsLineaCategoriaEspecial = New System.Windows.Forms.CheckBox()
        Me.PanelBotones.SuspendLayout()
        Me.GBConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 114)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(310, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(194, 12)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'GBConfig
        '
        Me.GBConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBConfig.Controls.Add(Me.CBEsLineaCategoriaEspecial)
        Me.GBConfig.Location = New System.Drawing.Point(12, 12)
        Me.GBConfig.Name = "GBConfig"
        Me.GBConfig.Size = New System.Drawing.Size(284, 95)
        Me.GBConfig.TabIndex = 0
        Me.GBConfig.TabStop = False
        Me.GBConfig.Text = "Configuración"
        '
        'CBEsLineaCategoriaEspecial
        '
        Me.CBEsLineaCategoriaEspecial.AutoSize = True
        Me.CBEsLineaCategoriaEspecial.Location = New System.Drawing.Point(40, 42)
        Me.CBEsLineaCategoriaEspecial.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBEsLineaCategoriaEspecial.Name = "CBEsLineaCategoriaEspecial"
        Me.CBEsLineaCategoriaEspecial.Size = New System.Drawing.Size(219, 21)
        Me.CBEsLineaCategoriaEspecial.TabIndex = 0
        Me.CBEsLineaCategoriaEspecial.Text = "Es linea de categoría especial"
        Me.CBEsLineaCategoriaEspecial.UseVisualStyleBackColor = True
        '
        'FConfigEspania_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.GBConfig)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfigEspania_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración España"
        Me.PanelBotones.ResumeLayout(False)
        Me.GBConfig.ResumeLayout(False)
        Me.GBConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents GBConfig As System.Windows.Forms.GroupBox
    Friend WithEvents CBEsLineaCategoriaEspecial As System.Windows.Forms.CheckBox
End Class
