Option Compare Text
Imports MClases_Genericas_NL
''' <summary>
''' Dialog that edits the zone list of a CParametrosDeCalculoNL. A zone's position in the list is
''' its identity: the per-zone settings lists and each catenary's zone index all refer to it by that
''' position.
''' </summary>
Public Class FZonas_NL

#Region "Atributos Privados"
    Private esPrimeraVez As Boolean = True
    Private listaZonas As List(Of CZonaNL)
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL
    Private eliminandoZona As Boolean
    Private positionInserccion As Integer
    ''' <summary>
    ''' The caller's list, appended to on close. listaPosZonasEliminados below collects the
    ''' deletions made while this dialog is open.
    ''' </summary>
    Private listaPosZonasEliminadosOriginal As List(Of Integer)
    Private listaPosZonasEliminados As New List(Of Integer)
#End Region

#Region "Métodos Públicos"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' The caller's deletion list is kept and filled in when the form closes, so it must not be
    ''' Nothing.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL, ByRef listaPosZonasEliminados As List(Of Integer)) As DialogResult
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Me.listaZonas = parametrosDeCalculoNL.GetZonasNL()
        Me.listaPosZonasEliminadosOriginal = listaPosZonasEliminados
        Cargar()
        Return MyBase.ShowDialog()
    End Function

#End Region

#Region "Métodos Privados"

    Private Sub Cargar()
        ' Mono keeps the grid's current cell from the last showing and fails on it once the rows
        ' below are refilled.
        DGVZonas.CurrentCell = Nothing
        RellenarTablaZonas()
        VerificarBotones()
        ' Handlers are attached only after the table is filled, so preloading rows neither moves
        ' positionInserccion nor runs row validation.
        InsertarEventosEnDGV()
    End Sub

    Private Sub InsertarEventosEnDGV()
        'CARGA EVENTOS DE DGV.
        AddHandler DGVZonas.RowsAdded, AddressOf DGVZonas_RowsAdded
        AddHandler DGVZonas.RowsRemoved, AddressOf DGVZonas_RowsRemoved
        AddHandler DGVZonas.CellFormatting, AddressOf DGVZonas_CellFormatting
        AddHandler DGVZonas.RowValidating, AddressOf DGVZonas_Row_Validating
        AddHandler DGVZonas.RowEnter, AddressOf DGVZonas_RowEnter
    End Sub

    Private Sub FZonas_NL_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Escape switched validation off when it closed this dialog the last time.
        DGVZonas.CausesValidation = True
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
    End Sub

    ''' <summary>
    ''' This runs on every close, Cancel included. The local list is cleared and the handlers
    ''' detached so a later ShowDialog on the same instance starts clean and does not attach them
    ''' twice.
    ''' </summary>
    Private Sub CerrandoFormulario(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")

        'CARGA EN LA LISTA ORIGINAL AQUELLOS ELEMENTOS QUE HAYAN SIDO ELIMINADOS PARA QUE DESDE FUERA SE PUEDAN CONTROLAR
        For Each posZona As Integer In Me.listaPosZonasEliminados
            Me.listaPosZonasEliminadosOriginal.Add(posZona)
        Next
        Me.listaPosZonasEliminados.Clear()

        EliminarEventosEnDGV()
    End Sub

    Private Sub EliminarEventosEnDGV()
        'ELIMINA EVENTOS DE DGV.
        RemoveHandler DGVZonas.RowsAdded, AddressOf DGVZonas_RowsAdded
        RemoveHandler DGVZonas.RowsRemoved, AddressOf DGVZonas_RowsRemoved
        RemoveHandler DGVZonas.CellFormatting, AddressOf DGVZonas_CellFormatting
        RemoveHandler DGVZonas.RowValidating, AddressOf DGVZonas_Row_Validating
        RemoveHandler DGVZonas.RowEnter, AddressOf DGVZonas_RowEnter
    End Sub

    Private Sub VerificarBotones(Optional posZona As Integer = -1)
        Dim fil As DataGridViewRow = Nothing
        If posZona <> -1 Then
            fil = DGVZonas.Rows(posZona)
        Else
            fil = DGVZonas.CurrentRow
        End If

        ' Cells(2) is the hidden EsBorrable column. Accept is disabled whenever the grid has no
        ' rows.
        If DSZonas.Tables(0).Rows.Count > 0 AndAlso fil IsNot Nothing AndAlso fil.Cells(2).Value = True Then
            'ES BORRABLE. SE HABILITA BOTÓN ELIMINAR.
            BEliminarZona.Enabled = True
        Else
            'NO HAY ZONA O NO ES BORRABLE. SE INHABILITA EL BOTÓN ELIMINAR.
            BEliminarZona.Enabled = False
        End If

        'ESTÁ EN CUALQUIER CASO NO VACIO.
        BAceptar.Enabled = If(DGVZonas.RowCount() = 0, False, True)
    End Sub

    Private Sub BAgregarNuevaZona_Click(sender As Object, e As EventArgs) Handles BAgregarNuevaZona.Click
        InsertarZona()
    End Sub

    Private Sub InsertarZona()
        'ACABA DE EDITAR  
        DGVZonas.EndEdit()
        ' Rows.Add below raises RowsAdded, which sets positionInserccion before it is used to
        ' select the new row. The default name uses the row count plus one (3 rows give "Zona 4"),
        ' so it can clash with an existing name. The duplicate check on Accept catches that.
        If ExisteDenominacionVacia() Then Exit Sub

        'INSERTA UN NUEVO REGISTRO
        DSZonas.Tables(0).Rows.Add("Zona " & (DSZonas.Tables(0).Rows.Count + 1), "", True)
        ' Mono's grid raises no RowsAdded for a row added to its bound table: there the new row is the last one.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then positionInserccion = DGVZonas.Rows.Count - 1

        'PONE EN EDICIÓN POSICIÓN DENOMINACIÓN.
        DGVZonas.CurrentCell = DGVZonas.Rows(positionInserccion).Cells(0)
        DGVZonas.BeginEdit(True)

        'VERIFICACIONES DE BOTONES.
        VerificarBotones()
    End Sub


    Private Sub DGVZonas_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs)
        'PARA DETECTAR LOS INSERTS EN LINEA DEL GRID.
        positionInserccion = e.RowIndex
    End Sub

    Private Sub DGVZonas_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs)
        VerificarBotones()
    End Sub

    Private Sub DGVZonas_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        'TRIM DE CELDAS ERROR. 
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            ' Only the displayed text is trimmed. The row keeps its spaces, and Guardar stores the
            ' names as they are.
            e.Value = e.Value.ToString.Trim()
        End If
    End Sub

    Private Sub RellenarTablaZonas()
        'PRECARGA. CARGA EN LA TABLA LAS ZONAS DISPONIBLES.
        Dim borrable As Boolean = True
        Dim tabla As DataTable = DSZonas.Tables(0)
        tabla.Rows.Clear()

        'INTERACCIÓN DE LAS ZONAS DISPONIBLES.
        Dim cno As CZonaNL
        Dim posZona As Integer

        For posZona = 0 To Me.listaZonas.Count() - 1
            cno = Me.listaZonas(posZona)

            ' The flag is looked up by list position, which matches the row index because rows are
            ' added in list order and columns cannot be sorted.
            If Not ExisteZonaEnVanoCatenarias(posZona) Then
                borrable = True
            Else
                borrable = False
            End If

            'AGREGA EL REGISTRO A LA TABLA.
            tabla.Rows.Add(cno.GetDenominacion(), cno.GetDescripcion(), borrable)
        Next

    End Sub

    Private Function ExisteZonaEnVanoCatenarias(posZona As Integer) As Boolean
        'INTERACCIÓN DE LOS APOYOS DISPONIBLES.
        For Each ap As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            ' A zone is in use if any support's right catenary refers to its index.
            If ap.GetCatenariaDER(-2) IsNot Nothing AndAlso ap.GetCatenariaDER(-2).GetIndexZona = posZona Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub Guardar()
        Dim r As DataRow

        'ACABA DE EDITAR EN EL DVG PARA REGISTRAR TODOS LOS CAMBIOS
        DGVZonas.EndEdit()

        Dim tabla As DataTable = DSZonas.Tables(0)

        'REGISTRA LOS CAMBIOS EN MEMORIA PARA SER APLICADOS LUEGO.
        listaZonas.Clear()
        For Each r In tabla.Rows
            listaZonas.Add(New CZonaNL(r.Item(0).ToString, r.Item(1).ToString))
        Next

        ' This must follow the rebuild of listaZonas, because the padding uses its new count.
        RedimensionarRestoDeEstructurasParamCalculo()

    End Sub

    Private Sub RedimensionarRestoDeEstructurasParamCalculo()
        Dim listaClimas As List(Of List(Of CCondicionClimaNL)) = Me.parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas
        Dim listaCargas As List(Of List(Of CCargaEstructuraNL)) = Me.parametrosDeCalculoNL.GetCargasSobreEstructurasNL
        Dim listaFluencia As List(Of CCondicionClimaFluenciaCargaNL) = Me.parametrosDeCalculoNL.GetCondicionesClimaFluenciaCargaNL
        Dim listaFlechaMaxima As List(Of CCondicionesFlechaNL) = Me.parametrosDeCalculoNL.GetCondicionesFlechaMaximaNL
        Dim listaFlechaMinima As List(Of CCondicionesFlechaNL) = Me.parametrosDeCalculoNL.GetCondicionesFlechaMinimaNL
        Dim listaVisualizacion As List(Of CVisualizacionFlechasCatenariasNL) = Me.parametrosDeCalculoNL.GetVisualizacionFlechasCatenariasNL
        Dim listaAnguloCadena As List(Of CAnguloDesvioCadenaNL) = Me.parametrosDeCalculoNL.GetAnguloDesvioCadenaNL
        Dim listaAnguloPlanta As List(Of CCondAnguloDesvioPlantaNL) = Me.parametrosDeCalculoNL.GetCondAnguloDesvioPlantaNL
        Dim listaOtrasCondicionesChile As List(Of CConfigChile.COtrasCondicionesChile) = Me.parametrosDeCalculoNL.GetCalculosDistanciasNL.GetConfigChile.GetOtrasCondiciones()
        Dim listaCondicionesPeru As List(Of CConfigPeru.CCondicionesPeru) = Me.parametrosDeCalculoNL.GetCalculosDistanciasNL.GetConfigPeru.GetCondiciones()
        Dim listaTendidosPlanos As List(Of CCondicionesFlechaNL) = Me.parametrosDeCalculoNL.GetCondicionesTablaTendidosPlanosNL

        ' Each position was recorded against the rows as they stood after the earlier deletions,
        ' so removing in recorded order stays aligned. For example, with zones A,B,C,D, deleting B
        ' records 1, then deleting D records 2. Settings [a,b,c,d] then become [a,c,d] and then
        ' [a,c]. Lists shorter than a position are left alone.
        For Each posZona As Integer In Me.listaPosZonasEliminados
            If posZona < listaClimas.Count Then
                listaClimas.RemoveAt(posZona)
            End If

            If posZona < listaCargas.Count Then
                listaCargas.RemoveAt(posZona)
            End If


            If posZona < listaFluencia.Count Then
                listaFluencia.RemoveAt(posZona)
            End If

            If posZona < listaFlechaMaxima.Count Then
                listaFlechaMaxima.RemoveAt(posZona)
            End If
            If posZona < listaFlechaMinima.Count Then
                listaFlechaMinima.RemoveAt(posZona)
            End If

            If posZona < listaVisualizacion.Count Then
                listaVisualizacion.RemoveAt(posZona)
            End If
            If posZona < listaAnguloCadena.Count Then
                listaAnguloCadena.RemoveAt(posZona)
            End If
            If posZona < listaAnguloPlanta.Count Then
                listaAnguloPlanta.RemoveAt(posZona)
            End If
            If posZona < listaTendidosPlanos.Count Then
                listaTendidosPlanos.RemoveAt(posZona)
            End If

            If posZona < listaOtrasCondicionesChile.Count Then
                listaOtrasCondicionesChile.RemoveAt(posZona)
            End If

            If posZona < listaCondicionesPeru.Count Then
                listaCondicionesPeru.RemoveAt(posZona)
            End If
        Next

        ' Every settings list is padded with defaults up to one entry per zone. With 3 zones and 2
        ' climate lists, the loop runs once for i = 2. Lists already that long are not changed.
        Dim posMax As Integer = Me.listaZonas.Count - 1

        For i As Integer = listaClimas.Count To posMax
            listaClimas.Add(New List(Of CCondicionClimaNL))
        Next

        For i As Integer = listaFluencia.Count() To posMax
            listaFluencia.Add(New CCondicionClimaFluenciaCargaNL)
        Next

        For i As Integer = listaCargas.Count() To posMax
            listaCargas.Add(New List(Of CCargaEstructuraNL))
        Next

        For i As Integer = listaFlechaMaxima.Count() To posMax
            listaFlechaMaxima.Add(New CCondicionesFlechaNL(5, True))
        Next

        For i As Integer = listaFlechaMinima.Count() To posMax
            listaFlechaMinima.Add(New CCondicionesFlechaNL(5, True))
        Next

        For i As Integer = listaVisualizacion.Count() To posMax
            listaVisualizacion.Add(New CVisualizacionFlechasCatenariasNL)
        Next

        For i As Integer = listaAnguloCadena.Count() To posMax
            listaAnguloCadena.Add(New CAnguloDesvioCadenaNL)
        Next

        For i As Integer = listaAnguloPlanta.Count() To posMax
            listaAnguloPlanta.Add(New CCondAnguloDesvioPlantaNL)
        Next

        For i As Integer = listaTendidosPlanos.Count() To posMax
            listaTendidosPlanos.Add(New CCondicionesFlechaNL(12, False))
        Next

        For i As Integer = listaOtrasCondicionesChile.Count() To posMax
            listaOtrasCondicionesChile.Add(New CConfigChile.COtrasCondicionesChile)
        Next

        For i As Integer = listaCondicionesPeru.Count() To posMax
            listaCondicionesPeru.Add(New CConfigPeru.CCondicionesPeru)
        Next

    End Sub



    ''' <summary>
    ''' On a duplicate name the dialog stays open and DialogResult is left unchanged.
    ''' </summary>
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' Mono's grid raises no RowValidating, so each row gets here the check leaving it runs (a name is required).
        If Not MFuncionesGenericas.FilasValidas(DGVZonas, 0, AddressOf DGVZonas_Row_Validating) Then Exit Sub
        If ExisteDenominacionDuplicada() Then
            Exit Sub
        End If
        Guardar()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim celda As DataGridViewCell
        Dim numCol As Integer
        Dim numFila As Integer

        'CONTROL DE ESCAPE.
        If keyData = Keys.Escape Then
            'ANULA EL MODO EDICION.
            DGVZonas.CancelEdit()
            ' Returning False lets the form's CancelButton handle Escape. Validation is switched
            ' off first so an empty name does not block the close.
            DGVZonas.CausesValidation = False
            Return False
        End If

        'CTROL ENTER.
        If (Not DGVZonas.Focused AndAlso Not DGVZonas.IsCurrentCellInEditMode()) Or DGVZonas.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        If keyData <> Keys.Return Then
            'CONTROLAR SÓLO EL COMPORTAMIENTO CON EL ENTER
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If


        celda = DGVZonas.CurrentCell
        numCol = celda.ColumnIndex
        numFila = celda.RowIndex

        ' The last column is the hidden EsBorrable, so Count - 2 is the last visible one. With 3
        ' columns that is index 1.
        If numCol = (DGVZonas.Columns.Count() - 2) Then
            'ESTÁ EN LA ÚLTIMA COLUMNA VISIBLE.
            If numFila <> (DGVZonas.Rows.Count() - 1) Then
                'ESTÁ EN UNA FILA MENOR. SE PONE EN EDICIÓN LA FILA SIGUIENTE
                Try
                    DGVZonas.CurrentCell = DGVZonas.Rows(numFila + 1).Cells(0)
                Catch
                End Try

            Else
                'ESTÁ EN LA ÚLTIMA FILA. AGREGAR UNA ZONA NUEVA.
                InsertarZona()

            End If
        Else
            'SE MUEVE UNA POSICIÓN A LA DERECHA.
            Try
                DGVZonas.CurrentCell = DGVZonas.Rows(numFila).Cells(numCol + 1)
            Catch
            End Try
        End If
        ' Returning True consumes Enter so the grid does not also move down a row.
        Return True

    End Function

#Region "Verificaciones"


    Private Function ExisteDenominacionVacia() As Boolean

        'ANULA LA EDICIÓN DE DENOMINACIO RESULTA VACÍA.
        If DGVZonas.CurrentRow Is Nothing OrElse Not String.IsNullOrEmpty(Strings.Trim(DGVZonas.CurrentRow.Cells.Item(0).Value.ToString)) Then
            Return False
        End If

        MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVZonas.Columns.Item(0).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
        'PONE EN EDICIÓN				
        DGVZonas.CurrentCell = DGVZonas.CurrentRow.Cells(0)
        DGVZonas.BeginEdit(True)
        Return True
    End Function

    Private Function ExisteDenominacionDuplicada() As Boolean
        'CONTROLA QUE NO SE ENCUENTRE DUPLICADO EN LA DENOMINACION.
        Dim tabla As DataTable = DSZonas.Tables(0)
        Dim pos1 As Integer
        Dim pos2 As Integer
        Dim fil1 As DataRow

        For pos1 = 0 To tabla.Rows.Count - 2
            fil1 = DTZonas.Rows(pos1)
            For pos2 = pos1 + 1 To tabla.Rows.Count - 1
                ' Names are compared trimmed and upper-cased, so "Zona 1 " and "zona 1" are
                ' duplicates. Only the first pair found is reported.
                If Strings.Trim(UCase(fil1.Item(0).ToString)).Equals(Strings.Trim(UCase(DTZonas.Rows(pos2).Item(0).ToString))) Then
                    MsgBox(String.Format("El campo 'denominación' ha de ser único. Valor '{0}' duplicado.", Trim(fil1.Item(0).ToString)), MsgBoxStyle.Critical, "Denominación duplicada")
                    Return True
                End If
            Next
        Next

        Return False

    End Function
#End Region

    ''' <summary>
    ''' Validation is skipped while Cancel has focus or while a row is being removed. The flag is
    ''' reset on every call, so it suppresses only the validation raised by that removal.
    ''' </summary>
    Private Sub DGVZonas_Row_Validating(sender As Object, e As DataGridViewCellCancelEventArgs)
        'VALIDACIÓN DE CAMPOS OBLIGATORIOS.
        If Not BCancelar.Focused AndAlso Not eliminandoZona AndAlso ExisteDenominacionVacia() Then
            'EL CAMPO DENOMINACIÓN ESTÁ VACÍO. ANULA LA ACCIÓN. EN CASO DE AGREGACIÓN DE UNA NUEVA FILA CANCELA LA AGREGACIÓN.
            e.Cancel = True
        End If
        eliminandoZona = False
    End Sub

    ''' <summary>
    ''' The index is recorded before removal. It equals the zone's position because sorting is
    ''' disabled.
    ''' </summary>
    Private Sub BEliminarZona_Click(sender As Object, e As EventArgs) Handles BEliminarZona.Click
        'REGISTRA LA POSICIÓN DE LA ZONA ELIMINADA
        listaPosZonasEliminados.Add(DGVZonas.CurrentRow.Index)

        'CALCULA LA NUEVA POSICIÓN
        Dim pos As Integer
        Dim numCol As Integer
        ' When the last row is removed, the selection moves up one row. Removing the only row
        ' gives -1, and no row is selected.
        If DGVZonas.CurrentCell.RowIndex = DGVZonas.Rows.Count - 1 Then
            pos = DGVZonas.CurrentCell.RowIndex - 1
        Else
            pos = DGVZonas.CurrentCell.RowIndex
        End If

        ' This must be set before Rows.Remove, because removing the current row raises
        ' RowValidating.
        eliminandoZona = True
        numCol = DGVZonas.CurrentCell.ColumnIndex
        DGVZonas.Rows.Remove(DGVZonas.CurrentRow)

        If pos >= 0 Then
            'HAY POSICIONES CANDIDATAS
            DGVZonas.Rows(pos).Cells(numCol).Selected = True
        End If

        VerificarBotones()
    End Sub

    Private Sub DGVZonas_RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        VerificarBotones(e.RowIndex)
    End Sub

    Private Sub FZonas_NL_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A current cell means row 0 exists.
        If DGVZonas.CurrentCell Is Nothing Then Exit Sub
        'FUERZA EL CAMBIO DE RENDERIZACIÓN EVITANDO EL BUG DE RESALTAR
        DGVZonas.CurrentCell = DGVZonas.Rows(0).Cells(1)
        DGVZonas.CurrentCell = DGVZonas.Rows(0).Cells(0)
        DGVZonas.BeginEdit(False)
    End Sub

    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGVZonas.CurrentCellDirtyStateChanged
        'EVITA QUE SE GUARDE EL REGISTRO ANTES DE PODER COMPLETARSE TODOS LOS DATOS (FORMATTING)
        If DGVZonas.IsCurrentCellDirty Then
            ' Committing on every change keeps Cells(0).Value in step with the typed text, which
            ' ExisteDenominacionVacia reads.
            DGVZonas.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub
#End Region

End Class
