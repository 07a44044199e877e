' Dialog that edits the settings for which catenary sags to show, held in the shared object
' returned by GetVisualizacionFlechasCatenarias: four numeric text boxes and two check boxes.
' Cargar fills the controls from that object and hooks the check-box handlers; Accept writes the
' values back and calls GuardarParametrosDeCalculo. While a check box is ticked, its pair of text
' boxes is disabled and emptied, and each box's Tag keeps its last value. That value returns when
' the box is unticked and is what gets saved while it stays ticked.
Option Compare Text

Public Class FVisualizarFlechasCatenarias
    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load of this instance, so reopening the same
    ''' form does not scale it again.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Sub Cargar()
        With CType(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVisualizacionFlechasCatenarias(), MClases_Genericas.CVisualizacionFlechasCatenarias)
            TBCondHieloFlechaMinima.Text = .GetCatHieloFlechaMin()
            TBCondHieloFlechaMaxima.Text = .GetCatHieloFlechaMax()
            ' Seeds each Tag with the loaded value before HabilTextBox runs. When the box is
            ' ticked, HabilTextBox moves the Text into Tag and clears it. When unticked, it copies
            ' the Tag back into Text, which leaves the loaded value unchanged.
            TBCondHieloFlechaMinima.Tag = TBCondHieloFlechaMinima.Text
            TBCondHieloFlechaMaxima.Tag = TBCondHieloFlechaMaxima.Text
            TBCondTempFlechaMaxima.Text = .GetCatTempFlechaMax()
            TBCondTempFlechaMinima.Text = .GetCatTempFlechaMin()
            TBCondTempFlechaMaxima.Tag = .GetCatTempFlechaMax()
            TBCondTempFlechaMinima.Tag = .GetCatTempFlechaMin()
            CBFlechaMaxima.Checked = .GetSelFlechaMaxima()
            CBFlechaMinima.Checked = .GetSelFlechaMinima()

            Me.HabilTextBox(TBCondTempFlechaMinima, TBCondHieloFlechaMinima, .GetSelFlechaMinima)
            Me.HabilTextBox(TBCondTempFlechaMaxima, TBCondHieloFlechaMaxima, .GetSelFlechaMaxima)
        End With

        ' Handlers are attached only after Checked is set above, so loading does not fire
        ' HabilTextBox a second time. FormClosing removes them, so a repeated ShowDialog attaches
        ' each handler only once.
        AddHandler CBFlechaMinima.CheckedChanged, AddressOf CBFlechaMinima_CheckedChanged
        AddHandler CBFlechaMaxima.CheckedChanged, AddressOf CBFlechaMaxima_CheckedChanged
    End Sub

    ''' <summary>
    ''' Shadows hides the base method only for calls made through this type. A call through a Form
    ''' reference skips Cargar and shows empty controls.
    ''' </summary>
    Public Shadows Function ShowDialog()
        Me.Cargar()
        Return MyBase.ShowDialog
    End Function
#Region "aparicion / desaparicion"
    Private Sub FVisualizarFlechasCatenarias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TBCondTempFlechaMinima.Select()
        TBCondTempFlechaMinima.SelectAll()

        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBCondHieloFlechaMinima.KeyPress, TBCondHieloFlechaMaxima.KeyPress, TBCondTempFlechaMaxima.KeyPress, TBCondTempFlechaMinima.KeyPress
        ' A typed period becomes a comma in every box, because the comma is the decimal separator
        ' used here.
        If (e.KeyChar = ".") Then
            e.KeyChar = ","
        ElseIf (sender Is TBCondTempFlechaMinima OrElse sender Is TBCondTempFlechaMaxima) Then
            If (e.KeyChar <> "," AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> Chr(Keys.Back) AndAlso Char.IsNumber(e.KeyChar) = False) Then
                e.Handled = True
            End If
        Else
            If (e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) AndAlso Char.IsNumber(e.KeyChar) = False) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBCondHieloFlechaMinima.Leave, TBCondHieloFlechaMaxima.Leave, TBCondTempFlechaMaxima.Leave, TBCondTempFlechaMinima.Leave
        ' No check runs while Cancel has focus, so the user can leave with a bad value. Empty text
        ' passes; other non-numeric text puts focus back in the box.
        If BCancelar.Focused = False AndAlso IsNumeric(sender.Text) = False AndAlso String.IsNullOrEmpty(sender.Text) = False Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Sub FVisualizarFlechasCatenarias_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        RemoveHandler CBFlechaMinima.CheckedChanged, AddressOf CBFlechaMinima_CheckedChanged
        RemoveHandler CBFlechaMaxima.CheckedChanged, AddressOf CBFlechaMaxima_CheckedChanged

        FormFade(Me, "out")
    End Sub
#End Region

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        With CType(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVisualizacionFlechasCatenarias(), MClases_Genericas.CVisualizacionFlechasCatenarias)
            ' A ticked box has empty Text, so its kept value comes from Tag. For example, a
            ' minimum temperature loaded as "-5" is still saved as "-5" after ticking
            ' CBFlechaMinima.
            .SetCatHieloFlechaMin(If(CBFlechaMinima.Checked = False, TBCondHieloFlechaMinima.Text, TBCondHieloFlechaMinima.Tag))
            .SetCatHieloFlechaMax(If(CBFlechaMaxima.Checked = False, TBCondHieloFlechaMaxima.Text, TBCondHieloFlechaMaxima.Tag))
            .SetCatTempFlechaMax(If(CBFlechaMaxima.Checked = False, TBCondTempFlechaMaxima.Text, TBCondTempFlechaMaxima.Tag))
            .SetCatTempFlechaMin(If(CBFlechaMinima.Checked = False, TBCondTempFlechaMinima.Text, TBCondTempFlechaMinima.Tag))
            .SetSelFlechaMaxima(CBFlechaMaxima.Checked)
            .SetSelFlechaMinima(CBFlechaMinima.Checked)
        End With

        GuardarParametrosDeCalculo()

        ' Setting DialogResult closes the modal form, which raises FormClosing to unhook the
        ' handlers and fade out.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub HabilTextBox(ByRef textBox1 As TextBox, ByRef textBox2 As TextBox, ByRef habil As Boolean)
        textBox1.Enabled = Not habil
        textBox2.Enabled = Not habil
        If Not habil Then
            textBox1.Text = textBox1.Tag
            textBox2.Text = textBox2.Tag
        Else
            ' Empty text is kept as 0, so unticking later shows "0" rather than a blank box.
            textBox1.Tag = If(String.IsNullOrEmpty(textBox1.Text), 0, textBox1.Text)
            textBox1.Text = ""
            textBox2.Tag = If(String.IsNullOrEmpty(textBox2.Text), 0, textBox2.Text)
            textBox2.Text = ""
        End If
    End Sub

    Private Sub CBFlechaMinima_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.HabilTextBox(TBCondTempFlechaMinima, TBCondHieloFlechaMinima, sender.checked)
    End Sub

    Private Sub CBFlechaMaxima_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.HabilTextBox(TBCondTempFlechaMaxima, TBCondHieloFlechaMaxima, sender.checked)
    End Sub

    Private Sub FVisualizarFlechasCatenarias_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Closing with Escape leaves the settings object untouched.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
