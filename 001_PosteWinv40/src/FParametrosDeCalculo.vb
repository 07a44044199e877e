' The form edits calculation parameters on a working copy. ShowDialog fills
' parametrosCalculoClonado from the global configuration, Cargar puts its values into the text
' boxes, and each condition button passes part of that copy to another dialog. Only the accept
' button's Guardar copies the working copy back to the global configuration and persists it. The
' RLAT check box handler is attached after loading and detached on closing. The text boxes accept
' only digits and a comma separator, and the minimum ground distance is capped at the value passed
' to ShowDialog.
Option Compare Text

Imports MClases_Genericas

Public Class FParametrosDeCalculo
    ''' <summary>
    ''' Working copy for the life of one showing. It is refilled from the global parameters on every
    ''' ShowDialog, so edits from a showing that was not accepted are not carried into the next one.
    ''' </summary>
    Private parametrosCalculoClonado As New CParametrosDeCalculo
    ''' <summary>
    ''' Upper limit for TBDistMinCondTerreno, enforced in its TextChanged handler and shown in the
    ''' range label.
    ''' </summary>
    Private maxDistMinTerreno As Double
    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load of this instance, so showing the same
    ''' form again does not scale it twice.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Shadows the base ShowDialog so the caller must supply the limit for the ground distance. The
    ''' handler is added after Cargar, so setting CBRLAT from the stored value does not run the RLAT
    ''' rules. FormClosing removes the handler, so repeated showings never attach it twice.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal alturaMinimaApoyo As Double) As Windows.Forms.DialogResult

        MConfiguracionEjecutable.General.GetParametrosDeCalculo.Clonar(parametrosCalculoClonado)
        ' Rounded to two decimals, so 12.3456 becomes 12.35 and the label and the clamp use the
        ' same number.
        maxDistMinTerreno = Math.Round(alturaMinimaApoyo, 2)
        Call Cargar()

        AddHandler Me.CBRLAT.CheckedChanged, AddressOf Me.CBRLAT_CheckedChanged

        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        TBDistMinCondTerreno.Text = parametrosCalculoClonado.GetDistMinCondTerreno()
        CBRLAT.Checked = parametrosCalculoClonado.GetAplicarRLAT()
        TBVelocidadViento.Text = parametrosCalculoClonado.GetVelocidadViento()

        ' A limit of exactly 200 gets the plain range text. Any other limit, such as 15.5, adds
        ' the note that the maximum equals the minimum support height.
        If maxDistMinTerreno <> 200 Then
            LDistMinRangoCondTerreno.Text = String.Format("Rango: [0-{0}](m) Alt. máx. igual a la alt. mín. de los apoyos", maxDistMinTerreno)
        Else
            LDistMinRangoCondTerreno.Text = String.Format("Rango: [0-{0}](m)", maxDistMinTerreno)
        End If
    End Sub

    Private Sub Guardar()
        ' The three text box values must be written into the copy before it is cloned back. If
        ' Clonar ran first, these values would not reach the global parameters.
        parametrosCalculoClonado.SetDistMinCondTerreno(TBDistMinCondTerreno.Text)
        parametrosCalculoClonado.SetAplicarRLAT(CBRLAT.Checked)
        parametrosCalculoClonado.SetVelocidadViento(TBVelocidadViento.Text)
        parametrosCalculoClonado.Clonar(MConfiguracionEjecutable.General.GetParametrosDeCalculo)
        ' Persists only after the global parameters have been overwritten, so the saved
        ' configuration matches what was accepted.
        MRestaurarGuardarConfiguraciones.GuardarParametrosDeCalculo()
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Call Guardar()
    End Sub

    Private Sub BCondLimintantesTense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesLimTense.Click
        ' Only an OK result propagates the limiting tense conditions into the stringing tables.
        Dim DialogResult = FCondicionesLimitantesTense.ShowDialog(parametrosCalculoClonado.GetCondicionesLimitanteTense())
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ActualizarTendidosTrasModificarLimTense()
        End If
    End Sub

    ''' <summary>
    ''' The flag is stored first so that ComprobarHipotesisApoyosConRLAT works on a copy that
    ''' already reflects the new state.
    ''' </summary>
    Private Sub CBRLAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        parametrosCalculoClonado.SetAplicarRLAT(CBRLAT.Checked())
        ComprobarHipotesisApoyosConRLAT(Me.CBRLAT.Checked)
    End Sub

    Private Sub BCondicionesHielo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesHielo.Click
        FCondicionesHielo.ShowDialog(parametrosCalculoClonado.GetCondicionesHielo())
    End Sub

    Private Sub BCondicionesViento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesViento.Click
        FCondicionesViento.ShowDialog(parametrosCalculoClonado.GetCondicionesViento())
    End Sub

    Private Sub BCondicionesTraccionMaxima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesTraccionMaxima.Click
        FCondicionesTraccionMaxima.ShowDialog(parametrosCalculoClonado.GetCondicionesTraccionMaxima())
    End Sub

    Private Sub BCondicionesFlechaMaxima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesFlechaMaxim.Click
        FCondicionesFlechaMaxima.ShowDialog(parametrosCalculoClonado.GetCondicionesFlechaMaxima())
    End Sub

    Private Sub BCondicionesFlechaMinima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesFlechaMinima.Click
        FCondicionesFlechaMinima.ShowDialog(parametrosCalculoClonado.GetCondicionesFlechaMinima())
    End Sub

    Private Sub BTendidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesTendidos.Click
        FCondicionesTendidos.ShowDialog(parametrosCalculoClonado.GetCondicionesTendidos(), parametrosCalculoClonado.GetCondicionesLimitanteTense())
    End Sub

    Private Sub BCondicionesAngDesvCadena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesAngDesvCadena.Click
        FCondicionesAngDesvioCadena.ShowDialog(parametrosCalculoClonado.GetCondicionesAngDesvioCadena())
    End Sub

    Private Sub BCondicionesAngDesvPlanta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesAngDesvPlanta.Click
        FCondicionesAngDesvioPlanta.ShowDialog(parametrosCalculoClonado.GetCondicionesAngDesvioPlanta())
    End Sub

    Private Sub BHipotesisCalculoApoyos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHipotesisCalculoApoyos.Click
        ' Passes the current RLAT flag, which the check box handler keeps in step with CBRLAT.
        FCondicionesHipotesisDeCalculo.ShowDialog(parametrosCalculoClonado.GetcondicionesHipotesis(), Me.parametrosCalculoClonado.GetAplicarRLAT())
    End Sub

    Private Sub BCoeficienteSeguridadApoyos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCoeficienteSeguridadApoyos.Click
        FCondicionesCoefSeguridadApoyos.ShowDialog(parametrosCalculoClonado.GetCoeficienteSeguridadApoyos())
    End Sub

    Private Sub BDistanciasEntreFases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDistanciasEntreFases.Click
        ' This dialog receives the whole working copy rather than a single condition group.
        FCondicionesDistanciasEntreFases.ShowDialog(Me.parametrosCalculoClonado)
    End Sub

    Private Sub BContraPeso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContraPeso.Click
        FCondicionesContraPeso.ShowDialog(parametrosCalculoClonado.GetCondicionesContraPeso())
    End Sub

    ''' <summary>
    ''' Selecting all of the wind speed text lets the first keystroke replace it.
    ''' </summary>
    Private Sub FParametrosDeCalculo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TBVelocidadViento.Select()
        TBVelocidadViento.SelectAll()
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' For each non-null limiting row, the first 12 stringing rows are searched for one with equal
    ''' temperature, wind and ice. Its index is recorded in indFilasRepetidas as claimed. An
    ''' unmatched row overwrites the lowest stringing row not yet claimed. Example: with {0,2}
    ''' claimed, an unmatched row appends -1, selecc skips 0, stops at 1, overwrites row 1 and
    ''' records 1. The claimed list is local, so each call starts empty.
    ''' </summary>
    Private Sub ActualizarTendidosTrasModificarLimTenseEnZona(ByRef condicionesLimTense() As CCondicionLimTense, ByRef condicionesTendidos() As CCondicionTraccionOFlechasOTendidoOAngDesvCad)

        Dim Encontrado As Boolean = False
        Dim indice As Integer = 0
        Dim Aux As Integer = 0
        Dim indFilasRepetidas() As Integer = Nothing
        Dim selecc As Integer = 0

        For Each Fila In condicionesLimTense
            If Fila IsNot Nothing Then
                Encontrado = False
                indice = 0
                ' The search is bounded to indices 0 to 11, so condicionesTendidos must hold at
                ' least 12 rows.
                Do Until Encontrado Or indice >= 12
                    ' And is not short-circuiting, so all three getters run for every row
                    ' compared.
                    If Fila.GetTemperatura = condicionesTendidos(indice).GetTemperatura() And _
                        Fila.GetViento = condicionesTendidos(indice).GetViento() And _
                        Fila.GetHielo = condicionesTendidos(indice).GetHielo() Then
                        If indFilasRepetidas Is Nothing Then
                            ReDim indFilasRepetidas(0)
                        Else
                            ReDim Preserve indFilasRepetidas(UBound(indFilasRepetidas) + 1)
                        End If

                        indFilasRepetidas(UBound(indFilasRepetidas)) = indice
                        Encontrado = True
                    Else

                        indice += 1
                    End If
                Loop

                If Not Encontrado Then

                    If indFilasRepetidas Is Nothing Then
                        ReDim indFilasRepetidas(0)

                    Else
                        ReDim Preserve indFilasRepetidas(UBound(indFilasRepetidas) + 1)
                    End If
                    ' The new slot is not a claim yet, so its default 0 must not hide row 0.
                    indFilasRepetidas(UBound(indFilasRepetidas)) = -1

                    selecc = 0

                    ' Array.IndexOf returns -1 when selecc is absent, so the loop stops at the
                    ' first index not yet claimed.
                    Do Until Array.IndexOf(indFilasRepetidas, selecc) = -1

                        selecc += 1
                    Loop
                    condicionesTendidos(selecc).SetTemperatura(Fila.GetTemperatura())
                    condicionesTendidos(selecc).SetViento(Fila.GetViento())
                    condicionesTendidos(selecc).SetHielo(Fila.GetHielo())

                    ' Claiming the overwritten slot keeps later unmatched rows from overwriting
                    ' the same stringing row.
                    indFilasRepetidas(UBound(indFilasRepetidas)) = selecc
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same reconciliation runs separately for zones A, B, C and U. Each zone pairs its own
    ''' limiting tense list with its own stringing list.
    ''' </summary>
    Private Sub ActualizarTendidosTrasModificarLimTense()

        'Se modificó una linea en la tabla de condiciones límitantes del tense,
        'comprobando los condiciones de limitantes del tense zona A y se copiaron aquellos que no estén en la tabla de condiciones con tendido en zona A.

        ActualizarTendidosTrasModificarLimTenseEnZona(parametrosCalculoClonado.GetCondicionesLimitanteTense().GetListaCondTenseZonaA, _
                                                      parametrosCalculoClonado.GetCondicionesTendidos().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA)
        ActualizarTendidosTrasModificarLimTenseEnZona(parametrosCalculoClonado.GetCondicionesLimitanteTense().GetListaCondTenseZonaB, _
                                                      parametrosCalculoClonado.GetCondicionesTendidos().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB)
        ActualizarTendidosTrasModificarLimTenseEnZona(parametrosCalculoClonado.GetCondicionesLimitanteTense().GetListaCondTenseZonaC, _
                                                      parametrosCalculoClonado.GetCondicionesTendidos().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC)
        ActualizarTendidosTrasModificarLimTenseEnZona(parametrosCalculoClonado.GetCondicionesLimitanteTense().GetListaCondTenseZonaU, _
                                                      parametrosCalculoClonado.GetCondicionesTendidos().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU)
    End Sub

    ''' <summary>
    ''' When RLAT is on, the copy is loaded through CargarParametrosDeCalculoArticulo30. When it is
    ''' off, the 4H condition of the first two hypotheses in each zone gets SetActivo(-1), and the
    ''' mechanical safety coefficient is set to 2.5. Each zone's hypothesis list must therefore have
    ''' at least two entries.
    ''' </summary>
    Private Sub ComprobarHipotesisApoyosConRLAT(ByVal rlat As Boolean)

        If rlat Then
            MRestaurarGuardarConfiguraciones.CargarParametrosDeCalculoArticulo30(parametrosCalculoClonado)
        Else
            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaA()(0).GetCondicion4H().SetActivo(-1)
            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaA()(1).GetCondicion4H().SetActivo(-1)

            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaB()(0).GetCondicion4H().SetActivo(-1)
            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaB()(1).GetCondicion4H().SetActivo(-1)

            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaC()(0).GetCondicion4H().SetActivo(-1)
            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaC()(1).GetCondicion4H().SetActivo(-1)

            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaU()(0).GetCondicion4H().SetActivo(-1)
            parametrosCalculoClonado.GetcondicionesHipotesis().GetListaHipotesisZonaU()(1).GetCondicion4H().SetActivo(-1)

            parametrosCalculoClonado.GetCondicionesLimitanteTense().SetCoeficienteSeguridadMecanica(2.5)
        End If
    End Sub

    Private Sub FParametrosDeCalculo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Pairs with the AddHandler in ShowDialog.
        RemoveHandler Me.CBRLAT.CheckedChanged, AddressOf Me.CBRLAT_CheckedChanged
        FormFade(Me, "out")

    End Sub

    ''' <summary>
    ''' Valida que el caracter presionado sea numérico o el carácter de punto flotante en el lenguaje español
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            TBDistMinCondTerreno.KeyPress, TBVelocidadViento.KeyPress
        'Si se quiere hacer para otro lenguaje, cambiar el caracter punto flotante
        If e.KeyChar = "." Then
            ' A period is rewritten to a comma so either key enters the decimal separator.
            e.KeyChar = ","
        ElseIf e.KeyChar <> "," AndAlso e.KeyChar <> ControlChars.Back AndAlso Not Char.IsNumber(e.KeyChar) Then
            ' Marking the key as handled drops it. Only commas, backspace and characters for which
            ' Char.IsNumber is true get through.
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles _
            TBDistMinCondTerreno.Leave, TBVelocidadViento.Leave
        ' Validation is skipped when focus has moved to BCancelar, so the user can cancel without
        ' first entering a valid number. The calls on sender are late-bound.
        If Not BCancelar.Focused Then
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", vbCritical, Title:="Valor inválido")
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub

    Private Sub TBDistMinCondTerreno_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBDistMinCondTerreno.TextChanged
        ' Any larger number is replaced by the limit. Setting Text fires TextChanged again, but
        ' the new value equals the limit, so the handler does not loop.
        If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) > maxDistMinTerreno Then
            sender.Text = maxDistMinTerreno
        End If
    End Sub

    Private Sub BCondTablaTendPlanos_Click(sender As System.Object, e As System.EventArgs) Handles BCondTablaTendPlanos.Click
        ' The flat stringing table is edited from the same working copy and is saved only through
        ' Guardar.
        FCondicionesTablaTendidosPlanos.ShowDialog(Me.parametrosCalculoClonado.GetCondicionesTendidosPlanos())
    End Sub

End Class
