' Lets the user choose a catenary constant K for a conductor in the line, either by typing it or
' by taking one of three values computed for zones A, B and C. ShowDialog always calls Cargar
' first, so every showing starts from a fresh conductor list, empty zone results and the K stored
' in General. The calculate button fills each zone box with tension divided by overload for that
' zone's highest-temperature condition. The zone radio buttons copy a filled zone value into the
' chosen-K box. Accept checks the 50–15000 range and stores K through General.SetKElegida.
Option Compare Text
Public Class FKCatenaria
    ''' <summary>
    ''' Lets EscalarFormulario run only on the first Load of this instance, so a form that is shown
    ''' again is not scaled twice.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Añada cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
              ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Hides the base ShowDialog so that Cargar resets the fields before each showing, and zone
    ''' values from an earlier run never reappear.
    ''' </summary>
    Public Overloads Function ShowDialog()
        Me.Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        Me.TBZonaA.Text = ""
        Me.TBZonaB.Text = ""
        Me.TBZonaC.Text = ""
        ' The zone boxes were just emptied, so this unchecks all three radio buttons and disables
        ' them.
        Me.VerificarRadioButton()

        Me.CBConductoresEnLinea.Text = ""
        Me.CBConductoresEnLinea.Items.Clear()

        For Each conductorEnLinea As CConductorEnLinea In General.GetListadoConductoresEnLinea
            ' Each item reads as name, the optional UNE name in parentheses, then the reference
            ' number in braces. Items are added in list order, so a combo index matches the list
            ' index used later by ElementAtOrDefault.
            Me.CBConductoresEnLinea.Items.Add(conductorEnLinea.GetNombre & If(Not String.IsNullOrEmpty(conductorEnLinea.GetNombreUNE), " ( " & conductorEnLinea.GetNombreUNE & " )", "") & " {" & conductorEnLinea.GetNumeroReferencia & "}")
        Next

        ' With no conductors, the span and K fields become read-only and both buttons are
        ' disabled, because there is nothing to calculate.
        If Me.CBConductoresEnLinea.Items.Count > 0 Then
            Me.CBConductoresEnLinea.SelectedIndex = 0
            Me.TBVano.ReadOnly = False
            Me.TBKElegida.ReadOnly = False
            Me.BCalcular.Enabled = True
            Me.BAceptar.Enabled = True
        Else
            Me.TBVano.ReadOnly = True
            Me.TBKElegida.ReadOnly = True
            Me.BCalcular.Enabled = False
            Me.BAceptar.Enabled = False
        End If

        ' The span defaults to 200. A stored K is shown only when it is positive, otherwise the
        ' box is left empty.
        Me.TBVano.Text = 200
        If General.GetKElegida > 0 Then
            Me.TBKElegida.Text = General.GetKElegida
        Else
            Me.TBKElegida.Text = ""
        End If

        ' Runs last, so Accept ends up disabled whenever the K box is empty, even if conductors
        ' exist.
        Me.verificarBotonAceptar()
    End Sub

    Private Sub FKCatenaria_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.TBVano.Select()
        Me.TBVano.SelectAll()

        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub CalcularConstantesCatenariasSegunZona(sender As Object, e As EventArgs) Handles BCalcular.Click
        Dim valorAdicional As Double = 0, valorSobreCargaProvisional As Double
        Dim tensadoProvisional As Double, angulo As Integer

        ' CDbl throws on an empty or non-numeric span. The Leave handler asks for a number before
        ' the user can reach this button.
        Dim vano As Double = CDbl(Me.TBVano.Text)
        Dim tbZonaModificada As TextBox = Nothing
        Dim conductorElegido As CConductorEnLinea = CType(General.GetListadoConductoresEnLinea().ElementAtOrDefault(Me.CBConductoresEnLinea.SelectedIndex), CConductorEnLinea)
        Dim listadoFlechasOTendidosOAngDesvCad() As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
        Dim valorKProvisional As Double = 0

        ' K is the loop counter and also the zone index passed to CalcularSobreCarga and
        ' CalcularTense: 0 = A, 1 = B, 2 = C.
        For K As Integer = 0 To 2
            Select Case K
                Case 0 'ZONA A
                    listadoFlechasOTendidosOAngDesvCad = General.GetParametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
                    tbZonaModificada = Me.TBZonaA
                Case 1 'ZONA B
                    listadoFlechasOTendidosOAngDesvCad = General.GetParametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
                    tbZonaModificada = Me.TBZonaB
                Case 2 'ZONA C
                    listadoFlechasOTendidosOAngDesvCad = General.GetParametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
                    tbZonaModificada = Me.TBZonaC
            End Select

            Dim tempMaxima As Double = Double.MinValue, cargaMaxima As Double = 0
            Dim cargaAux As Double = 0

            ' Keeps the first non-null condition with the highest temperature, together with its
            ' ice and wind loads. If every entry is null, the temperature stays Double.MinValue
            ' and both loads stay 0.
            For I As Integer = 0 To listadoFlechasOTendidosOAngDesvCad.Length - 1
                If listadoFlechasOTendidosOAngDesvCad(I) IsNot Nothing Then

                    If listadoFlechasOTendidosOAngDesvCad(I).GetTemperatura > tempMaxima Then
                        tempMaxima = listadoFlechasOTendidosOAngDesvCad(I).GetTemperatura
                        cargaMaxima = listadoFlechasOTendidosOAngDesvCad(I).GetHielo
                        cargaAux = listadoFlechasOTendidosOAngDesvCad(I).GetViento
                    End If

                End If
            Next

            valorSobreCargaProvisional = conductorElegido.CalcularSobreCarga(cargaAux, cargaMaxima, K)
            ' The span text is passed for both span arguments. valorAdicional is 0, and angulo is
            ' never assigned, so it is 0.
            tensadoProvisional = General.CalcularTense(tempMaxima, cargaAux, cargaMaxima, K, Me.TBVano.Text, Me.TBVano.Text, valorAdicional, conductorElegido, angulo)

            If tensadoProvisional > 0 Then
                ' Example: a tension of 1200 and an overload of 1.5 give K = 800, which is in
                ' range, so the box shows "800". A zero overload yields Infinity, which fails the
                ' range check and leaves the box empty.
                valorKProvisional = tensadoProvisional / valorSobreCargaProvisional
                If valorKProvisional >= 50 And valorKProvisional <= 15000 Then
                    tbZonaModificada.Text = Math.Round(valorKProvisional, 0)
                Else
                    tbZonaModificada.Text = ""
                End If
            Else
                tbZonaModificada.Text = ""
            End If
        Next

        ' Enables the radio buttons only for zones that received a value. This also unchecks them
        ' all, so the user must pick a zone again.
        Call VerificarRadioButton()
    End Sub

    Private Sub DesChequearRadioButtons()
        Me.RBZonaA.Checked = False
        Me.RBZonaB.Checked = False
        Me.RBZonaC.Checked = False
    End Sub

    Private Sub VerificarRadioButton()
        Call Me.DesChequearRadioButtons()

        If (String.IsNullOrEmpty(Me.TBZonaA.Text)) Then
            Me.RBZonaA.Enabled = False
        Else
            Me.RBZonaA.Enabled = True
        End If

        If (String.IsNullOrEmpty(Me.TBZonaB.Text)) Then
            Me.RBZonaB.Enabled = False
        Else
            Me.RBZonaB.Enabled = True
        End If

        If (String.IsNullOrEmpty(Me.TBZonaC.Text)) Then
            Me.RBZonaC.Enabled = False
        Else
            Me.RBZonaC.Enabled = True
        End If
    End Sub

    Private Function VerificarKElegida() As Boolean
        ' Validation is skipped while Cancel has focus, so cancelling never triggers the range
        ' message.
        If Not BCancelar.Focused Then
            If (CDbl(Me.TBKElegida.Text) >= 50 AndAlso CDbl(Me.TBKElegida.Text) <= 15000) Then
                Return True
            Else
                MsgBox(String.Format("El valor de la k elegida ha de estar comprendida entre {0} y {1}.", 50.0R, 15000.0R), MsgBoxStyle.Critical, "Error en K elegida.")
                Return False
            End If
        Else
            Return True
        End If
    End Function

    Private Sub BAceptar_Click(ByVal sendver As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If Me.VerificarKElegida Then
            General.SetKElegida(CDbl(Me.TBKElegida.Text))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons. Unchecking also raises the event, but only a checked
    ''' button with a numeric zone value copies it into K.
    ''' </summary>
    Private Sub RBZonaA_CheckedChanged(sender As Object, e As EventArgs) Handles RBZonaA.CheckedChanged, RBZonaB.CheckedChanged, RBZonaC.CheckedChanged
        If Me.RBZonaA.Checked AndAlso IsNumeric(Me.TBZonaA.Text) Then
            Me.TBKElegida.Text = Me.TBZonaA.Text
        ElseIf Me.RBZonaB.Checked AndAlso IsNumeric(Me.TBZonaB.Text) Then
            Me.TBKElegida.Text = Me.TBZonaB.Text
        ElseIf Me.RBZonaC.Checked AndAlso IsNumeric(Me.TBZonaC.Text) Then
            Me.TBKElegida.Text = Me.TBZonaC.Text
        End If
    End Sub

    Private Sub ValidarCaracter(sender As Object, e As KeyPressEventArgs) Handles TBVano.KeyPress, TBKElegida.KeyPress
        ' Turns '.' into ',' so the comma is the only decimal separator. Every other key is
        ' rejected except digits, comma and backspace.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf ((e.KeyChar <> "," AndAlso e.KeyChar <> vbBack) AndAlso Not Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(sender As Object, e As System.EventArgs) Handles TBVano.Leave, TBKElegida.Leave
        ' sender is used late-bound. On a non-numeric value, focus and selection return to the
        ' field so it must be corrected before leaving, except when moving to Cancel.
        If Not Me.BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Sub FKCatenaria_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub TBKElegida_TextChanged(sender As Object, e As EventArgs) Handles TBKElegida.TextChanged
        Call Me.verificarBotonAceptar()
    End Sub


    Private Sub verificarBotonAceptar()
        ' Accept needs both a selected conductor and some text in K; the range itself is checked
        ' later by VerificarKElegida.
        If Me.CBConductoresEnLinea.SelectedIndex >= 0 AndAlso Not String.IsNullOrEmpty(Me.TBKElegida.Text) Then
            Me.BAceptar.Enabled = True
        Else
            Me.BAceptar.Enabled = False
        End If
    End Sub
End Class
