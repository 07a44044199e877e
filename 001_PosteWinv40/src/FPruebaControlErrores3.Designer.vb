Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPruebaControlErrores3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPruebaControlErrores3))
        Me.RTBstr = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RTBstr
        '
        Me.RTBstr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTBstr.Location = New System.Drawing.Point(0, 0)
        Me.RTBstr.Name = "RTBstr"
        Me.RTBstr.Size = New System.Drawing.Size(596, 390)
        Me.RTBstr.TabIndex = 0
        Me.RTBstr.Text = ""
        '
        'FPruebaControlErrores3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 390)
        Me.Controls.Add(Me.RTBstr)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FPruebaControlErrores3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Roturas posibles apoyo especial NL"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTBstr As System.Windows.Forms.RichTextBox
End Class
