' Edits the load criteria on structures for each zone of a nonlinear calculation, one DataTable
' per zone in DSCargasEstructuras and one tab page per zone. A single grid, DGVCargasEstructuras,
' is moved to whichever tab is selected and rebound through BSCargasEstructuras to that zone's
' table. ShowDialog stores the parameters, Cargar builds the tables and tabs, and closing reduces
' the DataSet back to one empty table so the next showing can rebuild it. Each row holds 12 fixed
' columns followed by 12 adjustment groups of 5 columns. Row validation is suspended through the
' flags cambiandoIndexTab and eliminandoCargaEstructura, or by removing its handler.
Imports PosteWin_v4._0.MConstantes
Imports PosteWin_v4._0.MConfiguracion_NL
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MClases_Genericas_NL

Partial Public Class FCriteriosCargasEstructuras_NL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the combo columns whose items never depend on the zone. The three fixed columns get no
    ''' blank entry, so a row always holds one of the listed values. Each adjustment "applies to"
    ''' and "type" column starts with a blank so an unused adjustment can stay empty.
    ''' </summary>
    Private Sub CargarEstructuras()
        RellenarComboBoxEstaticos(CondicionesDelCableDataGridViewComboBoxColumn, CONDICIONES_CABLE_NL, False)
        RellenarComboBoxEstaticos(DireccionesDelVientoDataGridViewComboBoxColumn, DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS, False)
        RellenarComboBoxEstaticos(AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn, AJUSTE_CABLES_CRITERIOS_CARGAS, False)

        'Relleno libremente con las comunes
        RellenarComboBoxEstaticos(Ajuste1SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste1TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste2SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste2TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste3SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste3TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste4SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste4TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste5SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste5TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste6SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste6TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste7SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste7TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste8SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste8TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste9SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste9TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste10SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste10TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste11SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste11TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste12SeAplicaADataGridViewComboBoxColumn, SE_APLICA_A_CRITERIOS_CARGAS, True)
        RellenarComboBoxEstaticos(Ajuste12TipoDataGridViewComboBoxColumn, TIPO_AJUSTE_CRITERIOS_CARGAS, True)
    End Sub


    ''' <summary>
    ''' Header colours alternate per adjustment group starting at column 12. The colour flips
    ''' whenever col Mod 5 = 2, which is true at 12, 17, 22 and so on. Columns 12 to 16 therefore
    ''' get orange, 17 to 21 light yellow, 22 to 26 orange again. Turning off
    ''' EnableHeadersVisualStyles is required for the header BackColor to show.
    ''' </summary>
    Private Sub ColorearColumnasDGV()
        Dim siguienteColor As Boolean = False
        DGVCargasEstructuras.EnableHeadersVisualStyles = False
        For col As Integer = 12 To DGVCargasEstructuras.Columns.Count - 1
            If col Mod 5 = 2 Then
                siguienteColor = Not (siguienteColor)
            End If
            If siguienteColor Then
                DGVCargasEstructuras.Columns(col).HeaderCell.Style.BackColor = Color.FromArgb(255, 192, 128)
            Else
                DGVCargasEstructuras.Columns(col).HeaderCell.Style.BackColor = Color.FromArgb(255, 255, 192)
            End If
        Next
    End Sub

    Private Sub FCriteriosCargasEstructuras_NL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag makes scaling run once per form instance, so a repeated Load does not scale an
        ' already scaled form again.
        If Me.esPrimeraVez Then
            EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If
    End Sub

    ''' <summary>
    ''' The zone tables are built before MyBase.ShowDialog so the grid already holds data when the
    ''' form appears. The argument is kept in a field, and Guardar works from that field when the
    ''' user accepts.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL) As DialogResult

        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Me.listadoCargasEstructuras = parametrosDeCalculoNL.GetCargasSobreEstructurasNL()
        Cargar()

        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()

        Dim tpAuxiliar As TabPage = Nothing
        Dim zonaNLAux As CZonaNL = Nothing
        Dim dataTableClon As System.Data.DataTable = Nothing

        RellenarComboBoxDinamicosComun()
        TCControlZonas.TabPages.Clear()

        ' With no zones there is no tab and no table to edit, so navigation and Accept are
        ' disabled.
        If Me.parametrosDeCalculoNL.GetZonasNL().Count > 0 Then

            For posZona As Integer = 0 To Me.parametrosDeCalculoNL.GetZonasNL().Count - 1

                ' Zone 0 reuses the designer table. Every later zone gets a schema-only Clone
                ' named after it plus the zone number: for a table named "T", zone 1 becomes "T2"
                ' and zone 2 becomes "T3". This keeps the names unique inside the DataSet.
                If (posZona > 0) Then
                    dataTableClon = Me.DSCargasEstructuras.Tables(0).Clone()
                    With dataTableClon
                        .TableName = .TableName & (posZona + 1)
                    End With
                    Me.DSCargasEstructuras.Tables.Add(dataTableClon)
                End If

                'Muestro las zonas aunque no hayan sido configuradas
                zonaNLAux = Me.parametrosDeCalculoNL.GetZonasNL()(posZona)
                'Añado el tabpage
                tpAuxiliar = New TabPage()
                tpAuxiliar.Padding = New Padding(10)
                tpAuxiliar.Text = zonaNLAux.GetDenominacion()
                tpAuxiliar.ToolTipText = zonaNLAux.GetDenominacion()
                ' The zone's table already exists at this point. If adding the page selects it,
                ' ActualizarTabPage can bind to Tables(posZona).
                Me.TCControlZonas.TabPages.Add(tpAuxiliar)

                'Relleno el dgv con los datos de cada climaNL
                RellenarTablaCargasEstructuras(posZona)

            Next

            Me.Navegador.Enabled = True
            Me.BAceptar.Enabled = True
        Else
            Me.Navegador.Enabled = False
            Me.BAceptar.Enabled = False
        End If
        ' Widths are computed only after every zone has been filled.
        AjustarAnchoColumnasDGV()

    End Sub

    ''' <summary>
    ''' Clears the column before adding items, so calling this again does not duplicate entries.
    ''' Values are added in array order, so with a leading blank the item index is the array index
    ''' plus one.
    ''' </summary>
    Private Sub RellenarComboBoxEstaticos(ByVal columnaComboBox As DataGridViewComboBoxColumn, ByRef valores As String(), Optional ByVal insertarCampoVacio As Boolean = True)
        Dim valor As String
        columnaComboBox.Items.Clear()
        If insertarCampoVacio Then columnaComboBox.Items.Add("")
        For Each valor In valores
            columnaComboBox.Items.Add(valor)
        Next
    End Sub


    ''' <summary>
    ''' Converts the domain objects of one zone into display rows. Enum-like indices are turned into
    ''' the text of the matching constant arrays, because the combo columns hold those strings.
    ''' </summary>
    Private Sub RellenarTablaCargasEstructuras(ByVal posZona As Integer)

        Dim dataTableCargasEstructuras As DataTable = DSCargasEstructuras.Tables(posZona)
        Dim drAux As DataRow = Nothing
        ' Clearing first lets the table be refilled without duplicating rows.
        dataTableCargasEstructuras.Rows.Clear()

        For Each crsNL In listadoCargasEstructuras(posZona)

            Dim crsAux As CCargaEstructuraNL = crsNL
            drAux = dataTableCargasEstructuras.NewRow()
            drAux(0) = crsAux.GetDescripcion()
            drAux(1) = crsAux.GetCondicionClima().GetDescripcion()
            drAux(2) = CONDICIONES_CABLE_NL(crsAux.GetCondicionCable())
            drAux(3) = DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS(crsAux.GetDireccionViento())

            drAux(4) = crsAux.GetAnguloViento()
            drAux(5) = crsAux.GetFactorCargaFuerzasVerticales()
            drAux(6) = crsAux.GetFactorCargaFuerzasSegunViento()
            drAux(7) = crsAux.GetFactorCargaLongitudinalSegunTension()
            drAux(8) = crsAux.GetFactorCargaTransversalSegunTension()
            drAux(9) = crsAux.GetCoeficienteSeguridadTorre()

            ' Tower types are joined with commas and the trailing comma is removed. For example
            ' "A,B," becomes "A,B". An empty list never adds a comma and stays "".
            Dim listadoApoyos As String = ""

            For Each tipoApoyo As CTipoFuncionApoyoNL In crsAux.GetListadoTiposTorreAplicados()
                listadoApoyos &= tipoApoyo.GetDenominacion & ","
            Next
            If listadoApoyos.Contains(",") Then
                listadoApoyos = listadoApoyos.Substring(0, listadoApoyos.LastIndexOf(","c))
            End If
            drAux(10) = listadoApoyos

            ' True maps to entry 0 and False to entry 1 of AJUSTE_CABLES_CRITERIOS_CARGAS.
            drAux(11) = AJUSTE_CABLES_CRITERIOS_CARGAS(If(crsAux.GetSeAjustanCargas(), 0, 1))

            ' Each adjustment fills 5 consecutive columns starting at 12: cable, applies to, type,
            ' value 1 and value 2. The second adjustment starts at 17, the third at 22.
            Dim cont = 12
            For Each crsAjusteNLAux In crsAux.GetAjustesCargas()
                If crsAjusteNLAux IsNot Nothing Then
                    With crsAjusteNLAux
                        Select Case .GetTipoDeCable()
                            Case ETipoDeCable.GUARDA
                                drAux(cont) = DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.GUARDA)
                            Case ETipoDeCable.CONDUCTOR
                                drAux(cont) = DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.CONDUCTOR)
                            Case ETipoDeCable.OPGW
                                drAux(cont) = DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.OPGW)
                            Case ETipoDeCable.Individual
                                ' An individual cable is shown by its name with reference, the
                                ' same text RellenarComboBoxDinamicosComun puts in the cable
                                ' combo.
                                drAux(cont) = .Getcable().GetNombreConReferencia()
                            Case Else
                                drAux(cont) = ""
                        End Select

                        drAux(cont + 1) = SE_APLICA_A_CRITERIOS_CARGAS(.GetSeAplicaA())
                        drAux(cont + 2) = TIPO_AJUSTE_CRITERIOS_CARGAS(.GetTipo())
                        drAux(cont + 3) = .GetValor1_Porcentaje()
                        If .GetTipo() = ETipoEnAjusteCarga.PORCENTAGE_TRACCION_HOR Then
                            ' The horizontal traction percentage type uses only value 1, so value
                            ' 2 is left blank.
                            drAux(cont + 4) = ""
                        Else
                            drAux(cont + 4) = .GetValor2_Cantidad()
                        End If
                    End With
                Else
                    ' An adjustment slot that is Nothing still consumes its 5 columns, so later
                    ' adjustments stay aligned with their groups.
                    drAux(cont) = ""
                    drAux(cont + 1) = ""
                    drAux(cont + 2) = ""
                    drAux(cont + 3) = ""
                    drAux(cont + 4) = ""
                End If
                cont += 5
            Next

            dataTableCargasEstructuras.Rows.Add(drAux)

        Next

    End Sub


    ''' <summary>
    ''' Escape and Enter are intercepted so the grid behaves like a form for data entry. Any other
    ''' key goes through the normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'Control del esc...
        If keyData = Keys.Escape Then
            ' The pending edit is discarded and validation is switched off. Otherwise
            ' RowValidating could block leaving the grid with an invalid row. Returning False lets
            ' Escape continue to the form's normal handling.
            DGVCargasEstructuras.CancelEdit()
            DGVCargasEstructuras.CausesValidation = False
            ' Validation is switched back on once this key has been processed.
            Me.BeginInvoke(New MethodInvoker(Sub() DGVCargasEstructuras.CausesValidation = True))
            Return False
        ElseIf (Not DGVCargasEstructuras.Focused AndAlso Not DGVCargasEstructuras.IsCurrentCellInEditMode) Or DGVCargasEstructuras.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        ElseIf keyData <> Keys.Enter Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            ' Enter moves one cell to the right. From the last column it moves to the first cell
            ' of the next row. On the last cell of the last row it appends a new load criterion.
            ' Failed moves, for example when validation refuses to leave the row, are swallowed so
            ' the key is still consumed.
            With DGVCargasEstructuras.CurrentCell
                Dim posCol = .ColumnIndex
                Dim posFila = .RowIndex
                If posCol = (DGVCargasEstructuras.Columns.Count - 1) Then
                    If Not (posFila = (DGVCargasEstructuras.Rows.Count - 1)) Then
                        Try
                            DGVCargasEstructuras.CurrentCell = DGVCargasEstructuras.Rows(posFila + 1).Cells(0)
                        Catch
                        End Try
                    Else
                        InsertarCargaEstructura()
                    End If
                Else
                    Try
                        DGVCargasEstructuras.CurrentCell = DGVCargasEstructuras.Rows(posFila).Cells(posCol + 1)
                    Catch
                    End Try
                End If
            End With
            ' True marks Enter as handled, so the grid's own Enter handling does not also move the
            ' selection.
            Return True
        End If
    End Function

    ''' <summary>
    ''' These handlers are removed again in EliminarEventosEnDGV when the form closes. Calling this
    ''' without that pairing would attach them twice and run each handler twice.
    ''' </summary>
    Private Sub InsertarEventosAlDGV()
        AddHandler DGVCargasEstructuras.RowsRemoved, AddressOf DGV_RowsRemoved
        AddHandler DGVCargasEstructuras.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
        AddHandler DGVCargasEstructuras.RowEnter, AddressOf DGV_RowEnter
    End Sub

    ''' <summary>
    ''' Sets cambiandoIndexTab for the whole switch so DGV_Row_Validating lets the row change caused
    ''' by rebinding through. EndEdit commits the cell being edited before the grid leaves the
    ''' previous zone.
    ''' </summary>
    Private Sub ActualizarTabPage()

        cambiandoIndexTab = True
        DGVCargasEstructuras.EndEdit()
        posZonaActual = TCControlZonas.SelectedIndex

        ' A control has a single parent, so adding the grid to the selected page takes it off the
        ' previous one.
        TCControlZonas.SelectedTab.Controls.Add(DGVCargasEstructuras)

        ' The climate items must belong to the new zone before rebinding. The values of column 1
        ' in that zone's rows are descriptions from this list. It relies on posZonaActual, which
        ' is set above.
        RellenarComboBoxDinamicosVariable()
        BSCargasEstructuras.DataMember = DSCargasEstructuras.Tables(posZonaActual).TableName
        BSCargasEstructuras.ResetBindings(True)

        ' An empty zone leaves posFilaActual at -1, meaning no current row.
        If DGVCargasEstructuras.Rows.Count > 0 Then
            posFilaActual = 0
            DGVCargasEstructuras.Rows(0).Cells(0).Selected = True
            HabilitarTodosLosAjustes()
        Else
            posFilaActual = -1
        End If
        VerificarBotonesNavegador()
        cambiandoIndexTab = False
    End Sub


    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ActualizarTabPage()
    End Sub

    ''' <summary>
    ''' Column 1 offers only the climate conditions of the zone in posZonaActual, indexed by zone in
    ''' GetListadoClimas.
    ''' </summary>
    Private Sub RellenarComboBoxDinamicosVariable()

        Dim columnaComboBox As DataGridViewComboBoxColumn
        columnaComboBox = DGVCargasEstructuras.Columns(1)
        columnaComboBox.Items.Clear()

        For Each ccAux As CCondicionClimaNL In Me.parametrosDeCalculoNL.GetCondicionesClimasNL().GetListadoClimas()(posZonaActual)
            columnaComboBox.Items.Add(ccAux.GetDescripcion())
        Next

    End Sub

    ''' <summary>
    ''' The cable column of every adjustment group (12, 17, 22, and so on) gets the same list, in
    ''' this order: a blank entry, the names of the conductors in the line, then the generic cable
    ''' type denominations. These match the texts written by RellenarTablaCargasEstructuras.
    ''' </summary>
    Private Sub RellenarComboBoxDinamicosComun()

        Dim columnaComboBox As DataGridViewComboBoxColumn = Nothing
        For col As Integer = 12 To Me.DGVCargasEstructuras.Columns.Count - 1 Step 5
            columnaComboBox = DGVCargasEstructuras.Columns(col)
            columnaComboBox.Items.Clear()
            columnaComboBox.Items.Add("")

            If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count > 0 Then
                For Each conductorNL As CConductorNL In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()
                    columnaComboBox.Items.Add(conductorNL.GetNombreConReferencia())
                Next
            End If

            For Each denominacion As String In MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS
                columnaComboBox.Items.Add(denominacion)
            Next

        Next

    End Sub

    ''' <summary>
    ''' posClima is the row being entered when called from RowEnter; otherwise the grid's current
    ''' row is used. Up is enabled except on the first row and down except on the last. With 3 rows
    ''' and index 2, up is on and down is off.
    ''' </summary>
    Private Sub VerificarBotonesNavegador(Optional ByVal posClima As Integer = -1)
        If Navegador.Enabled Then
            Dim drActual As DataGridViewRow
            If (posClima <> -1) Then
                drActual = DGVCargasEstructuras.Rows(posClima)
            Else
                drActual = DGVCargasEstructuras.CurrentRow()
            End If


            If DSCargasEstructuras.Tables(posZonaActual).Rows.Count > 0 AndAlso drActual IsNot Nothing Then
                Me.BEliminarCargaEstructura.Enabled = True
                Me.BClonarCargaEstructura.Enabled = True
                Me.BSubirCriterioCarga.Enabled = (If(drActual.Index > 0, True, False))
                Me.BBajarCriterioCarga.Enabled = (If(drActual.Index < Me.DGVCargasEstructuras.Rows.Count - 1, True, False))
            Else
                Me.BEliminarCargaEstructura.Enabled = False
                Me.BBajarCriterioCarga.Enabled = False
                Me.BSubirCriterioCarga.Enabled = False
                Me.BClonarCargaEstructura.Enabled = False
            End If
        End If

    End Sub

    Private Sub DGV_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        VerificarBotonesNavegador()
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        ' Only the displayed text is trimmed, not the stored value. The header row (-1) and DBNull
        ' cells are skipped.
        If (e.RowIndex > -1) AndAlso (e.Value IsNot DBNull.Value) AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    ''' <summary>
    ''' Refuses to leave the current row while its fields are invalid. The check is skipped while
    ''' Cancel has focus, while a row is being deleted, or while the tab is changing.
    ''' eliminandoCargaEstructura is reset after each validation, so it exempts only the validation
    ''' that follows one deletion.
    ''' </summary>
    Private Sub DGV_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        DGVCargasEstructuras.EndEdit()
        If Not BCancelar.Focused AndAlso Not eliminandoCargaEstructura AndAlso Not Me.cambiandoIndexTab AndAlso Not VerificarCamposTupla() Then
            e.Cancel = True
        End If
        eliminandoCargaEstructura = False
    End Sub

    Private Sub BEliminarCargaEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarCargaEstructura.Click
        Dim posCelda As Integer
        Dim posFila As Integer
        ' Picks the row to select after deletion. Deleting the last row selects the one before it.
        ' Otherwise the same index is kept, which now holds the next row. With 3 rows, deleting
        ' index 2 selects 1 and deleting index 0 selects 0. Deleting the only row gives -1 and
        ' selects nothing.
        If DGVCargasEstructuras.CurrentCell.RowIndex = DGVCargasEstructuras.Rows.Count - 1 Then
            posFila = DGVCargasEstructuras.CurrentCell.RowIndex - 1
        Else
            posFila = DGVCargasEstructuras.CurrentCell.RowIndex
        End If
        ' Set before the removal so the RowValidating raised by it does not block the delete.
        Me.eliminandoCargaEstructura = True
        posCelda = DGVCargasEstructuras.CurrentCell.ColumnIndex
        ' The row is removed from the zone's DataTable by its grid index, which relies on the grid
        ' showing the table's rows in table order.
        Me.DSCargasEstructuras.Tables(posZonaActual).Rows.RemoveAt(DGVCargasEstructuras.CurrentCell.RowIndex)
        If posFila >= 0 Then
            DGVCargasEstructuras.Rows(posFila).Cells(posCelda).Selected = True
        End If
        VerificarBotonesNavegador()
    End Sub

    Private Sub BInsertarCargaEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarCargaEstructura.Click
        InsertarCargaEstructura()
    End Sub

    ''' <summary>
    ''' An empty combo column leaves the cell unchanged.
    ''' </summary>
    Private Sub SeleccionarPrimerItemEnComboBox(ByVal posFila As Integer, ByVal posCelda As Integer, ByRef columna As DataGridViewComboBoxColumn)
        If columna.Items.Count > 0 Then
            DGVCargasEstructuras.Rows(posFila).Cells(posCelda).Value = columna.Items.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' The current row is validated once explicitly. The RowValidating handler is detached
    ''' meanwhile, so moving into the new row does not validate the old one again. It is reattached
    ''' on every path, even when validation fails and nothing is added.
    ''' </summary>
    Private Sub InsertarCargaEstructura()

        DGVCargasEstructuras.EndEdit()
        RemoveHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
        If VerificarCamposTupla() Then
            ' The new DataTable row appears in the grid at index Rows.Count taken before the Add.
            Dim posFila As Integer = DGVCargasEstructuras.Rows.Count()
            Me.DSCargasEstructuras.Tables(posZonaActual).Rows.Add()
            Dim dgvRow As DataGridViewRow = DGVCargasEstructuras.Rows(posFila)
            ' The numeric columns 4 to 9 start at 0 and the tower type list starts empty.
            For col As Integer = 4 To 9
                dgvRow.Cells(col).Value = 0
            Next
            dgvRow.Cells(10).Value = ""
            SeleccionarPrimerItemEnComboBox(posFila, 1, Me.CasoDeClimaDataGridViewComboBoxColumn)
            SeleccionarPrimerItemEnComboBox(posFila, 2, Me.CondicionesDelCableDataGridViewComboBoxColumn)
            SeleccionarPrimerItemEnComboBox(posFila, 3, Me.DireccionesDelVientoDataGridViewComboBoxColumn)
            ' The first item of column 11 is entry 0 of AJUSTE_CABLES_CRITERIOS_CARGAS, which
            ' corresponds to loads being adjusted.
            SeleccionarPrimerItemEnComboBox(posFila, 11, Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn)
            HabilitarAjustes(posFila, True, True)
            ' The cursor is placed on the description, the first cell, and edit mode opens there.
            DGVCargasEstructuras.CurrentCell = dgvRow.Cells(0)
            DGVCargasEstructuras.RefreshEdit()
            DGVCargasEstructuras.BeginEdit(True)
            VerificarBotonesNavegador()
        End If
        AddHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
    End Sub

    Private Sub DGV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        VerificarBotonesNavegador(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Each column is first auto-sized to its displayed cells within the minimum widths below. The
    ''' computed width is then frozen by switching AutoSizeMode to None, so the user can resize
    ''' columns afterwards.
    ''' </summary>
    Private Sub AjustarAnchoColumnasDGV()
        Dim anchoColActual As Integer

        'Ajusto todas las columnas estáticas para que se redimensionen al mínimo
        For col As Integer = 0 To Me.DGVCargasEstructuras.Columns.Count - 1
            Me.DGVCargasEstructuras.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next

        For col As Integer = 0 To Me.DGVCargasEstructuras.Columns.Count - 1
            Select Case col
                Case 3
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 220
                Case 11
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 80
                ' Cable column of each adjustment group.
                Case 12, 17, 22, 27, 32, 37, 42, 47, 52, 57, 62, 67
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 150
                Case 1, 10
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 140
                ' Column 2, and the "applies to" column of each adjustment group.
                Case 2, 13, 18, 23, 28, 33, 38, 43, 48, 53, 58, 63, 68
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 170
                ' Type column of each adjustment group.
                Case 14, 19, 24, 29, 34, 39, 44, 49, 54, 59, 64, 69
                    Me.DGVCargasEstructuras.Columns(col).MinimumWidth = 190
            End Select
        Next

        For col As Integer = 0 To Me.DGVCargasEstructuras.Columns.Count - 1
            anchoColActual = Me.DGVCargasEstructuras.Columns(col).Width
            Me.DGVCargasEstructuras.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Me.DGVCargasEstructuras.Columns(col).Width = anchoColActual
        Next

        Me.DGVCargasEstructuras.AllowUserToResizeColumns = True

    End Sub


    ''' <summary>
    ''' Event handlers are removed before the grid and DataSet are emptied, so the removal does not
    ''' run row handlers on a half-cleared grid.
    ''' </summary>
    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
        EliminarEventosEnDGV()
        ' Mono keeps the grid's current cell across the rows dropped below and fails on it when
        ' the form is shown again.
        DGVCargasEstructuras.CurrentCell = Nothing
        ' The extra zone tables are dropped so the next Cargar can clone them again. Adding a
        ' table with an existing name to a DataSet raises an exception.
        EliminarDataSetInnecesarios()
    End Sub

    Private Sub EliminarEventosEnDGV()
        RemoveHandler DGVCargasEstructuras.RowsRemoved, AddressOf DGV_RowsRemoved
        RemoveHandler DGVCargasEstructuras.CellFormatting, AddressOf DGV_CellFormatting
        RemoveHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
        RemoveHandler DGVCargasEstructuras.RowEnter, AddressOf DGV_RowEnter
    End Sub

    ''' <summary>
    ''' Only Tables(0) is kept, with its rows cleared. It is re-added after Tables.Clear so the
    ''' designer binding still finds it.
    ''' </summary>
    Private Sub EliminarDataSetInnecesarios()
        Dim dataTableAux As DataTable = DSCargasEstructuras.Tables(0)
        Me.DSCargasEstructuras.Tables.Clear()
        dataTableAux.Clear()
        Me.DSCargasEstructuras.Tables.Add(dataTableAux)
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so later checks only see rows that
    ''' passed the earlier ones.
    ''' </summary>
    Private Function VerificarCamposTupla()
        'Sólo verifica la linea actual
        DGVCargasEstructuras.EndEdit()
        If Not ExistenCamposObligatoriosVacios() AndAlso Not ExisteDescripcionDuplicada() AndAlso CamposNumericosCorrectos() AndAlso ValidarCasosParticularesDGV() Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' EndEdit commits the cell being edited before the check. If any zone holds an invalid row the
    ''' method returns and the dialog stays open. Otherwise changes are accepted on every table,
    ''' Guardar stores them, and setting DialogResult closes the modal form.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        DGVCargasEstructuras.EndEdit()
        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TCControlZonas, Function() DGVCargasEstructuras, 0, AddressOf DGV_Row_Validating) Then Exit Sub
        For Each dataTableAux As DataTable In Me.DSCargasEstructuras.Tables
            dataTableAux.AcceptChanges()
        Next
        Guardar()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
