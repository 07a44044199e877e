''' <summary>
''' Shows an insulator's denomination, length, weight and exposed surface in four text boxes: the
''' ShowDialog overload copies the CAislador getter values into them, then opens the form modally,
''' or returns DialogResult.None without showing anything when given Nothing.
''' </summary>
Public Class FPropiedadesAislador

    ''' <summary>
    ''' Stays True until the first Load, so EscalarFormulario runs once per instance even if the
    ''' dialog is shown again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog(ByRef aislador As CAislador) As DialogResult
        If aislador IsNot Nothing Then
            'Cargar los datos en los campos
            CargarDatosEnCampos(aislador)
        Else
            ' Callers get None here, not Cancel, so they can tell that no insulator was passed.
            Return Windows.Forms.DialogResult.None
        End If
        Return MyBase.ShowDialog()
    End Function

    Private Sub CargarDatosEnCampos(ByRef aislador As CAislador)
        Me.TBDenominacion.Text = aislador.GetDenominacion()
        Me.TBLongitud.Text = aislador.GetLongitud()
        Me.TBPeso.Text = aislador.GetPeso()
        Me.TBSuperficieExpuesta.Text = aislador.GetSuperficieExpuesta()
    End Sub

    Private Sub FPropiedadesAislador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' The fade-in runs on every Load, unlike the one-time scaling above.
        FormFade(Me, "in")
    End Sub

    Private Sub FPropiedadesAislador_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

End Class
