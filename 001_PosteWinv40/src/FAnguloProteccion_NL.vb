' Edits the ground-wire protection angle held in a shared calculation-parameters object.
' ShowDialog stores the object, Load shows its current angle, and the accept button writes the
' typed value back and closes with OK.
Option Compare Text
Option Explicit On
Option Infer Off

Imports MClases_Genericas_NL
Imports MFuncionesGenericas

Public Class FAnguloProteccion_NL

  ''' <summary>
  ''' Keeps EscalarFormulario to a single run even if Load fires again.
  ''' </summary>
  Private esPrimeraVez As Boolean = True

  Private parametrosDeCalculoNL As CParametrosDeCalculoNL

  Sub New()

    InitializeComponent()

    Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                ControlStyles.DoubleBuffer, True)
    Me.SetStyle(ControlStyles.UserPaint, True)

  End Sub

  ''' <summary>
  ''' Muestra el formulario en modo modal
  ''' </summary>
  ''' <param name="parametrosDeCalculoNL">Parámetros de calculo de líneas</param>
  Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL)

    ' Load reads this field, so it must be set before the base ShowDialog shows the form.
    Me.parametrosDeCalculoNL = parametrosDeCalculoNL

    Return MyBase.ShowDialog()

  End Function

  Private Sub FAnguloProteccion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    If esPrimeraVez Then

      EscalarFormulario(Me)

      esPrimeraVez = False

    End If

    FormFade(Me, "in")

    TBAngulo.Text = parametrosDeCalculoNL.GetAnguloProteccionHiloTierra

  End Sub

  Private Sub FAnguloProteccion_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    FormFade(Me, "out")

  End Sub

  Private Sub BContinuar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click

    ' CDbl parses with the current culture, matching the separator that ValidarCaracter inserts.
    parametrosDeCalculoNL.SetAnguloProteccionHiloTierra(CDbl(TBAngulo.Text))

    Me.DialogResult = Windows.Forms.DialogResult.OK

  End Sub

  Private Sub ValidarCaracter(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBAngulo.KeyPress

    If (e.KeyChar = "." Or e.KeyChar = ",") Then

      ' Both '.' and ',' are entered as the regional decimal separator, so either key gives the same decimal separator.
      e.KeyChar = CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

    ElseIf e.KeyChar <> "," And e.KeyChar <> "-" And _
          e.KeyChar <> vbBack And Not Char.IsNumber(e.KeyChar) Then

      ' The key is discarded. Digits, minus, backspace and separators pass, so text like "1-2" can
      ' still be typed and is caught by ValidarNumerico.
      e.Handled = True

    End If


  End Sub

  Private Sub ValidarNumerico(sender As System.Object, e As System.EventArgs) Handles TBAngulo.Leave

    ' Skipping the check while Cancel has focus lets the user cancel without first correcting
    ' invalid text.
    If Not BCancelar.Focused Then

      If Not IsNumeric(sender.Text) Then
        MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
        sender.focus()
        sender.selectAll()
      End If

    End If

  End Sub

End Class
