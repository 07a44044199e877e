Option Compare Text

Public Class FTiposYFuncionesApoyos_NL

    Private esPrimeraVez As Boolean = True
    Private listaTiposYFuncionesApoyos As List(Of CTipoFuncionApoyoNL)
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL
    Private eliminandoTipoApoyos As Boolean
    Private posicionInserccion As Integer
    Private listaPosTiposFuncionesApoyosEliminados As List(Of Integer)
    Private hayQueReajustarTiposFuncionesApoyos As Boolean
    Private hayQueReajustarPuntosCables As Boolean

#Region " CONSTRUCTOR Y CARGA "

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Add cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        CargarEstructuras()

    End Sub

    ''' <summary>
    ''' Column 1 stores the function text, and Guardar maps it back with IndexOf. The combo items
    ''' must therefore be exactly the entries of FUNCIONES_APOYOS_NL.
    ''' </summary>
    Private Sub CargarEstructuras()
        Dim funcionApoyo As String

        'Se vacía las columnas de los dataGridView.
        CType(DGVTiposApoyos.Columns(1), DataGridViewComboBoxColumn).Items.Clear()

        For Each funcionApoyo In MConfiguracion_NL.FUNCIONES_APOYOS_NL
            CType(DGVTiposApoyos.Columns(1), DataGridViewComboBoxColumn).Items.Add(funcionApoyo)
        Next

    End Sub

    ''' <summary>
    ''' The deletion list is the caller's own object, so every delete in the dialog is added to it
    ''' directly. The flags are reset on each call because the form can be shown again.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL, _
                                         ByRef listaPosTiposFuncionesApoyosEliminados As List(Of Integer)) As DialogResult
        'Se inicia la variable.
        hayQueReajustarTiposFuncionesApoyos = False
        hayQueReajustarPuntosCables = False
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Me.listaTiposYFuncionesApoyos = parametrosDeCalculoNL.GetTiposYFuncionesApoyosNL
        Me.listaPosTiposFuncionesApoyosEliminados = listaPosTiposFuncionesApoyosEliminados

        Return MyBase.ShowDialog()

    End Function

    Private Sub FApoyos_NL_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If esPrimeraVez = True Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        'Se carga el formulario.
        Cargar()

    End Sub

    ''' <summary>
    ''' The table is filled before the grid handlers are attached, so loading raises no RowsAdded,
    ''' RowValidating or CellValueChanged.
    ''' </summary>
    Private Sub Cargar()

        ' Mono keeps the grid's current cell from the last showing, and Shown would select a row
        ' through it before the grid has its rows again.
        DGVTiposApoyos.CurrentCell = Nothing

        'Se carga las denominaciones de los apoyos.
        RellenarTablaApoyos()

        'Se comprueban la disponibilidad de los botones.
        VerificarBotonesNavegador()

        'Se vuelve a insertar los eventos de la tabla de Apoyos.
        InsertarEventosEnDGV()

    End Sub

    Private Sub CerrandoFormulario(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        MFuncionesGenericas.FormFade(Me, "out")

        'Se eliminan los eventos de la tabla de Apoyos.
        EliminarEventosEnDGV()

    End Sub

    ''' <summary>
    ''' These handlers pair with EliminarEventosEnDGV in FormClosing, so they are never attached
    ''' twice.
    ''' </summary>
    Private Sub InsertarEventosEnDGV()
        AddHandler DGVTiposApoyos.RowEnter, AddressOf DGVApoyos_RowEnter
        AddHandler DGVTiposApoyos.RowsAdded, AddressOf DGVApoyos_RowsAdded
        AddHandler DGVTiposApoyos.RowsRemoved, AddressOf DGVApoyos_RowsRemoved
        AddHandler DGVTiposApoyos.CellFormatting, AddressOf DGVApoyos_CellFormatting
        AddHandler DGVTiposApoyos.RowValidating, AddressOf DGVApoyos_Row_Validating
        AddHandler DGVTiposApoyos.CellValueChanged, AddressOf DGVTiposApoyos_CellValueChanged

    End Sub

    Private Sub EliminarEventosEnDGV()
        RemoveHandler DGVTiposApoyos.RowEnter, AddressOf DGVApoyos_RowEnter
        RemoveHandler DGVTiposApoyos.RowsAdded, AddressOf DGVApoyos_RowsAdded
        RemoveHandler DGVTiposApoyos.RowsRemoved, AddressOf DGVApoyos_RowsRemoved
        RemoveHandler DGVTiposApoyos.CellFormatting, AddressOf DGVApoyos_CellFormatting
        RemoveHandler DGVTiposApoyos.RowValidating, AddressOf DGVApoyos_Row_Validating
        RemoveHandler DGVTiposApoyos.CellValueChanged, AddressOf DGVTiposApoyos_CellValueChanged

    End Sub

#End Region

#Region " NAVEGADOR DE APOYOS "

    Private Sub VerificarBotonesNavegador(Optional ByVal posTipoFuncionApoyo As Integer = -1)
        Dim row As DataGridViewRow = Nothing

        ' During RowEnter, CurrentRow may still be the row being left, so the entered row is
        ' passed explicitly.
        If posTipoFuncionApoyo <> -1 Then
            row = DGVTiposApoyos.Rows(posTipoFuncionApoyo)

        Else
            row = DGVTiposApoyos.CurrentRow

        End If

        'Si hay apoyos, y si no es un tipo predefinido, se activa el botón de 'eliminar tipo de apoyo'.
        '-Soluciona error que sacaba al pulsar en la cabecera de la columna del DGV.
        If DSApoyos.Tables(0).Rows.Count > 1 AndAlso row IsNot Nothing AndAlso row.Cells(4).Value = True Then
            BEliminarTipoApoyo.Enabled = True
        Else
            BEliminarTipoApoyo.Enabled = False
        End If

    End Sub

#Region " BOTÓN AÑADIR NUEVO TIPO "

    Private Sub BAgregarNuevoTipoApoyo_Click(sender As Object, e As System.EventArgs) Handles BAgregarNuevoTipoDeApoyo.Click
        InsertarTipoDeApoyo()
    End Sub

    ''' <summary>
    ''' The new name is built from the row count: with 3 rows it is "Tipo 4". It may collide with an
    ''' existing name; that is caught on Aceptar. The trailing True makes the new row deletable.
    ''' </summary>
    Private Sub InsertarTipoDeApoyo()
        'Se guarda los cambios en la tabla.
        DGVTiposApoyos.EndEdit()

        'Si se da el caso de que dejó una fila vacía al añadir fila, no se le permite añadir otro. (Aunque no se guarda esta fila).
        If Not ExisteDenominacionVacia() Then
            'Se añade el tipo de modo que quedará con un nombre por defecto y un tipo por defecto.
            DSApoyos.Tables(0).Rows.Add("Tipo " & DSApoyos.Tables(0).Rows.Count + 1, MConfiguracion_NL.FUNCIONES_APOYOS_NL(MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT), False, False, True)
            ' Mono's grid raises no RowsAdded for a row added to its bound table: there the new row is the last one.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then posicionInserccion = DGVTiposApoyos.Rows.Count - 1

            'Cambio en el enfoque y se activa la posibilidad de modificar la celda.
            DGVTiposApoyos.CurrentCell = DGVTiposApoyos.Rows(posicionInserccion).Cells(0)
            DGVTiposApoyos.BeginEdit(True)

            'Se activa ó desactiva el botón de eliminación dependiendo de las conCondiciones
            VerificarBotonesNavegador()
        End If
    End Sub

    Private Sub DGVApoyos_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        posicionInserccion = e.RowIndex
    End Sub

#End Region

#Region " BOTÓN ELIMINAR TIPO "

    Private Sub DGVApoyos_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs)
        VerificarBotonesNavegador()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Trimming applies to the display only; Guardar stores the untrimmed value.
    ''' </summary>
    Private Sub DGVApoyos_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)

        'Si no está vacia, se le quitan los espacios anteriores y posteriores al valor..
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

#Region " DATA GRID VIEW "

    ''' <summary>
    ''' Row i is built from list position i. Deletion positions, apoyo indices and the fin de línea
    ''' lock all treat a row index as a list position, so the order must be kept. Column 4
    ''' (esBorrable) is True only when the type is used by no apoyo and no carga.
    ''' </summary>
    Private Sub RellenarTablaApoyos()
        Dim tabla As DataTable
        Dim tipoApoyo As CTipoFuncionApoyoNL = Nothing, i As Integer

        tabla = DSApoyos.Tables(0)

        'Se vacía la tabla y se rellena con los valores de la lista de CTipoApoyo.
        tabla.Rows.Clear()
        For i = 0 To listaTiposYFuncionesApoyos.Count - 1
            tipoApoyo = listaTiposYFuncionesApoyos(i)
            tabla.Rows.Add(tipoApoyo.GetDenominacion, _
                           FUNCIONES_APOYOS_NL(tipoApoyo.GetFuncion), _
                           tipoApoyo.GetEsInicioFinDeLinea, _
                           tipoApoyo.GetEsApoyoEspecial, _
                           Not ExisteTipoFuncionEnApoyoOEnEstructuraCarga(i), _
                           tipoApoyo _
                           )
        Next

    End Sub

    ''' <summary>
    ''' Apoyos store an index into the type list, and deletions in
    ''' listaPosTiposFuncionesApoyosEliminados are not yet reflected in those indices, so each index
    ''' is shifted back before comparing. Example: deleted positions {1}, posTipoFuncion = 2, so one
    ''' deletion counts and an apoyo with index 3 matches. Cargas are matched by reference (Is), not
    ''' by position.
    ''' </summary>
    Private Function ExisteTipoFuncionEnApoyoOEnEstructuraCarga(ByVal posTipoFuncion As Integer) As Boolean
        Dim tipoYFuncionApoyo As CTipoFuncionApoyoNL
        Dim numEliminadosAnteriores As Integer

        'Se cuentan los tipos eliminados que estaban en una posición anterior o igual a la indicada.
        numEliminadosAnteriores = GetPosOriginalTipoFuncion(posTipoFuncion) - posTipoFuncion

        'Se miran si hay apoyos en la estructura que estén asignados a dicho tipo de función (ya que el apoyo contiene su index).
        For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If apoyo.GetIndexTipoYFuncionApoyoNL - numEliminadosAnteriores = posTipoFuncion Then
                'Hay uno o más apoyos con este tipo, por lo que no es borrable.
                Return True
            End If
        Next

        tipoYFuncionApoyo = listaTiposYFuncionesApoyos(posTipoFuncion)

        'Se miran si hay un tipo de torre de alguna carga dado en la configuración de la estructura y que no pueda borrarse y que tenga asignado el tipoYfuncion que se quiere borrar.
        For i = 0 To parametrosDeCalculoNL.GetZonasNL.Count - 1
            For Each cargaSobreEstructura In parametrosDeCalculoNL.GetCargasSobreEstructurasNL(i)
                For Each tipoTorre In cargaSobreEstructura.GetListadoTiposTorreAplicados
                    If tipoYFuncionApoyo Is tipoTorre Then
                        'Ya no se puede borrar pues hay un tipo de torre de una carga aplicado sobre este tipoYfuncion.
                        Return True
                    End If
                Next
            Next
        Next

        'Si no está aplicado a ningún apoyo ni asignado a ninguna carga, es seguro eliminar.
        Return False

    End Function

    Private Function GetPosOriginalTipoFuncion(ByVal posTipoFuncion As Integer) As Integer
        Dim posOriginal As Integer = posTipoFuncion

        'Se recorren las eliminaciones desde la más reciente para recuperar la posición original.
        For k As Integer = listaPosTiposFuncionesApoyosEliminados.Count - 1 To 0 Step -1
            If posOriginal >= listaPosTiposFuncionesApoyosEliminados(k) Then posOriginal += 1
        Next

        Return posOriginal
    End Function

#End Region

#Region " BOTONES ENCIMA DEL DATAGRIDVIEW "

    ''' <summary>
    ''' Rebuilds the list in row order. Existing objects are reused through refObj (column 5), so
    ''' cargas that hold a reference to a type still match it after saving. Rows added in the dialog
    ''' have DBNull there and get a new object.
    ''' </summary>
    Private Sub Guardar()
        Dim fila As DataRow, tabla As DataTable

        DGVTiposApoyos.EndEdit()

        tabla = DSApoyos.Tables(0)

        listaTiposYFuncionesApoyos.Clear()

        For Each fila In tabla.Rows

            'Si la fila ya tiene un objeto CTipoFuncionApoyoNL asociado, se recupera; si no, es una nueva tupla añadida al DGV y se crea un objeto nuevo.
            Dim tipoYfuncion_tmp As CTipoFuncionApoyoNL = If(Not IsDBNull(fila.Item(5)), fila.Item(5), New CTipoFuncionApoyoNL)

            With tipoYfuncion_tmp
                .SetDenominacion(fila.Item(0).ToString)
                .SetFuncion(Array.IndexOf(MConfiguracion_NL.FUNCIONES_APOYOS_NL, fila.Item(1).ToString))
                .SetEsInicioFinDeLinea(fila.Item(2))
                .SetEsApoyoEspecial(fila.Item(3))
            End With

            'Se actualiza los cambios al conjunto de tipos de apoyo.
            listaTiposYFuncionesApoyos.Add(tipoYfuncion_tmp)
        Next

    End Sub

    Private Sub BAceptar_Click(sender As Object, e As System.EventArgs) Handles BAceptar.Click

        'Si si hay una denominación de algún apoyo duplicada, salta mensaje de error. También si falta un inicio de línea. Y en caso de que todo sea correcto, se actualiza el DGV y la lista de Apoyos
        If ExisteDenominacionDuplicada() OrElse ComprobarExistenciaFinDeLinea() = False Then
            Return
        End If

        Guardar()
        DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' On Escape the edit is cancelled and validation turned off, so RowValidating does not block
    ''' closing. Returning False leaves the key to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim currentCell As DataGridViewCell, columnIndex As Integer, rowIndex As Integer

        'Comprueba que la tecla presionada sea ESCAPE
        If keyData = Keys.Escape Then
            'Cancela el evento de salida de la celda y sale de la edición de la misma
            DGVTiposApoyos.CancelEdit()

            'Se eliminan las validaciones que hay en una celda al cambiar de celda (y así no detecta la validación al cerrar el formulario).
            DGVTiposApoyos.CausesValidation = False
            ' Validation is switched back on once this key has been processed.
            Me.BeginInvoke(New MethodInvoker(Sub() DGVTiposApoyos.CausesValidation = True))

            Return False

            'El proceso personalizado en el DGV solo se aplica cuando tiene el foco o está en edición de celda y hay una celda actual.
        ElseIf (DGVTiposApoyos.Focused = False AndAlso _
           DGVTiposApoyos.IsCurrentCellInEditMode = False) Or _
           DGVTiposApoyos.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)

        Else

            ' Enter moves to the next column. From the last column it moves to the next row, and
            ' on the last row it adds a new type. Returning True keeps the grid from also moving
            ' down.
            If keyData = Keys.Enter Then

                'Recupera los índices de columna y fila
                currentCell = DGVTiposApoyos.CurrentCell
                columnIndex = currentCell.ColumnIndex
                rowIndex = currentCell.RowIndex

                If columnIndex = DGVTiposApoyos.Columns.Count - 1 Then
                    If rowIndex <> DGVTiposApoyos.Rows.Count - 1 Then
                        ' A failed move is swallowed and the current cell stays.
                        Try
                            DGVTiposApoyos.CurrentCell = DGVTiposApoyos.Rows(rowIndex + 1).Cells(0)
                        Catch

                        End Try
                    Else

                        InsertarTipoDeApoyo()

                    End If
                Else
                    Try
                        DGVTiposApoyos.CurrentCell = DGVTiposApoyos.Rows(rowIndex).Cells(columnIndex + 1)
                    Catch

                    End Try
                End If

                Return True

            Else

                'Llama al método original
                Return MyBase.ProcessCmdKey(msg, keyData)

            End If
        End If
    End Function

    Private Function ExisteDenominacionVacia() As Boolean

        If DGVTiposApoyos.CurrentRow IsNot Nothing AndAlso String.IsNullOrEmpty(Trim(DGVTiposApoyos.CurrentRow.Cells(0).Value.ToString)) Then
            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVTiposApoyos.Columns(0).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
            DGVTiposApoyos.CurrentCell = DGVTiposApoyos.CurrentRow.Cells(0)
            DGVTiposApoyos.BeginEdit(True)
            Return True

        Else
            Return False

        End If
    End Function

    ''' <summary>
    ''' Names are compared trimmed and upper-cased, so "a " and "A" are duplicates. Only the first
    ''' duplicate found is reported.
    ''' </summary>
    Private Function ExisteDenominacionDuplicada() As Boolean
        Dim tabla As DataTable, fila As DataRow = Nothing

        tabla = DSApoyos.Tables(0)

        'Comprueba que no haya valores duplicados.
        For i = 0 To tabla.Rows.Count - 2
            fila = tabla.Rows(i)
            For j = i + 1 To tabla.Rows.Count - 1
                If Trim(UCase(fila.Item(0).ToString)).Equals(Trim(UCase(tabla.Rows(j).Item(0).ToString))) Then
                    MsgBox(String.Format("El campo 'denominación' ha de ser único. Valor '{0}' duplicado.", Trim(fila.Item(0).ToString)), MsgBoxStyle.Critical, "Denominación duplicada")
                    Return True
                End If
            Next
        Next

        Return False
    End Function

    Private Function ComprobarExistenciaFinDeLinea()

        For Each fila As DataRow In DSApoyos.Tables(0).Rows
            If fila(2) = True Then
                Return True
            End If
        Next

        MsgBox("Ha de haber al menos un tipo de apoyo como 'Inicio-Fin de línea'", MsgBoxStyle.Critical, "Error ...")
        Return False

    End Function

    ''' <summary>
    ''' The check is skipped when Cancelar has the focus, so the dialog can close with an empty
    ''' name.
    ''' </summary>
    Private Sub DGVApoyos_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        If BCancelar.Focused = False AndAlso eliminandoTipoApoyos = False Then

            'Si no está eliminando el tipo, es cuando sale de la fila, de este modo si al salir hay alguna fila vacía, no se le permite salir. Y asi queda censurada la posibilidad de guardar una fila vacía.
            If ExisteDenominacionVacia() Then
                e.Cancel = True
            Else

                'Si el tipo está en uso y su función ha cambiado, hay que reajustar los tipos y funciones de los apoyos.
                hayQueReajustarTiposFuncionesApoyos = hayQueReajustarTiposFuncionesApoyos OrElse _
                    (Not DGVTiposApoyos.CurrentRow.Cells(4).Value AndAlso indexFuncion_Tmp <> System.Array.IndexOf(MConfiguracion_NL.FUNCIONES_APOYOS_NL, DGVTiposApoyos.CurrentRow.Cells(1).Value))

                'Si el tipo está en uso y ha cambiado su condición de apoyo especial, hay que reajustar los puntosCable.
                hayQueReajustarPuntosCables = hayQueReajustarPuntosCables OrElse _
                    (Not DGVTiposApoyos.CurrentRow.Cells(4).Value AndAlso esApEspecial_tmp <> DGVTiposApoyos.CurrentRow.Cells(3).Value)
            End If
        End If

        eliminandoTipoApoyos = False
    End Sub

#Region " BOTÓN ELIMINAR TIPO "

    ''' <summary>
    ''' The position is recorded before the row is removed. Each position is a row index at the time
    ''' of the delete, so it already accounts for earlier deletions.
    ''' </summary>
    Private Sub BEliminarTipoApoyo_Click(sender As Object, e As System.EventArgs) Handles BEliminarTipoApoyo.Click
        Dim indice As Integer
        Dim columna As Integer

        listaPosTiposFuncionesApoyosEliminados.Add(DGVTiposApoyos.CurrentRow.Index)

        ' After the removal the same index holds the next row. For the last row the previous one
        ' is selected instead. Example: 3 rows, delete row 2, select row 1.
        If DGVTiposApoyos.CurrentCell.RowIndex = DGVTiposApoyos.Rows.Count - 1 Then
            indice = DGVTiposApoyos.CurrentCell.RowIndex - 1
        Else
            indice = DGVTiposApoyos.CurrentCell.RowIndex
        End If

        ' Suppresses the RowValidating check for the row being removed. RowValidating clears the
        ' flag again after one call.
        eliminandoTipoApoyos = True
        columna = DGVTiposApoyos.CurrentCell.ColumnIndex
        DGVTiposApoyos.Rows.Remove(DGVTiposApoyos.CurrentRow)

        'Se selecciona la fila del tipoApoyo anterior.
        If indice >= 0 Then DGVTiposApoyos.Rows(indice).Cells(columna).Selected = True

        'Se activa ó desactiva el botón de eliminación dependiendo de las conCondiciones
        VerificarBotonesNavegador()

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Snapshots the function and the special flag so RowValidating can tell whether an in-use type
    ''' changed.
    ''' </summary>
    Private Sub DGVApoyos_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        'Activa o desactiva el botón de eliminación del tipo de apoyo.
        VerificarBotonesNavegador(e.RowIndex)

        indexFuncion_Tmp = System.Array.IndexOf(MConfiguracion_NL.FUNCIONES_APOYOS_NL, DGVTiposApoyos.Rows(e.RowIndex).Cells(1).Value)
        esApEspecial_tmp = DGVTiposApoyos.Rows(e.RowIndex).Cells(3).Value
    End Sub

    Dim esApEspecial_tmp As Boolean
    Dim indexFuncion_Tmp As Integer
    ''' <summary>
    ''' Commits check box and combo edits at once, so CellValueChanged fires without leaving the
    ''' cell. This handler is attached with Handles, not through InsertarEventosEnDGV.
    ''' </summary>
    Private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVTiposApoyos.CurrentCellDirtyStateChanged
        If DGVTiposApoyos.IsCurrentCellDirty Then
            DGVTiposApoyos.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    Private Sub FTiposYFuncionesApoyos_NL_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ActualizarTodasTuplasFinDeLinea()

        'Foco en el primer apoyo.
        If DGVTiposApoyos.CurrentCell IsNot Nothing Then
            DGVTiposApoyos.CurrentCell = DGVTiposApoyos.Rows(0).Cells(0)
            DGVApoyos_RowEnter(DGVTiposApoyos, New DataGridViewCellEventArgs(0, 0))
            DGVTiposApoyos.BeginEdit(False)
        End If

    End Sub

    ''' <summary>
    ''' Read after ShowDialog returns. The value covers only types that were in use when loaded.
    ''' </summary>
    Public Function GetHayQueReajustarTiposFuncionesApoyos2() As Boolean
        Return hayQueReajustarTiposFuncionesApoyos
    End Function

    Public Function GetHayQueReajustarPuntosCables() As Boolean
        Return hayQueReajustarPuntosCables
    End Function

#Region " Funciones de fin de línea "

    Private Sub DGVApoyos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVTiposApoyos.RowPostPaint

        'Si el tipo de apoyo está asociado al primer o al último apoyo de la línea, se marca como no editable la columna de fin o inicio de línea.

        'Opera en tiempo de ejecución y se produce en cada Row.
        VerificarReadOnlyFinDeLinea(e.RowIndex)

    End Sub

    ''' <summary>
    ''' A type used by the first or last apoyo cannot have its 'Inicio-Fin de línea' changed. The
    ''' row index is mapped back through the deletions before comparing it to the apoyo index. This runs on
    ''' every row paint, so it follows the current rows.
    ''' </summary>
    Private Sub VerificarReadOnlyFinDeLinea(ByVal rowIndex As Integer)
        Dim posOriginal As Integer = GetPosOriginalTipoFuncion(rowIndex)

        If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 AndAlso (MConfiguracionEjecutable.General.GetListadoApoyos(0).GetIndexTipoYFuncionApoyoNL = posOriginal OrElse _
           MConfiguracionEjecutable.General.GetListadoApoyos(MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1).GetIndexTipoYFuncionApoyoNL = posOriginal) Then
            Dim cell As DataGridViewCell = DGVTiposApoyos.Rows(rowIndex).Cells(2)
            cell.Style.BackColor = Color.LightGray
            cell.Style.ForeColor = Color.DarkGray
            cell.Style.SelectionBackColor = Color.LightGray
            cell.Style.SelectionForeColor = Color.DarkGray
            cell.ReadOnly = True

        Else
            'Como en la creación de la celda ya se le han puesto propiedades y el cambio detectado es 'nothing', se le debe de volver a poner ya que sino no cambia a su color original.
            '-Propiedad para tipo apoyo
            Dim cell As DataGridViewCell = DGVTiposApoyos.Rows(rowIndex).Cells(2)
            ' Setting Nothing returns the cell to the inherited grid style.
            cell.Style.BackColor = Nothing
            cell.Style.ForeColor = Nothing
            cell.Style.SelectionBackColor = Nothing
            cell.Style.SelectionForeColor = Nothing
            cell.ReadOnly = False
        End If

    End Sub

    Private Sub DGVTiposApoyos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        'Si el cambio se ha producido en la columna de 'Inicio Fin de línea'
        If e.ColumnIndex = 2 Then
            ActualizarTuplaFinDeLinea(e.RowIndex)
        End If

    End Sub

    Private Sub ActualizarTodasTuplasFinDeLinea()
        'Se recorren toda la tabla y en base a su valor se actualiza sus propiedades.
        For i = 0 To DGVTiposApoyos.Rows.Count - 1
            ActualizarTuplaFinDeLinea(i)
        Next
    End Sub

    ''' <summary>
    ''' Checking 'Inicio-Fin de línea' forces the function to FUNCIONES_APOYOS_NL(1) and locks it.
    ''' Unchecking unlocks the function but keeps its value.
    ''' </summary>
    Private Sub ActualizarTuplaFinDeLinea(ByVal posTupla As Integer)
        Dim cellFinLinea As DataGridViewCheckBoxCell = DGVTiposApoyos.Rows(posTupla).Cells(2)
        Dim cellTipoYFuncionApoyo As DataGridViewComboBoxCell = DGVTiposApoyos.Rows(posTupla).Cells(1)

        If cellFinLinea.Value Then
            cellTipoYFuncionApoyo.Value = MConfiguracion_NL.FUNCIONES_APOYOS_NL(1)
            cellTipoYFuncionApoyo.ReadOnly = True
        Else
            cellTipoYFuncionApoyo.ReadOnly = False
        End If
    End Sub

#End Region

End Class
