<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisorInformeDistancias_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisorInformeDistancias_NL))
        Me.Contenedor = New System.Windows.Forms.Panel()
        Me.navegadorWeb = New Gecko.GeckoWebBrowser()
        Me.Contenedor.SuspendLayout()
        Me.SuspendLayout()
        '
        'Contenedor
        '
        Me.Contenedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Contenedor.Controls.Add(Me.navegadorWeb)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.Size = New System.Drawing.Size(732, 555)
        Me.Contenedor.TabIndex = 4
        '
        'navegadorWeb
        '
        Me.navegadorWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navegadorWeb.Location = New System.Drawing.Point(0, 0)
        Me.navegadorWeb.Name = "navegadorWeb"
        Me.navegadorWeb.Size = New System.Drawing.Size(728, 551)
        Me.navegadorWeb.TabIndex = 2
        Me.navegadorWeb.UseHttpActivityObserver = False
        '
        'FVisorInformeDistancias_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 555)
        Me.Controls.Add(Me.Contenedor)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 350)
        Me.Name = "FVisorInformeDistancias_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Distancias"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Contenedor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Contenedor As System.Windows.Forms.Panel
    Friend WithEvents navegadorWeb As Gecko.GeckoWebBrowser

End Class
