Option Compare Text

Public Class FCondicionesTablaTendidosPlanos_NL

    Private esPrimeraVez As Boolean = True

    'Variables
    Private posZonaActual As Int32
    Private parametrosCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL
    Private condTendidosPlanos As List(Of MClases_Genericas_NL.CCondicionesFlechaNL)

#Region "Métodos Públicos"

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        ' Agrega cualquier inicialización después de la llamada a InitializeComponent().
        'Rellenarmos el combo de condiciones de cable
        RellenarComboBoxEstatico()
    End Sub

    Private Sub RellenarComboBoxEstatico()
        Dim colCombo As DataGridViewComboBoxColumn
        colCombo = DGVTablaTendidos.Columns(1)
        colCombo.Items.Clear()
        ' The blank entry matches the "" written for empty rows and lets a row be cleared.
        colCombo.Items.Add("")
        Dim cadena As String
        For Each cadena In MConfiguracion_NL.CONDICIONES_CABLE_NL
            colCombo.Items.Add(cadena)
        Next
    End Sub

    Public Overloads Function ShowDialog(ByRef parametrosCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL) As DialogResult

        'Asignamos los parámetros de cálculo y rellenamos los controles.

        Me.parametrosCalculoNL = parametrosCalculoNL
        Me.condTendidosPlanos = parametrosCalculoNL.GetCondicionesTablaTendidosPlanosNL()
        Cargar()

        Return MyBase.ShowDialog()

    End Function

#End Region

    Private Sub FCondicionesTablaTendidosPlanos_NL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Escalamos el formulario

        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

    End Sub

    Private Sub Cargar()

        posZonaActual = 0
        Dim tableAux As DataTable = Nothing
        Dim tabPage As TabPage = Nothing
        Dim zona As MClases_Genericas_NL.CZonaNL = Nothing
        TCControlZonas.TabPages.Clear()

        If parametrosCalculoNL.GetZonasNL().Count > 0 Then
            For i As Int32 = 0 To parametrosCalculoNL.GetZonasNL.Count - 1
                If i > 0 Then
                    ' Zone i gets its own table at index i, cloned from the first table. The
                    ' cloned name gets i + 1 appended, since table names in a DataSet must differ.
                    ' For example, i = 1 gives "Table12" and i = 2 gives "Table13".
                    tableAux = DSTendidosPlanos.Tables(0).Clone
                    With tableAux
                        .TableName = .TableName & CStr(i + 1)
                    End With
                    DSTendidosPlanos.Tables.Add(tableAux)
                End If
                zona = parametrosCalculoNL.GetZonasNL()(i)
                tabPage = New TabPage
                tabPage.Text = zona.GetDenominacion
                tabPage.ToolTipText = zona.GetDenominacion
                TCControlZonas.TabPages.Add(tabPage)
                RellenarTabla(i)
            Next

            TCControlZonas.SelectedIndex = 0

            ActualizarTabPage()

            BAceptar.Enabled = True
        Else
            ' With no zones there are no tabs and nothing to save.
            BAceptar.Enabled = False
        End If

        ' These handlers are attached only after the tabs are rebuilt, so clearing and adding tab
        ' pages does not run ActualizarTabPage or row validation while loading. They are removed
        ' on closing, so the next Cargar does not attach them twice.
        AddHandler DGVTablaTendidos.RowValidating, AddressOf DGVTablaTendidos_Row_Validating
        AddHandler TCControlZonas.SelectedIndexChanged, AddressOf TCControlZonas_SelectedIndexChanged

    End Sub


    Private Sub ActualizarTabPage()

        ' Finalizamos con la tabla de daos anterior
        DGVTablaTendidos.EndEdit()
        ' Edits are committed before the binding moves to another zone's table.
        DSTendidosPlanos.AcceptChanges()
        ' Rellenamos el tab control de la nueva zona
        posZonaActual = TCControlZonas.SelectedIndex
        RellenarComboBoxDinamico()
        ' One grid is shared by all tabs. Adding it to the selected tab takes it off the previous
        ' one.
        TCControlZonas.SelectedTab.Controls.Add(DGVTablaTendidos)

    End Sub

    Private Sub FCondicionesTablaTendidosPlanos_NL_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")

        RemoveHandler DGVTablaTendidos.RowValidating, AddressOf DGVTablaTendidos_Row_Validating
        RemoveHandler TCControlZonas.SelectedIndexChanged, AddressOf TCControlZonas_SelectedIndexChanged


        ' Mono keeps the grid's current cell across the rows dropped below and fails on it when
        ' the form is shown again.
        DGVTablaTendidos.CurrentCell = Nothing
        EliminarDataSetInnecesarios()
    End Sub

    ''' <summary>
    ''' This drops the cloned tables and empties the first one, so a later ShowDialog on the same
    ''' form rebuilds from a single table.
    ''' </summary>
    Private Sub EliminarDataSetInnecesarios()
        Dim tablaAux As DataTable = DSTendidosPlanos.Tables(0)
        DSTendidosPlanos.Tables.Clear()
        tablaAux.Rows.Clear()
        DSTendidosPlanos.Tables.Add(tablaAux)
    End Sub

    Private Sub RellenarComboBoxDinamico()
        Dim colCombo As DataGridViewComboBoxColumn
        colCombo = DGVTablaTendidos.Columns(0)
        ' Mono opens the combo editor again whenever the rows are reset, and fails on it when the
        ' items change: the edit is ended first.
        DGVTablaTendidos.EndEdit()
        colCombo.Items.Clear()
        'Antes de este procedimiento ya se ha rellenado el combo de condiciones de cable
        colCombo.Items.Add("")
        Dim c As MClases_Genericas_NL.CCondicionClimaNL
        ' The climate choices depend on the zone, so this list is rebuilt on every tab change.
        For Each c In parametrosCalculoNL.GetCondicionesClimasNL().GetListadoClimas()(posZonaActual)
            colCombo.Items.Add(c.GetDescripcion)
        Next

        BindingSourceTendidosPlanos.DataMember = DSTendidosPlanos.Tables(posZonaActual).TableName

    End Sub

    Private Sub RellenarTabla(ByVal posZona As Int32)
        Dim tabla As DataTable = DSTendidosPlanos.Tables(posZona)
        tabla.Rows.Clear()
        Dim condicion As MClases_Genericas_NL.CCondicionFlechaNL

        For Each condicion In condTendidosPlanos(posZona).GetCondicionesFlecha()
            If condicion.GetCondicionDeClima Is Nothing Then
                tabla.Rows.Add("", "")
            Else
                ' The stored cable condition is used as an index into CONDICIONES_CABLE_NL, and
                ' Guardar maps the text back with Array.IndexOf.
                tabla.Rows.Add(condicion.GetCondicionDeClima.GetDescripcion, MConfiguracion_NL.CONDICIONES_CABLE_NL(condicion.GetCondicionCable))
            End If
        Next
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TCControlZonas, Function() DGVTablaTendidos, 1, AddressOf DGVTablaTendidos_Row_Validating, 0, 1) Then Exit Sub
        Guardar()
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub Guardar()

        ' Cerramos la edición de la tabla actual
        DGVTablaTendidos.EndEdit()
        Dim tabla As DataTable = Nothing
        Dim condiciones As MClases_Genericas_NL.CCondicionFlechaNL()

        For i As Int32 = 0 To condTendidosPlanos.Count - 1
            tabla = DSTendidosPlanos.Tables(i)
            ' Row j maps to flat-stringing condition j. Users cannot add or delete rows, so the
            ' row count is the one loaded.
            For j As Int32 = 0 To tabla.Rows.Count - 1
                condiciones = condTendidosPlanos(i).GetCondicionesFlecha()
                ' With no climate, the cable condition is reset to INICIAL whatever the cable cell
                ' holds.
                If IsDBNull(tabla.Rows(j).Item(0)) OrElse String.IsNullOrEmpty(tabla.Rows(j).Item(0).ToString()) Then
                    condiciones(j).SetCondicionDeClima(Nothing)
                    condiciones(j).SetCondicionCable(MClases_Genericas_NL.ETipoCondicionesCable.INICIAL)
                Else
                    condiciones(j).SetCondicionDeClima(parametrosCalculoNL.GetCondicionesClimasNL.GetClima(i, tabla.Rows(j).Item(0).ToString()))
                    condiciones(j).SetCondicionCable(Array.IndexOf(MConfiguracion_NL.CONDICIONES_CABLE_NL, tabla.Rows(j).Item(1).ToString()))
                End If

            Next
        Next
        ' Se guardan las propiedades al guardar los parámetros de cálculo
    End Sub

    Private Sub DGVTablaTendidos_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        DGVTablaTendidos.EndEdit()

        ' The check returns True when both cells are empty or both are filled. Any other result
        ' keeps the focus on the row, unless Cancelar has the focus, so the dialog can still be
        ' closed.
        If Not BCancelar.Focused AndAlso Not ExistenCamposObligatoriosVacios() Then
            e.Cancel = True
        End If
    End Sub

    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActualizarTabPage()
    End Sub

    ''' <summary>
    ''' Having a handler stops the grid's default error dialog for combo values that are not in the
    ''' list.
    ''' </summary>
    Private Sub DGVTablaTendidos_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVTablaTendidos.DataError
        'Evento necesario para controlar las entradas erroneas al seleccionar en listas combo
    End Sub

    Private Sub DGVTablaTendidos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVTablaTendidos.CurrentCellDirtyStateChanged
        'Este evento es necesario para que los combos grabe directamente el dato sin perder el foco (sin esto, el grabado no se hace hasta que se cambia de fila o celda)
        If DGVTablaTendidos.IsCurrentCellDirty Then
            DGVTablaTendidos.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    Private Sub DGVTablaTendidos_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVTablaTendidos.CellFormatting
        'Formateamos para que nos quite los espacios en blanco de delante y detrás. Solo para celdas de tipo string.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

    Private Function ExistenCamposObligatoriosVacios() As Boolean

        ' Durante la validación de fila, la fila actual es realmente la que se está validando
        If DGVTablaTendidos.CurrentRow Is Nothing OrElse DGVTablaTendidos.CurrentRow.Cells(0).Value Is Nothing OrElse _
            DGVTablaTendidos.CurrentRow.Cells(1).Value Is Nothing Then
            Return False
        End If


        ' A row must have both a climate and a cable condition, or neither. A half-filled row
        ' shows a message naming the empty column and returns False.
        If String.IsNullOrEmpty(DGVTablaTendidos.CurrentRow.Cells(0).Value.ToString) Then
            If String.IsNullOrEmpty(DGVTablaTendidos.CurrentRow.Cells(1).Value.ToString) Then
                Return True
            Else
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVTablaTendidos.Columns(0).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                Return False
            End If
        Else
            If String.IsNullOrEmpty(DGVTablaTendidos.CurrentRow.Cells(1).Value.ToString) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVTablaTendidos.Columns(1).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                Return False
            Else
                Return True
            End If
        End If

    End Function

End Class
