Option Compare Text
Public Class FCargandoOnlineSIG

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Double buffering takes effect only together with UserPaint, set just below.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

End Class
