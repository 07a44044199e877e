Option Compare Text
''' <summary>
''' Ventana de progreso: un texto (LProgreso) y una barra (PBProgreso) que los procesos largos van actualizando.
''' </summary>
Public Class FProgreso
    Inherits System.Windows.Forms.Form

    Friend WithEvents LProgreso As System.Windows.Forms.Label
    Friend WithEvents PBProgreso As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' The layout is set in code: the label sits at the top and the bar 28 px below it, both 376
    ''' wide inside a 400-wide client area, which leaves a 12 px margin on each side.
    ''' </summary>
    Public Sub New()
        Me.LProgreso = New System.Windows.Forms.Label()
        Me.PBProgreso = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        Me.LProgreso.Location = New System.Drawing.Point(12, 12)
        Me.LProgreso.Size = New System.Drawing.Size(376, 20)
        Me.LProgreso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PBProgreso.Location = New System.Drawing.Point(12, 40)
        Me.PBProgreso.Size = New System.Drawing.Size(376, 23)
        Me.ClientSize = New System.Drawing.Size(400, 75)
        Me.Controls.Add(Me.LProgreso)
        Me.Controls.Add(Me.PBProgreso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        ' With ControlBox off and a FixedDialog border, the window has no title-bar buttons and
        ' cannot be resized, so it closes only when the process that opened it closes it.
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.Name = "FProgreso"
        Me.ResumeLayout(False)
    End Sub

End Class
