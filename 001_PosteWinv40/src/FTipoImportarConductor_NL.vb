''' <summary>
''' Asks the user for a type name as free text. The Continue button is enabled only while the text
''' box is not empty. After the dialog closes, the caller reads the entered text with GetTipo.
''' </summary>
Public Class FTipoImportarConductor_NL
#Region "Atributos"
    Private esPrimeraVez As Boolean = True
#End Region
#Region "Propiedades"
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Constructor de la clase.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()

        Me.SetStyle(Windows.Forms.ControlStyles.AllPaintingInWmPaint Or Windows.Forms.ControlStyles.DoubleBuffer, True)

        Me.SetStyle(Windows.Forms.ControlStyles.UserPaint, True)
    End Sub
#End Region
#Region "Metodos "

    Public Shadows Function ShowDialog(ByVal minAlturaApoyos As Double, ByVal maxAlturaApoyos As Double) As DialogResult

        Return MyBase.ShowDialog()
    End Function

#End Region
#Region "Funciones/Procedimientos Generados por el formulario"
    Private Sub FTipoImportarConductor_NL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on every load, so a reused instance always opens with an empty box and the button
        ' disabled.
        Me.Cargar()

        ' The form is scaled only on its first load.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)

            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub
    Public Sub Cargar()
        Me.TBTipo.Text = ""

        Me.BContinuar.Enabled = False
    End Sub
    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
    Public Function GetTipo() As String
        Return Me.TBTipo.Text
    End Function
    Private Sub TBTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBTipo.TextChanged
        ' Enables Continue as soon as at least one character is typed.
        Me.BContinuar.Enabled = (Me.TBTipo.Text.Length > 0)
    End Sub
#End Region

End Class
