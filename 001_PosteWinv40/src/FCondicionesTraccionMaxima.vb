' Dialog for editing up to five temperature, wind and ice limit conditions per zone, one grid per
' tab (A, B, C and U). ShowDialog stores the caller's condition object and Cargar copies each
' zone's array into its grid before the form is shown. DGVZonaActual always points at the selected
' tab's grid, and every validation, key and reordering routine works on that grid rather than on
' the event sender. Rows are validated as they are left, filled rows are kept packed at the top,
' and Guardar writes the grids back into the arrays only when Aceptar passes the per-zone check.
Option Compare Text

Imports MClases_Genericas

Public Class FCondicionesTraccionMaxima

    ''' <summary>
    ''' Condition object being edited; it is set by ShowDialog and must be set before Cargar or
    ''' Guardar run.
    ''' </summary>
    Private condTraccionMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad = Nothing
    ''' <summary>
    ''' Grid of the selected tab; kept in step by TabZonas_SelectedIndexChanged and reset to zone A
    ''' by Cargar.
    ''' </summary>
    Private DGVZonaActual As System.Windows.Forms.DataGridView = Nothing
    ''' <summary>
    ''' Lets Load scale the form only once per instance, even if the dialog is shown again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

#Region " Constructor "

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        PrepararEstructuras()

    End Sub

    Private Sub PrepararEstructuras()

        PrepararDGV(DGVCondTraccionMaximaZonaA)
        PrepararDGV(DGVCondTraccionMaximaZonaB)
        PrepararDGV(DGVCondTraccionMaximaZonaC)
        PrepararDGV(DGVCondTraccionMaximaZonaU)

    End Sub

    ''' <summary>
    ''' Each grid gets five fixed rows, one per limit, and the row validation handlers are attached
    ''' here because the grids do not declare them with Handles.
    ''' </summary>
    Private Sub PrepararDGV(ByRef dgv As System.Windows.Forms.DataGridView)
        For i As Integer = 1 To 5
            dgv.Rows.Add()
        Next

        AddHandler dgv.RowValidating, AddressOf Me.VerificarCampos
        AddHandler dgv.RowValidated, AddressOf Me.DGVCondTraccionMaxima_RowValidated
    End Sub

#End Region

#Region " Mostrar Diálogo "

    ''' <summary>
    ''' Loads the grids before the modal loop starts, so the form opens already filled; edits go
    ''' back to the object only through Guardar.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condTraccionMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad) As System.Windows.Forms.DialogResult
        Me.condTraccionMaxima = condTraccionMaxima
        Cargar()
        Return MyBase.ShowDialog()
    End Function

#End Region

#Region " Funciones "

    ''' <summary>
    ''' Each zone's array fills its own grid, then selection returns to the first tab so
    ''' DGVZonaActual matches the visible grid.
    ''' </summary>
    Private Sub Cargar()
        AsignarValoresEnDGV(DGVCondTraccionMaximaZonaA, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA)
        AsignarValoresEnDGV(DGVCondTraccionMaximaZonaB, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB)
        AsignarValoresEnDGV(DGVCondTraccionMaximaZonaC, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC)
        AsignarValoresEnDGV(DGVCondTraccionMaximaZonaU, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU)

        TabZonas.SelectedIndex = 0
        DGVZonaActual = DGVCondTraccionMaximaZonaA
        DGVZonaActual.Select()

    End Sub

    ''' <summary>
    ''' Row pos mirrors array index pos, and the array must hold no more than the five prepared
    ''' rows. Column 0 gets the label "Límite 1" to "Límite 5"; a Nothing entry shows as an empty
    ''' row.
    ''' </summary>
    Private Sub AsignarValoresEnDGV(ByRef dgv As System.Windows.Forms.DataGridView, ByRef condiciones As CCondicionTraccionOFlechasOTendidoOAngDesvCad())
        Dim pos As Integer = 0

        For Each condicion As CCondicionTraccionOFlechasOTendidoOAngDesvCad In condiciones

            dgv.Rows.Item(pos).Cells(0).Value = "Límite " + (pos + 1).ToString

            If condicion IsNot Nothing Then
                dgv.Rows.Item(pos).Cells(1).Value = condicion.GetTemperatura
                dgv.Rows.Item(pos).Cells(2).Value = condicion.GetViento
                dgv.Rows.Item(pos).Cells(3).Value = condicion.GetHielo

            Else
                dgv.Rows.Item(pos).Cells(1).Value = ""
                dgv.Rows.Item(pos).Cells(2).Value = ""
                dgv.Rows.Item(pos).Cells(3).Value = ""
            End If

            pos += 1
        Next
    End Sub

    Private Sub Guardar()
        GuardarDatosEnDGV(DGVCondTraccionMaximaZonaA, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA)
        GuardarDatosEnDGV(DGVCondTraccionMaximaZonaB, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB)
        GuardarDatosEnDGV(DGVCondTraccionMaximaZonaC, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC)
        GuardarDatosEnDGV(DGVCondTraccionMaximaZonaU, condTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU)

    End Sub

    ''' <summary>
    ''' A row counts as filled only by its temperature cell; for a filled row the existing entry is
    ''' reused or a new one created, and for an empty row the slot is set to Nothing. Row validation
    ''' has already required wind and ice on any started row, so the Double conversions read
    ''' completed values.
    ''' </summary>
    Private Sub GuardarDatosEnDGV(ByRef dgv As System.Windows.Forms.DataGridView, ByRef condiciones As CCondicionTraccionOFlechasOTendidoOAngDesvCad())

        For filaCont As Integer = 0 To dgv.Rows.Count - 1
            If Not String.IsNullOrEmpty(Convert.ToString(dgv.Rows(filaCont).Cells(1).Value)) Then
                If condiciones(filaCont) Is Nothing Then
                    condiciones(filaCont) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad
                End If
                condiciones(filaCont).SetTemperatura(CType(dgv.Rows(filaCont).Cells(1).Value, Double))
                condiciones(filaCont).SetViento(CType(dgv.Rows(filaCont).Cells(2).Value, Double))
                condiciones(filaCont).SetHielo(CType(dgv.Rows(filaCont).Cells(3).Value, Double))
            Else
                condiciones(filaCont) = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Skipped while Cancelar has focus so the user can leave with a half-typed row; a completely
    ''' empty row also passes. Empty cells are reported before non-numeric ones, and cancelling
    ''' keeps the user on the offending row.
    ''' </summary>
    Private Sub VerificarCampos(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        If Not BCancelar.Focused AndAlso EsNecesarioValidarTupla() Then
            If Not VerificarCamposNoNulos() OrElse Not VerificarDatosTipoNumericos() Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when any of the three data cells of the current row holds text.
    ''' </summary>
    Private Function EsNecesarioValidarTupla() As Boolean
        Return (Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(1).Value)) Or
                Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(2).Value)) Or
                Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(3).Value)))
    End Function

    ''' <summary>
    ''' Checks columns 1 onward and stops at the first failure, moving the caret into that cell in
    ''' edit mode so only one message is shown.
    ''' </summary>
    Private Function VerificarDatosTipoNumericos() As Boolean
        Dim celdaActual As System.Windows.Forms.DataGridViewCell
        Dim todoCorrecto As Boolean = True
        For i As Integer = 1 To DGVZonaActual.ColumnCount - 1
            celdaActual = DGVZonaActual.CurrentRow.Cells.Item(i)
            If Not IsNumeric(celdaActual.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVZonaActual.Columns.Item(celdaActual.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows.Item(DGVZonaActual.CurrentRow.Index).Cells.Item(i)
                DGVZonaActual.BeginEdit(True)
                todoCorrecto = False
                Exit For
            End If
        Next

        Return todoCorrecto
    End Function

    ''' <summary>
    ''' Same pattern as the numeric check but for empty cells; it runs first so a blank cell is
    ''' reported as missing rather than as non-numeric.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean
        Dim celdaActual As System.Windows.Forms.DataGridViewCell
        Dim todoCorrecto As Boolean = True

        For i As Integer = 1 To DGVZonaActual.ColumnCount - 1
            celdaActual = DGVZonaActual.CurrentRow.Cells.Item(i)
            If String.IsNullOrEmpty(Convert.ToString(celdaActual.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVZonaActual.Columns.Item(celdaActual.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows.Item(DGVZonaActual.CurrentRow.Index).Cells.Item(i)
                DGVZonaActual.BeginEdit(True)
                todoCorrecto = False
                Exit For
            End If
        Next

        Return todoCorrecto
    End Function

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' The shared check receives the tab control, a getter for the current grid and
        ' VerificarCampos; nothing is saved unless it returns True, and setting DialogResult to OK
        ' then closes the modal dialog.
        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TabZonas, Function() DGVZonaActual, 0, AddressOf VerificarCampos) Then Exit Sub
        Guardar()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' A typed "." becomes "," so the decimal separator is always a comma. Temperature in column 1
    ''' may take a minus sign; wind and ice accept only digits, comma and backspace.
    ''' </summary>
    Public Sub ValidarCaracteresDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If DGVZonaActual.CurrentCell.ColumnIndex >= 1 And DGVZonaActual.CurrentCell.ColumnIndex < DGVZonaActual.ColumnCount Then

            If e.KeyChar = "." Then
                e.KeyChar = ","
            Else
                If DGVZonaActual.CurrentCell.ColumnIndex = 1 Then
                    If Not (Char.IsNumber(e.KeyChar) OrElse e.KeyChar = "-" OrElse e.KeyChar = "," OrElse e.KeyChar = vbBack) Then
                        e.Handled = True
                    End If
                Else
                    If Not (Char.IsNumber(e.KeyChar) OrElse e.KeyChar = vbBack OrElse e.KeyChar = ",") Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removing before adding keeps exactly one KeyPress handler on an editing control that the
    ''' grid may reuse for several cells.
    ''' </summary>
    Private Sub EditandoControlTraccionMaximaDGV(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVCondTraccionMaximaZonaA.EditingControlShowing, DGVCondTraccionMaximaZonaB.EditingControlShowing, DGVCondTraccionMaximaZonaC.EditingControlShowing, DGVCondTraccionMaximaZonaU.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
    End Sub

    Private Sub TabZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabZonas.SelectedIndexChanged
        Select Case TabZonas.SelectedIndex
            Case 0
                DGVZonaActual = DGVCondTraccionMaximaZonaA
            Case 1
                DGVZonaActual = DGVCondTraccionMaximaZonaB
            Case 2
                DGVZonaActual = DGVCondTraccionMaximaZonaC
            Case 3
                DGVZonaActual = DGVCondTraccionMaximaZonaU
        End Select

    End Sub

    ''' <summary>
    ''' Escape abandons the current edit and turns off validation for the grid so the dialog can
    ''' close with an incomplete row; Load turns validation back on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If (keyData = Keys.Escape) Then
            DGVZonaActual.CancelEdit()
            DGVZonaActual.CausesValidation = False
            Return False
        End If

        ' Other keys, or Enter outside an active grid cell, get normal handling.
        If (Not DGVZonaActual.Focused AndAlso Not DGVZonaActual.IsCurrentCellInEditMode) Or DGVZonaActual.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        If keyData <> Keys.Return Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        Dim currentCell As DataGridViewCell = DGVZonaActual.CurrentCell
        Dim colIndex As Integer = currentCell.ColumnIndex
        Dim rowIndex As Integer = currentCell.RowIndex

        ' Enter moves right along the row; from the last column it wraps to the temperature cell
        ' of the next row, and on the last row it stays put. Returning True stops the grid's
        ' default Enter behaviour.
        If colIndex = DGVZonaActual.Columns.Count - 1 Then
            If rowIndex <> DGVZonaActual.Rows.Count - 1 Then
                Try
                    DGVZonaActual.CurrentCell = DGVZonaActual.Rows(rowIndex + 1).Cells(1)
                Catch
                End Try
            End If
        Else
            Try
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(rowIndex).Cells(colIndex + 1)
            Catch
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Keeps filled limits contiguous from the top. A filled row moves up to the first empty row
    ''' above it; an empty row pulls every later filled row up behind it. Example: rows 2 and 4
    ''' filled after row 1 is cleared, row 2 moves to 1 and row 4 to 2.
    ''' </summary>
    Private Sub DGVCondTraccionMaxima_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        If Not BCancelar.Focused Then
            Dim filaActual As Integer = DGVZonaActual.CurrentRow.Index

            If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(filaActual).Cells(1).Value)) Then
                If filaActual > 0 Then
                    OrdenarLimite(filaActual)
                End If
            Else
                If filaActual >= 0 Then
                    For i As Integer = filaActual + 1 To DGVZonaActual.Rows.Count - 1
                        If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                            IntercambiarFilas(i, filaActual)
                            filaActual += 1
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scanning from posLimite-1 down to 0 leaves posIns at the lowest-index empty row. Example:
    ''' row 0 filled, rows 1 and 2 empty, posLimite 3 gives posIns 1, so the limit moves to row 1.
    ''' </summary>
    Private Sub OrdenarLimite(ByVal posLimite As Integer)
        Dim posIns As Integer = posLimite
        For i As Integer = posLimite - 1 To 0 Step -1
            If String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                posIns = i
            End If
        Next
        If posIns <> posLimite Then
            IntercambiarFilas(posLimite, posIns)
        End If
    End Sub

    ''' <summary>
    ''' Copies the origin's data cells to the destination and blanks the origin, leaving column 0's
    ''' label alone; callers pass an empty destination, so this acts as a move.
    ''' </summary>
    Private Sub IntercambiarFilas(ByVal posOrigen As Integer, ByVal posDestino As Integer)
        For i As Integer = 1 To DGVZonaActual.ColumnCount - 1
            DGVZonaActual.Rows(posDestino).Cells(i).Value = DGVZonaActual.Rows(posOrigen).Cells(i).Value
            DGVZonaActual.Rows(posOrigen).Cells(i).Value = ""
        Next
    End Sub

#End Region

    Private Sub FCondicionesTraccionMaxima_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez = True Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Puts the caret on the first row each time the form loads, and the CausesValidation lines
        ' restore validation that an earlier Escape may have turned off.
        DGVZonaActual.CurrentCell = DGVZonaActual.Rows(0).Cells(0)
        DGVCondTraccionMaximaZonaA.CausesValidation = True
        DGVCondTraccionMaximaZonaB.CausesValidation = True
        DGVCondTraccionMaximaZonaC.CausesValidation = True
        DGVCondTraccionMaximaZonaU.CausesValidation = True
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Only the displayed text is trimmed; the cell value itself is left as stored.
    ''' </summary>
    Private Sub DGVCondTraccionMaxima_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCondTraccionMaximaZonaA.CellFormatting, DGVCondTraccionMaximaZonaB.CellFormatting, DGVCondTraccionMaximaZonaC.CellFormatting, DGVCondTraccionMaximaZonaU.CellFormatting
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value _
          AndAlso Not String.IsNullOrEmpty(Convert.ToString(e.Value)) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    Private Sub FCondicionesTraccionMaxima_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' WM_CLOSE is 0x10 in the Windows API; cancelling the pending edit first keeps row validation
    ''' from blocking the window close.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim WM_CLOSE As Integer = &H10
        If m.Msg = WM_CLOSE AndAlso DGVZonaActual IsNot Nothing Then
            DGVZonaActual.CancelEdit()
        End If
        MyBase.WndProc(m)
    End Sub

End Class
