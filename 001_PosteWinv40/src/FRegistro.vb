' Collects a user's first name, surnames, company and e-mail in a modal dialog, closing with OK
' only after the required fields and the e-mail pass validation. BRegistrar_Click runs
' VerificarCamposRegistro, which trims every field in place, checks the three mandatory ones and
' then calls VerificarEMail. VerificarEMail rewrites the domain through DomainMapper, which
' reports conversion failure through the shared eMailInvalido field, before the pattern match.
' Callers read the trimmed values through the Get functions after ShowDialog returns.
Option Compare Text

Imports System.Text.RegularExpressions

Public Class FRegistro

    ''' <summary>
    ''' Limits EscalarFormulario to the first Load of this instance so the scaling is not applied
    ''' twice.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Set only by DomainMapper; VerificarEMail clears it before each check and reads it after the
    ''' replace.
    ''' </summary>
    Private eMailInvalido As Boolean = False

#Region " Inicialización "

    Public Sub New()
        InitializeComponent()
        ' Painting in WM_PAINT plus double buffering cuts flicker, and UserPaint is needed for
        ' these styles to take effect.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog() As DialogResult

        Return MyBase.ShowDialog()

    End Function

#End Region

#Region " Eventos "

    Private Sub FRegistro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Escalar formulario (solo la primera vez que se carga)

        If esPrimeraVez Then

            EscalarFormulario(Me)
            esPrimeraVez = False

        End If

        ' Efectos de aparición

        FormFade(Me, "in")

    End Sub

    Private Sub FRegistro_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Efectos de desaparición

        FormFade(Me, "out")

    End Sub

#End Region

#Region " Funciones privadas "

    Private Sub QuitarEspaciosInicialesYFinales()

        ' Quitar espacios iniciales y finales

        TBNombreReg.Text = TBNombreReg.Text.Trim
        TBApellidosReg.Text = TBApellidosReg.Text.Trim
        TBEmpresaReg.Text = TBEmpresaReg.Text.Trim
        TBeMailReg.Text = TBeMailReg.Text.Trim

    End Sub

    Private Function VerificarEMail(ByVal strIn As String) As Boolean

        ' Verificar que la dirección de e-mail tenga formato válido

        eMailInvalido = False

        If String.IsNullOrEmpty(strIn) Then
            Return False
        End If

        strIn = Regex.Replace(strIn, "(@)(.+)$", AddressOf Me.DomainMapper)

        If Me.eMailInvalido Then
            Return False
        End If

        ' Local part is either quoted or starts and ends with a letter or digit without
        ' consecutive dots; domain is a bracketed IPv4 or labels ending in a 2 to 17 character
        ' suffix. IgnoreCase lets [a-z] accept capitals.
        Return Regex.IsMatch(strIn, _
             "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & _
             "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$", _
             RegexOptions.IgnoreCase)

    End Function

    Private Function DomainMapper(ByVal match As Match) As String

        ' Permite IDN Mapping

        Dim idn As New System.Globalization.IdnMapping()

        Dim domainName As String = match.Groups(2).Value
        Try
            ' GetAscii throws ArgumentException for domains it can't convert, such as an empty
            ' label in "ejemplo..es".
            domainName = idn.GetAscii(domainName)

        Catch e As ArgumentException
            Me.eMailInvalido = True

        End Try

        Return match.Groups(1).Value & domainName
    End Function

    ''' <summary>
    ''' Trimming writes back into the text boxes, so the Get functions later return trimmed values;
    ''' the company field is optional, and each failure shows one message and returns False.
    ''' </summary>
    Private Function VerificarCamposRegistro()

        ' Quitar espacios iniciales y finales

        QuitarEspaciosInicialesYFinales()

        ' Si los campos obligatorios no han sido rellenos, mensaje de error

        If String.IsNullOrEmpty(TBNombreReg.Text) _
            OrElse String.IsNullOrEmpty(TBApellidosReg.Text) _
            OrElse String.IsNullOrEmpty(TBeMailReg.Text) Then

            ' --> mensaje de error

            MsgBox("Por favor, rellena los campos obligatorios.", MsgBoxStyle.Critical, "Error en registro")
            Return False

        End If

        ' Verificar formato de e-mail

        If Not VerificarEMail(TBeMailReg.Text) Then

            ' --> mensaje de error

            MsgBox("Por favor, inserte un eMail con formato válido.", MsgBoxStyle.Critical, "Error en registro")
            Return False

        End If

        Return True

    End Function

#End Region

#Region " Controles "

    Private Sub BRegistrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRegistrar.Click

        ' On failure DialogResult stays unset, so the dialog stays open for correction.
        If VerificarCamposRegistro() Then

            ' Si todo ha ido bien, devolver OK

            DialogResult = DialogResult.OK

        End If

    End Sub

#End Region

#Region " Funciones públicas "

    Public Function GetNombre() As String
        Return TBNombreReg.Text
    End Function

    Public Function GetApellidos() As String
        Return TBApellidosReg.Text
    End Function

    Public Function GetEMail() As String
        Return TBeMailReg.Text
    End Function

    Public Function GetEmpresa() As String
        Return TBEmpresaReg.Text
    End Function

#End Region

End Class
