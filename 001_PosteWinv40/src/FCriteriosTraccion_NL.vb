Option Compare Text

Imports MClases_Genericas_NL
Imports MVisorPostes_v6
Imports MFuncionesGenericasWinForms

Public Class FCriteriosTraccion_NL
    Private esPrimeraVez As Boolean = True
    Private listadoTracciones As List(Of List(Of CCriterioTraccionNL))
    Private eliminandoTraccion As Boolean 'Indica al RowValidating no hacer nada
    Private posZonaActual As Integer 'Controla cual ha sido la última zona activa

    'Constructor de la clase
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Double buffering and painting everything in WM_PAINT cut flicker while the grid redraws.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Shadows is not virtual: a caller holding this form as a plain Form gets the base ShowDialog
    ''' and skips Cargar, leaving the grid unfilled.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Cargar()
        Return MyBase.ShowDialog
    End Function

    Private Sub FCriteriosTraccion_NL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
    End Sub

    'Rellena los controles del formulario
    Private Sub Cargar()
        Dim zonaActual As CZonaNL
        Dim tpNueva As TabPage = Nothing
        Dim dt As DataTable = Nothing
        Dim numZonas As Integer

        ' One list per zone. Its index must match the zone index and the DataSet table index,
        ' because Guardar writes table N back into list N.
        listadoTracciones = MConfiguracionEjecutable.General.GetCriteriosTraccionNL()

        'Llenamos las distintas secciones del tipo de cable
        RellenarComboBoxComun()

        'Creamos las distintas tabpage, existe una por cada zona existente en la configuración
        TCControlZonas.TabPages.Clear()

        'Cargamos el Dataset una vez que sabemos cuantas zonas hay
        If MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL.Count > 0 Then
            ' Table 0 is the designer's "Traccion". Each further zone gets a clone named by its
            ' 1-based number, so three zones give Traccion, Traccion2 and Traccion3, and table
            ' index equals zone index.
            For numZonas = 0 To MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL.Count - 1
                If numZonas > 0 Then
                    dt = DSTraccion.Tables(0).Clone
                    dt.TableName &= CInt(numZonas + 1)
                    DSTraccion.Tables.Add(dt)
                End If
                zonaActual = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL(numZonas)
                tpNueva = New TabPage
                tpNueva.Text = zonaActual.GetDenominacion
                tpNueva.ToolTipText = zonaActual.GetDenominacion
                TCControlZonas.TabPages.Add(tpNueva)
                'Rellenamos la tabla con las tracciones
                RellenarTablaTraccion(numZonas)
            Next

            Navegador.Enabled = True
            'Activamos la primera TabPage
            ActualizarTabPage()

            'Insertamos los eventos al DGVTraccion para que los borrados no interfieran con las zonas
            InsertarEventosAlDGV()

            'Activamos el botón Aceptar
            BAceptar.Enabled = True
        Else
            ' With no zones there is no table to bind or save, so navigation and Aceptar stay off.
            Navegador.Enabled = False
            BAceptar.Enabled = False
        End If
    End Sub

    Private Sub RellenarTablaTraccion(ByVal posZona As Integer)
        Dim dt As DataTable
        Dim denomTipoCable As String = ""
        Dim criterio As CCriterioTraccionNL

        dt = DSTraccion.Tables(posZona)
        ' Clearing first means a reload never duplicates rows.
        dt.Rows.Clear()

        'Se carga el listado de tracciones que contiene cada zona
        For Each criterio In listadoTracciones(posZona)
            With criterio
                ' The three generic cable types map to positions 0, 1 and 2 of
                ' DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION. Guardar maps those same positions
                ' back, so the array order must stay fixed.
                Select Case criterio.GetTipoDeCable
                    Case ETipoDeCable.TODOS
                        denomTipoCable = MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(0)
                    Case ETipoDeCable.CONDUCTORES
                        denomTipoCable = MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(1)
                    Case ETipoDeCable.HILOS_TIERRA
                        denomTipoCable = MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(2)
                    Case Else
                        denomTipoCable = .GetCable.GetNombreConReferencia
                End Select

                ' The values follow the eight DataTable columns in order. A coefficient that does
                ' not apply is shown as an empty cell, and Guardar turns it back into 0.
                dt.Rows.Add(New Object() {.GetCondicionClima.GetDescripcion, _
                                        MConfiguracion_NL.CONDICIONES_CABLE_NL(.GetCondicionCable), _
                                        .GetCargaRotura, _
                                        .GetMaximaTension, _
                                        .GetMaximaCteCatenaria, _
                                        denomTipoCable, _
                                        .GetAplicarCoefSeg, _
                                        If(.GetAplicarCoefSeg, .GetCoefSeguridad, "")})
            End With
        Next
    End Sub

    ''' <summary>
    ''' These handlers are attached only after the first zone is bound, so loading and the first
    ''' rebinding run without row validation. CerrandoFormulario removes them so a second ShowDialog
    ''' does not attach them twice.
    ''' </summary>
    Private Sub InsertarEventosAlDGV()
        AddHandler DGVTraccion.RowsRemoved, AddressOf DGV_RowsRemoved
        AddHandler DGVTraccion.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVTraccion.RowValidating, AddressOf DGV_Row_Validating
    End Sub

    'Rellena los campos correspondientes al cable al que se aplica
    Private Sub RellenarComboBoxComun()
        Dim conductor As MClases_Genericas_NL.CConductorNL
        Dim denomTipoCable As String

        ' Conductors are added first, in list order, and the three type names after them. Guardar
        ' relies on this: a conductor's position in the combo is its index in
        ' GetListadoConductoresEnLinea.
        CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items.Clear()

        'Insertaremos en primer lugar los distintos cables en línea
        If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count > 0 Then
            For Each conductor In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
                CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items.Add(conductor.GetNombreConReferencia)
            Next
        End If

        'Insertaremos las tres posibles opciones que son los distinros tipos de cables 
        For Each denomTipoCable In MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION
            CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items.Add(denomTipoCable)
        Next
    End Sub
    Private Sub RellenarComboBoxVariable()
        'Y se finaliza con los combobox de las CONDICIONES DEL CLIMA y CONDICIONES DEL CABLE
        'Hay que tener en cuenta que los distintos climas pueden ser variables de una zona a otra
        Dim clima As MClases_Genericas_NL.CCondicionClimaNL
        ' Climate descriptions differ per zone, so this list is rebuilt on every tab change and
        ' must be filled before the grid is rebound. A combo cell whose value is not in Items
        ' raises DataError.
        With CType(DGVTraccion.Columns(0), DataGridViewComboBoxColumn)
            .Items.Clear()
            'Listamos las condiciones climáticas de la zona actual
            For Each clima In MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetListadoClimas(posZonaActual)
                .Items.Add(clima.GetDescripcion)
            Next
        End With

        With CType(DGVTraccion.Columns(1), DataGridViewComboBoxColumn)
            .Items.Clear()

            ' Condition 0 is always offered, and InsertarTraccion reads Items(0) without a count
            ' check. Conditions 1 and 2 appear only when the zone has the matching climate
            ' configured.
            .Items.Add(MConfiguracion_NL.CONDICIONES_CABLE_NL(0))
            If Not MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimaFluenciaCargaNL(posZonaActual).GetClimaParaFluenciaLenta Is Nothing Then
                .Items.Add(MConfiguracion_NL.CONDICIONES_CABLE_NL(1))
            End If
            If (MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimaFluenciaCargaNL(posZonaActual).ExistenCondicionesClimasParaDespuesDeCarga) Then
                .Items.Add(MConfiguracion_NL.CONDICIONES_CABLE_NL(2))
            End If
        End With

    End Sub

    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Aplicamos la animación de salida del formulario
        MFuncionesGenericas.FormFade(Me, "out")

        ' Without this, reopening the same instance would clone tables on top of the extra ones
        ' and attach the handlers twice.
        EliminarEventosEnDGV()
        ' Mono keeps the grid's current cell, still in edit, across the rows dropped below and
        ' fails on it when the combo lists are refilled at the next opening.
        DGVTraccion.CurrentCell = Nothing
        EliminarDataSetInnecesarios()
    End Sub

    'Eliminamos los eventos de eliminar de encima del DGVTraccion
    'para que no me de problemas a la hora de borrar/insertar entre distintas TABS
    Private Sub EliminarEventosEnDGV()
        RemoveHandler DGVTraccion.RowsRemoved, AddressOf DGV_RowsRemoved
        RemoveHandler DGVTraccion.CellFormatting, AddressOf DGV_CellFormatting
        RemoveHandler DGVTraccion.RowValidating, AddressOf DGV_Row_Validating
    End Sub

    'Eliminamos el resto de datatables del dataset
    Private Sub EliminarDataSetInnecesarios()
        Dim dt As DataTable

        ' Only the designer table is kept, emptied, so the next Cargar starts from a single table
        ' again.
        dt = DSTraccion.Tables(0)
        DSTraccion.Tables.Clear()
        dt.Clear()
        DSTraccion.Tables.Add(dt)
    End Sub

    'Verifica el estado de los botones del navegador
    Private Sub VerificarBotonesNavegador()
        'Estado de los botones
        If Navegador.Enabled Then
            ' Remove is enabled only when the current zone's table has rows.
            If DSTraccion.Tables(posZonaActual).Rows.Count > 0 Then
                BEliminarTraccion.Enabled = True
            Else
                BEliminarTraccion.Enabled = False
            End If
        End If
    End Sub

#Region "Eventos y métodos del DGVTraccion"
    'Para insertar los valores por defecto
    Private Sub BAgregarTraccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgregarTraccion.Click
        InsertarTraccion()
    End Sub
    Private Sub InsertarTraccion()
        Dim fila As DataGridViewRow
        Dim posFila As Integer

        ' EndEdit commits the edit in progress, so validation sees what was typed.
        DGVTraccion.EndEdit()
        If VerificarCamposTupla() Then
            'Se posiciona en la última fila e introduce código por defecto
            posFila = DGVTraccion.Rows.Count
            DSTraccion.Tables(posZonaActual).Rows.Add()
            fila = DGVTraccion.Rows(posFila)
            If CondicionDeClimaDataGridViewComboBoxColumn.Items.Count > 0 Then
                fila.Cells(0).Value = CondicionDeClimaDataGridViewComboBoxColumn.Items(0)
            End If
            DGVTraccion.Rows(posFila).Cells(1).Value = CondicionDelCableDataGridViewComboBoxColumn.Items(0)
            If CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items.Count > 0 Then
                DGVTraccion.Rows(posFila).Cells(5).Value = CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items(0)
            End If
            Try
                ' New rows start with the coefficient unchecked, so the coefficient cell is greyed
                ' and read-only.
                ColorearCeldaCoeficienteSeguridad(posFila, False)
            Catch
            End Try

            DGVTraccion.CurrentCell = DGVTraccion.Rows(posFila).Cells(0)
            DGVTraccion.RefreshEdit()
            DGVTraccion.BeginEdit(True)

            'Estado de los botones
            VerificarBotonesNavegador()
        End If
    End Sub

    'Para el formateo de los campos
    Private Sub DGV_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        'Estado de los botones
        VerificarBotonesNavegador()
    End Sub
    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        'Quitamos los espacios iniciales en blanco
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(CStr(e.Value)) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

#Region "Métodos para guardar"
    Private Sub Guardar()
        Dim zona As List(Of CCriterioTraccionNL)
        Dim criterio As CCriterioTraccionNL
        Dim posZona As Integer
        Dim fila As DataRow

        DGVTraccion.EndEdit()
        For posZona = 0 To DSTraccion.Tables.Count - 1
            'Primero eliminamos las existentes
            zona = listadoTracciones(posZona)
            zona.Clear()

            'Ahora añadimos las tracciones existentes
            For Each fila In DSTraccion.Tables(posZona).Rows
                'Generamos la tracción
                criterio = New CCriterioTraccionNL
                With criterio
                    'Condición de clima de la zona
                    .setCondicionClima(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionClimaNLSegunZona(posZona, fila.Item(0).ToString))

                    'Condición del cable
                    .GetCondicionCable(CType(Array.IndexOf(MConfiguracion_NL.CONDICIONES_CABLE_NL, fila.Item(1).ToString), ETipoCondicionesCable))

                    'Carga de rotura (% de)
                    .SetCargaRotura(fila.Item(2).ToString)

                    'Máxima tensión
                    .SetMaximaTension(fila.Item(3).ToString)

                    'Máxima cte catenaria
                    .SetMaximaCteCatenaria(fila.Item(4).ToString)

                    'Tipo de cable al que se aplica
                    Select Case fila.Item(5).ToString
                        ' Option Compare Text makes these string matches case-insensitive.
                        Case MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(0) 'Todos
                            .SetCable((Nothing))
                            .SetTipoDeCable(ETipoDeCable.TODOS)
                        Case MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(1) 'Conductores (si host)
                            .SetCable((Nothing))
                            .SetTipoDeCable(ETipoDeCable.CONDUCTORES)
                        Case MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CRITERIOS_TRACCION(2) 'Hilos de tierra (si host)
                            .SetCable((Nothing))
                            .SetTipoDeCable(ETipoDeCable.HILOS_TIERRA)
                        Case Else 'Cable seleccionado
                            ' IndexOf only finds a conductor when the stored text matches a combo
                            ' item.
                            .SetCable(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Items.IndexOf(fila.Item(5).ToString)))
                            .SetTipoDeCable(ETipoDeCable.CABLE_ESPECIFICO_EN_LINEA)
                    End Select

                    'Coeficiente de seguridad
                    .SetAplicarCoefSeg(CBool(fila.Item(6).ToString))
                    If (.GetAplicarCoefSeg) Then
                        .SetCoefSeguridad(fila.Item(7).ToString)
                    Else
                        .SetCoefSeguridad(0)
                    End If

                    'Tracción ya configurada
                End With

                'Ahora insertamos la traccion en la zona
                zona.Add(criterio)
            Next
        Next
    End Sub

    ''' <summary>
    ''' OrElse order matters. CamposNumericosCorrectos must pass before ValidarCasosParticularesDGV
    ''' calls CDbl on columns 2 to 4. All three checks look only at the current row.
    ''' </summary>
    Private Function VerificarCamposTupla() As Boolean
        If ExistenCamposObligatoriosVacios() OrElse _
           Not CamposNumericosCorrectos() OrElse _
           Not ValidarCasosParticularesDGV() Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If VerificarCamposTupla() Then
            Guardar()
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim celda As DataGridViewCell
        Dim indexColumna As Integer
        Dim indexFila As Integer

        ' CausesValidation is turned off before RowValidating can fire, so Escape does not move or
        ' block the row. Returning False leaves the key unhandled, so normal key processing still
        ' sees it.
        If keyData = Keys.Escape Then
            'Si Esc cancelar edición
            DGVTraccion.CancelEdit()

            ' Evitar que al pulsar ESCAPE en modo edición de una fila el foco salte a la siguiente.
            ' Si se establece CausesValidation a False antes de que se produzca el evento RowValidating,
            ' entonces, la validación no se produce y no hay cambio de fila al pulsar ESCAPE.
            DGVTraccion.CausesValidation = False
            ' Validation is switched back on once this key has been processed.
            Me.BeginInvoke(New MethodInvoker(AddressOf RestaurarValidacionDGV))

            Return False

        ElseIf Not (DGVTraccion.Focused OrElse DGVTraccion.IsCurrentCellInEditMode) Or DGVTraccion.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        ElseIf keyData <> Keys.Enter Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        'Obtenemos las coordenadas de la celda actual
        celda = DGVTraccion.CurrentCell
        indexColumna = celda.ColumnIndex
        indexFila = celda.RowIndex

        ' Enter steps right. On the last column it goes to the start of the next row, or adds a
        ' row (after validation) when already on the last row. Returning True keeps the grid from
        ' also moving down.
        If indexColumna = (DGVTraccion.Columns.Count() - 1) Then
            'Si es la última columna y estamos el última fila insertamos el cruzamiento, sino nos posicionamos al principio de siguiente fila
            If indexFila <> (DGVTraccion.Rows.Count - 1) Then
                Try
                    DGVTraccion.CurrentCell = DGVTraccion.Rows(indexFila + 1).Cells(0)
                Catch
                End Try
            Else
                InsertarTraccion()
            End If
        Else
            'En caso que no sea la última columna nos posicionamos en la celda de la derecha
            Try
                DGVTraccion.CurrentCell = DGVTraccion.Rows(indexFila).Cells(indexColumna + 1)
            Catch
            End Try
        End If
        Return True

    End Function

    'Vuelve a activar la validación del DGVTraccion
    Private Sub RestaurarValidacionDGV()
        DGVTraccion.CausesValidation = True
    End Sub

    'Verifica que los campos obligatorios contenga datos
    Private Function ExistenCamposObligatoriosVacios() As Boolean
        With DGVTraccion
            Dim celdasObligatorias, indiceFila As Integer, aplicarCoefSeguridad As Boolean
            Dim camposVacios As Boolean

            'Si no se encuentra ninguna celda seleccionada (fila nueva añadida) se sale
            If Not .CurrentRow Is Nothing Then
                ' Column 6 is read before column 7 in this loop, so the coefficient is required
                ' only when its check box is ticked. A True result means a field is missing, and
                ' the empty cell is selected.
                For celdasObligatorias = 0 To .Columns.Count - 1
                    Select Case celdasObligatorias
                        Case 6 'Columna 'Aplicación del coeficiente de seguridad', obtiene su valor
                            aplicarCoefSeguridad = CBool(.CurrentRow.Cells(celdasObligatorias).Value)
                        Case 7 'Columna 'Coeficiente de seguridad'

                            'Si aplica coeficiente de seguridad hay que comprobarlo
                            camposVacios = aplicarCoefSeguridad AndAlso (.CurrentRow.Cells(celdasObligatorias).Value Is Nothing OrElse String.IsNullOrEmpty(Trim(.CurrentRow.Cells(celdasObligatorias).Value.ToString)))
                            If camposVacios Then
                                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", .Columns(celdasObligatorias).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                                .CurrentRow.Cells(celdasObligatorias).Selected = True
                                Return True
                            End If
                        Case Else 'Resto de celdas
                            If IsDBNull(.CurrentRow.Cells(celdasObligatorias).Value) OrElse String.IsNullOrEmpty(Trim(CStr(.CurrentRow.Cells(celdasObligatorias).Value))) Then
                                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", .Columns(celdasObligatorias).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                                .CurrentRow.Cells(celdasObligatorias).Selected = True
                                Return True
                            End If
                    End Select
                Next
            End If

            Return False
        End With
    End Function

    'Comprueba si los campos numéricos son correctos
    Private Function CamposNumericosCorrectos() As Boolean
        With Me.DGVTraccion
            Dim coefSeguridadActivado As Boolean 'Para ver si sólo se deja un espacio en blanco
            Dim camposVacios As Boolean 'Para saber si se han dejado algún espacio sin rellenar
            Dim celdasObligatorias As Integer 'Para controlar la validación de campos que no pueden quedar vacios debido a ser necesarios

            'Si no se encuentra ninguna celda seleccionada (fila nueva añadida) se sale
            If Not .CurrentRow Is Nothing Then
                'Se fija que las columnas 2 a 4 contengan campos numéricos positivos; la 6 termina con True o False
                For celdasObligatorias = 2 To .ColumnCount - 1
                    Select Case celdasObligatorias
                        Case 6 'Obtendrá su valor proporcionando si es visible o no la columna del coficiente de seguridad
                            coefSeguridadActivado = CBool(.CurrentRow.Cells(celdasObligatorias).Value)
                        Case 7 'Columna 'Coeficiente de seguridad'
                            'Si aplica coeficiente de seguridad hay que comprobarlo
                            camposVacios = coefSeguridadActivado AndAlso (.CurrentRow.Cells(celdasObligatorias).Value Is Nothing OrElse String.IsNullOrEmpty(Trim(.CurrentRow.Cells(celdasObligatorias).Value.ToString)))
                            If camposVacios Then
                                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", .Columns(celdasObligatorias).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                                .CurrentRow.Cells(celdasObligatorias).Selected = True
                                Return True
                            End If
                        Case 2, 3, 4 'Columnas numéricas
                            If Not IsNumeric(.CurrentRow.Cells(celdasObligatorias).Value.ToString) Then
                                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", .Columns(celdasObligatorias).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                                .CurrentRow.Cells(celdasObligatorias).Selected = True
                                Return False
                            End If
                    End Select
                Next
            End If

            Return True
        End With

    End Function

    'Contrala que se cumplan los casos particulares; que sólo se tenga que insertar uno de los tres
    Private Function ValidarCasosParticularesDGV() As Boolean
        'Validamos que sólo se haya insertado uno de los tres datos que afectan 
        Dim retVal As Integer = 0

        If Not Me.DGVTraccion.CurrentRow Is Nothing Then

            ' Exactly one of the three limits may be non-zero. For example, 20, 0, 0 counts 1 and
            ' passes. 20, 1500, 0 counts 2 and fails, and all zeros counts 0 and fails.
            retVal = (If(CDbl(Me.DGVTraccion.CurrentRow.Cells(2).Value.ToString) = 0, 0, 1)) + _
            (If(CDbl(Me.DGVTraccion.CurrentRow.Cells(3).Value.ToString) = 0, 0, 1)) + _
            (If(CDbl(Me.DGVTraccion.CurrentRow.Cells(4).Value.ToString) = 0, 0, 1))

            If retVal = 1 Then
                Return True
            Else
                MsgBox(String.Format("Sólo se puede poner el '{0}', la '{1}' ó la '{2}'", Me.DGVTraccion.Columns(2).HeaderText, Me.DGVTraccion.Columns(3).HeaderText, Me.DGVTraccion.Columns(4).HeaderText), MsgBoxStyle.Critical, "Conflicto en campos")
                Me.DGVTraccion.CurrentRow.Cells(2).Selected = True
                Return False
            End If
        End If
        Return True


    End Function

    Private Sub DGV_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        ' Commits the pending edit so the check runs on the value just typed.
        DGVTraccion.EndEdit()

        ' Validation is skipped while Cancelar has focus, so the user can always leave, and for
        ' the row being removed.
        If Not (BCancelar.Focused OrElse eliminandoTraccion OrElse VerificarCamposTupla()) Then
            e.Cancel = True
        End If
        ' The flag covers only one validation, the one triggered by the removal.
        eliminandoTraccion = False
    End Sub

    Private Sub BEliminarTraccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEliminarTraccion.Click
        Dim posColumn As Integer
        Dim posRow As Integer

        'Verificamos que la fila que estamos eliminando no sea la última
        If DGVTraccion.CurrentCell.RowIndex = DGVTraccion.Rows.Count - 1 Then
            posRow = DGVTraccion.CurrentCell.RowIndex - 1
        Else
            posRow = DGVTraccion.CurrentCell.RowIndex
        End If

        ' Must be set before Rows.Remove, which can raise RowValidating on the row being removed.
        eliminandoTraccion = True
        posColumn = DGVTraccion.CurrentCell.ColumnIndex

        DGVTraccion.Rows.Remove(DGVTraccion.CurrentRow)

        If posRow >= 0 Then
            DGVTraccion.Rows(posRow).Cells(posColumn).Selected = True
        End If

        'Estado de los botones
        VerificarBotonesNavegador()
    End Sub

    'Permite introducir los distintos campos del formulario
    Private Sub DGVTraccion_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVTraccion.EditingControlShowing
        ' Editing controls are reused between cells, so removing before adding keeps exactly one
        ' KeyPress handler attached.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
    End Sub

    Private Sub ValidarCaracteresDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If DGVTraccion.CurrentCell.ColumnIndex > 0 Then
            If CStr(e.KeyChar) <> vbBack Then
                ' A typed point becomes a comma, so both keys give the same decimal separator.
                ' Backspace always passes.
                If CStr(e.KeyChar) = "."c Then
                    e.KeyChar = ","c
                ElseIf (DGVTraccion.CurrentCell.ColumnIndex = 8) Then
                    If CStr(e.KeyChar) <> ","c AndAlso Not Char.IsNumber(e.KeyChar) AndAlso CStr(e.KeyChar) <> "-"c AndAlso CStr(e.KeyChar) <> vbBack Then
                        e.Handled = True
                    End If
                ElseIf CStr(e.KeyChar) <> ","c AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If

    End Sub


#End Region

#Region "Eventos del TCControlZonas"
    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ActualizarTabPage()
    End Sub

    Private Sub ActualizarTabPage()
        'Para que los cambios del DGV no se confundan con los de la TAB
        DGVTraccion.EndEdit()

        ' posZonaActual must be updated before the combos, the binding and the button state are
        ' refreshed, because all three read it.
        posZonaActual = TCControlZonas.SelectedIndex

        ' A single grid serves every zone. It is moved into the selected tab and rebound to that
        ' zone's table, not duplicated.
        ' Mono sizes a new page only at its first layout, after the grid has gone in, and the grid (anchored on
        ' all four sides) grew by the difference at each opening: there the page first takes the size of the page
        ' the grid leaves.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then TCControlZonas.SelectedTab.Size = DGVTraccion.Parent.Size
        TCControlZonas.SelectedTab.Controls.Add(DGVTraccion)

        'Se rellenan los combobox el cual la condición de clima es variable dependiento de la zona
        RellenarComboBoxVariable()

        ' Rebinding by table name requires unique names, which the 1-based suffix from Cargar
        ' provides.
        BindingSourceTraccion.DataMember = DSTraccion.Tables(posZonaActual).TableName

        ' Cell ReadOnly and style are not stored in the DataTable, so they are reapplied after
        ' every rebinding.
        ActualizarCeldasCoeficientesSeguridad()
        'Estado de los botones del navegador
        VerificarBotonesNavegador()
    End Sub

    Private Sub DGVTraccion_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVTraccion.DataError

    End Sub

    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVTraccion.CurrentCellDirtyStateChanged
        ' Committing on every dirty change pushes check box and combo choices into the row at
        ' once, without waiting for the cell to lose focus.
        If DGVTraccion.IsCurrentCellDirty Then
            DGVTraccion.CommitEdit(0)
        End If
    End Sub

    'Para el formateo de los campos
    Private Sub DGVTraccion_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTraccion.CellFormatting
        'Quitamos los espacios iniciales en blanco
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(CStr(e.Value)) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

#Region "Coloreado de las celdas coeficientes"
    Private Sub ColorearCeldaCoeficienteSeguridad(ByRef indexFila As Integer, ByVal checked As Boolean)
        Dim dgvCell As DataGridViewCell = DGVTraccion.Rows(indexFila).Cells(7)
        Dim colorPorDefecto As Color

        ' An empty Color resets BackColor to the inherited style. The value saved in Tag is put
        ' back when the coefficient is ticked again.
        If checked Then
            dgvCell.ReadOnly = False
            dgvCell.Style.BackColor = colorPorDefecto
            If dgvCell.Tag IsNot Nothing Then
                dgvCell.Value = dgvCell.Tag
            End If
        Else
            ' When unticked, the value is kept in Tag and the cell is cleared and made read-only.
            ' An empty value is remembered as 0.
            dgvCell.ReadOnly = True
            dgvCell.Style.BackColor = System.Drawing.Color.LightGray
            If Not String.IsNullOrEmpty(CStr(dgvCell.Value)) Then
                dgvCell.Tag = dgvCell.Value
            Else
                dgvCell.Tag = 0
            End If
            dgvCell.Value = ""
        End If
    End Sub

    Private Sub DGVClima_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTraccion.CellContentClick
        If e.ColumnIndex = 6 AndAlso DGVTraccion.CurrentCell IsNot Nothing Then
            ' EditedFormattedValue reflects the click that has just happened, which Value may not
            ' yet hold.
            ColorearCeldaCoeficienteSeguridad(DGVTraccion.CurrentRow.Index, Convert.ToBoolean(DGVTraccion.CurrentCell.EditedFormattedValue))
        End If
    End Sub

    Private Sub ActualizarCeldasCoeficientesSeguridad()
        Dim indexFila As Integer

        For indexFila = 0 To DGVTraccion.Rows.Count - 1
            ColorearCeldaCoeficienteSeguridad(indexFila, Convert.ToBoolean(DGVTraccion.Rows(indexFila).Cells(6).EditedFormattedValue))
        Next
    End Sub

#End Region


    Private Sub FCriteriosTraccion_NL_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Le colorea el coeficiente de seguridad
        ActualizarCeldasCoeficientesSeguridad()

    End Sub

#End Region

End Class
