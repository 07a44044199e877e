' Shows three texts in a report form: one on supports, one on spans and a conclusion. The form is
' double-buffered, scaled once on its first load, and fades in and out.
Imports System.ComponentModel
Imports MFuncionesGenericas
Imports MConfiguracion

Public Class FPruebaControlErrores1
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub
    ''' <summary>
    ''' Fills the three report boxes before showing the form, so the texts are already present when
    ''' it appears.
    ''' </summary>
    Public Overloads Sub Show(ByVal strInfApoyos As String, ByVal strInfVanos As String, ByVal strConclusion As String)
        InformeApoyos.Text = strInfApoyos
        InformeVanos.Text = strInfVanos
        InformeConclusion.Text = strConclusion
        Me.Show()
    End Sub

#Region "Eventos del ratón."

    Private Sub FSeguridad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling runs only on the first load of this instance.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in") 'Para efecto fade-in al mostrar formulario Me
    End Sub

    Private Sub FSeguridad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")
    End Sub
#End Region
End Class
