Public Class FSeleccionarApoyosAEliminar

    '<--PARA QUE NO PARPADEE EL FORM NI NADA DE ESO-->
    Dim esPrimeraVez As Boolean = True

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        '<--PARA QUE NO PARPADEE EL FORM NI NADA DE ESO-->

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    'Muestra el formulario habilitando sólo los apoyos que se permite eliminar
    Public Overloads Function ShowDialog(ByVal permitirEliminarIZQ As Boolean, ByVal permitirEliminarDER As Boolean) As DialogResult

        ' Clear both ticks on every call so that choices from an earlier showing never carry over,
        ' even onto a box that is now disabled.
        CBApoyoIZQ.Checked = False
        CBApoyoDER.Checked = False

        '04092012
        If permitirEliminarDER Then
            CBApoyoDER.Enabled = True
        Else
            CBApoyoDER.Enabled = False
        End If
        '04092012
        If permitirEliminarIZQ Then
            CBApoyoIZQ.Enabled = True
        Else
            CBApoyoIZQ.Enabled = False
        End If

        ' Escape also presses BContinuar, so it returns OK. Closing from the title bar returns
        ' Cancel.
        Return MyBase.ShowDialog()

    End Function

    '<--PARA QUE NO PARPADEE EL FORM NI NADA DE ESO-->
    Private Sub FSeleccionarApoyosAEliminar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Scale only once per instance, even if Load runs again.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")
    End Sub

    '<--PARA QUE NO PARPADEE EL FORM NI NADA DE ESO-->
    Private Sub FSeleccionarApoyosAEliminar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        FormFade(Me, "out")
    End Sub

End Class
