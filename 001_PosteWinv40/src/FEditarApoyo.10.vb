' Supplies a numeric up/down cell editor for DataGridView columns and part of the FEditarApoyo
' form's event handling. NumericUpDownColumn hands the grid a NumericUpDownCell template. When a
' cell is edited, the grid builds a NumericUpDownEditingControl from EditType and then calls
' InitializeEditingControl. The range, step and decimals of that control branch on
' FEditarApoyo.GetDGVSeleccionado, and DGV_CellEnter is where this form assigns dgvSeleccionado (1
' to 4) and keeps the same row selected across the grids. The other handlers save and load
' coordinate lists, validate before moving between records, and commit grid edits as soon as a
' cell turns dirty.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas

#Region " Clase NumericUpDownColumn "
''' <summary>
''' Column whose only job is to give the grid a NumericUpDownCell template, so every cell created in
''' it uses the numeric editor.
''' </summary>
Public Class NumericUpDownColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' The cell passed to the base constructor becomes the CellTemplate that the grid clones
        ' for each new row.
        MyBase.New(New NumericUpDownCell)
    End Sub

End Class
#End Region

#Region " Clase NumericUpDownCell "
''' <summary>
''' Text box cell that declares Decimal values and is edited through NumericUpDownEditingControl
''' instead of a text box.
''' </summary>
Public Class NumericUpDownCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The base call runs first so the grid has sized and styled the control. Minimum and Maximum
    ''' are then set before Value, because NumericUpDown throws ArgumentOutOfRangeException for a
    ''' value outside its range; for example, a stored 600 in the first branch would throw once
    ''' Maximum is 500.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The cast cannot fail here, since EditType below makes the grid create a
        ' NumericUpDownEditingControl as its EditingControl.
        Dim ctl As NumericUpDownEditingControl = DirectCast(DataGridView.EditingControl, NumericUpDownEditingControl)
        If FEditarApoyo.GetDGVSeleccionado() = 1 Then ' Se permiten decimales
            ctl.Minimum = 0
            ctl.Maximum = 500
            ctl.Increment = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso().GetPeso()
            ' CDec keeps the fractional part, which matches the two decimal places the editor's
            ' constructor sets for selection 1.
            ctl.Value = CDec(Me.Value)
        ElseIf FEditarApoyo.GetDGVSeleccionado() = 2 Then ' Distintos niveles para asignación de topes y topes vacíos
            ' La restricción del máximo se hará en el evento que va saliendo de cada CellEnter.
            ctl.Minimum = 1
            ' The upper level comes from GetMaxNivelSegunArmado unless
            ' GetEsArmadoNingunaAnteriores is true, in which case it falls back to
            ' NumeroDeNiveles.
            If Not FEditarApoyo.GetEsArmadoNingunaAnteriores() Then
                ctl.Maximum = FEditarApoyo.GetMaxNivelSegunArmado
            Else
                ctl.Maximum = FEditarApoyo.NumeroDeNiveles
            End If
            ctl.Increment = 1
            ' CByte rounds to the nearest whole number, with halves going to the even one, and
            ' throws OverflowException outside 0..255, so the cell value must fit a Byte.
            ctl.Value = CByte(Me.Value)
        Else
            ctl.Minimum = 0
            ' Increment is not set in this branch, so it keeps whatever the control already holds
            ' (1 on a freshly built NumericUpDown).
            ctl.Maximum = FEditarApoyo.GetMaxPuntoCableApoyoSiguiente
            ctl.Value = CByte(Me.Value)
        End If
        ' A read-only NumericUpDown refuses typed text, so the value changes only through the
        ' buttons and arrow keys and stays inside Minimum..Maximum.
        ctl.ReadOnly = True
    End Sub

    ''' <summary>
    ''' The grid uses this type to decide which editing control to create or reuse for the cell.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' Return the type of the editing contol that NumericUpDownCell uses.
            Return GetType(NumericUpDownEditingControl)
        End Get
    End Property

    ''' <summary>
    ''' Decimal matches the type of NumericUpDown.Value, so committed values need no further
    ''' conversion.
    ''' </summary>
    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' Return the type of the value that NumericUpDownCell contains.
            Return GetType(Decimal)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start at zero.
            Return 0
        End Get
    End Property

End Class
#End Region

Partial Public Class FEditarApoyo
Inherits System.Windows.Forms.Form

''' <summary>
''' Trims surrounding spaces from the displayed text only; the underlying cell value is untouched.
''' For example, " 12 " is shown as "12". Rows with index -1 (headers) and DBNull values are left
''' alone.
''' </summary>
Private Sub DGV_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVAbaniqueoAutomatico.CellFormatting, _
    DGVPuntosCableEspeciales.CellFormatting, _
    DGVPuntosCable.CellFormatting

    If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
        e.Value = e.Value.ToString().Trim()
    End If
End Sub

''' <summary>
''' The clone is reset before the text boxes are filled, so they show the values after the reset and
''' not the ones before it.
''' </summary>
Private Sub ResetearApoyosElegidos(ByVal sender As Object, ByVal e As EventArgs) Handles BResetApoyoElegido.Click
    apoyoClonado.ResetearApoyosElegidos(True)
    TBAlturaUtil.Text = apoyoClonado.GetAlturaUtil()
    TBDistMinFases.Text = apoyoClonado.GetDistMinFases()
    DeshabilitarViewsApoyoElegido()
End Sub

''' <summary>
''' Attached through AddHandler, not a Handles clause. It selects the same row index, column 0, in
''' every grid other than the sender, then records which grid was entered. Each grid's handlers are
''' detached while its selection is changed and attached again afterwards. Because AddHandler
''' attaches whether or not the handler was there before, DGVCoordPuntosCables ends up with
''' DGV_CellFormatting after the first pass.
''' </summary>
Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
    ' A maxPuntoCableApoyoSiguiente of -1 leaves DGVAbaniqueoAutomatico's selection untouched.
    If sender IsNot DGVAbaniqueoAutomatico AndAlso maxPuntoCableApoyoSiguiente <> -1 Then
        RemoveHandler DGVAbaniqueoAutomatico.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVAbaniqueoAutomatico.CellFormatting, AddressOf DGV_CellFormatting
        DGVAbaniqueoAutomatico.Rows(e.RowIndex).Cells(0).Selected = True
        AddHandler DGVAbaniqueoAutomatico.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVAbaniqueoAutomatico.CellEnter, AddressOf DGV_CellEnter
    End If

    If sender IsNot DGVCoordPuntosCables AndAlso DGVCoordPuntosCables.RowCount > 0 Then
        RemoveHandler DGVCoordPuntosCables.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVCoordPuntosCables.CellFormatting, AddressOf DGV_CellFormatting
        DGVCoordPuntosCables.Rows(e.RowIndex).Cells(0).Selected = True
        AddHandler DGVCoordPuntosCables.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVCoordPuntosCables.CellEnter, AddressOf DGV_CellEnter
    End If

    If sender IsNot DGVPuntosCableEspeciales AndAlso DGVPuntosCableEspeciales.RowCount > 0 Then
        RemoveHandler DGVPuntosCableEspeciales.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVPuntosCableEspeciales.CellFormatting, AddressOf DGV_CellFormatting
        DGVPuntosCableEspeciales.Rows(e.RowIndex).Cells(0).Selected = True
        AddHandler DGVPuntosCableEspeciales.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVPuntosCableEspeciales.CellEnter, AddressOf DGV_CellEnter
    End If

    If sender IsNot DGVPuntosCable AndAlso DGVPuntosCable.RowCount > 0 Then
        RemoveHandler DGVPuntosCable.CellEnter, AddressOf DGV_CellEnter
        RemoveHandler DGVPuntosCable.CellFormatting, AddressOf DGV_CellFormatting
        ' Only this grid is clamped: entering row 5 while it has 3 rows selects its last row,
        ' index 2.
        If e.RowIndex < DGVPuntosCable.Rows.Count Then
            DGVPuntosCable.Rows(e.RowIndex).Cells(0).Selected = True
        Else
            DGVPuntosCable.Rows(DGVPuntosCable.Rows.Count - 1).Cells(0).Selected = True
        End If
        AddHandler DGVPuntosCable.CellFormatting, AddressOf DGV_CellFormatting
        AddHandler DGVPuntosCable.CellEnter, AddressOf DGV_CellEnter
    End If

    ' Lógica para representar el nivel del punto según en el puntoCablesSeleccionado y el DGV que esté.
    DUDNivel.Text = DGVPuntosCableEspeciales.Rows(e.RowIndex).Cells(13).Value
    ' The numbers 1 and 2 are the values that NumericUpDownCell and the editing control
    ' constructor branch on; any grid other than the three named ones counts as 4.
    If sender Is DGVPuntosCable Then
        dgvSeleccionado = 1
    ElseIf sender Is DGVPuntosCableEspeciales Then
        dgvSeleccionado = 2
    ElseIf sender Is DGVCoordPuntosCables Then
        dgvSeleccionado = 3
    Else
        dgvSeleccionado = 4
    End If
End Sub

''' <summary>
''' Row i of DGVCoordPuntosCables is paired with point i of apoyoClonado. X and Y are read from
''' columns 1 and 2, and the level from the point. The crossarm position is -1 when the point has no
''' special fields, so every row yields exactly one entry.
''' </summary>
Private Sub ActualizarListaCoordenadasCabeza()
    listaCoordenadasCabeza.Clear()
    Dim posCruceta As Integer
    For i As Integer = 0 To DGVCoordPuntosCables.Rows.Count - 1
        If apoyoClonado.GetVectorPuntosCable(i).GetCamposApoyoEspecial IsNot Nothing Then
            posCruceta = apoyoClonado.GetVectorPuntosCable(i).GetCamposApoyoEspecial.GetPosCruceta()
        Else
            posCruceta = -1
        End If
        listaCoordenadasCabeza.Add(New CCoordenadasCabezaApoyo(DGVCoordPuntosCables.Rows(i).Cells(1).Value, DGVCoordPuntosCables.Rows(i).Cells(2).Value, apoyoClonado.GetVectorPuntosCable()(i).GetNivel, posCruceta))
    Next
End Sub

''' <summary>
''' The list is rebuilt first so the saved data matches what the grid shows. An empty or missing
''' name skips saving, and any exception from saving ends as a single message box and is not
''' rethrown.
''' </summary>
Private Sub BGuardarCabeza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BGuardarCabeza.Click
    ActualizarListaCoordenadasCabeza()
    Dim nombreCabezaApoyo As String = MRestaurarGuardarConfiguraciones.NombreCabezaApoyoAGuardar
    Try
        If Not String.IsNullOrEmpty(nombreCabezaApoyo) Then
            MRestaurarGuardarConfiguraciones.GuardarCabezaApoyo(nombreCabezaApoyo, listaCoordenadasCabeza)
        End If
    Catch ex As Exception
        MsgBox("Se ha producido un error de I/O a la hora de guardar la cabeza del apoyo. ¿ Permisos ?", MsgBoxStyle.Critical, "Error en guardado")
    End Try
End Sub

Private Sub BCargarCabeza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCargarCabeza.Click
    Dim coordCabeza As CCoordenadasCabezaApoyo
    Dim listaCoordCabeza As List(Of CCoordenadasCabezaApoyo)
    ' The first argument depends on whether NL mode is active. Coordinates are applied only when
    ' the dialog returns OK.
    If FElegirCabezaApoyo.ShowDialog(If(MConfiguracionEjecutable.General.EsModoNL(), apoyoClonado.GetIndexTipoYFuncionApoyoNL, apoyoClonado.GetIndexFuncion), apoyoClonado.GetVectorPuntosCable.Count) = Windows.Forms.DialogResult.OK Then
        listaCoordCabeza = CType(FElegirCabezaApoyo.GetListaCoordenadasCAbeza, List(Of CCoordenadasCabezaApoyo))
        ' Se asume que tienen los mismos elementos tanto DGV como listas internas, si se mete mal el orden a la hora de guardar o cargar tendremos problemas.
        ' Carga la lista entera y sobrescribe los valores de las coordenadas.
        For i As Integer = 0 To listaCoordCabeza.Count - 1
            ' Each loaded entry is written both to grid row i and to point i of the clone, so the
            ' grid and the points keep the same values.
            coordCabeza = listaCoordCabeza(i)
            DGVCoordPuntosCables.Rows(i).Cells(1).Value = coordCabeza.GetX
            apoyoClonado.GetVectorPuntosCable(i).SetX(coordCabeza.GetX)

            DGVCoordPuntosCables.Rows(i).Cells(2).Value = coordCabeza.GetY
            apoyoClonado.GetVectorPuntosCable(i).SetY(coordCabeza.GetY)
            ' Si la cruceta es nula, no se establece.
            If apoyoClonado.GetVectorPuntosCable(i).GetCamposApoyoEspecial IsNot Nothing Then
                apoyoClonado.GetVectorPuntosCable(i).GetCamposApoyoEspecial.SetPosCruceta(coordCabeza.GetPosCruceta)
            End If
        Next
        ' Levels and crossarms are refreshed and the drawing redone once, after all points have
        ' been updated.
        ActualizarNivelesYCrucetasEnDGV()
        Representar()
    End If
End Sub

''' <summary>
''' Selecting all the text lets the first keystroke replace the current name.
''' </summary>
Private Sub FEditarApoyo_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
    TBDenominacion.Focus()
    TBDenominacion.SelectAll()
End Sub

Private Sub DGVPuntosCableEspeciales_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVPuntosCableEspeciales.DataError

End Sub

''' <summary>
''' The checks are chained with AndAlso and stop at the first that fails. Only when all pass and
''' Guardar returns True is the name stored at posApoyo and the previous record, posApoyo - 1,
''' loaded.
''' </summary>
Private Sub BIrAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BIrAnterior.Click
    If VerificarNumeroDeCables() AndAlso VerificarCablesMismoTipo() AndAlso VerificarPuntosCablesAbaniqueo() AndAlso VerificarAngulos() Then
        If Guardar() Then
            cargarAlturaApoyoElegidoAlInicio = True
            listaDenominacionApoyos(posApoyo) = TBDenominacion.Text
            Cargar(posApoyo - 1)
        Else
            MsgBox("Apoyo seleccionado no cumple los requisitos !", MsgBoxStyle.Critical, "Apoyo no válido")
        End If
    End If
End Sub

''' <summary>
''' Same sequence as BIrAnterior_Click, but it loads posApoyo + 1.
''' </summary>
Private Sub BIrSiguiente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BIrSiguiente.Click
    If VerificarNumeroDeCables() AndAlso VerificarCablesMismoTipo() AndAlso VerificarPuntosCablesAbaniqueo() AndAlso VerificarAngulos() Then
        If Guardar() Then
            cargarAlturaApoyoElegidoAlInicio = True
            listaDenominacionApoyos(posApoyo) = TBDenominacion.Text
            Cargar(posApoyo + 1)
        Else
            MsgBox("Apoyo seleccionado no cumple los requisitos !", MsgBoxStyle.Critical, "Apoyo no válido")
        End If
    End If
End Sub

''' <summary>
''' Discards the collected list of modified records.
''' </summary>
Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
    listadoApoyosModificados.Clear()
End Sub

''' <summary>
''' Committing as soon as a cell turns dirty writes each up/down step or checkbox click into the
''' cell without the user leaving it. The sender is late-bound, which requires Option Strict Off.
''' </summary>
Private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVPuntosCable.CurrentCellDirtyStateChanged, _
    DGVPuntosCableEspeciales.CurrentCellDirtyStateChanged, _
    DGVAbaniqueoAutomatico.CurrentCellDirtyStateChanged, _
    DGVCoordPuntosCables.CurrentCellDirtyStateChanged

    If sender.IsCurrentCellDirty Then
        sender.CommitEdit(Nothing)
    End If
End Sub

Private Sub PanelDER_Paint(sender As Object, e As PaintEventArgs) Handles PanelDER.Paint

End Sub

Private Sub CBAlturaApoyoElegido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBAlturaApoyoElegido.SelectedIndexChanged

End Sub
End Class

#Region " Clase NumericUpDownEditingControl "
' La clase NumericUpDownEditingControl proporciona la funcionalidad del control NumericUpDown para
'  DataGridView. Representa un Editing Control de DataGridView.

Class NumericUpDownEditingControl
    Inherits NumericUpDown
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' Hosting grid, assigned by the grid through EditingControlDataGridView and used to report
    ''' dirty state.
    ''' </summary>
    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Raised in OnValueChanged and read or cleared by the grid through EditingControlValueChanged.
    ''' </summary>
    Private valueIsChanged As Boolean
    Private rowIndexNum As Integer

    ' Los constructores de controles de edición deben tener un parámetro
    ' o ningún parámetro, y no pueden tener argumentos ByRef.
    Sub New()
        ' Decimal places are fixed when the control is built, from the selection current at that
        ' moment, not on each edit.
        valueIsChanged = False
        If FEditarApoyo.GetDGVSeleccionado = 1 Then
            Me.DecimalPlaces = 2
        Else
            Me.DecimalPlaces = 0
        End If
    End Sub

#Region " Implementar la interfaz IDataGridViewEditingControl "

    ' Implementar la propiedad EditingControlFormattedValue de la 
    ' interfaz IDataGridViewEditingControl.
    Public Property EditingControlFormattedValue() As Object Implements _
           IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Returns the current Decimal as text, formatted with the current culture.
            Return Me.Value.ToString()
        End Get
        Set(ByVal value As Object)
            ' The incoming value goes through Double before becoming Decimal, and a value outside
            ' Minimum..Maximum throws.
            Me.Value = CDbl(value)
        End Set
    End Property

    ' Implementa el método GetEditingControlFormattedValue de la interfaz
    ' IDataGridViewEditingControl.
    Public Function GetEditingControlFormattedValue(ByVal context _
        As DataGridViewDataErrorContexts) As Object _
        Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Value.ToString()
    End Function

    ' Implementa el método ApplyCellStyleToEditingControl de la interfaz
    ' IDataGridViewEditingControl.
    Public Sub ApplyCellStyleToEditingControl( _
            ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
            Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Copying font and colours makes the editor look like the cell it covers.
        Me.Font = dataGridViewCellStyle.Font
        Me.ForeColor = dataGridViewCellStyle.ForeColor
        Me.BackColor = dataGridViewCellStyle.BackColor
    End Sub

    ' Implementa la propiedad EditingControlRowIndex de la 
    ' interfaz IDataGridViewEditingControl.
    Public Property EditingControlRowIndex() As Integer _
            Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    ' Implementar el método EditingControlWantsInputKey de la interfaz
    ' IDataGridViewEditingControl.
    Public Function EditingControlWantsInputKey( _
         ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) _
         As Boolean Implements _
         IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Iniciamos todas las teclas que queremos gestionar
        ' y que se considere que es input de la tabla, no del control de la tabla
        Select Case key And Keys.KeyCode
            ' Returning True keeps these keys in the control, so arrows and paging step the value
            ' and Left and Right do not move to a neighbouring cell. Every other key, such as Tab
            ' or Enter, goes to the grid.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return False
        End Select
    End Function

    ' Implementar el método PrepareEditingControlForEdit de la interfaz
    ' IDataGridViewEditingControl.
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
         Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparative work needed.
    End Sub

    ' Implementar la propiedad RepositionEditingControlOnValueChange de la 
    '  interfaz IDataGridViewEditingControl.
    Public ReadOnly Property RepositionEditingControlOnValueChange() _
            As Boolean Implements _
            IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False tells the grid not to move or resize the editor when its value changes.
            Return False
        End Get
    End Property

    ' Implementar la propiedad EditingControlDataGridView de la interfaz
    ' IDataGridViewEditingControl.
    Public Property EditingControlDataGridView() As DataGridView _
            Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    ' Implementar la propiedad EditingControlValueChanged de la interfaz
    ' IDataGridViewEditingControl.
    Public Property EditingControlValueChanged() As Boolean _
        Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    ' Implementar la propiedad EditingPanelCursor de la interfaz
    ' IDataGridViewEditingControl.
    Public ReadOnly Property EditingPanelCursor() As Cursor _
        Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            ' The editing panel shows the control's own cursor.
            Return Cursor
        End Get
    End Property

#End Region

    ' Realiza un seguimiento del cambio de valor de editing control
    ' y notifica a DataGridView.
    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Notifica a DataGridView que el valor de contenido del control ha cambiado.
        valueIsChanged = True
        ' The flag is set before notifying, so the grid sees EditingControlValueChanged as True.
        ' Together with dgv_CurrentCellDirtyStateChanged, this pushes each new value into the cell
        ' at once.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

End Class
#End Region
