' Edits one flag of a caller's CConfigEspania: ShowDialog stores the object, Load copies the flag
' into the checkbox, and Continuar writes it back, so closing any other way leaves it unchanged.
Imports System.Windows.Forms
Public Class FConfigEspania_NL
    ''' <summary>
    ''' Scaling runs only on the first Load, so reopening this instance does not scale it twice.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True
    Dim configEspania As MClases_Genericas_NL.CConfigEspania
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' Use this overload, not the base ShowDialog, or Cargar calls a method on Nothing.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef configEspania As MClases_Genericas_NL.CConfigEspania)
        Me.configEspania = configEspania
        Return MyBase.ShowDialog()
    End Function

    Private Sub FConfigEspania_NL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then EscalarFormulario(Me)
        esPrimeraVez = False
        FormFade(Me, "in")
        Cargar()
    End Sub
    Private Sub Cargar()
        CBEsLineaCategoriaEspecial.Checked = configEspania.GetEsLineaCatEspecial
    End Sub

    Private Sub FConfigEspania_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub BContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContinuar.Click
        configEspania.SetEsLineaCatEspecial(CBEsLineaCategoriaEspecial.Checked)
        ' Setting DialogResult closes the modal form, which runs the fade-out in FormClosing.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
