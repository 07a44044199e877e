Option Compare Text

Imports MClases_Genericas_NL

''' <summary>
''' Dialog that edits the weather conditions of every zone. DSClima holds one DataTable per zone,
''' and table index, tab index and zone index always match. Column 11 (refObj) holds the
''' CCondicionClimaNL object behind each row. DBNull there marks a row added in this dialog that has
''' no object yet.
''' </summary>
Public Class FCondicionesClima_NL
    Private esPrimeraVez As Boolean = True
    Private condicionesClimas As CCondicionesClimaNL
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL

    Private eliminandoClima As Boolean ' Borramos una condición

    Private positionInserccion As Integer
    Private posZonaActual As Integer

    ' Listado de condiciones eliminados
    Private listadoClimasEliminadas As New List(Of List(Of CCondicionClimaNL))

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        'Habilito el doublebuffer de las ventanas y que se pinte todo su contenido en los eventos Wm_paint para elimina el parpadeo.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        'No pinta el contenido en el fondo; lo hace el propio contenido
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ' <summary>
    ' Muestra el formulario de condiciones clima.
    ' </summary>
    ' <param name="parametrosDeCalculoNL">Los parámetros de cálculo</param>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL) As Windows.Forms.DialogResult
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Me.condicionesClimas = parametrosDeCalculoNL.GetCondicionesClimasNL
        Cargar()
        Return MyBase.ShowDialog()
    End Function

#Region "Eventos"


    Private Sub FClimas_NL_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
    End Sub

    Private Sub Cargar()
        Dim t As DataTable = Nothing
        Dim tp As TabPage = Nothing
        Dim zonaNL As CZonaNL = Nothing
        Dim i As Integer
        t = Nothing ' Por defecto lo ponemos a nulo
        Me.TCControlZonas.TabPages.Clear()

        ' Without zones there is nothing to edit, so the cut-off box, Accept and the navigator are
        ' disabled.
        If Me.parametrosDeCalculoNL.GetZonasNL().Count > 0 Then
            ' The cut-off diameter is formatted into the headers of the two conductor pressure
            ' columns, and TextChanged refreshes them as it is typed.
            ActualizarNombresColumnas(Me.condicionesClimas.GetValorCorteDiametroCable)

            Me.TBValorCordeDiametroCable.Enabled = True

            'Creamos el especficido DataTable para la zona actula

            ' Recorremos todas las zonas para acceder a sus climas
            For i = 0 To Me.parametrosDeCalculoNL.GetZonasNL.Count - 1

                ' Añadimos la tabla
                If i > 0 Then
                    ' Clone copies the schema but no rows. Tables are named "Clima", "Clima2",
                    ' "Clima3"…, and ActualizarTabPage binds by that name. Table i belongs to zone
                    ' i.
                    t = DSClima.Tables(0).Clone
                    ' Nombre de la tabla
                    With t
                        .TableName = .TableName & CStr(i + 1)
                    End With

                    DSClima.Tables.Add(t)
                End If

                ' Pillamos la zona
                zonaNL = Me.parametrosDeCalculoNL.GetZonasNL()(i)

                ' Añadimos la pestaña
                tp = New TabPage
                With tp
                    .Text = zonaNL.GetDenominacion
                    .ToolTipText = zonaNL.GetDenominacion
                End With

                Me.TCControlZonas.TabPages.Add(tp)

                'Rellentamos las tablas con los climas
                RellenarTablaClimas(i)

                ' Activamos los botones
                Me.BAceptar.Enabled = True

                ' Creamos una nueva lista de clima eliminados
                listadoClimasEliminadas.Add(New List(Of CCondicionClimaNL))

            Next

            ' Cargamos la condición y ponemos el foco en ella
            Me.TBValorCordeDiametroCable.Text = CStr(Me.condicionesClimas.GetValorCorteDiametroCable)
            Me.TBValorCordeDiametroCable.Select()
            Me.TBValorCordeDiametroCable.Focus()

            ' Activamnos el botonés
            Me.Navegador.Enabled = True

            ActualizarTabPage()

        Else

            TBValorCordeDiametroCable.Text = ""
            TBValorCordeDiametroCable.Enabled = False

            ' Desactivmos los botones
            Me.BAceptar.Enabled = False
            ' Destacipvamos el Navegador
            Me.Navegador.Enabled = False

        End If

    End Sub

    'Rellenamos las tablas con las condiciones de climas por zona
    Private Sub RellenarTablaClimas(ByVal posZona As Integer)
        Dim dt As DataTable = Me.DSClima.Tables(posZona)
        'Borramos las filas 
        dt.Rows.Clear()
        Dim condClima As CCondicionClimaNL
        For Each condClima In condicionesClimas.GetListadoClimas.Item(posZona)
            With condClima
                ' The values must follow the column order of DataTableClima. The object itself
                ' goes last, into refObj.
                dt.Rows.Add(New Object() {.GetDescripcion, .GetPresionVientoConductorDmenor, .GetPresionVientoConductorDmayor, _
                                          .GetPresionVientoTorre, .GetPresionVientoContraPeso, .GetPresionVientoAisladores, _
                                          .GetEspesorHielo, .GetPesoATravesDeFormula, .GetDensidadHielo, _
                                          .GetCargaHieloAdicional, .GetTemperatura, condClima})
            End With
        Next
    End Sub

    Private Sub InsertarEventosAlDGV()
        ' Controlar cambios en los valores de la tupla
        AddHandler Me.DGVClima.RowsAdded, AddressOf DGVClima_RowsAdded
        AddHandler Me.DGVClima.RowsRemoved, AddressOf DGVClima_RowsRemoved
        AddHandler Me.DGVClima.CellFormatting, AddressOf DGVClima_CellFormatting
        AddHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating
        AddHandler Me.DGVClima.RowEnter, AddressOf DGVClima_RowEnter
    End Sub

    ''' <summary>
    ''' On closing, the deleted-condition lists are emptied, the grid handlers removed and the
    ''' DataSet reset, so the instance can be loaded again.
    ''' </summary>
    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")

        ' Vaciamos el listado de condiciones eliminados
        Me.VaciarListaClimasEliminados()

        Me.EliminarEventosEnDGV()

        ' Mono keeps the grid's current cell across the rows dropped below and fails on it when
        ' the form is shown again.
        Me.DGVClima.CurrentCell = Nothing
        EliminarDataSetInnecesarios()
    End Sub

    Private Sub VaciarListaClimasEliminados()
        Dim lista As List(Of CCondicionClimaNL)

        For Each lista In Me.listadoClimasEliminadas
            lista.Clear()
        Next

        Me.listadoClimasEliminadas.Clear()
    End Sub

    Private Sub EliminarEventosEnDGV()
        'Evento para controlar cambios en los valores de la tupla
        RemoveHandler Me.DGVClima.RowsAdded, AddressOf DGVClima_RowsAdded
        RemoveHandler Me.DGVClima.RowsRemoved, AddressOf DGVClima_RowsRemoved
        RemoveHandler Me.DGVClima.CellFormatting, AddressOf DGVClima_CellFormatting
        RemoveHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating
        RemoveHandler Me.DGVClima.RowEnter, AddressOf DGVClima_RowEnter
    End Sub

    ''' <summary>
    ''' Drops every cloned zone table and keeps table 0 empty. The next Cargar then starts again
    ''' from the single designer table.
    ''' </summary>
    Private Sub EliminarDataSetInnecesarios()
        Dim dt As DataTable = Me.DSClima.Tables(0)

        Me.DSClima.Tables.Clear()
        dt.Rows.Clear()

        Me.DSClima.Tables.Add(dt)

    End Sub

    ''' <summary>
    ''' RowEnter passes the row being entered, because CurrentRow still points at the previous row
    ''' while that event runs.
    ''' </summary>
    Private Sub VerificarBotonesNavegador(Optional ByVal posClima As Integer = -1)
        Dim fila As DataGridViewRow

        If Me.Navegador.Enabled Then

            If posClima <> -1 Then
                fila = DGVClima.Rows(posClima)
            Else
                fila = DGVClima.CurrentRow
            End If

            If Me.DSClima.Tables(posZonaActual).Rows.Count > 0 AndAlso fila IsNot Nothing Then
                ' Activado el botón de borrar condiciones clima
                If IsDBNull(fila.Cells(11).Value) OrElse EsCondicionClimaBorrable(fila.Cells(11).Value) Then
                    Me.BEliminarClima.Enabled = True
                Else
                    Me.BEliminarClima.Enabled = False
                End If

                ' Activando el botón de subir condiciones clima
                If fila.Index > 0 Then
                    Me.BSubirCondClima.Enabled = True
                Else
                    Me.BSubirCondClima.Enabled = False
                End If

                ' Activando el botón de bajar condiciones clima
                If fila.Index < DGVClima.Rows.Count - 1 Then
                    Me.BBajarCondClima.Enabled = True
                Else
                    Me.BBajarCondClima.Enabled = False
                End If

            Else
                Me.BEliminarClima.Enabled = False
                Me.BSubirCondClima.Enabled = False
                Me.BBajarCondClima.Enabled = False
            End If

        End If

    End Sub

#End Region

#Region "Eventos bajar y subir condiciones clima"

    'Evento de clic en subir la condicion clima a la linea
    ' <summary>
    ' Sube la condición clima a la línea anterior
    ' </summary>
    Private Sub BSubirCondClima_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSubirCondClima.Click
        'Comprobamos que la fila actual no sea la primera
        Dim pos As Integer
        If Not DGVClima.CurrentRow Is Nothing Then
            pos = DGVClima.CurrentRow.Index
            If pos > 0 Then
                IntercambiarConductoresEnLineaDGV(pos, DGVClima.CurrentRow.Index - 1)
                ' The selection follows the moved condition and keeps the same column.
                DGVClima.CurrentCell = DGVClima.Rows(pos - 1).Cells(DGVClima.CurrentCell.ColumnIndex)
            End If
        End If
    End Sub

    'Evento de clic en bajar la condición clima a la linea
    ' <summary>
    ' Baja la condición clima a la siguiente línea
    ' </summary>
    Private Sub BBajarCondClima_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BBajarCondClima.Click
        Dim pos As Integer
        If Not DGVClima.CurrentRow Is Nothing Then
            pos = DGVClima.CurrentRow.Index
            If pos < DGVClima.Rows.Count - 1 Then
                IntercambiarConductoresEnLineaDGV(pos, DGVClima.CurrentRow.Index + 1)
                DGVClima.CurrentCell = DGVClima.Rows(pos + 1).Cells(DGVClima.CurrentCell.ColumnIndex)
            End If
        End If

    End Sub

    'Evento que intercambia las filas de la tabla según el parámetro recibido
    'Intercambia tanto los datos del grid como el objeto conductor
    ' <summary>
    ' Intercambia las filas del DGV
    ' </summary>
    ' <param name="pos1">Linea que va en el intercambio</param>
    ' <param name="pos2">Otra linea que va en el intercambio</param>
    Private Sub IntercambiarConductoresEnLineaDGV(ByVal pos1 As Integer, ByVal pos2 As Integer)
        ' All columns are swapped, including the hidden refObj column 11, so the object travels
        ' with its values. Swapping rows 2 and 3 leaves row 2 showing and owning what was row 3.
        Dim objAux As Object = Nothing

        For i As Integer = 0 To DGVClima.Columns.Count - 1
            'Cambiamos los contenidos del grid
            objAux = DGVClima.Rows(pos1).Cells(i).Value
            DGVClima.Rows(pos1).Cells(i).Value = DGVClima.Rows(pos2).Cells(i).Value
            DGVClima.Rows(pos2).Cells(i).Value = objAux

        Next

    End Sub

    ''' <summary>
    ''' A condition can be deleted only if no setting of the current zone refers to this very
    ''' instance. Equal values in another object do not count.
    ''' </summary>
    Private Function EsCondicionClimaBorrable(ByRef condClima As CCondicionClimaNL)
        Dim parametros As CParametrosDeCalculoNL

        If IsDBNull(condClima) Then
            Return True
        End If

        parametros = parametrosDeCalculoNL

        ' Buscamos si esta condición de clima esta en los valores de corte para ver si existe algún cirterio de tracción
        ' que se la esta usando
        If Me.posZonaActual < MConfiguracionEjecutable.General.GetCriteriosTraccionNL().Count Then
            For Each criterio As CCriterioTraccionNL In MConfiguracionEjecutable.General.GetCriteriosTraccionNL().Item(Me.posZonaActual)
                If criterio.GetCondicionClima Is condClima Then
                    Return False
                End If
            Next

        End If

        ' Recorremos las cargas sobre estructuras 
        For Each carga As CCargaEstructuraNL In parametros.GetCargasSobreEstructurasNL().Item(Me.posZonaActual)
            If carga.GetCondicionClima Is condClima Then
                Return False
            End If
        Next

        ' Recorremos las condiciones de clima de flecha máxima
        For Each condicion As CCondicionFlechaNL In parametros.GetCondicionesFlechaMaximaNL.Item(Me.posZonaActual).GetCondicionesFlecha
            If condicion.GetCondicionDeClima Is condClima Then
                Return False
            End If
        Next

        ' Recorremos las condiciones de clima de flecha mínima
        For Each condicion As CCondicionFlechaNL In parametros.GetCondicionesFlechaMinimaNL.Item(Me.posZonaActual).GetCondicionesFlecha
            If condicion.GetCondicionDeClima Is condClima Then
                Return False
            End If
        Next

        ' Vemos si esta en la condición de clima de flecha minima catenaria
        If parametros.GetVisualizacionFlechasCatenariasNL.Item(Me.posZonaActual).GetCondicionClimaFlechaMin Is condClima Then
            Return False
        End If

        ' Vemos si esta en la condición de clima de flecha máxima catenaria
        If parametros.GetVisualizacionFlechasCatenariasNL.Item(Me.posZonaActual).GetCondicionClimaFlechaMax Is condClima Then
            Return False
        End If

        'Vemos si esta en la condición de ángulo de desvio de la cadena
        If parametros.GetAnguloDesvioCadenaNL.Item(Me.posZonaActual).GetCondicionDeClima Is condClima Then
            Return False
        End If

        ' Vemos si esta en la condición de clima de ángulo desvío planta
        If parametros.GetCondAnguloDesvioPlantaNL.Item(Me.posZonaActual).GetCondicionDeClima Is condClima Then
            Return False
        End If

        'Vemos si esta en la condición de clima de ángulo máximo de arrastre plano
        ' que solo existe en Perú
        For Each condicion As CCondicionFlechaNL In parametros.GetCondicionesTablaTendidosPlanosNL.Item(Me.posZonaActual).GetCondicionesFlecha
            If condicion.GetCondicionDeClima Is condClima Then
                Return False
            End If
        Next

        ' Vemos si esta en la condición de clima languet alargado, que solo existe en Chile
        If parametros.GetCalculosDistanciasNL().GetConfigChile.GetOtrasCondiciones().Item(Me.posZonaActual).condClima Is condClima Then
            Return False
        End If

        ' Vemos si esta en la condición de clima que solo existe en Perú
        Dim cp As CConfigPeru.CCondicionesPeru = parametros.GetCalculosDistanciasNL().GetConfigPeru().GetCondiciones().Item(Me.posZonaActual)
        If cp.condClimaGradoBC Is condClima OrElse cp.condClimaDistVertCondInf1 Is condClima OrElse _
           cp.condClimaDistVertCondInf2 Is condClima OrElse cp.condClimaDistVertCondSup1 Is condClima OrElse cp.condClimaDistVertCondSup2 Is condClima Then
            Return False
        End If

        cp = Nothing

        'Vemos si existe en las condiciones de clima de fluencia de carga
        Return Not parametros.GetCondicionesClimaFluenciaCargaNL.Item(TCControlZonas.SelectedIndex).ExisteCondicionClima(condClima)
    End Function

#End Region

#Region "Agregar y guardar"

    Private Sub BAgregarNuevoClima_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAgregarNuevoClima.Click
        ' Agregar un nuevo clima
        InsertarClima()
    End Sub

    Private Sub InsertarClima()
        ' Only the current row is validated here. Adding the row and moving to it would otherwise
        ' raise RowValidating again on the row being left.
        DGVClima.EndEdit()

        'Sacamos el evento RowValidating para que no entre si verificamos cada fila
        RemoveHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating
        'Verificamos que los campos obligatorios hayan sido completados
        If VerificarCamposTupla() Then
            'Si lo esta, ya podemos agregar una nueva fila a la tabla
            DSClima.Tables(posZonaActual).Rows.Add()
            ' Mono's grid raises no RowsAdded for a row added to its bound table: there the new row is the last one.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then positionInserccion = DGVClima.Rows.Count - 1
            ' Ponemos el foco en la nueva fila y activamos el modo de edición
            DGVClima.CurrentCell = DGVClima.Rows(positionInserccion).Cells(0)
            DGVClima.RefreshEdit()
            DGVClima.BeginEdit(True)
            ' Verificamos los botones de navegación
            VerificarBotonesNavegador()
        End If

        'Volvemos a meter el evento
        AddHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating
    End Sub

#End Region

#Region "Eventos cambios DGV"

    Private Sub DGVClima_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        ' Remembers where the grid placed the row it just created, so InsertarClima can move the
        ' focus there.
        positionInserccion = e.RowIndex
    End Sub

    Private Sub DGVClima_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        ' Verificamos los botones de navegación
        VerificarBotonesNavegador()
    End Sub

    Private Sub DGVClima_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        If e.RowIndex > -1 AndAlso Not e.Value Is System.DBNull.Value AndAlso Not String.IsNullOrEmpty(CStr(e.Value)) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

    'Guarda los datos de la grilla en el objeto que se pasó por parámetro
    Private Sub Guardar()
        DGVClima.EndEdit()

        ' ValidarNumerico keeps this text numeric on leaving the box, unless the focus went to
        ' Cancel.
        condicionesClimas.SetValorCorteDiametroCable(CDbl(Me.TBValorCordeDiametroCable.Text))

        Dim condClima As CCondicionClimaNL
        Dim lista As List(Of CCondicionClimaNL)
        Dim drCondClimas As DataRow

        ' Each zone's list is emptied and rebuilt in table row order, which is how a reordering
        ' done with the up and down buttons is kept. Every zone listed in condicionesClimas needs
        ' a table at the same index.
        For posZona As Integer = 0 To condicionesClimas.GetListadoClimas.Count - 1
            lista = condicionesClimas.GetListadoClimas().Item(posZona)
            lista.Clear()

            For Each drCondClimas In DSClima.Tables(posZona).Rows
                If Not IsDBNull(drCondClimas(11)) Then
                    ' The existing object is reused rather than replaced. EsCondicionClimaBorrable
                    ' and other settings compare conditions with Is, so those references must stay
                    ' the same instance.
                    condClima = CType(drCondClimas(11), CCondicionClimaNL)
                Else
                    condClima = New CCondicionClimaNL()
                End If

                With condClima
                    .SetDescripcion(Trim(drCondClimas(0).ToString))
                    ' CDbl parses with the current culture. The key handlers turn '.' into ',', so
                    ' the stored text always uses a comma as the decimal separator.
                    .SetPresionVientoConductorDmenor(CDbl(drCondClimas(1).ToString))
                    .SetPresionVientoConductorDmayor(CDbl(drCondClimas(2).ToString))
                    .SetPresionVientoTorre(CDbl(drCondClimas(3).ToString))
                    .SetPresionVientoContraPeso(CDbl(drCondClimas(4).ToString))
                    .SetPresionVientoAisladores(CDbl(drCondClimas(5).ToString))
                    .SetEspesorHielo(CDbl(drCondClimas(6).ToString))
                    .SetPesoATravesDeFormula(CDbl(drCondClimas(7).ToString))
                    .SetDensidadHielo(CDbl(drCondClimas(8).ToString))
                    .SetCargaHieloAdicional(CDbl(drCondClimas(9).ToString))
                    .SetTemperatura(CDbl(drCondClimas(10).ToString))
                End With

                lista.Add(condClima)
            Next
        Next

    End Sub

    'Botón que acepta todos los cambios
    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        DGVClima.EndEdit()

        ' Changes are accepted in every zone table before validation, and VerificarCamposTupla
        ' checks only the current row and zone.
        For Each dt As DataTable In DSClima.Tables
            dt.AcceptChanges()
        Next

        'Verificamos que los campos obligatorios hayan sido completados
        If VerificarCamposTupla() Then
            Me.Guardar()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            ' Turning off validation lets the user leave the grid with an incomplete row after
            ' cancelling the edit. Returning False lets Escape continue through normal key
            ' handling.
            Case Keys.Escape
                Me.DGVClima.CancelEdit()
                Me.DGVClima.CausesValidation = False
                ' Validation is switched back on once this key has been processed.
                Me.BeginInvoke(New MethodInvoker(Sub() Me.DGVClima.CausesValidation = True))
                Return False
        End Select

        ' And binds tighter than Or. The grid handling below is skipped when the grid is neither
        ' focused nor editing, or when there is no current cell.
        If Not Me.DGVClima.Focused AndAlso Not Me.DGVClima.IsCurrentCellInEditMode Or Me.DGVClima.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        Dim key As Keys = keyData
        Select Case key
            Case Keys.Enter
                Dim cell As DataGridViewCell = Me.DGVClima.CurrentCell

                Dim columnIndex As Integer = cell.ColumnIndex
                Dim rowIndex As Integer = cell.RowIndex

                ' Columns.Count - 2 is the last visible column (temperature), since column 11 is
                ' the hidden refObj. Enter there jumps to the first cell of the next row. On the
                ' last row it adds a new condition.
                If columnIndex = Me.DGVClima.Columns.Count - 2 Then

                    If rowIndex <> Me.DGVClima.Rows.Count - 1 Then
                        Try
                            Me.DGVClima.CurrentCell = Me.DGVClima.Rows.Item(rowIndex + 1).Cells(0)
                        Catch
                        End Try
                    Else

                        InsertarClima()
                    End If
                Else
                    Try
                        Me.DGVClima.CurrentCell = Me.DGVClima.Rows.Item(rowIndex).Cells(columnIndex + 1)
                    Catch
                    End Try
                End If

                ' Returning True consumes Enter, so the grid does not also apply its own move to
                ' the next row.
                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' The checks short-circuit in this order, so only the first failing rule shows its message.
    ''' </summary>
    Private Function VerificarCamposTupla() As Boolean
        'Hacemos todas las verificaciones sobre los campos obligatorios
        If Not ExistenCamposObligatoriosVacios() AndAlso Not ExisteDescripcionDuplicada() AndAlso CamposNumericosCorrectos() AndAlso ValidarCasosParticularesDGV() Then
            Return True
        End If
        Return False
    End Function

    Private Function ExistenCamposObligatoriosVacios() As Boolean
        ' Verifica que los campos obligatorios de la tupla actual tengan valores

        If Not DGVClima.CurrentRow Is Nothing Then
            'Hacemos un ciclo por cada columna de la grilla y verificamos si los campos obligatorios tienen algún valor
            For i As Integer = 0 To DGVClima.Columns.Count - 2
                If String.IsNullOrEmpty(Trim(DGVClima.CurrentRow.Cells(i).Value.ToString)) Then
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVClima.Columns.Item(i).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                    DGVClima.CurrentRow.Cells(i).Selected = True
                    Return True
                End If
            Next
        End If

        Return False
    End Function

    ''' <summary>
    ''' Verifica que los campos numéricos contengan digitos
    ''' </summary>
    Private Function CamposNumericosCorrectos() As Boolean
        If Not DGVClima.CurrentRow Is Nothing Then
            'Hacemos un ciclo por cada columna de la grilla y verificamos que los campos sean numéricos
            For i As Integer = 1 To DGVClima.Columns.Count - 2
                'Verificando los campos numéricos
                If Not IsNumeric(DGVClima.CurrentRow.Cells(i).Value.ToString) Then
                    If i = DGVClima.Columns.Count - 2 Then
                        MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVClima.Columns.Item(i).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                        DGVClima.CurrentRow.Cells(i).Selected = True
                    Else
                        MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVClima.Columns.Item(i).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                        DGVClima.CurrentRow.Cells(i).Selected = True
                    End If

                    Return False
                End If
            Next
        End If

        Return True
    End Function

    Private Function ValidarCasosParticularesDGV() As Boolean
        If Not DGVClima.CurrentRow Is Nothing Then
            ' Sólo puede tener valor uno de los dos campos
            If DGVClima.CurrentRow.Cells(5).Value.ToString <> 0 AndAlso DGVClima.CurrentRow.Cells(6).Value.ToString <> 0 Then
                MsgBox(String.Format("Sólo se puede poner el '{0}' ó el '{1}'", DGVClima.Columns(5).HeaderText, DGVClima.Columns(6).HeaderText), MsgBoxStyle.Critical, "Conflicto en campos")
                DGVClima.CurrentRow.Cells(5).Selected = True
                Return False

            End If
            Return True
        Else
            Return True
        End If
    End Function

    ' Verifica si existe algún nombre duplicado
    ' <summary>
    ' Verifica si existe algún nombre duplicado
    ' </summary>
    ' <returns>True si hay algún nombre duplicado, false en otro caso</returns>
    Private Function ExisteDescripcionDuplicada() As Boolean
        ' Every pair of rows in the current zone's table is compared, trimmed and upper-cased.
        ' "Viento " and "viento" therefore count as duplicates. Other zones may reuse a
        ' description.
        Dim dt As DataTable = DSClima.Tables(posZonaActual)
        'Verificamos que la descripción no sea duplicada
        For i As Integer = 0 To dt.Rows.Count - 2
            'Pillanmos la fila que vamos a comprobar que su descripción no esta duplicada
            Dim dr As DataRow = dt.Rows(i)
            'Buscamos en todas las filas la descripción
            For j As Integer = i + 1 To dt.Rows.Count - 1
                If Trim(UCase(dr(0).ToString)).Equals(Trim(UCase(dt.Rows(j)(0).ToString))) Then
                    MsgBox(String.Format("El campo '{0}' ha de ser único. Valor '{1}' duplicado.", DGVClima.Columns(0).HeaderText, Trim(dr(0).ToString)), MsgBoxStyle.Critical, String.Format("{0} duplicada", DGVClima.Columns.Item(0).HeaderText))
                    Return True
                End If
            Next
        Next

        Return False
    End Function

    Private Sub DGVClima_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        ' Verificamos los campos obligatorios
        'Todas estas verificaciones solo se hacen si la tupla tiene cambios
        If Not Me.BCancelar.Focused AndAlso Not Me.eliminandoClima AndAlso Not VerificarCamposTupla() Then
            'Si algún campo obligatorio esta vacío, obligamos a editar los campos
            e.Cancel = True
        End If

        Me.eliminandoClima = False
    End Sub

    Private Sub BEliminarClima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarClima.Click

        Dim pos As Integer
        Dim columIndex As Integer
        Dim fila As Integer


        ' Guardamos la condición clima en el listado de eliminadas
        If Not IsDBNull(DGVClima.CurrentRow.Cells(11).Value) Then ' Siempre y cuando no sea un Nuevo estado
            ' Rows added in this dialog have no object, so only existing conditions are recorded,
            ' in the list for this tab's zone.
            listadoClimasEliminadas.Item(TCControlZonas.SelectedIndex).Add(CType(DGVClima.CurrentRow.Cells(11).Value, CCondicionClimaNL))
        End If

        ' The target row is chosen before removal. Deleting the last row selects the one above it.
        ' Deleting the only row gives -1, and nothing is selected.
        If DGVClima.CurrentCell.RowIndex = DGVClima.Rows.Count - 1 Then
            ' Si la seleccionada es la última nos reposicionamos en la anterior
            pos = DGVClima.CurrentCell.RowIndex - 1
        Else
            ' Si no es la última nos reposicionarmos en la línea si misma
            pos = DGVClima.CurrentCell.RowIndex
        End If

        ' Añadimos el flag de eliminar fila
        Me.eliminandoClima = True


        ' Eliminamos la fila de la tabla
        columIndex = DGVClima.CurrentCell.ColumnIndex
        fila = DGVClima.CurrentCell.RowIndex
        ' Mono leaves the current cell on a row removed from the table and fails on it at the next
        ' move, delete or closing: the cell is let go first and set again on the row chosen above.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then DGVClima.CurrentCell = Nothing
        Me.DSClima.Tables(posZonaActual).Rows.RemoveAt(fila)

        ' Posicionamos el foco

        If pos >= 0 Then
            If Type.GetType("Mono.Runtime") IsNot Nothing Then DGVClima.CurrentCell = DGVClima.Rows.Item(pos).Cells(columIndex)
            DGVClima.Rows.Item(pos).Cells(columIndex).Selected = True
        End If

        ' Verificamos los botones de navegación
        VerificarBotonesNavegador()
    End Sub

#Region "Validación caracteres"

    Private Sub ActualizarNombresColumnas(ByVal diametroCable As Double)

        Me.DGVClima.Columns.Item(1).HeaderText = String.Format(MConfiguracion_NL.NOMBRE_COLUMNAS_EDITABLES_CLIMAS(0), diametroCable)
        Me.DGVClima.Columns.Item(1).ToolTipText = Me.DGVClima.Columns.Item(1).HeaderText

        Me.DGVClima.Columns.Item(2).HeaderText = String.Format(MConfiguracion_NL.NOMBRE_COLUMNAS_EDITABLES_CLIMAS(1), diametroCable)
        Me.DGVClima.Columns.Item(2).ToolTipText = Me.DGVClima.Columns.Item(2).HeaderText

    End Sub

    Private Sub TBValorCordeDiametroCable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBValorCordeDiametroCable.TextChanged
        If IsNumeric(TBValorCordeDiametroCable.Text) Then
            ActualizarNombresColumnas(CDbl(TBValorCordeDiametroCable.Text))
        End If
    End Sub

    ''' <summary>
    ''' Sí se pulse el '.' lo cambiamos por la coma
    ''' </summary>
    ''' <param name="sender">Objeto emisor del evento</param>
    ''' <param name="e">Evento</param>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBValorCordeDiametroCable.KeyPress
        ' The box takes digits, comma and backspace only; '.' is turned into a comma. Negative
        ' values cannot be typed here.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBValorCordeDiametroCable.Leave
        If Not Me.BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If

    End Sub

    'Evento para validar los caracteres que meten en el DGV
    Private Sub DGVClima_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVClima.EditingControlShowing

        'Evento para controlar que sólo ingresen datos numericos
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV

    End Sub

    ''' <summary>
    ''' Únicamente se aceptan caracteres numéricos y algunos especiales.
    ''' </summary>
    ''' <param name="sender">Objeto emisor del evento</param>
    ''' <param name="e">Evento</param>
    Private Sub ValidarCaracteresDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Column 0 (description) accepts any character. Column 10 (temperature) also accepts '-'
        ' for negative values. The other columns accept only digits and the comma.
        If Me.DGVClima.CurrentCell.ColumnIndex > 0 Then
            If Not e.KeyChar = vbBack Then
                If e.KeyChar = "." Then
                    e.KeyChar = ","
                ElseIf Me.DGVClima.CurrentCell.ColumnIndex = 10 Then
                    If Not e.KeyChar = "," AndAlso Not Char.IsNumber(e.KeyChar) AndAlso Not e.KeyChar = "-" AndAlso Not e.KeyChar = vbBack Then
                        e.Handled = True
                    End If

                ElseIf Not e.KeyChar = "," AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
#End Region

#Region "Cambio de zona"

    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ActualizarTabPage()
    End Sub

    Private Sub ActualizarTabPage()
        Me.DGVClima.EndEdit()

        Me.posZonaActual = TCControlZonas.SelectedIndex

        ' One grid is shared by all tabs. It is moved into the selected page and rebound to that
        ' zone's table instead of each page having its own grid.
        ' Mono sizes a new page only at its first layout, after the grid has gone in, and the grid (anchored on
        ' all four sides) grew by the difference at each opening: there the page first takes the size of the page
        ' the grid leaves.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then TCControlZonas.SelectedTab.Size = DGVClima.Parent.Size
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.DGVClima)

        Me.BindingSourceClima.DataMember = Me.DSClima.Tables(Me.posZonaActual).TableName

        ' The first row's column 1 is selected so the navigator buttons have a current row to work
        ' from.
        If DGVClima.Rows.Count > 0 Then
            Me.DGVClima.CurrentCell = DGVClima.Rows(0).Cells(1)
            Me.DGVClima.CurrentCell.Selected = True
        End If

        ' Verificamnos las acciones del navegador
        VerificarBotonesNavegador()
    End Sub

    Private Sub DGVClima_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Verificamnos las acciones del navegador
        VerificarBotonesNavegador(e.RowIndex)
    End Sub

    ' Ante cualquier cambio hacemos un aceptar
    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVClima.CurrentCellDirtyStateChanged
        If DGVClima.IsCurrentCellDirty Then
            ' Every change is committed at once, so the bound DataRow holds the typed value before
            ' any button reads the table.
            DGVClima.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    Private Sub TCControlZonas_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TCControlZonas.Deselected
        ' Aceptamos los cambios del data set de la pestaña
        RemoveHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating

        ' The left tab's changes are accepted with RowValidating unhooked, so switching zones does
        ' not validate the row again.
        DSClima.Tables(e.TabPageIndex).AcceptChanges()
        AddHandler Me.DGVClima.RowValidating, AddressOf DGVClima_Row_Validating
    End Sub

#End Region

    Private Sub FCondicionesClima_NL_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The grid handlers are attached only once the form is shown, so the rows loaded by Cargar
        ' before ShowDialog do not fire RowsAdded or RowValidating. They are removed again on
        ' closing, so showing the form again does not attach them twice.
        InsertarEventosAlDGV()
        VerificarBotonesNavegador()

    End Sub
End Class
