' Prompts for a span distance that must lie between two bounds passed to ShowDialog, and returns
' it through GetDistanciaVano once the dialog closes with OK. The bounds are rounded to two
' decimals, and the text box is prefilled with the last accepted value or the midpoint. Keystrokes
' are filtered, the text is checked as numeric when focus leaves the box, and the range is checked
' on accept. The remembered value lives in the instance, so it carries over between ShowDialog
' calls on the same form.
Option Compare Text

Public Class FDistanciaVano

    Private esPrimeraVez As Boolean = True

    Private minDistVano As Double
    Private maxDistVano As Double

    ''' <summary>
    ''' -1 means no value has been accepted yet.
    ''' </summary>
    Private distanciaVanoAnterior As Double = -1

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog(ByVal minDistVano As Double, ByVal maxDistVano As Double) As DialogResult

        ' Rounding before both the message and the range check keeps the comparison on the shown
        ' limits. For example, 29.996 and 90.004 become 30 and 90.
        Me.minDistVano = Math.Round(minDistVano, 2)
        Me.maxDistVano = Math.Round(maxDistVano, 2)

        Me.LRangoDistanciaVano.Text = String.Format("El rango de la distancia del vano ha de estar comprendido entre {0} ( m ) [ Introducir datos -> Datos generales del Estudio -> Distancia mínima entre apoyos ] y {1} ( m ) [ longitud del tramo seleccionado ].", Me.minDistVano, Me.maxDistVano)

        Me.TBDistanciaVanos.Text = (Me.minDistVano + Me.maxDistVano) / 2.0

        ' The check uses the rounded fields, the same bounds used to accept the value. A stored
        ' value of -1 or one outside that range falls back to the midpoint, e.g.
        ' 30 and 90 give 60.
        If Me.distanciaVanoAnterior = -1.0 OrElse Me.distanciaVanoAnterior < Me.minDistVano OrElse Me.distanciaVanoAnterior > Me.maxDistVano Then
            Me.TBDistanciaVanos.Text = (Me.minDistVano + Me.maxDistVano) / 2.0
        Else
            Me.TBDistanciaVanos.Text = Me.distanciaVanoAnterior
        End If

        Return MyBase.ShowDialog()
    End Function

    Friend Function GetDistanciaVano() As Double
        ' This is meant to be called after an OK result, when BAceptar has already range-checked
        ' the text. CDbl throws on non-numeric text.
        Return CDbl(Me.TBDistanciaVanos.Text)
    End Function

    Private Sub FDistanciaVano_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.TBDistanciaVanos.Select()
        Me.TBDistanciaVanos.SelectAll()
        ' Scaling runs only on the first load, so reopening the same instance does not scale it
        ' again.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FDistanciaVano_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBDistanciaVanos.KeyPress
        ' Both the period and the comma keys produce a comma. Keys other than digits, comma and
        ' backspace are discarded by setting Handled.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf Not (e.KeyChar = "," OrElse e.KeyChar = vbBack OrElse Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles TBDistanciaVanos.Leave
        ' The check is skipped when focus moves to BCancelar, so the user can cancel while the
        ' text is invalid.
        If Not Me.BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Function VerificarCampos() As Boolean
        ' Both ends are inclusive. With bounds 30 and 90, both 30 and 90 pass, but 90.01 does not.
        If Me.minDistVano <= CDbl(Me.TBDistanciaVanos.Text) AndAlso CDbl(Me.TBDistanciaVanos.Text) <= Me.maxDistVano Then
            Return True
        End If

        MsgBox(String.Format("El rango de la distancia del vano ha de estar comprendido entre {0} ( m ) [ Introducir datos -> Datos generales del Estudio -> Distancia mínima entre apoyos ] y {1} ( m ) [ longitud del tramo seleccionado ].", Me.minDistVano, Me.maxDistVano), MsgBoxStyle.Information, "")
        Return False
    End Function

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click
        If VerificarCampos() Then
            ' The value is stored only when it is valid. Setting DialogResult to OK closes the
            ' modal dialog.
            Me.distanciaVanoAnterior = CDbl(Me.TBDistanciaVanos.Text)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
