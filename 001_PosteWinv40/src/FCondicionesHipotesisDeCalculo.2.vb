Partial Public Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    Dim esPrimeraVez As Boolean = True
    Dim rlat As Boolean = False
    Dim desSelTab As Boolean = False

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog(ByRef hipotesis As MClases_Genericas.CHipotesis, ByVal rlat As Boolean) As System.Windows.Forms.DialogResult
        ' Stores the load case and flag in fields before Cargar() runs, so loading sees this
        ' call's values and not those of an earlier call on the same form.
        Me.hipotesis = hipotesis
        Me.rlat = rlat

        Cargar()

        ' Resets to the first zone tab on every call, so a reused form does not open on the tab
        ' last viewed.
        TaBZonas.SelectedIndex = 0
        ' Runs after the tab change so the focused box is on the visible page.
        TBZASH1T.Select()

        ' Blocks until the dialog closes and returns how it was closed.
        Return MyBase.ShowDialog()


    End Function

End Class
