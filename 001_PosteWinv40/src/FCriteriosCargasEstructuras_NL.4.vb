' Edits structural load criteria in a DataGridView backed by DSCargasEstructuras, which holds one
' DataTable per zone, and Guardar rebuilds listadoCargasEstructuras from those tables as
' CCargaEstructuraNL objects. Each row has fixed columns 0 to 11, then twelve adjustment groups of
' five columns starting at column 12: cable, applies-to, type, value 1 and value 2.
' EditingControlShowing attaches handlers to the grid's editing control, and these handlers share
' state through posFilaActual, celdaSeAjustan, indexSeAjustan and celdaTipoAjuste. Column 11
' switches all group cells on or off, each type column locks or unlocks its two value cells, and
' numeric columns filter keystrokes. Option Compare Text makes the = and Select Case string
' comparisons below case-insensitive.
Option Compare Text

Imports MClases_Genericas_NL

Partial Public Class FCriteriosCargasEstructuras_NL
    Inherits Form

    ''' <summary>
    ''' Counts adjustments by testing the applies-to cell of each group (columns 13, 18, 23 and so
    ''' on). For example, if columns 13 and 18 hold text and 23 onward are blank, the result is 2.
    ''' Guardar relies on the filled groups being contiguous from column 12, which
    ''' ExistenCamposObligatoriosVacios enforces.
    ''' </summary>
    Private Function GetNumAjustesEnFila(ByRef fila As DataRow) As Integer
        Dim numAjustes As Integer = 0

        Dim filaArray As Object() = fila.ItemArray

        ' Step 5 moves from one five-column group to the next. The loop stops at the row's last
        ' column, so the number of groups checked follows the table's width.
        For i As Integer = 13 To filaArray.Count - 1 Step 5
            If Not IsDBNull(filaArray(i)) AndAlso Not String.IsNullOrEmpty(filaArray(i)) Then
                numAjustes += 1
            End If
        Next

        Return numAjustes

    End Function


    ''' <summary>
    ''' Table index i is the zone index. It selects both the target list and the climate set passed
    ''' to GetClima, so the two collections must have the same zone order.
    ''' </summary>
    Private Sub Guardar()
        ' Commits any value still held by the editing control, so that the last edited cell
        ' reaches the DataTable before it is read.
        DGVCargasEstructuras.EndEdit()

        For i As Integer = 0 To listadoCargasEstructuras.Count - 1
            With listadoCargasEstructuras(i)
                ' Each zone's list is cleared and fully rebuilt from its table, so rows deleted in
                ' the grid disappear from the model.
                .Clear()

                For Each fila As DataRow In DSCargasEstructuras.Tables(i).Rows

                    Dim cargaEstr As New CCargaEstructuraNL()
                    With cargaEstr
                        .SetDescripcion(fila(0).ToString())

                        .SetCondicionClima(parametrosDeCalculoNL.GetCondicionesClimasNL().GetClima(i, fila(1).ToString()))

                        ' Array.IndexOf returns -1 when the text is not one of the listed options,
                        ' and that -1 is stored unchanged.
                        .SetCondicionCable(Array.IndexOf(CONDICIONES_CABLE_NL, fila(2).ToString()))

                        .SetDireccionViento(Array.IndexOf(DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS, fila(3).ToString()))

                        ' CDbl parses with the current culture. ValidarCaracteres turns a typed
                        ' '.' into ',' so that numeric input matches that format.
                        .SetAnguloViento(CDbl(fila(4).ToString()))

                        .SetFactorCargaFuerzasVerticales(CDbl(fila(5).ToString()))
                        .SetFactorCargaFuerzasSegunViento(CDbl(fila(6).ToString()))
                        .SetFactorCargaLongitudinalSegunTension(CDbl(fila(7).ToString()))
                        .SetFactorCargaTransversalSegunTension(CDbl(fila(8).ToString()))

                        .SetCoeficienteSeguridadTorre(CDbl(fila(9).ToString()))
                        .GetListadoTiposTorreAplicados().Clear()

                        ' The applied tower types are stored as one comma-separated string. Each
                        ' name is mapped to a position through GetPosicionTipoApoyoNL, and that
                        ' position indexes the list of support types.
                        For Each str As String In fila(10).ToString.Split(",")
                            .GetListadoTiposTorreAplicados().Add(parametrosDeCalculoNL.GetTiposYFuncionesApoyosNL()(parametrosDeCalculoNL.GetPosicionTipoApoyoNL(str)))
                        Next

                        ' Adjustments are only read when column 11 holds the first option of
                        ' AJUSTE_CABLES_CRITERIOS_CARGAS. Otherwise columns 12 onward are ignored.
                        .SetSeAjustanCargas(fila(11).ToString.Equals(AJUSTE_CABLES_CRITERIOS_CARGAS(0)))

                        If .GetSeAjustanCargas() Then
                            ' ii points at the cable column of the current group. Offsets +1 to +4
                            ' are applies-to, type, value 1 and value 2.
                            Dim ii As Integer = 12
                            Dim ajustes As List(Of CAjusteCargaEstructuraNL) = .GetAjustesCargas()

                            ' Reads exactly as many groups as GetNumAjustesEnFila counts, always
                            ' starting at column 12. A blank group followed by a filled one would
                            ' therefore be read wrongly, which is why the sequential rule is
                            ' checked before saving.
                            For j As Integer = 0 To GetNumAjustesEnFila(fila) - 1

                                Dim ajuste As New CAjusteCargaEstructuraNL()
                                With ajuste

                                    Select Case fila(ii).ToString()
                                        Case DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(0) 'TODOS
                                            .SetCable(Nothing)
                                            .SetTipoDeCable(ETipoDeCable.TODOS)

                                        Case DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(1) 'CONDUCTORES
                                            .SetCable(Nothing)
                                            .SetTipoDeCable(ETipoDeCable.CONDUCTORES)

                                        Case DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(2) 'HILOS DE TIERRA
                                            .SetCable(Nothing)
                                            .SetTipoDeCable(ETipoDeCable.HILOS_TIERRA)


                                        Case "" 'Comprobacion para cadena vacia
                                            .SetTipoDeCable(ETipoDeCable.VACIO)
                                            .SetCable(Nothing)

                                        Case Else 'Cuando haya seleccionado uno en concreto.
                                            ' A specific cable is resolved through its position in
                                            ' the column's combo items, shifted down by one. For
                                            ' example, an item at combo index 3 selects element 2
                                            ' of GetListadoConductoresEnLinea.
                                            .SetCable(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(DirectCast(DGVCargasEstructuras.Columns(ii), DataGridViewComboBoxColumn).Items.IndexOf(fila(ii).ToString()) - 1))
                                            .SetTipoDeCable(ETipoDeCable.CABLE_ESPECIFICO_EN_LINEA)

                                    End Select

                                    .SetSeAplicaA(Array.IndexOf(SE_APLICA_A_CRITERIOS_CARGAS, fila(ii + 1).ToString()))

                                    .SetTipo(Array.IndexOf(TIPO_AJUSTE_CRITERIOS_CARGAS, fila(ii + 2).ToString()))

                                    ' Blank values become 0. This covers value 2 when it was
                                    ' cleared for adjustment types that only use value 1.
                                    If Not String.IsNullOrEmpty(fila(ii + 3)) Then
                                        .SetValor1_Porcentaje(CDbl(fila(ii + 3).ToString()))
                                    Else
                                        .SetValor1_Porcentaje(0)
                                    End If

                                    If Not String.IsNullOrEmpty(fila(ii + 4)) Then
                                        .SetValor2_Cantidad(CDbl(fila(ii + 4).ToString()))
                                    Else
                                        .SetValor2_Cantidad(0)
                                    End If

                                End With

                                ajustes.Add(ajuste)

                                ii = ii + 5

                            Next

                        End If

                    End With

                    .Add(cargaEstr)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' Only the displayed text is trimmed; the stored cell value keeps its spaces. RowIndex -1 is
    ''' the header row, which is skipped.
    ''' </summary>
    Private Sub DGVCargasEstructuras_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVCargasEstructuras.CellFormatting
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim()
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses its editing controls, so handlers from the previous edit are detached first.
    ''' Without this they would pile up and fire several times per keystroke or selection.
    ''' </summary>
    Private Sub ControlCelda(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVCargasEstructuras.EditingControlShowing
        posFilaActual = DGVCargasEstructuras.CurrentCell.RowIndex

        'Quitar eventos KeyPress de cada Textbox
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteres

        'Quitar eventos SelectedIndexChanged
        If celdaTipoAjuste IsNot Nothing Then RemoveHandler celdaTipoAjuste.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarTipoAjuste

        Select Case DGVCargasEstructuras.CurrentCell.ColumnIndex
            ' The "se ajustan" combo. Its current index is remembered so that
            ' ActualizarDatosAlCambiarSeAjustan_Event reacts only to a real change. Its handlers
            ' are removed in LeaveCell_Event rather than at the top of this method.
            Case 11
                celdaSeAjustan = TryCast(DGVCargasEstructuras.EditingControl, ComboBox)

                If celdaSeAjustan IsNot Nothing Then
                    indexSeAjustan = celdaSeAjustan.SelectedIndex
                    AddHandler celdaSeAjustan.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarSeAjustan_Event
                    AddHandler celdaSeAjustan.Leave, AddressOf LeaveCell_Event
                End If

                celdaTipoAjuste = Nothing
            ' The type column of each of the twelve adjustment groups (12 + 2 + 5k).
            Case 14, 19, 24, 29, 34, 39, 44, 49, 54, 59, 64, 69
                celdaTipoAjuste = TryCast(DGVCargasEstructuras.EditingControl, ComboBox)

                If celdaTipoAjuste IsNot Nothing Then
                    AddHandler celdaTipoAjuste.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarTipoAjuste
                End If

                celdaSeAjustan = Nothing
            ' Numeric columns: the angle and factors (4 to 9), and value 1 and value 2 of each
            ' group.
            Case 4, 5, 6, 7, 8, 9, 15, 16, 20, 21, 25, 26, 30, 31, 35, 36, 40, 41, 45, 46, 50, 51, 55, 56, 60, 61, 65, 66, 70, 71
                AddHandler e.Control.KeyPress, AddressOf ValidarCaracteres

                celdaSeAjustan = Nothing
                celdaTipoAjuste = Nothing
            Case Else
                celdaSeAjustan = Nothing
                celdaTipoAjuste = Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Backspace always passes. A '.' is rewritten to ','. Any other character that is not a digit
    ''' or ',' is discarded by setting Handled.
    ''' </summary>
    Private Sub ValidarCaracteres(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar <> vbBack Then
            If e.KeyChar = "." Then
                e.KeyChar = ","
            Else
                Select Case DGVCargasEstructuras.CurrentCell.ColumnIndex
                    ' The angle column and every value 2 column also accept '-'. For example, '-'
                    ' is kept in column 16 but blocked in column 5 and in value 1 columns such as
                    ' 15.
                    Case 4, 16, 21, 26, 31, 36, 41, 46, 51, 56, 61, 66, 71
                        If e.KeyChar <> "," AndAlso Not Char.IsNumber(e.KeyChar) AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> vbBack Then
                            e.Handled = True
                        End If
                    Case Else
                        If e.KeyChar <> "," AndAlso Not Char.IsNumber(e.KeyChar) Then
                            e.Handled = True
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub LeaveCell_Event(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler celdaSeAjustan.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarSeAjustan_Event
        RemoveHandler celdaSeAjustan.Leave, AddressOf LeaveCell_Event
    End Sub

    ''' <summary>
    ''' Fires whenever the combo selection changes. Comparing against indexSeAjustan means that
    ''' choosing the same option again does not reset the row.
    ''' </summary>
    Private Sub ActualizarDatosAlCambiarSeAjustan_Event(sender As Object, ByVal e As EventArgs)
        Dim filaActual As Integer = DGVCargasEstructuras.CurrentRow.Index

        If celdaSeAjustan IsNot Nothing AndAlso celdaSeAjustan.SelectedIndex <> indexSeAjustan Then
            ' Index 0 enables the group cells and fills them with defaults. Any other index locks
            ' them and clears them, because insertarValores is True.
            HabilitarAjustes(filaActual, celdaSeAjustan.SelectedIndex = 0, True)
            indexSeAjustan = celdaSeAjustan.SelectedIndex
        End If

    End Sub

    Private Sub ActualizarDatosAlCambiarTipoAjuste(sender As Object, ByVal e As EventArgs)
        Select Case DGVCargasEstructuras.CurrentCell.ColumnIndex
            Case 14, 19, 24, 29, 34, 39, 44, 49, 54, 59, 64, 69
                If celdaTipoAjuste IsNot Nothing AndAlso DGVCargasEstructuras.CurrentRow.Index = posFilaActual Then
                    ' The handler is detached while HabilitarValoresEnAjuste runs, because that
                    ' method writes the cell and restarts editing, which could otherwise call this
                    ' handler again.
                    RemoveHandler celdaTipoAjuste.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarTipoAjuste
                    HabilitarValoresEnAjuste(posFilaActual, DGVCargasEstructuras.CurrentCell.ColumnIndex, True)
                    AddHandler celdaTipoAjuste.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarTipoAjuste
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The type is read from the open combo when requested, so that a choice not yet committed is
    ''' used. Otherwise it comes from the cell. Writing it back to the cell commits it before the
    ''' value cells are changed.
    ''' </summary>
    Private Sub HabilitarValoresEnAjuste(posFilaActual As Integer, posColumna As Integer, Optional obtenerDeCeldaComboBox As Boolean = False)
        Dim tipoAjuste As String = ""

        If celdaTipoAjuste IsNot Nothing AndAlso obtenerDeCeldaComboBox Then
            tipoAjuste = celdaTipoAjuste.Text
        Else
            If IsDBNull(DGVCargasEstructuras.Rows(posFilaActual).Cells(posColumna).Value) Then
                tipoAjuste = ""
            Else
                tipoAjuste = CStr(DGVCargasEstructuras.Rows(posFilaActual).Cells(posColumna).Value)
            End If
        End If

        DGVCargasEstructuras.Rows(posFilaActual).Cells(posColumna).Value = tipoAjuste

        Dim celdaValor1 As DataGridViewCell = DGVCargasEstructuras.Rows(posFilaActual).Cells(posColumna + 1)
        Dim celdaValor2 As DataGridViewCell = DGVCargasEstructuras.Rows(posFilaActual).Cells(posColumna + 2)

        If DGVCargasEstructuras.IsCurrentRowDirty Then
            DGVCargasEstructuras.EndEdit()
        End If

        ' An empty type leaves nothing to enter, so both value cells are blanked, greyed and
        ' locked.
        If String.IsNullOrEmpty(tipoAjuste) Then
            celdaValor1.Value = ""
            ColorearCelda(celdaValor1, True)
            celdaValor1.ReadOnly = True

            celdaValor2.Value = ""
            ColorearCelda(celdaValor2, True)
            celdaValor2.ReadOnly = True
        Else
            ' Value 1 is set to 0 only when it was locked before. A value already typed survives a
            ' switch between two non-empty types.
            If celdaValor1.ReadOnly Then
                celdaValor1.Value = 0
            End If
            celdaValor1.ReadOnly = False
            ColorearCelda(celdaValor1, False)

            ' The first type in TIPO_AJUSTE_CRITERIOS_CARGAS uses only value 1, so value 2 is
            ' cleared and locked. Other types unlock value 2 and default it to 0 when blank.
            Dim esAjusteCoefOHilo As Boolean = tipoAjuste.Equals(TIPO_AJUSTE_CRITERIOS_CARGAS(0))

            If esAjusteCoefOHilo Then
                celdaValor2.Value = ""
            Else
                If IsDBNull(celdaValor2.Value) OrElse String.IsNullOrEmpty(celdaValor2.Value) Then
                    celdaValor2.Value = 0
                End If
            End If

            ColorearCelda(celdaValor2, esAjusteCoefOHilo)
            celdaValor2.ReadOnly = esAjusteCoefOHilo

        End If

        ' Reopens editing on the current cell with its text selected, after the EndEdit above
        ' closed it.
        DGVCargasEstructuras.BeginEdit(True)

    End Sub

    ''' <summary>
    ''' Checks only the table of the zone currently shown (posZonaActual). Descriptions are compared
    ''' pairwise after trimming and upper-casing, so " Viento" and "VIENTO" count as duplicates. The
    ''' first clash found is reported and stops the search. A table with fewer than two rows returns
    ''' False.
    ''' </summary>
    Private Function ExisteDescripcionDuplicada() As Boolean

        Dim tabla As DataTable = DSCargasEstructuras.Tables(posZonaActual)

        For i As Integer = 0 To tabla.Rows.Count - 2

            Dim fila As DataRow = tabla.Rows(i)

            For j As Integer = i + 1 To tabla.Rows.Count - 1
                If Trim(UCase(fila(0).ToString())).Equals(Trim(UCase(tabla.Rows(j)(0).ToString()))) Then
                    MsgBox(String.Format("El campo '{0}' ha de ser único. Valor '{1}' duplicado.", DGVCargasEstructuras.Columns(0).HeaderText, Trim(fila(0).ToString())), MsgBoxStyle.Critical, String.Format("{0} duplicada", DGVCargasEstructuras.Columns(0).HeaderText))
                    Return True
                End If
            Next
        Next

        Return False

    End Function

    ''' <summary>
    ''' Restores the locked or unlocked state of every row from its column 11 value without changing
    ''' any data, since insertarValores is False.
    ''' </summary>
    Private Sub HabilitarTodosLosAjustes()
        For i As Integer = 0 To DGVCargasEstructuras.Rows.Count - 1
            HabilitarAjustes(i, Array.IndexOf(AJUSTE_CABLES_CRITERIOS_CARGAS, DGVCargasEstructuras.Rows(i).Cells(11).Value) = 0, False)
        Next
    End Sub

    ''' <summary>
    ''' When enabled, every column from 12 to the last becomes editable. With insertarValores, combo
    ''' cells take their column's first item and other cells are blanked.
    ''' ComprobarHabilitarValoresAjustesEnTupla then locks again any value cells that the group's
    ''' type does not allow.
    ''' </summary>
    Private Sub HabilitarAjustes(posFilaActual As Integer, habil As Boolean, insertarValores As Boolean)
        Dim celda As DataGridViewCell = Nothing
        Dim ii As Integer, fin As Integer, i As Integer

        If habil Then
            ii = 12
            fin = DGVCargasEstructuras.ColumnCount - 1
            While ii <= fin
                celda = DGVCargasEstructuras.Rows(posFilaActual).Cells(ii)

                If insertarValores Then
                    If celda.GetType() = GetType(DataGridViewComboBoxCell) Then
                        celda.Value = DirectCast(DGVCargasEstructuras.Columns(ii), DataGridViewComboBoxColumn).Items.Item(0)
                    Else
                        celda.Value = ""
                    End If
                End If

                celda.ReadOnly = False
                ColorearCelda(celda, False)

                ii += 1
            End While

            ComprobarHabilitarValoresAjustesEnTupla(posFilaActual)
        Else
            ' When disabled, every adjustment cell is greyed and locked. Values are cleared only
            ' when insertarValores is True.
            i = 12

            fin = DGVCargasEstructuras.ColumnCount - 1
            While i <= fin
                celda = DGVCargasEstructuras.Rows(posFilaActual).Cells(i)
                If insertarValores Then
                    celda.Value = ""
                End If
                celda.ReadOnly = True
                ColorearCelda(celda, True)

                i += 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Applies the type rules to all twelve groups by reading the type cells themselves, since
    ''' obtenerDeCeldaComboBox is left False. This needs the grid to have at least 72 columns.
    ''' </summary>
    Private Sub ComprobarHabilitarValoresAjustesEnTupla(posFila As Integer)
        HabilitarValoresEnAjuste(posFila, 14)
        HabilitarValoresEnAjuste(posFila, 19)
        HabilitarValoresEnAjuste(posFila, 24)
        HabilitarValoresEnAjuste(posFila, 29)
        HabilitarValoresEnAjuste(posFila, 34)
        HabilitarValoresEnAjuste(posFila, 39)
        HabilitarValoresEnAjuste(posFila, 44)
        HabilitarValoresEnAjuste(posFila, 49)
        HabilitarValoresEnAjuste(posFila, 54)
        HabilitarValoresEnAjuste(posFila, 59)
        HabilitarValoresEnAjuste(posFila, 64)
        HabilitarValoresEnAjuste(posFila, 69)

    End Sub

    ''' <summary>
    ''' Color.Empty removes the cell's own back colour, so the cell falls back to the grid's default
    ''' style.
    ''' </summary>
    Private Sub ColorearCelda(ByRef celda As DataGridViewCell, esSoloLectura As Boolean)
        If esSoloLectura Then
            celda.Style.BackColor = Color.LightGray
        Else
            celda.Style.BackColor = Color.Empty
        End If

    End Sub

    ''' <summary>
    ''' Having this handler, even an empty one, stops the DataGridView from showing its default
    ''' error dialog when a cell value cannot be formatted or parsed.
    ''' </summary>
    Private Sub DGVCargasEstructuras_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVCargasEstructuras.DataError
    End Sub

    ''' <summary>
    ''' Selects the first cell and sets posFilaActual, or -1 when there are no rows, after
    ''' ActualizarTabPage. The grid events are attached only after that.
    ''' </summary>
    Private Sub FCriteriosCargasEstructuras_NL_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ActualizarTabPage()

        If DGVCargasEstructuras.Rows.Count > 0 Then
            posFilaActual = 0
            DGVCargasEstructuras.Rows(0).Cells(0).Selected = True
        Else
            posFilaActual = -1
        End If

        InsertarEventosAlDGV()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks only the current row. It returns True after showing a message and selecting the
    ''' offending cell, or False when the row is complete.
    ''' </summary>
    Private Function ExistenCamposObligatoriosVacios() As Boolean

        If DGVCargasEstructuras.CurrentRow IsNot Nothing Then

            'Primero comprueba los campos correspondientes a la descripción y condiciones del viento 
            For i As Integer = 0 To 11
                ' Any exception while reading a cell, such as converting a DBNull value for Trim,
                ' is treated as an empty field.
                Try
                    If Not DGVCargasEstructuras.CurrentRow.Cells(i).ReadOnly AndAlso String.IsNullOrEmpty(Trim(DGVCargasEstructuras.CurrentRow.Cells(i).Value)) Then
                        MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCargasEstructuras.Columns(i).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                        DGVCargasEstructuras.CurrentRow.Cells(i).Selected = True
                        Return True
                    End If
                Catch
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCargasEstructuras.Columns(i).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")

                    If (Not DGVCargasEstructuras.CurrentRow.Cells(i).Selected) Then
                        DGVCargasEstructuras.CurrentRow.Cells(i).Selected = True
                    End If

                    Return True

                End Try
            Next

            'Según la elección en el campo Se ajustan, comprueba si han de haber ajustes
            If DGVCargasEstructuras.CurrentRow.Cells(11).Value.ToString().Equals(AJUSTE_CABLES_CRITERIOS_CARGAS(0)) Then
                ' Becomes True at the first group whose cable, applies-to and type are all blank.
                ' For example, if groups at 12 and 22 are filled but 17 is blank, the group at 22
                ' triggers the "secuencial" error. This is the rule that lets Guardar read groups
                ' by count.
                Dim primerAjusteVacio As Boolean = False

                For i As Integer = 12 To DGVCargasEstructuras.ColumnCount - 1 Step 5
                    If String.IsNullOrEmpty(DGVCargasEstructuras.CurrentRow.Cells(i).Value.ToString()) AndAlso
                                    String.IsNullOrEmpty(DGVCargasEstructuras.CurrentRow.Cells(i + 1).Value.ToString()) AndAlso
                                        String.IsNullOrEmpty(DGVCargasEstructuras.CurrentRow.Cells(i + 2).Value.ToString()) Then

                        primerAjusteVacio = True
                    Else
                        If primerAjusteVacio Then
                            MsgBox("Los ajustes se han de insertar de forma secuencial.", MsgBoxStyle.Critical, "Error en distancia respecto al origen")
                            Return True
                        End If

                        ' Checks applies-to, type, value 1 and value 2 of a group that has been
                        ' started. Because AndAlso binds tighter than OrElse, a cell passes if it
                        ' is read-only or holds non-blank text.
                        For j As Integer = i + 1 To i + 4
                            If DGVCargasEstructuras.CurrentRow.Cells(j).ReadOnly OrElse Not IsDBNull(DGVCargasEstructuras.CurrentRow.Cells(j).Value) AndAlso Not String.IsNullOrEmpty(Trim(DGVCargasEstructuras.CurrentRow.Cells(j).Value)) Then
                            Else
                                DGVCargasEstructuras.CurrentRow.Cells(j).Selected = True
                                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCargasEstructuras.Columns(j).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                                Return True

                            End If

                        Next

                    End If

                Next
            End If

        End If

        Return False

    End Function

End Class
