' Shows a modal grid where the user edits a list of X/Y coordinate points, backed by the first
' table of DSCoordenadas. The caller passes the points to ShowDialog, which copies them into that
' table, and after the dialog closes reads the edited points back with GetListaPuntosPlanta. Each
' grid row is checked for empty and non-numeric cells when the user leaves it, presses Enter on
' the last cell, or clicks Accept. Row checks are skipped while a point is being deleted: the
' delete button raises the eliminandoCoordenada flag and the grid's RowsRemoved event lowers it.
Option Compare Text
Imports MClases_Genericas
Public Class FCoordenadasTrazadoSIG
    ''' <summary>
    ''' Lets the scaling in Load run only once for this instance.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Private eliminandoCoordenada As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Double buffering with all painting in WM_PAINT reduces flicker while the grid redraws.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FCoordenadasTrazadoSIG_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If esPrimeraVez = True Then
            Call EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Escape in ProcessCmdKey turns grid validation off, so it is turned back on each time the
        ' form loads.
        DGVCoordendasUTM.CausesValidation = True
        Call FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Fills the table, selects the second cell of the first row and sets the delete button before
    ''' showing the form modally; the edited points are read afterwards through
    ''' GetListaPuntosPlanta.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef listaPuntosPlanta As List(Of CPunto)) As Object
        Call RellenarTablaCruzamientos(listaPuntosPlanta)
        Call PosicionInicialEnDGV()

        Call VerificarBotonesNavegador()

        Return MyBase.ShowDialog
    End Function

    Private Sub CentrarNavegador()
        If Me.Navegador.Parent IsNot Nothing Then
            ' Integer division centres the navigator; for example, a 500-pixel parent and a
            ' 200-pixel navigator give Left = 150.
            Me.Navegador.Left = (Me.Navegador.Parent.ClientSize.Width - Me.Navegador.Width) \ 2
        End If
    End Sub

    Private Sub PosicionInicialEnDGV()
        If Me.DGVCoordendasUTM.Rows.Count > 0 Then
            Me.DGVCoordendasUTM.Rows.Item(0).Cells(1).Selected = True
        End If
    End Sub

    Private Sub VerificarBotonesNavegador()
        If DSCoordenadas.Tables.Item(0).Rows.Count <= 0 Then
            BEliminarPunto.Enabled = False
        Else
            BEliminarPunto.Enabled = True
        End If
    End Sub

    Private Sub BAgregarNuevoPunto_Click(sender As System.Object, e As System.EventArgs) Handles BAgregarNuevoPunto.Click
        ' The new row goes directly after the current one, or at the end when there is none.
        Dim iFilaInsertada = If(DGVCoordendasUTM.CurrentRow Is Nothing, DGVCoordendasUTM.Rows.Count, DGVCoordendasUTM.CurrentRow.Index + 1)

        ' The grid is bound to this table, so the new grid row appears at the same index and the
        ' next line can select it.
        DSCoordenadas.Tables.Item(0).Rows.InsertAt(DSCoordenadas.Tables.Item(0).NewRow, iFilaInsertada)

        DGVCoordendasUTM.Rows.Item(iFilaInsertada).Cells(0).Selected = True

        Call VerificarBotonesNavegador()
    End Sub

    Private Sub BEliminarPunto_Click(sender As System.Object, e As System.EventArgs) Handles BEliminarPunto.Click
        ' Tells the RowValidating handler to skip its checks until RowsRemoved clears the flag.
        eliminandoCoordenada = True
        Call VerificarBotonesNavegador()
    End Sub


    Private Sub RellenarTablaCruzamientos(ByVal listaCoordenadas As List(Of CPunto))
        VaciarDataSet()

        For Each PuntoTemp As CPunto In listaCoordenadas
            ' Each point keeps only X and Y; the row's two values become the first two columns.
            DSCoordenadas.Tables.Item(0).Rows.Add(PuntoTemp.GetX, PuntoTemp.GetY)
        Next

        ' An empty list disables inserting, adding and accepting, so those buttons only work when
        ' points were passed in.
        If listaCoordenadas.Count = 0 Then
            BInsertarNuevoPunto.Enabled = False
            BAgregarNuevoPunto.Enabled = False
            BAceptar.Enabled = False
        Else
            BInsertarNuevoPunto.Enabled = True
            BAgregarNuevoPunto.Enabled = True
            BAceptar.Enabled = True
        End If
    End Sub


    Private Sub VaciarDataSet()
        DSCoordenadas.Tables.Item(0).Rows.Clear()
    End Sub

    Private Sub FCoordenadasTrazadoSIG_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Call CentrarNavegador()
    End Sub

    Friend Function GetListaPuntosPlanta() As List(Of CPunto)
        Dim ListaPuntosPlanta As New List(Of CPunto)

        ' AcceptChanges commits pending edits and drops rows marked deleted, so the loop below
        ' reads only rows that still exist.
        DSCoordenadas.Tables.Item(0).AcceptChanges()

        For Each fila As DataRow In DSCoordenadas.Tables.Item(0).Rows
            ' Each point is rebuilt from the first two columns with 0 as its third value.
            ListaPuntosPlanta.Add(New CPunto(fila(0), fila(1), 0))
        Next

        Return ListaPuntosPlanta
    End Function

    Private Sub FCoordenadasTrazadoSIG_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call FormFade(Me, "out")
    End Sub

    Private Sub BInsertarNuevoPunto_Click(sender As System.Object, e As System.EventArgs) Handles BInsertarNuevoPunto.Click
        Call InsertarNuevaCoordenada()
    End Sub

    Private Sub InsertarNuevaCoordenada()
        ' Unlike BAgregarNuevoPunto, this always appends after the last row.
        Dim iFilaInsertada = DGVCoordendasUTM.Rows.Count

        DSCoordenadas.Tables.Item(0).Rows.InsertAt(DSCoordenadas.Tables.Item(0).NewRow, iFilaInsertada)

        DGVCoordendasUTM.Rows.Item(iFilaInsertada).Cells(0).Selected = True

        Call VerificarBotonesNavegador()
    End Sub

    Private Sub DGVCoordendasUTM_EditingControlShowing(sender As System.Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVCoordendasUTM.EditingControlShowing
        ' The grid reuses its editing control, so the handler is removed before it is added to
        ' keep exactly one attached.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV

        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
    End Sub

    Private Sub ValidarCaracteresDGV(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Backspace always passes. A dot becomes a comma, so typing 12.5 yields 12,5. Any other
        ' key that is neither a comma nor a digit is swallowed. The minus sign is swallowed as
        ' well.
        If e.KeyChar <> vbBack Then
            If e.KeyChar = "." Then
                e.KeyChar = ","
            ElseIf e.KeyChar <> "," AndAlso Char.IsNumber(e.KeyChar) = False Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Function VerificarCamposNoNulos() As Boolean
        Dim bCamposNoNulos As Boolean = True
        Dim oCelda As DataGridViewCell

        ' Checks run only when grid and table have the same row count; otherwise the function
        ' returns True. Only the current row is examined, and the first empty cell is reported,
        ' focused and opened for editing.
        If DGVCoordendasUTM.Rows.Count = DSCoordenadas.Tables.Item(0).Rows.Count Then
            For i As Integer = 0 To DGVCoordendasUTM.ColumnCount - 1
                oCelda = DGVCoordendasUTM.CurrentRow.Cells.Item(i)
                'Verificar que no sea nulo
                If String.IsNullOrEmpty(Convert.ToString(oCelda.Value)) Then
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCoordendasUTM.Columns.Item(oCelda.ColumnIndex).HeaderText), vbCritical, "Dato incompleto")
                    DGVCoordendasUTM.CurrentCell = DGVCoordendasUTM.Rows.Item(DGVCoordendasUTM.CurrentRow.Index).Cells.Item(i)
                    DGVCoordendasUTM.BeginEdit(True)
                    bCamposNoNulos = False
                    Exit For
                End If
            Next
        End If

        Return bCamposNoNulos
    End Function

    Private Function VerificarDatosTipoNumericos() As Boolean
        Dim bCamposTipoNumericos As Boolean = True
        Dim oCelda As DataGridViewCell

        ' Same flow as VerificarCamposNoNulos, but it flags the first cell whose value IsNumeric
        ' rejects.
        If DGVCoordendasUTM.Rows.Count = DSCoordenadas.Tables.Item(0).Rows.Count Then
            For i As Integer = 0 To DGVCoordendasUTM.ColumnCount - 1
                oCelda = DGVCoordendasUTM.CurrentRow.Cells.Item(i)
                'Verificar que sea numérico
                If Not IsNumeric(oCelda.Value) Then
                    MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCoordendasUTM.Columns.Item(oCelda.ColumnIndex).HeaderText), vbCritical, "Dato erróneo")
                    DGVCoordendasUTM.CurrentCell = DGVCoordendasUTM.Rows.Item(DGVCoordendasUTM.CurrentRow.Index).Cells.Item(i)
                    DGVCoordendasUTM.BeginEdit(True)
                    bCamposTipoNumericos = False
                    Exit For
                End If
            Next
        End If

        Return bCamposTipoNumericos
    End Function

    Private Sub VerificarCampos(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGVCoordendasUTM.RowValidating
        If eliminandoCoordenada = False Then
            ' Skipping the checks while Cancel has focus lets the user leave the dialog without
            ' first fixing an invalid row.
            If BCancelar.Focused = False Then
                If DSCoordenadas.Tables.Item(0).Rows.Count = DGVCoordendasUTM.Rows.Count Then
                    If Not VerificarCamposNoNulos() OrElse Not VerificarDatosTipoNumericos() Then
                        ' Cancelling keeps the focus on the invalid row.
                        e.Cancel = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' Mono's grid raises no RowValidating: each point is checked here, and only valid points close the dialog.
        DGVCoordendasUTM.EndEdit()
        If MFuncionesGenericas.FilasValidas(DGVCoordendasUTM, 0, AddressOf VerificarCampos) Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub DGVCoordenadasUTM_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCoordendasUTM.CellFormatting
        ' The DBNull test comes first so that only real values are trimmed, and only in data rows,
        ' never in the header (-1).
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape drops the pending edit and turns grid validation off. Returning False lets
            ' the form handle Escape normally afterwards.
            DGVCoordendasUTM.CancelEdit()
            DGVCoordendasUTM.CausesValidation = False

            Return False
        End If

        ' Keys go to default handling when the grid is neither focused nor editing, or when it has
        ' no current cell.
        If Not DGVCoordendasUTM.Focused AndAlso Not DGVCoordendasUTM.IsCurrentCellInEditMode Or _
        DGVCoordendasUTM.CurrentCell Is Nothing Then

            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        If keyData <> Keys.Return Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        Dim oCeldaActual As DataGridViewCell
        Dim iColumnaActual As Integer
        Dim iFilaActual As Integer

        oCeldaActual = DGVCoordendasUTM.CurrentCell
        iColumnaActual = oCeldaActual.ColumnIndex
        iFilaActual = oCeldaActual.RowIndex

        ' Enter moves right across a row. From the last column it moves to the first cell of the
        ' next row. On the last row it commits the edit and, if the row passes both checks,
        ' appends a new point.
        If iColumnaActual = DGVCoordendasUTM.Columns.Count - 1 Then
            If iFilaActual <> DGVCoordendasUTM.Rows.Count - 1 Then
                Try
                    DGVCoordendasUTM.CurrentCell = DGVCoordendasUTM.Rows.Item(iFilaActual + 1).Cells(0)
                Catch
                End Try
            Else
                DGVCoordendasUTM.EndEdit()
                If VerificarCamposNoNulos() AndAlso VerificarDatosTipoNumericos() Then
                    Call InsertarNuevaCoordenada()

                End If
            End If
        Else
            Try
                DGVCoordendasUTM.CurrentCell = DGVCoordendasUTM.Rows.Item(iFilaActual).Cells(iColumnaActual + 1)
            Catch
            End Try
        End If

        ' Returning True consumes Enter so the grid does not also apply its own move down.
        Return True
    End Function

    Private Sub DGVCoordendasUTM_RowsRemoved(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DGVCoordendasUTM.RowsRemoved
        ' Deletion is finished, so row validation resumes.
        eliminandoCoordenada = False
    End Sub
End Class
