' Shows a dialog for editing the maximum or minimum sag conditions of each zone in a
' CParametrosDeCalculoNL. ShowDialog picks the list, then Cargar builds one tab and one DataTable
' per zone. A single grid is moved into whichever tab is selected and rebound to that zone's
' table. Row validation requires the climate and cable cells to be both empty or both filled. On
' OK, Guardar copies each row back into the matching condition object by position; on closing,
' every table but the first is dropped so the form can be shown again.
Option Compare Text
Imports MClases_Genericas_NL
Public Class FCondicionesFlecha_NL

    Private parametrosDeCalculoNL As CParametrosDeCalculoNL
    Private listaFlechas As List(Of CCondicionesFlechaNL)
    ''' <summary>
    ''' Stays True until the first Load, so the form is scaled only once even when the same instance
    ''' is shown again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Zero-based index of the selected tab, used for the zone's DataTable in DSFlechas and its
    ''' climate list.
    ''' </summary>
    Private posZonaActual As Integer


    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        ' The cable column never changes between zones, so it is filled once here, while the
        ' climate column is refilled on every tab change.
        RellenarComboBoxEstatico()
    End Sub
    ''' <summary>
    ''' Rellena el combobox de condicion de cable con los valores predefinidos
    ''' </summary>
    Private Sub RellenarComboBoxEstatico()
        Dim cbInicial As DataGridViewComboBoxColumn
        cbInicial = DGVCondFlecha.Columns(2)
        cbInicial.Items.Clear()
        ' The leading empty item lets a cell be cleared, which Guardar reads as "no climate".
        cbInicial.Items.Add("")

        For Each condicion As String In CONDICIONES_CABLE_NL
            cbInicial.Items.Add(condicion)
        Next
    End Sub
    ''' <summary>
    ''' Muestra las condiciones de flecha máxima o mínima
    ''' </summary>
    ''' <param name="esFlechaMaxima">True: flecha máxima; False: flecha mínima</param>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL, ByVal esFlechaMaxima As Boolean) As DialogResult
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        ' The chosen list holds one entry per zone, in the same order as GetZonasNL, so zone i,
        ' tab i and table i all match.
        listaFlechas = If(esFlechaMaxima, parametrosDeCalculoNL.GetCondicionesFlechaMaximaNL(), parametrosDeCalculoNL.GetCondicionesFlechaMinimaNL())
        Me.Text = "Condiciones de flecha " & If(esFlechaMaxima, "máxima", "mínima")
        Cargar()
        Return MyBase.ShowDialog()
    End Function
    Private Sub FCriteriosTraccion_NL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
    End Sub
    Private Sub Cargar()
        posZonaActual = 0
        Dim nuevaTab As TabPage = Nothing
        Dim zonaNL As CZonaNL = Nothing
        Dim tabla As DataTable = Nothing
        TCControlZonas.TabPages.Clear()

        ' With no zones there are no tabs or tables, so OK is disabled and nothing can be saved.
        If parametrosDeCalculoNL.GetZonasNL().Count > 0 Then
            For i As Integer = 0 To parametrosDeCalculoNL.GetZonasNL.Count - 1

                If i > 0 Then
                    ' Table 0 comes from the designer; each later zone gets a clone with the same
                    ' columns.
                    tabla = DSFlechas.Tables(0).Clone()
                    With tabla
                        ' Concatenation binds looser than addition, so i = 1 appends "2": table
                        ' names follow the zone numbers 1, 2, 3.
                        .TableName = .TableName & i + 1
                    End With
                    DSFlechas.Tables.Add(tabla)

                End If
                'Si la lista esta vacia el bucle no se realiza
                zonaNL = parametrosDeCalculoNL.GetZonasNL()(i) 'Propiedad por defecto
                'PANEL ZONA -> Zona actual de recorrido
                nuevaTab = New TabPage
                nuevaTab.Text = zonaNL.GetDenominacion
                nuevaTab.ToolTipText = zonaNL.GetDenominacion
                'Añade la pagina al tab principal
                TCControlZonas.TabPages.Add(nuevaTab)
                'Rellena la tabla
                RellenarTabla(i)
            Next i

            'Selecciona la primera posición y actualiza el tabPage
            TCControlZonas.SelectedIndex = 0
            ' Called directly because setting the index to 0 may not raise SelectedIndexChanged
            ' when tab 0 is already selected.
            ActualizarTabPage()
            BAceptar.Enabled = True
        Else
            BAceptar.Enabled = False

        End If
        ' Added on every Cargar and removed in CerrandoFormulario, so repeated showings do not
        ' stack handlers.
        AddHandler DGVCondFlecha.RowValidating, AddressOf DGVCondFlecha_Row_Validating

    End Sub
    ''' <summary>
    ''' Rellena los elementos referentes a las condiciones que, internamente, se han calculado
    ''' </summary>
    Private Sub RellenarTabla(ByVal posZona As Integer)
        Dim tabla As DataTable = DSFlechas.Tables(posZona)
        tabla.Rows.Clear()
        Dim condiciones = listaFlechas(posZona).GetCondicionesFlecha

        For Each condicion As CCondicionFlechaNL In condiciones
            ' A condition without a climate is shown with empty climate and cable cells.
            If condicion.GetCondicionDeClima Is Nothing Then
                tabla.Rows.Add(condicion.GetDenominacion, "", "")
            Else
                tabla.Rows.Add(condicion.GetDenominacion,
                                   condicion.GetCondicionDeClima.GetDescripcion,
                                   CONDICIONES_CABLE_NL(condicion.GetCondicionCable))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Carga todas las CondicionesClimaNL en el ComboBox en función de la ZonaNL actual
    ''' </summary>
    Private Sub RellenarComboBoxDinamico()
        Dim cbClima As DataGridViewComboBoxColumn
        cbClima = DGVCondFlecha.Columns(1)
        cbClima.Items.Clear()
        cbClima.Items.Add("")

        For Each clima As CCondicionClimaNL In parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas()(posZonaActual)
            cbClima.Items.Add(clima.GetDescripcion)
        Next

        ' Switching DataMember rebinds the one grid to the selected zone's table.
        BindingSourceFlechas.DataMember = DSFlechas.Tables(posZonaActual).TableName

    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Every zone is checked before saving; if any fails, nothing is written and the dialog
        ' stays open.
        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TCControlZonas, Function() DGVCondFlecha, 0, AddressOf DGVCondFlecha_Row_Validating, 1, 2) Then Exit Sub
        Guardar()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Guardar()
        DGVCondFlecha.EndEdit()
        Dim listado As CCondicionFlechaNL()
        Dim tabla As DataTable = Nothing

        ' Row j of table i maps to condition j of zone i by position, because RellenarTabla built
        ' the rows from that same array in order.
        For i As Integer = 0 To listaFlechas.Count - 1
            tabla = DSFlechas.Tables(i)
            For j As Integer = 0 To tabla.Rows.Count - 1
                listado = listaFlechas(i).GetCondicionesFlecha

                listado(j).SetDenominacion(tabla.Rows(j)(0).ToString)

                If IsDBNull(tabla.Rows(j)(1)) OrElse
                    String.IsNullOrEmpty(tabla.Rows(j)(1).ToString) Then

                    ' An empty climate clears the condition and resets its cable state to INICIAL,
                    ' whatever the cable cell holds.
                    listado(j).SetCondicionDeClima(Nothing)
                    listado(j).SetCondicionCable(ETipoCondicionesCable.INICIAL)
                Else

                    ' The climate is found by its description within zone i, so it has to be one
                    ' of the texts that RellenarComboBoxDinamico offered for that zone.
                    listado(j).SetCondicionDeClima(parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(i, tabla.Rows(j)(1).ToString))
                    listado(j).SetCondicionCable(Array.IndexOf(CONDICIONES_CABLE_NL, tabla.Rows(j)(2).ToString))

                End If
            Next
        Next
    End Sub
    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
        RemoveHandler DGVCondFlecha.RowValidating, AddressOf DGVCondFlecha_Row_Validating
        ' Mono keeps the grid's current cell across the rows dropped below and fails on it when
        ' the form is shown again.
        DGVCondFlecha.CurrentCell = Nothing
        ' Leaves only table 0, with no rows, so the next Cargar can clone it again without
        ' clashing table names.
        EliminarDataSetInnecesarios()
    End Sub
    Private Sub DGVCondFlecha_Row_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        DGVCondFlecha.EndEdit()
        ' The row is kept only when ExistenCamposObligatoriosVacios returns True; focus on
        ' Cancelar skips the check so the user can leave.
        If Not BCancelar.Focused AndAlso Not ExistenCamposObligatoriosVacios() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Returns True when the current row's climate and cable cells are both empty or both filled.
    ''' It returns False, with a message, when only one is filled, and also returns False with no
    ''' message when there is no current row or either cell value is Nothing.
    ''' </summary>
    Private Function ExistenCamposObligatoriosVacios() As Boolean
        If DGVCondFlecha.CurrentRow IsNot Nothing AndAlso
                    DGVCondFlecha.CurrentRow.Cells(1).Value IsNot Nothing AndAlso
                    DGVCondFlecha.CurrentRow.Cells(2).Value IsNot Nothing Then
            If String.IsNullOrEmpty(DGVCondFlecha.CurrentRow.Cells(1).Value.ToString) Then
                If String.IsNullOrEmpty(DGVCondFlecha.CurrentRow.Cells(2).Value.ToString) Then
                    Return True
                Else
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCondFlecha.Columns(1).HeaderText),
                           MsgBoxStyle.Critical, "Dato incompleto")
                    Return False
                End If
            ElseIf String.IsNullOrEmpty(DGVCondFlecha.CurrentRow.Cells(2).Value.ToString) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCondFlecha.Columns(2).HeaderText),
                       MsgBoxStyle.Critical, "Dato incompleto")
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
    Private Sub EliminarDataSetInnecesarios()
        Dim dtMasculino = DSFlechas.Tables(0)
        ' The first table is kept aside before the clear and added back afterwards.
        DSFlechas.Tables.Clear()
        dtMasculino.Rows.Clear()
        DSFlechas.Tables.Add(dtMasculino)
    End Sub
    ''' <summary>
    ''' Se actualiza el tabpage en función de la ZonaNL
    ''' </summary>
    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ActualizarTabPage()
    End Sub
    Private Sub ActualizarTabPage()
        DGVCondFlecha.EndEdit()
        ' Accepting changes before the grid is rebound commits the edits made in the zone being
        ' left.
        DSFlechas.AcceptChanges()
        posZonaActual = TCControlZonas.SelectedIndex 'Actualiza el indice 
        ' Adding the grid to the new tab moves it out of the previous one, since a control has
        ' only one parent.
        TCControlZonas.SelectedTab.Controls.Add(DGVCondFlecha)
        RellenarComboBoxDinamico()
    End Sub
    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog, for example when a
    ''' cell holds a value that is not in its combo list.
    ''' </summary>
    Private Sub DGVTraccion_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVCondFlecha.DataError
        'DejarPasar
    End Sub
    Private Sub DGV_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVCondFlecha.CurrentCellDirtyStateChanged
        If DGVCondFlecha.IsCurrentCellDirty Then
            ' Commits a combo choice as soon as it is made, so validation and Guardar see the new
            ' value without the cell losing focus.
            DGVCondFlecha.CommitEdit(0)
        End If
    End Sub
    Private Sub DGVCondFlecha_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCondFlecha.CellFormatting
        ' Only displayed text is trimmed, and header cells (row -1) are left unchanged.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub
End Class
