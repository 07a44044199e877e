' Runs a modal dialog that edits a clone of the global calculation parameters, so nothing global
' changes unless the user accepts. The ShowDialog overload stores the ground-distance cap and
' calls Cargar, which clones the parameters and fills the text box. The child dialogs opened by
' the buttons edit that clone, and the zone and support-type dialogs also record the positions
' they removed. On Aceptar, Guardar reindexes supports and traction criteria for those removals,
' then installs and saves the clone. The caller reads the flags through the getters after the
' dialog returns; FormClosing clears only the lists and the clone.
Option Compare Text

Partial Public Class FParametrosDeCalculoNL
    ''' <summary>
    ''' Shared by every child dialog and set to Nothing in FormClosing, so the button handlers
    ''' depend on Cargar having run through the ShowDialog overload.
    ''' </summary>
    Private parametrosCalculoNLClonado As CParametrosDeCalculoNL
    ''' <summary>
    ''' Load fires on every showing of a reused instance, so scaling is applied just the first time
    ''' to avoid compounding it.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Private hayQueReajustarTiposFuncionesApoyos As Boolean
    Private hayQueReajustarPuntosCables As Boolean
    Private hayCambiosDeZonas As Boolean
    ''' <summary>
    ''' Child dialogs fill these lists with the positions of deleted entries, and Guardar consumes
    ''' them; both are emptied when the form closes.
    ''' </summary>
    Private listaPosTiposFuncionesApoyosEliminados As New List(Of Integer)
    Private listaPosZonasEliminados As New List(Of Integer)
    ''' <summary>
    ''' Upper bound enforced while typing the ground distance; a value of 200 selects the shorter
    ''' range label in Cargar.
    ''' </summary>
    Private maxDistMinTerreno As Double
    Private hayQueResetearCriteriosDeTraccion As Boolean
    Private hayQueEliminarApoyosSeleccionados As Boolean

    Private Sub FParametrosDeCalculoNL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog(ByVal alturaMinimaApoyo As Double) As DialogResult
        ' Rounded to two decimals so the label and the clamp agree, e.g. 12.347 becomes 12.35.
        maxDistMinTerreno = Math.Round(alturaMinimaApoyo, 2)
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        ' The form instance is reused, so flags left from a previous showing must be cleared
        ' before a new edit starts.
        hayQueResetearCriteriosDeTraccion = False
        hayQueEliminarApoyosSeleccionados = False
        hayQueReajustarTiposFuncionesApoyos = False
        hayQueReajustarPuntosCables = False
        hayCambiosDeZonas = False

        ' The clone is the only object the dialogs touch, and the global parameters stay as they
        ' were until Guardar replaces them.
        Me.parametrosCalculoNLClonado = CType(General.GetParametrosDeCalculo.Clonar(New CParametrosDeCalculoNL(False)), CParametrosDeCalculoNL)

        If maxDistMinTerreno <> 200 Then
            LDistMinRangoCondTerreno.Text = String.Format("Rango: [0-{0}](m) Alt. máx. igual a la alt. mín. de los apoyos", maxDistMinTerreno)
        Else
            LDistMinRangoCondTerreno.Text = String.Format("Rango: [0-{0}](m)", maxDistMinTerreno)
        End If
        TBDistMinCondTerreno.Text = Me.parametrosCalculoNLClonado.GetDistMinCondTerreno()
        TBDistMinCondTerreno.Select()
        TBDistMinCondTerreno.SelectAll()
    End Sub

    Private Sub FParametrosDeCalculoNL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
        ' On any close without OK, the still-unchanged global parameters have their climate
        ' conditions resynchronized into the traction criteria.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            General.GetParametrosDeCalculo.SincronizarCondicionesClimaEnCriteriosTraccion()
        End If
        ' Flags are kept on purpose so the getters still answer after ShowDialog returns; only the
        ' deletion lists and the clone are released.
        listaPosTiposFuncionesApoyosEliminados.Clear()
        listaPosZonasEliminados.Clear()
        Me.parametrosCalculoNLClonado = Nothing
    End Sub

    Private Sub Guardar()
        ' Both reindexing steps read the recorded deletion positions and must run before the clone
        ' replaces the global parameters and is persisted.
        If hayQueReajustarTiposFuncionesApoyos Then
            ReajustarTiposFuncionesApoyos()
        End If

        If hayCambiosDeZonas Then
            RedimensionarRestoDeEstructuras()
        End If

        ' CDbl relies on the KeyPress, Leave and TextChanged handlers having kept the text numeric
        ' and no larger than maxDistMinTerreno.
        parametrosCalculoNLClonado.SetDistMinCondTerreno(CDbl(TBDistMinCondTerreno.Text))
        General.SetParametrosDeCalculo(Me.parametrosCalculoNLClonado)
        GuardarParametrosDeCalculo()
    End Sub

    Private Sub RedimensionarRestoDeEstructuras()
        Dim listaCriteriosTraccionNL = General.GetCriteriosTraccionNL

        ' Positions are applied one after another, each relative to the list left by earlier
        ' removals. E.g. with zones 0–3, removing 1 drops criteria list 1, and a support whose
        ' catenary -2 is in zone 3 moves all its right catenaries to zone 2. A support in zone 1
        ' itself is left unchanged.
        For Each pos As Integer In listaPosZonasEliminados
            If pos < listaCriteriosTraccionNL.Count Then
                listaCriteriosTraccionNL.RemoveAt(pos)
            End If
            For Each apoyo As CApoyo In General.GetListadoApoyos
                If apoyo.GetCatenariaDER(-2) IsNot Nothing AndAlso pos < apoyo.GetCatenariaDER(-2).GetIndexZona Then
                    Dim nuevoPos As Integer = apoyo.GetCatenariaDER(-2).GetIndexZona - 1
                    For Each catenaria As CCatenaria In apoyo.GetCatenariasDER
                        If catenaria IsNot Nothing Then
                            catenaria.SetIndexZona(nuevoPos)
                        End If
                    Next
                End If
            Next
        Next

        ' Pads the criteria with empty lists until there is one per zone; e.g. 3 lists and 5 zones
        ' adds 2.
        For pos As Integer = listaCriteriosTraccionNL.Count To parametrosCalculoNLClonado.GetZonasNL.Count - 1
            listaCriteriosTraccionNL.Add(New List(Of CCriterioTraccionNL))
        Next
    End Sub

    Private Sub ReajustarTiposFuncionesApoyos()
        ' Each removal shifts every higher index down by one. E.g. an index of 4 with a deleted
        ' position of 1 becomes 3, while indices at or below the position are kept.
        For Each pos As Integer In listaPosTiposFuncionesApoyosEliminados
            For Each apoyo As CApoyo In General.GetListadoApoyos
                If pos < apoyo.GetIndexTipoYFuncionApoyoNL Then
                    apoyo.SetIndexTipoYFuncionApoyoNL(apoyo.GetIndexTipoYFuncionApoyoNL - 1)
                End If
            Next
        Next
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Stored so the caller can learn, via GetHayQueEliminarApoyosSeleccionados, that selected
        ' supports must be reset.
        hayQueEliminarApoyosSeleccionados = General.ExistenApoyosSeleccionados()
        If Not hayQueEliminarApoyosSeleccionados Then
            Guardar()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' Answering No leaves DialogResult unset, so the dialog stays open and nothing is
            ' saved.
            If MsgBox("Al confirmar los parámetros de cálculo, los apoyos seleccionados serán reseteados, ¿Deseas continuar? ...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                Guardar()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub BZonaNL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZonasNL.Click
        ' The flag is set only on OK, so Guardar reindexes zones only after a confirmed zone edit.
        If FZonas_NL.ShowDialog(Me.parametrosCalculoNLClonado, Me.listaPosZonasEliminados) = Windows.Forms.DialogResult.OK Then
            hayCambiosDeZonas = True
        End If
    End Sub

    Private Sub BCondicionesClimaNL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesClimaNL.Click
        FCondicionesClima_NL.WindowState = FormWindowState.Maximized
        FCondicionesClima_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    Private Sub BCondicionesDeClimaParaFluenciaYCargaNL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondicionesDeClimaParaFluenciaYCargaNL.Click
        FCondicionesClimaFluenciaYCarga_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    Private Sub BCriteriosCargasSobreEstructuras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCriteriosCargasSobreEstructuras.Click
        ' The wait cursor stays shown until the maximized modal dialog closes, then the default
        ' cursor is restored.
        Me.Cursor = Cursors.WaitCursor
        FCriteriosCargasEstructuras_NL.WindowState = FormWindowState.Maximized
        FCriteriosCargasEstructuras_NL.ShowDialog(parametrosCalculoNLClonado)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BTiposDeApoyosNL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTiposDeApoyosNL.Click
        ' Each confirmed visit overwrites both flags with the values that the latest visit
        ' reports.
        If FTiposYFuncionesApoyos_NL.ShowDialog(Me.parametrosCalculoNLClonado, Me.listaPosTiposFuncionesApoyosEliminados) = Windows.Forms.DialogResult.OK Then
            hayQueReajustarTiposFuncionesApoyos = FTiposYFuncionesApoyos_NL.GetHayQueReajustarTiposFuncionesApoyos2
            hayQueReajustarPuntosCables = FTiposYFuncionesApoyos_NL.GetHayQueReajustarPuntosCables
        End If
    End Sub

    Private Sub BContraPeso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContraPeso.Click
        FCondicionesContraPeso.ShowDialog(parametrosCalculoNLClonado.GetCondicionesContraPeso)
    End Sub

    Private Sub BCondFlechaMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondFlechaMax.Click
        FCondicionesFlecha_NL.ShowDialog(Me.parametrosCalculoNLClonado, True)
    End Sub

    Private Sub BCondFlechaMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondFlechaMin.Click
        FCondicionesFlecha_NL.ShowDialog(Me.parametrosCalculoNLClonado, False)
    End Sub

    Private Sub BCalculoDistanciasn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCalculoDistancias.Click
        ' After the generic distance settings are confirmed, the country id chosen there picks the
        ' country-specific dialog; any other country opens none.
        If FCalculosDistancias_NL.ShowDialog(Me.parametrosCalculoNLClonado.GetCalculosDistanciasNL) = Windows.Forms.DialogResult.OK Then
            Select Case Me.parametrosCalculoNLClonado.GetCalculosDistanciasNL.GetIdPais
                Case EIdPais.España
                    FConfigEspania_NL.ShowDialog(parametrosCalculoNLClonado.GetCalculosDistanciasNL.GetConfigEspania)
                Case EIdPais.Chile
                    FConfigChile_NL.ShowDialog(Me.parametrosCalculoNLClonado)
                Case EIdPais.Perú
                    FConfigPeru_NL.ShowDialog(Me.parametrosCalculoNLClonado)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Read by the caller once the dialog has returned, since FormClosing leaves the flags intact.
    ''' </summary>
    Public Function GetHayQueReajustarTiposFuncionesApoyos() As Boolean
        Return Me.hayQueReajustarTiposFuncionesApoyos
    End Function

    Public Function GetHayQueReajustarPuntosCables() As Boolean
        Return Me.hayQueReajustarPuntosCables
    End Function

    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBDistMinCondTerreno.KeyPress
        ' A typed period becomes a comma, so "1.5" is entered as "1,5"; apart from that, only
        ' digits, comma and backspace get through.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf (e.KeyChar <> ",") AndAlso (e.KeyChar <> vbBack) AndAlso (Not Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDistMinCondTerreno.Leave
        ' Skipping the check when focus moves to Cancel lets the user leave without first
        ' correcting an invalid value.
        If Not BCancelar.Focused Then
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub

    Private Sub TBDistMinCondTerreno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDistMinCondTerreno.TextChanged
        ' Clamps over-range input, e.g. typing 20 with a cap of 15 shows 15; the reassignment
        ' raises TextChanged again, but the value then equals the cap and stops.
        If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) > maxDistMinTerreno Then
            sender.Text = maxDistMinTerreno
        End If
    End Sub

    Private Sub BAnguloProteccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnguloProteccion.Click
        FAnguloProteccion_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    Private Sub BAnguloDesvioCadena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnguloDesvioCadena.Click
        FAnguloDesvioCadena_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    Private Sub BAngDesvPlanta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnguloDesvioPlanta.Click
        FAnguloDesvioPlanta_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    ''' <summary>
    ''' Bound to the flat-stringing-table conditions button despite the handler's name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCondTablaTendPlanos.Click
        FCondicionesTablaTendidosPlanos_NL.ShowDialog(Me.parametrosCalculoNLClonado)
    End Sub

    Private Sub BResetear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BResetear.Click
        If MsgBox("¿Estás seguro de querer resetear los ""Parámetros de Cálculo""?" + vbNewLine + _
                  "También serán reseteados los ""Criterios de Tracción"" y la ""Visualización de las flechas de las catenarias""", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            ' The reset touches only the clone; resetting traction criteria is left to the caller,
            ' which reads the flag set below.
            Me.parametrosCalculoNLClonado.Resetear()
            hayQueResetearCriteriosDeTraccion = True
        End If
    End Sub

    Friend Function GetHayQueResetearCriteriosDeTraccion() As Boolean
        Return Me.hayQueResetearCriteriosDeTraccion
    End Function

    ''' <summary>
    ''' Holds the value found at the last Aceptar click, whether or not the user then confirmed the
    ''' message.
    ''' </summary>
    Friend Function GetHayQueEliminarApoyosSeleccionados() As Boolean
        Return Me.hayQueEliminarApoyosSeleccionados
    End Function
End Class
