''' <summary>
''' Modal dialog that chooses between the new and the old regulation on a calculation-parameters
''' object. ShowDialog stores the object and loads its current flag into the radio buttons before
''' showing the form. Only the accept button writes the choice back and closes with OK. The form is
''' scaled on its first load only, and fades on opening and closing.
''' </summary>
Public Class FCondicionesDistanciasEntreFases
    Dim paramCalculo As MClases_Genericas.CParametrosDeCalculo = Nothing
    ''' <summary>
    ''' Keeps EscalarFormulario from scaling the same form instance again each time it is reopened.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True


    Public Sub New()

        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub


    Public Shadows Function ShowDialog(ByRef paramCalculo As MClases_Genericas.CParametrosDeCalculo) As System.Windows.Forms.DialogResult
        Me.paramCalculo = paramCalculo
        ' Cargar must run before the base ShowDialog so the radio buttons show the stored flag.
        Cargar()


        Return MyBase.ShowDialog()

    End Function


    Private Sub Cargar()

        If paramCalculo.GetNuevoReglamento() Then
            RBNuevoReglamento.Checked = True
        Else
            RBAntiguoReglamento.Checked = True
        End If

    End Sub

    Private Sub Guardar()
        paramCalculo.SetNuevoReglamento(RBNuevoReglamento.Checked)
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Guardar()
        ' Setting DialogResult closes the dialog; closing any other way leaves the parameters
        ' unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FDistanciasEntreFases_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GBReglamento.Select() 'Para que no se seleccione en automático el BAceptar y se vea feo


        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

    End Sub

    Private Sub FCondicionesDistanciasEntreFases_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")

    End Sub
End Class
