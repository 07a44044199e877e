' Lets the user edit, one conductor at a time, which cantons use that conductor and the cable
' condition and tense of each of its climate conditions. Cargar builds one DataTable per conductor
' in DSCantones, with four fixed columns followed by a group of four columns per condition.
' Picking a conductor in the list box points BSCantones at that table, and ActualizarPagina then
' restyles the grid. Leaving a row runs ValidarCanton, which checks the row and copies the
' availability tick into the canton at once. Aceptar rechecks and checks cable counts before
' Guardar writes conditions and tenses back, while closing without OK restores availability from
' the rows' original values; text comparisons in this file ignore case under Option Compare Text.
Option Compare Text

Public Class FListadoCantonesNL

#Region "Atributos"

    ''' <summary>
    ''' Cantons read from General on each load; index i is the same canton as row i of every
    ''' conductor's DataTable and of the grid.
    ''' </summary>
    Private listadoCantonesNL As List(Of CCantonNL)
    ''' <summary>
    ''' Last list index for which a page was built; it starts at -1 so that selecting index 0 in
    ''' Shown counts as a change.
    ''' </summary>
    Private selectedIndexCond_OLD As Integer = -1
    ''' <summary>
    ''' Lets EscalarFormulario run only on the first Load, not on later shows of the same form.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Text colour of each list box item, keyed by item index: the conductor colour for function
    ''' index 0, and the earth-wire colour otherwise.
    ''' </summary>
    Private colores As New Dictionary(Of Integer, Color)()

#End Region

#Region "Constructora"

    Public Sub New()

        InitializeComponent()
        ' Double buffering and user painting reduce flicker while the grid and the owner-drawn
        ' list repaint.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' The grid stays bound to BSCantones; only the BindingSource's DataMember changes between
        ' conductors.
        Me.DGVCantones.DataSource = Me.BSCantones

    End Sub

#End Region

#Region "Carga del formulario"

    Private Sub FListadoCantones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Cargar adds colours with the current count as key, so clearing first makes keys start
        ' again at 0 and match the rebuilt list box indices.
        colores.Clear()
        ' Escape in ProcessCmdKey turns validation off, so it is turned back on for each new load.
        Me.DGVCantones.CausesValidation = True
        FormFade(Me, "in")
        Cargar()
    End Sub

    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult
        Return MyBase.ShowDialog()
    End Function

#End Region

#Region "ACCIONES del formulario"

    ''' <summary>
    ''' Rebuilds DSCantones with one table per conductor, in the order of
    ''' General.GetListadoConductoresEnLinea, so table index, list box index and availability index
    ''' agree. Fixed columns 0-3 hold the number, the support pair, the zone and availability; each
    ''' condition group holds climate, cable condition text, tense and tense type. The group count
    ''' is the largest number of conditions any canton has for that conductor. For example, counts
    ''' of 2 and 1 in two cantons give 4 + 8 = 12 columns, and the second canton leaves columns 8-11
    ''' empty.
    ''' </summary>
    Private Sub Cargar()

        Dim auxCanton As CCantonNL = Nothing
        Dim auxListadoCondsEnLinea As List(Of CCondicionesCablesEnLineaNL) = Nothing
        Dim auxDT As DataTable = Nothing
        Dim auxColumn As DataColumn = Nothing
        Dim auxFilaDT As DataRow = Nothing
        Dim colIndex As Integer = 0    'Posición de la primera columna tipo Cond.

        listadoCantonesNL = General.GetListadoCantonesNL()

        'Añadimos Condcutores al LB y creamos su DataTable asociado
        Me.LBConductores.Items.Clear()
        Me.DSCantones.Tables.Clear()
        For cont As Integer = 0 To General.GetListadoConductoresEnLinea().Count - 1
            Dim auxConductor As CConductorNL = General.GetListadoConductoresEnLinea()(cont)

            Me.colores.Add(Me.colores.Count(), If(auxConductor.GetIndexFuncionCable() = 0, COLOR_CONDUCTOR_TEXTO_LISTADO_CANTONES, COLOR_HILOTIERRA_TEXTO_LISTADO_CANTONES))

            Me.LBConductores.Items.Add(auxConductor.GetNombreConReferencia() & " (" & CStr(auxConductor.GetNumCables) & ")")

            ' The table is named after the conductor, and ActualizarPagina selects it by this name
            ' through DataMember.
            auxDT = New DataTable(auxConductor.GetNombreConReferencia())
            auxDT.Columns.Add(CAMPOS_TABLA_CANTONES_NL(0), Type.GetType("System.String"))
            auxDT.Columns.Add(CAMPOS_TABLA_CANTONES_NL(1), Type.GetType("System.String"))
            auxDT.Columns.Add(CAMPOS_TABLA_CANTONES_NL(2), Type.GetType("System.String"))
            auxDT.Columns.Add(CAMPOS_TABLA_CANTONES_NL(3), Type.GetType("System.Boolean"))

            'Obtenemos el número máximo de condiciones por conductor para crear las columnas posteriormente.
            Dim maxNumCondPorConductora As Integer = 0

            For Each auxCantonNL In listadoCantonesNL

                Dim auxContCondPorConductor As Integer = 0

                For Each auxCondEnLinea As CCondicionesCablesEnLineaNL In auxCantonNL.GetListadoCondicionesCablesEnLinea()
                    If auxConductor Is auxCondEnLinea.GetCable() Then
                        auxContCondPorConductor = auxContCondPorConductor + 1
                    End If
                Next

                If auxContCondPorConductor > maxNumCondPorConductora Then
                    maxNumCondPorConductora = auxContCondPorConductor
                End If

            Next

            'Añadimos en el DataTable las columnas restantes:
            For cont2 As Integer = 1 To (maxNumCondPorConductora * 4)
                ' These columns get default names, and RenombrarColumnasDGV sets their grid
                ' headers.
                auxDT.Columns.Add(New DataColumn())
            Next

            'Rellenamos DataTable
            For cont2 As Integer = 0 To listadoCantonesNL.Count - 1

                auxCanton = listadoCantonesNL(cont2)

                auxFilaDT = auxDT.NewRow()
                ' One-based canton number shown in column 0; VerificarCantidadDeCablesEnCanton
                ' reports failures with the same number.
                auxFilaDT(0) = cont2 + 1
                auxFilaDT(1) = General.GetListadoApoyos()(auxCanton.GetIndexApoyoInicial()).GetDenominacion() & " - " & General.GetListadoApoyos()(auxCanton.GetIndexApoyoFinal()).GetDenominacion()
                ' The zone comes from the right catenary (argument -2) of the canton's starting
                ' support; RellenarComboBox takes the zone index the same way.
                auxFilaDT(2) = General.GetListadoApoyos()(auxCanton.GetIndexApoyoInicial()).GetCatenariaDER(-2).GetTextZona()
                ' Column 3 is this conductor's availability flag, indexed by the conductor's
                ' position in the line list.
                auxFilaDT(3) = auxCanton.GetConductoresDisponibles()(cont)

                auxListadoCondsEnLinea = auxCanton.GetListadoCondicionesCablesEnLinea()
                ' Matching conditions fill groups from left to right in list order, and Guardar
                ' reads them back in the same order, so group k holds the k-th matching condition.
                colIndex = 4

                For Each auxCondEnLinea As CCondicionesCablesEnLineaNL In auxListadoCondsEnLinea
                    If auxCondEnLinea.GetCable() Is auxConductor Then

                        auxFilaDT(colIndex) = auxCondEnLinea.GetCondicionClima().GetDescripcion()
                        ' Cable condition and tense type are stored as texts from the lookup
                        ' arrays; Guardar turns the condition text back into its array position.
                        auxFilaDT(colIndex + 1) = CONDICIONES_CABLE_NL(auxCondEnLinea.GetCondicionCable())
                        auxFilaDT(colIndex + 2) = auxCondEnLinea.GetTense()
                        auxFilaDT(colIndex + 3) = TIPOS_TENSE_CRITERIOS_TRACCION(auxCondEnLinea.GetTipoTense())

                        colIndex = colIndex + 4

                    End If
                Next

                auxDT.Rows.Add(auxFilaDT)

            Next

            ' Keeps what was read as the rows' original values, which FormClosing puts back on cancel.
            auxDT.AcceptChanges()
            Me.DSCantones.Tables.Add(auxDT)

        Next

    End Sub

    Private Sub FListadoCantones_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Me.CentrarNavegador()
    End Sub

    ''' <summary>
    ''' Centres the navigator horizontally against the grid's width, and does nothing while the
    ''' navigator has no parent.
    ''' </summary>
    Private Sub CentrarNavegador()
        If Me.Navegador.Parent IsNot Nothing Then
            Me.Navegador.Left = (Me.DGVCantones.Width / 2) - (Me.Navegador.Width / 2)
        End If
    End Sub

    ''' <summary>
    ''' Attached only in Shown. The stored index skips rebuilding the page when the same index is
    ''' reported again.
    ''' </summary>
    Private Sub LBConductores_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Me.selectedIndexCond_OLD <> Me.LBConductores.SelectedIndex Then
            Me.ActualizarPagina(Me.LBConductores.SelectedIndex)
            Me.selectedIndexCond_OLD = Me.LBConductores.SelectedIndex
        End If
    End Sub

    Private Sub DGVCantones_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVCantones.CellFormatting
        ' Only data rows with a non-empty value are trimmed; header cells (row -1) and DBNull
        ' values pass through unchanged.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(CStr(e.Value)) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    Private Sub BCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    Private Sub FListadoCantones_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sorting is turned off so that grid row i stays canton i, because ValidarCanton,
    ''' RellenarComboBox and Guardar all index cantons by row position.
    ''' </summary>
    Private Sub DeshabilitarOrdenacionColumnasDGV()
        Dim Columna As System.Windows.Forms.DataGridViewColumn
        For Each Columna In Me.DGVCantones.Columns
            Columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Header colours alternate per group of four, starting at column 4: columns 4-7 are orange,
    ''' 8-11 yellow, 12-15 orange again, because the flag flips at each multiple of 4. Header visual
    ''' styles must be off for the header BackColor to be used.
    ''' </summary>
    Private Sub ColorearColumnasDGV()
        Dim colorGris As Boolean = False
        Me.DGVCantones.EnableHeadersVisualStyles = False
        For cont2 As Integer = 4 To Me.DGVCantones.Columns.Count - 1
            If (cont2 Mod 4 = 0) Then colorGris = Not colorGris
            If colorGris Then
                Me.DGVCantones.Columns(cont2).HeaderCell.Style.BackColor = Color.FromArgb(255, 192, 128)
            Else
                Me.DGVCantones.Columns(cont2).HeaderCell.Style.BackColor = Color.FromArgb(255, 255, 192)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sum of the current widths of all grid columns; AjustarAnchoColumnasDGV compares it with the
    ''' grid's width.
    ''' </summary>
    Public Function GetAnchoPixelesColumnas()

        Dim auxContColumns As Integer = 0

        For Each col As DataGridViewColumn In Me.DGVCantones.Columns
            auxContColumns = auxContColumns + col.Width
        Next

        Return auxContColumns

    End Function

    ''' <summary>
    ''' Sizes columns to the displayed cells first. If their total is narrower than the grid, they
    ''' are stretched to fill it; otherwise each keeps its computed width with auto sizing switched
    ''' off.
    ''' </summary>
    Private Sub AjustarAnchoColumnasDGV()

        ' Autoajustables según su contenido
        For cont As Integer = 0 To Me.DGVCantones.Columns.Count - 1
            Me.DGVCantones.Columns(cont).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next

        ' Ancho mínimo 150
        'Iniciamos el contador EN LA PRIMERA COLUMNA DEL GRUPO TIPO 'COND. TENSE' y de 4 en 4 el resto
        For cont2 As Integer = 5 To Me.DGVCantones.Columns.Count - 1 Step 4
            ' Columns 5, 9, 13 and so on hold the cable condition combo boxes.
            Me.DGVCantones.Columns(cont2).MinimumWidth = 150
        Next

        If GetAnchoPixelesColumnas() < Me.DGVCantones.Width Then

            ' Si la suma de ancho de las columnas es menor que el ancho del grid
            ' damos al grid el comportamiento Fill en el ancho 
            ' Esto quiere decir que las columnas ajuastaran para ocupar el ancho visible del grid
            For cont3 As Integer = 0 To Me.DGVCantones.Columns.Count - 1
                Me.DGVCantones.Columns(cont3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Next

            'establecemos el ancho del grid en Fill ( ajustar automáticamente )
            Me.DGVCantones.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Else
            'Si el ancho de las columnas es mayor que el ancho visible del grid...
            Dim AnchoColumna As Integer = 0

            'Establecemos propiedades en las columnas...
            For cont4 As Integer = 0 To Me.DGVCantones.Columns.Count - 1
                ' Obtenemos el ancho de las columnas        
                AnchoColumna = Me.DGVCantones.Columns.Item(cont4).Width
                ' Establecemos el ajuste automático de ancho de columnas en 'Ninguno'
                Me.DGVCantones.Columns.Item(cont4).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                ' Establecemos el ancho de las columnas según su contenido
                Me.DGVCantones.Columns.Item(cont4).Width = AnchoColumna

            Next

        End If

        'Por último, posibilitamos el casterado de columnas
        Me.DGVCantones.AllowUserToResizeColumns = True

    End Sub

    Private Sub RenombrarColumnasDGV()
        For i As Integer = 4 To Me.DGVCantones.Columns.Count - 1
            ' Headers repeat the four condition headers in each group: column i takes entry i Mod
            ' 4 + 4, so column 9 takes entry 5 and column 12 takes entry 4.
            Me.DGVCantones.Columns(i).HeaderText = CAMPOS_TABLA_CANTONES_NL(i Mod 4 + 4)
        Next
    End Sub

    ''' <summary>
    ''' Shows the table of conductor posConductor. RowValidating is detached during rebinding and
    ''' restyling so that no row is validated meanwhile, and it is attached again at the end.
    ''' EndEdit commits the cell being edited before the table changes.
    ''' </summary>
    Private Sub ActualizarPagina(ByVal posConductor As Integer)

        RemoveHandler DGVCantones.RowValidating, AddressOf ValidarCanton

        Me.DGVCantones.EndEdit()
        Me.BSCantones.DataMember = Me.DSCantones.Tables(posConductor).TableName()

        ' Passing True also tells bound controls that the schema changed, since each table has its
        ' own column count.
        Me.BSCantones.ResetBindings(True)
        ' Mono's grid does not follow a change of the BindingSource's table: it is bound again.
        Me.DGVCantones.DataSource = Nothing
        Me.DGVCantones.DataSource = Me.BSCantones

        Me.DeshabilitarOrdenacionColumnasDGV()

        Me.ColorearColumnasDGV()

        ' Must run before RellenarComboBox, which converts only editable cells to combo boxes.
        MarcarCeldasEnModoSoloLectura()

        Me.RenombrarColumnasDGV()

        Me.AjustarAnchoColumnasDGV()

        Me.RellenarComboBox()

        AddHandler DGVCantones.RowValidating, AddressOf ValidarCanton


    End Sub

    ''' <summary>
    ''' Turns each editable cable condition cell (columns 5, 9, ...) into a combo box. The first
    ''' condition is always offered. The second is added only when the zone of the canton's starting
    ''' support has a slow-creep climate, and the third only when that zone has climates for after
    ''' loading.
    ''' </summary>
    Private Sub RellenarComboBox()

        Dim filaActual As DataGridViewRow = Nothing
        Dim celdaCombo As DataGridViewComboBoxCell
        Dim celdaActual As DataGridViewCell = Nothing
        Dim indexZona As Integer = 0

        celdaCombo = Nothing

        For i As Integer = 0 To Me.listadoCantonesNL.Count - 1

            indexZona = General.GetListadoApoyos()(Me.listadoCantonesNL(i).GetIndexApoyoInicial()).GetCatenariaDER(-2).GetIndexZona()

            filaActual = Me.DGVCantones.Rows(i)

            For cont As Integer = 0 To Me.DGVCantones.Columns.Count - 1

                Me.DGVCantones.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                celdaActual = filaActual.Cells(cont)

                If Not celdaActual.ReadOnly AndAlso cont > 4 AndAlso cont Mod 4 = 1 Then

                    If Not TypeOf celdaActual Is DataGridViewComboBoxCell Then
                        celdaCombo = New DataGridViewComboBoxCell()
                    Else
                        celdaCombo = (DirectCast(celdaActual,  _
                            DataGridViewComboBoxCell))
                    End If

                    celdaCombo.Items.Clear()

                    celdaCombo.Items.Add(CONDICIONES_CABLE_NL(0))

                    If General.GetParametrosDeCalculo().GetCondicionesClimaFluenciaCargaNL(indexZona).GetClimaParaFluenciaLenta() IsNot Nothing Then
                        celdaCombo.Items.Add(CONDICIONES_CABLE_NL(1))
                    End If

                    If General.GetParametrosDeCalculo().GetCondicionesClimaFluenciaCargaNL(indexZona).ExistenCondicionesClimasParaDespuesDeCarga() Then
                        celdaCombo.Items.Add(CONDICIONES_CABLE_NL(2))
                    End If

                    ' The combo cell is placed only in this row, so the same column can offer
                    ' different choices per canton.
                    filaActual.Cells(cont) = celdaCombo

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Columns 0-2 and empty cells are read-only. Of the rest, only column 3 (availability), the
    ''' cable condition (5, 9, ...) and the tense (6, 10, ...) are editable, so climate and tense
    ''' type stay read-only; for example, column 7 gives 7 Mod 4 = 3 and is read-only.
    ''' </summary>
    Private Sub MarcarCeldasEnModoSoloLectura()

        Dim cellAct As DataGridViewCell
        For Each fila As DataGridViewRow In DGVCantones.Rows
            For cont As Integer = 0 To Me.DGVCantones.Columns.Count - 1 Step 1

                cellAct = fila.Cells(cont)

                If (cont < 3 OrElse IsDBNull(cellAct.Value) OrElse String.IsNullOrEmpty(CStr(cellAct.Value))) Then
                    cellAct.ReadOnly = True
                ElseIf (cont = 3 OrElse cont Mod 4 = 1 OrElse cont Mod 4 = 2) Then
                    cellAct.ReadOnly = False
                Else
                    cellAct.ReadOnly = True
                End If

                Me.ColorearCelda(cellAct, cellAct.ReadOnly)

            Next
        Next

    End Sub

    ''' <summary>
    ''' Read-only cells get grey text and a red and yellow selection; those with no value also get a
    ''' light grey background, marking groups the canton does not use. Editable cells keep their
    ''' styles.
    ''' </summary>
    Private Sub ColorearCelda(ByRef celda As DataGridViewCell, ByVal esSoloLectura As Boolean)

        If esSoloLectura Then

            If IsDBNull(celda.Value) OrElse String.IsNullOrEmpty(CStr(celda.Value)) Then
                celda.Style.BackColor = Color.LightGray
            End If

            celda.Style.ForeColor = Color.Gray
            celda.Style.SelectionBackColor = System.Drawing.Color.Red
            celda.Style.SelectionForeColor = System.Drawing.Color.Yellow

        Else

        End If

    End Sub

#End Region

#Region "Validaciones"

    ''' <summary>
    ''' Handles Escape and Enter before the grid does. Escape cancels the edit, turns off validation
    ''' and returns False so the key is still processed. Enter, while the grid has focus or is
    ''' editing, moves to the next cell on the right, or to column 0 of the next row from the last
    ''' column. Returning True stops the grid's own Enter move, and other keys, or no current cell,
    ''' go to the base.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                               ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If (keyData = Keys.Escape) Then 'ESC key

            ' Cancelar cambios y salir de edición
            DGVCantones.CancelEdit()

            ' Asegurarse de no validar mas celdas..
            ' ResetBindings y la re-paginacion se realiza
            ' desde otros métodos en otros eventos dependiendo
            ' del evento que viene despues del CANCEL
            Me.DGVCantones.CausesValidation = False

            Return False

        End If

        If Not (DGVCantones.Focused OrElse _
            DGVCantones.IsCurrentCellInEditMode) Or _
            DGVCantones.CurrentCell Is Nothing Then

            Return MyBase.ProcessCmdKey(msg, keyData)

        End If

        If Not keyData = Keys.Enter Then

            Return MyBase.ProcessCmdKey(msg, keyData)

        End If

        ' El evento RowValidating y CellEndEdit o CellValidating también se ejecutará
        ' si se ha salido de modo edición de la celda y se ha cambiado de valor

        With DGVCantones.CurrentCell

            Dim colIndex As Integer = .ColumnIndex
            Dim rowIndex As Integer = .RowIndex

            ' In the last column of the last row, Enter does not move the current cell.
            If (colIndex = DGVCantones.Columns.Count - 1) Then
                ' Ir al primera celda editable en la siguiente fila..
                If Not (rowIndex = DGVCantones.Rows.Count - 1) Then
                    Try
                        ' Any exception from the move is dropped, and Enter still counts as
                        ' handled.
                        DGVCantones.CurrentCell = DGVCantones.Rows(rowIndex + 1).Cells(0)
                    Catch
                    End Try
                End If
            Else
                Try
                    ' Ir a la siguiente celda en la misma fila..
                    DGVCantones.CurrentCell = DGVCantones.Rows(rowIndex).Cells(colIndex + 1)
                Catch
                End Try
            End If

        End With

        Return True

    End Function

    ''' <summary>
    ''' Both handlers are detached first, so unbinding and clearing the tables raise no row
    ''' validation and no page rebuild.
    ''' </summary>
    Private Sub FListadoCantones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        RemoveHandler DGVCantones.RowValidating, AddressOf ValidarCanton
        RemoveHandler LBConductores.SelectedIndexChanged, AddressOf LBConductores_SelectedIndexChanged

        FormFade(Me, "out")
        ' Under Mono the grid would go on reading the emptied source; it is bound again on the next page load.
        Me.DGVCantones.DataSource = Nothing
        Me.BSCantones.DataMember = Nothing
        ' ValidarCanton copies availability into the cantons as rows are left; without Aceptar it goes back.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            For i As Integer = 0 To Me.DSCantones.Tables.Count - 1
                For j As Integer = 0 To Me.listadoCantonesNL.Count - 1
                    ' The Original version is the value as loaded, kept by AcceptChanges in
                    ' Cargar, and row j of table i was filled from canton j.
                    Me.listadoCantonesNL(j).GetConductoresDisponibles()(i) = CBool(Me.DSCantones.Tables(i).Rows(j)(3, DataRowVersion.Original))
                Next
            Next
        End If
        ' Tables are emptied and dropped; the next Load builds them again from General.
        VaciarDataSet()

    End Sub

    Private Sub VaciarDataSet()
        For Each dt As DataTable In DSCantones.Tables
            dt.Rows.Clear()
        Next
        DSCantones.Tables.Clear()
    End Sub

    ''' <summary>
    ''' Commits the edit, validates the rows of the page shown, and then checks the cable count per
    ''' canton and the phase and earth placement. Values are saved only if all of these pass, and
    ''' setting DialogResult to OK then closes the dialog.
    ''' </summary>
    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        Me.DGVCantones.EndEdit()
        ' Mono's grid raises no RowValidating: the rows of the page shown are checked here.
        If Not MFuncionesGenericas.FilasValidas(DGVCantones, 0, AddressOf ValidarCanton) Then Exit Sub
        If VerificarCantidadDeCablesEnCanton() AndAlso General.VerificarPosicionYNumeroDeCablesFaseTierra(Me.listadoCantonesNL) Then
            Guardar()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
        End If
    End Sub

    ''' <summary>
    ''' For each canton, adds the cable count of every conductor ticked in column 3 of its table and
    ''' requires the sum to equal phases plus predominant earth wires. For example, with 3 phases
    ''' and 1 earth wire the limit is 4: ticking a 3-cable and a 1-cable conductor passes, but
    ''' ticking only the first gives 3 and fails. Checking stops at the first canton that fails.
    ''' </summary>
    Private Function VerificarCantidadDeCablesEnCanton() As Boolean

        Dim verificacion As Boolean = True
        Dim fila As Integer = 0
        Dim contTotal As Integer = 0
        Dim dt As DataTable = Nothing
        Dim conductorAuxNL As CConductorNL = Nothing

        Dim limit As Integer = General.GetDatosGenerales().GetNumFases() + General.GetDatosGenerales().GetNumPredCablesTierra()

        Do While (verificacion AndAlso fila < Me.listadoCantonesNL.Count())

            contTotal = 0

            For i = 0 To General.GetListadoConductoresEnLinea().Count - 1

                conductorAuxNL = General.GetListadoConductoresEnLinea()(i)

                dt = Me.DSCantones.Tables(i)

                If CBool(dt.Rows(fila)(3)) Then
                    contTotal = contTotal + conductorAuxNL.GetNumCables()
                End If

            Next

            If contTotal <> limit Then
                verificacion = False
            End If

            fila = fila + 1
        Loop

        ' fila has already moved past the failing row, so the message shows that row's one-based
        ' number, the same as in column 0.
        If Not verificacion Then
            MsgBox(String.Format("El cantón {0} no se corresponde con el número de cables fase/tierra " & _
                                 "asociado a {1} ( {2} cables ).", _
                                 fila, General.GetDatosGenerales.GetTextoCircuitoPredominante(), General.GetDatosGenerales.GetTotalCables()), _
                                     MsgBoxStyle.Critical, "Error en nº de cables")
        End If

        Return verificacion

    End Function

    ''' <summary>
    ''' Writes the grid data back to the cantons. For each conductor and canton it writes the
    ''' availability, then for each condition of that conductor in list order the cable condition
    ''' index and the tense from columns 5+4k and 6+4k. Climate and tense type are not written back.
    ''' </summary>
    Private Sub Guardar()

        Dim cantonAuxNL As CCantonNL = Nothing
        Dim conductorAuxNL As CConductorNL = Nothing
        Dim listadoCondiciones As List(Of CCondicionesCablesEnLineaNL) = Nothing
        Dim dt As DataTable = Nothing
        Dim indexZona As Integer = 0

        For i = 0 To General.GetListadoConductoresEnLinea().Count - 1

            conductorAuxNL = General.GetListadoConductoresEnLinea()(i)
            dt = Me.DSCantones.Tables(i)

            For j = 0 To Me.listadoCantonesNL.Count - 1

                cantonAuxNL = Me.listadoCantonesNL(j)

                cantonAuxNL.GetConductoresDisponibles()(i) = CBool(dt.Rows(j)(3))

                indexZona = General.GetListadoApoyos()(cantonAuxNL.GetIndexApoyoInicial()).GetCatenariaDER(-2).GetIndexZona()

                listadoCondiciones = cantonAuxNL.GetListadoCondicionesCablesEnLinea()

                Dim cont As Integer = 5

                For Each condEnLineaAuxNL2 As CCondicionesCablesEnLineaNL In listadoCondiciones

                    If conductorAuxNL Is condEnLineaAuxNL2.GetCable() Then
                        ' The cell holds a text from CONDICIONES_CABLE_NL, so its position in that
                        ' array is the index stored.
                        condEnLineaAuxNL2.SetCondCable(Array.IndexOf(CONDICIONES_CABLE_NL, dt.Rows(j)(cont)))
                        ' The tense text is entered with a decimal comma, because
                        ' ValidarCaracterEnDGV turns points into commas.
                        condEnLineaAuxNL2.SetTense(CDbl(dt.Rows(j)(cont + 1)))
                        cont = cont + 4
                    End If

                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' The editing control is reused between cells, so the handler is removed before it is added to
    ''' keep a single subscription. Nothing is attached while Cancel has focus or the cell is
    ''' read-only.
    ''' </summary>
    Private Sub ControlarCaracteresCelda(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGVCantones.EditingControlShowing

        If Not Me.BCancelar.Focused AndAlso Not Me.DGVCantones.CurrentCell.ReadOnly Then
            RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
            AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
        End If

    End Sub

    ''' <summary>
    ''' Allows digits, comma and backspace; a typed point becomes a comma, and any other key is
    ''' swallowed.
    ''' </summary>
    Private Sub ValidarCaracterEnDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso _
                Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Attached to RowValidating in ActualizarPagina. Unless Cancel has focus, an invalid row keeps
    ''' the user on it. Otherwise the row's availability tick is copied at once into the canton at
    ''' CurrentRow.Index for the selected conductor, which FormClosing undoes when the dialog is not
    ''' accepted.
    ''' </summary>
    Private Sub ValidarCanton(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
        If Not BCancelar.Focused AndAlso Me.LBConductores.Items.Count > 0 AndAlso Not Me.VerificarCampos() Then
            e.Cancel = True
        Else
            'Si se valida una fila, actualizamos la lista de cantones disponibles.
            listadoCantonesNL(Me.DGVCantones.CurrentRow.Index).GetConductoresDisponibles()(LBConductores.SelectedIndex) = CBool(Me.DGVCantones.CurrentRow.Cells(3).Value)
        End If
    End Sub

    ''' <summary>
    ''' EndEdit commits the cell being edited so its value is checked. The numeric check runs only
    ''' when no editable cell is empty, so at most one message appears.
    ''' </summary>
    Private Function VerificarCampos() As Boolean

        Dim verificacion As Boolean = True

        Me.DGVCantones.EndEdit()

        If Not VerificarCamposNoNulos() Then
            verificacion = False
        ElseIf Not CamposNumericosCorrectos() Then
            verificacion = False
        End If

        Return verificacion

    End Function

    ''' <summary>
    ''' Checks only the current row and stops at the first empty editable cell; Convert.ToString
    ''' turns DBNull into an empty string, so unset cells count as empty.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean

        Dim verificacion As Boolean = True
        Dim celdaAct As DataGridViewCell = Nothing

        For cont As Integer = 0 To DGVCantones.ColumnCount - 1

            celdaAct = DGVCantones.CurrentRow.Cells(cont)

            If Not celdaAct.ReadOnly AndAlso String.IsNullOrEmpty(Convert.ToString(celdaAct.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCantones.Columns(celdaAct.ColumnIndex).HeaderText), _
                   MsgBoxStyle.Critical, "Dato incompleto")

                Me.DGVCantones.Rows(Me.DGVCantones.CurrentRow.Index).Cells(cont).Selected = True
                verificacion = False
                Exit For

            End If

        Next

        Return verificacion

    End Function

    ''' <summary>
    ''' Checks the tense cells (6, 10, ...) of the current row with IsNumeric and moves the current
    ''' cell to the first one that fails.
    ''' </summary>
    Private Function CamposNumericosCorrectos()

        Dim verificacion As Boolean = True
        Dim celdaAct As DataGridViewCell = Nothing

        For cont As Integer = 0 To DGVCantones.ColumnCount - 1

            celdaAct = DGVCantones.CurrentRow.Cells(cont)

            If Not celdaAct.ReadOnly AndAlso cont > 4 AndAlso cont Mod 4 = 2 AndAlso Not IsNumeric(celdaAct.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(cont).HeaderText), _
                    MsgBoxStyle.Critical, "Dato erróneo")
                Me.DGVCantones.CurrentCell = Me.DGVCantones.CurrentRow.Cells(cont)
                verificacion = False
                Exit For
            End If

        Next

        Return verificacion

    End Function

#End Region

    Private Sub FListadoCantonesNL_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        If DSCantones.Tables.Count() > 0 Then

            ' The index is set to -1 before the handler is attached, so setting it to 0 afterwards
            ' raises one change and builds the first page.
            selectedIndexCond_OLD = -1
            Me.LBConductores.SelectedIndex = -1
            AddHandler LBConductores.SelectedIndexChanged, AddressOf LBConductores_SelectedIndexChanged
            Me.LBConductores.SelectedIndex = 0

            'Cuando todos los sitios estén definidos como cantones, se habilita el botón
            Me.BAceptar.Enabled = General.VerificarZonasCanton()
        Else
            Me.BAceptar.Enabled = False
        End If

        ' Focuses the grid so that the Enter handling in ProcessCmdKey, which needs the grid
        ' focused or editing, works at once.
        Me.DGVCantones.[Select]()

    End Sub

    ''' <summary>
    ''' Commits each change while the cell is still current, so a ticked box or a chosen combo item
    ''' reaches the cell value at once rather than when the cell is left.
    ''' </summary>
    Private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVCantones.CurrentCellDirtyStateChanged
        If DGVCantones.IsCurrentCellDirty Then
            DGVCantones.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    ''' <summary>
    ''' Owner-drawn list: each item is written in its colour from colores, over the selection colour
    ''' when it is selected.
    ''' </summary>
    Private Sub ListBox1_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles LBConductores.DrawItem
        If e.Index >= 0 Then
            e.DrawBackground()
            Dim colorFuncion__ As Color = Me.colores(e.Index)


            If CBool(e.State And DrawItemState.Selected) Then
                Using brSel As New SolidBrush(COLOR_CABLE_SELECCIONADO_LISTADO_CANTONES)
                    e.Graphics.FillRectangle(brSel, e.Bounds)
                End Using
            End If

            Dim br As New SolidBrush(colorFuncion__)
            Try
                e.Graphics.DrawString(Me.LBConductores.Items(e.Index), e.Font, br, e.Bounds.X, e.Bounds.Y)
            Finally
                If br IsNot Nothing Then
                    DirectCast(br, IDisposable).Dispose()
                End If
            End Try
            e.DrawFocusRectangle()
        End If
    End Sub

    ''' <summary>
    ''' Exports the page shown. Column 3 is the availability of one conductor only, so its header
    ''' gets the selected conductor's text added.
    ''' </summary>
    Private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        Dim nombresColumnas(Me.DGVCantones.Columns.Count() - 1) As String
        For cont As Integer = 0 To Me.DGVCantones.Columns.Count() - 1
            nombresColumnas(cont) = Me.DGVCantones.Columns(cont).HeaderText
            If cont = 3 Then
                nombresColumnas(cont) += " (" & Me.LBConductores.Text & ")"
            End If
        Next
        MExportarDataGridView.ExportarDGV(Me.DGVCantones, nombresColumnas)
    End Sub

End Class
