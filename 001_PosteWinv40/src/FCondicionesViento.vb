' A modal dialog that edits the six wind-load values of a CCondicionesViento object supplied by
' the caller. ShowDialog keeps the reference and fills the text boxes before showing the form. On
' accept, every box must pass IsNumeric before Guardar writes the converted values back through
' the object's setters. Key filtering and a check on leaving each box catch bad input earlier, and
' Load and FormClosing fade the form.
Option Compare Text

Public Class FCondicionesViento

    Private condicionesViento As MClases_Genericas.CCondicionesViento = Nothing
    ''' <summary>
    ''' Lets the first Load scale the form while later showings of the same instance skip it.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Anadimos cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub


    ''' <summary>
    ''' Cargar must run before MyBase.ShowDialog so the boxes are filled when the form appears; the
    ''' setters are called only from the accept path.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condicionesViento As MClases_Genericas.CCondicionesViento) As DialogResult
        Me.condicionesViento = condicionesViento
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        TBSobreCargaConductoresMin.Text = condicionesViento.GetsobreCargaEnConductoresMin
        TBSobreCargaConductoresMax.Text = condicionesViento.GetSobreCargaEnConductoresMax
        TBCondSobreCargaConductoresEnabled.Text = condicionesViento.GetDiametroConductorEnSobreCargaConductores
        TBSobreCargaAisladores.Text = condicionesViento.GetSobreCargaEnAisladores
        TBSobreCargaSupPlanas.Text = condicionesViento.GetSobreCargaEnSupPlanas
        TBSobreCargaSupCilindricas.Text = condicionesViento.GetSobreCargaEnSupCilindricas
        ' Gives initial focus to the first box.
        TBSobreCargaConductoresMin.Select()
    End Sub

    Private Sub Guardar()
        ' Runs only after every box passed IsNumeric, since CDbl raises an exception on
        ' non-numeric text. CDbl uses the current culture, so "1,5" reads as 1.5 only where the
        ' comma is the decimal separator.
        condicionesViento.SetSobreCargaEnConductoresMin(CDbl(TBSobreCargaConductoresMin.Text))
        condicionesViento.SetSobreCargaEnConductoresMax(CDbl(TBSobreCargaConductoresMax.Text))
        condicionesViento.SetDiametroConductorEnSobreCargaConductores(CDbl(TBCondSobreCargaConductoresEnabled.Text))
        condicionesViento.SetSobreCargaEnAisladores(CDbl(TBSobreCargaAisladores.Text))
        condicionesViento.SetSobreCargaEnSupPlanas(CDbl(TBSobreCargaSupPlanas.Text))
        condicionesViento.SetSobreCargaEnSupCilindricas(CDbl(TBSobreCargaSupCilindricas.Text))
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' Checks the boxes in this order and stops at the first invalid one, focusing and
        ' selecting it and returning without saving or closing.
        For Each tb As TextBox In {TBSobreCargaConductoresMin, TBSobreCargaConductoresMax, TBCondSobreCargaConductoresEnabled, _
                                   TBSobreCargaAisladores, TBSobreCargaSupPlanas, TBSobreCargaSupCilindricas}
            If Not IsNumeric(tb.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
                tb.Focus()
                tb.SelectAll()
                Exit Sub
            End If
        Next
        Guardar()
        ' Setting DialogResult closes the modal form and makes ShowDialog return OK.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TBCondSobreCargaConductoresEnabled_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBCondSobreCargaConductoresEnabled.TextChanged
        ' Mirrors the edited value into the disabled twin box.
        TBCondSobreCargaConductoresDisabled.Text = TBCondSobreCargaConductoresEnabled.Text
    End Sub

    Private Sub FCondicionesViento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub ValidarCaracter(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _
        TBSobreCargaConductoresMin.KeyPress, TBSobreCargaConductoresMax.KeyPress, _
        TBCondSobreCargaConductoresEnabled.KeyPress, _
        TBSobreCargaSupCilindricas.KeyPress, TBSobreCargaSupPlanas.KeyPress, TBSobreCargaAisladores.KeyPress

        ' Typing "2.5" yields "2,5". Any key other than a comma, backspace or a numeric character
        ' is discarded. Pasted text raises no KeyPress, so the IsNumeric checks still matter.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf e.KeyChar <> "," And e.KeyChar <> ControlChars.Back _
            And Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(sender As Object, e As System.EventArgs) Handles _
        TBSobreCargaConductoresMin.Leave, TBSobreCargaConductoresMax.Leave, _
        TBCondSobreCargaConductoresEnabled.Leave, _
        TBSobreCargaSupCilindricas.Leave, TBSobreCargaSupPlanas.Leave, TBSobreCargaAisladores.Leave

        ' Skips the check while cancel has focus, so clicking cancel leaves a bad box without the
        ' message. sender is Object, so Text, focus and selectAll are late-bound.
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Sub FCondicionesViento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades the form out whenever it closes, whether by accept or cancel.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

End Class
