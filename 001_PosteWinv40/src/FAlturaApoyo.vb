' Asks the user for a support height within a range supplied by the caller, and remembers the last
' accepted value. The caller opens the form through the ShowDialog overload, which rounds the
' bounds and prefills the box. After an OK result, the caller reads the height with
' GetAlturaApoyo. Input passes through key filtering, the check on leaving the box and the range
' check before BAceptar_Click accepts it.
Option Compare Text

Public Class FAlturaApoyo
    Dim esPrimeraVez As Boolean = True
    Dim minAlturaApoyos, maxAlturaApoyos As Double
    ''' <summary>
    ''' -1 means no height has been accepted yet; the value persists across ShowDialog calls on the
    ''' same instance.
    ''' </summary>
    Dim alturaAnterior As Double = -1

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Overloads Function ShowDialog(ByVal minAlturaApoyos As Double, ByVal maxAlturaApoyos As Double) As DialogResult
        Me.minAlturaApoyos = Math.Round(minAlturaApoyos, 2)
        Me.maxAlturaApoyos = Math.Round(maxAlturaApoyos, 2)

        LRangoAturaApoyos.Text = String.Format("El rango de la altura de los apoyos ha de estar comprendido entre {0} ( m ) [ Configuración -> Parámetros de Cáculo -> Distancia mínima conductor terreno ] y {1} (m).", Me.minAlturaApoyos, Me.maxAlturaApoyos)
        ' The last accepted height is reused only while it lies in the new range; otherwise the
        ' box gets the midpoint, e.g. bounds 6 and 40 give 23.
        If alturaAnterior <> -1 AndAlso alturaAnterior >= Me.minAlturaApoyos AndAlso alturaAnterior <= Me.maxAlturaApoyos Then
            TBAlturaApoyos.Text = alturaAnterior
        Else
            TBAlturaApoyos.Text = (Me.minAlturaApoyos + Me.maxAlturaApoyos) / 2
        End If

        Return MyBase.ShowDialog()
    End Function

    Friend Function GetAlturaApoyo() As Double
        Return CDbl(TBAlturaApoyos.Text)
    End Function

    Private Sub FAlturaApoyo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TBAlturaApoyos.Select()
        TBAlturaApoyos.SelectAll()

        ' Load runs on every ShowDialog, so the form is scaled only the first time.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FAlturaApoyo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBAlturaApoyos.KeyPress
        ' The typed period becomes a comma, so the comma is the decimal separator entered in the
        ' box.
        If e.KeyChar = "." Then             'cuando pulsa el punto
            e.KeyChar = ","                 'lo cambia por la coma

        ElseIf Not (e.KeyChar = "," OrElse       'Acepta Enteros o decimales
            e.KeyChar = ChrW(Keys.Back) OrElse   'Acepta los retrocesos
            Char.IsNumber(e.KeyChar)) Then       'Acepta solo números

            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAlturaApoyos.Leave
        ' The check is skipped while the cancel button has focus, so the user can still cancel
        ' with invalid text.
        If (Not BCancelar.Focused) AndAlso (Not IsNumeric(sender.Text)) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Function VerificarCampos() As Boolean
        ' Both bounds are inclusive, and the text is compared as a number.
        If minAlturaApoyos <= TBAlturaApoyos.Text AndAlso TBAlturaApoyos.Text <= maxAlturaApoyos Then
            Return True
        End If

        MsgBox(String.Format("El rango de la altura de los apoyos ha de estar comprendido entre {0} ( m ) [ Configuración -> Parámetros de Cáculo -> Distancia mínima conductor terreno ] y {1} (m).", minAlturaApoyos, maxAlturaApoyos), MsgBoxStyle.Information, "")
        Return False
    End Function

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click
        If VerificarCampos() Then
            ' Stored so the next ShowDialog can prefill it; setting DialogResult closes the modal
            ' form, while an out-of-range value keeps it open.
            alturaAnterior = CDbl(TBAlturaApoyos.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
