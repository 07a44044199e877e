' Implements row validation and row editing actions for the load-criteria grid
' DGVCargasEstructuras. CamposNumericosCorrectos and ValidarCasosParticularesDGV check only the
' current row, stop at the first failing cell, show a message, select that cell and return False.
' ValidarCasosParticularesDGV applies only when column 11 holds the first entry of
' AJUSTE_CABLES_CRITERIOS_CARGAS; it then reads columns in groups of five, a type column followed
' by two value columns. The clone, move-up and move-down actions detach DGV_Row_Validating while
' they change rows. They call HabilitarAjustes on each affected row with that same column-11 test,
' then reattach the handler.
Option Compare Text

Partial Public Class FCriteriosCargasEstructuras_NL
    Inherits System.Windows.Forms.Form

    'Genera una mensaje solicitando un valor de celda tipo numérico, además de que sea distinto de vacío. 
    '  SI: Hay mensaje reportado, false
    '  NO: true
    Private Function CamposNumericosCorrectos() As Boolean
        ' With no current row there is nothing to check, so the row counts as valid.
        If DGVCargasEstructuras.CurrentRow Is Nothing Then
            Return True
        End If
        Dim nColumnas As Integer = DGVCargasEstructuras.Columns.Count - 1
        ' Columns 0 to 3 are never checked. Columns 4 to 9 must hold a number, and an empty value
        ' also fails because IsNumeric of an empty string is False.
        For nColIndex As Integer = 4 To nColumnas
            Select Case nColIndex
                Case 4 To 9
                    ' Read-only cells are skipped, so only cells the user can edit can block the
                    ' row.
                    If Not DGVCargasEstructuras.CurrentRow.Cells(nColIndex).ReadOnly Then
                        If Not IsNumeric(DGVCargasEstructuras.CurrentRow.Cells(nColIndex).Value.ToString()) Then
                            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVCargasEstructuras.Columns.Item(nColIndex).HeaderText), _
                                            MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Dato erróneo")
                            ' Selecting the offending cell shows the user where to correct it.
                            ' Returning at once means each call reports at most one error.
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex).Selected = True
                            Return False
                        End If
                    End If
                ' These are the two value columns that follow each type column in
                ' ValidarCasosParticularesDGV, for example 15 and 16 after 14, up to 70 and 71
                ' after 69.
                Case 15, 16, 20, 21, 25, 26, 30, 31, 35, 36, 40, 41, 45, 46, 50, 51, 55, 56, 60, 61, 65, 66, 70, 71
                    If Not DGVCargasEstructuras.CurrentRow.Cells(nColIndex).ReadOnly Then
                        ' Unlike columns 4 to 9, an empty value is accepted here. Only non-empty
                        ' text that is not numeric is rejected.
                        If Not String.IsNullOrEmpty(DGVCargasEstructuras.CurrentRow.Cells(nColIndex).Value.ToString()) AndAlso Not IsNumeric(DGVCargasEstructuras.CurrentRow.Cells(nColIndex).Value.ToString()) Then
                            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVCargasEstructuras.Columns.Item(nColIndex).HeaderText), _
                                            MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Dato erróneo")
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex).Selected = True
                            Return False
                        End If
                    End If
            End Select
        Next
        Return True
    End Function

    'Verifica que los casos especiales en los que NO se determine algún criterio igual a 0 (Ninguno), 
    '  se haga de la manera correcta: Si NO se define -> Se generan alertas al usuarios solicitando se defina el campo 
    '  tap. quiere decir que el usario decida sobre la manera en que se va a aplicar el efecto de ausencia de cable.
    '  Si NO se define, no se puede grabar la información.
    Private Function ValidarCasosParticularesDGV() As Boolean
        ' The null check and the error selection use CurrentRow, but the values are read from
        ' Rows(posFilaActual), so both must point to the same row. Rows whose column 11 differs
        ' from AJUSTE_CABLES_CRITERIOS_CARGAS(0) pass without further checks.
        If DGVCargasEstructuras.CurrentRow Is Nothing OrElse _
            Not DGVCargasEstructuras.Rows(posFilaActual).Cells(11).Value.ToString().Equals(AJUSTE_CABLES_CRITERIOS_CARGAS(0)) Then
            Return True
        End If
        Dim nColumnas As Integer = DGVCargasEstructuras.ColumnCount - 1
        ' Steps through the type columns 14, 19, 24 and so on. Each type column's values sit at +1
        ' and +2, for example 19 with 20 and 21.
        For nColIndex As Integer = 14 To nColumnas Step 5
            ' A DBNull or empty type means the group is unused and is skipped.
            If Not IsDBNull(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex).Value) AndAlso Not _
                String.IsNullOrEmpty(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex).Value) Then
                ' The position of the type in TIPO_AJUSTE_CRITERIOS_CARGAS selects the rule. A
                ' value not in the array gives -1 and falls into Case Else.
                Select Case Array.IndexOf(TIPO_AJUSTE_CRITERIOS_CARGAS, DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex).Value)
                    Case 0 'Tipo 'A'
                        ' Type at index 0 needs only the first value column to be filled and
                        ' greater than 0.
                        If String.IsNullOrEmpty(Convert.ToString(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value)) OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value <= 0 Then
                            MsgBox(String.Format("El campo '{0}' requiere insertar un valor en '{1}'", DGVCargasEstructuras.Columns(nColIndex).HeaderText, _
                                                 DGVCargasEstructuras.Columns(nColIndex + 1).HeaderText), _
                                                 MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Conflicto en campos")
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex + 1).Selected = True
                            Return False
                        End If
                    ' Type at index 1 needs the first value greater than 0 and the second between
                    ' 1 and 3. For example 2 passes, while 0 or 4 is rejected with the
                    ' maximum-of-3 message.
                    Case 1 'Tipo 'B'
                        If String.IsNullOrEmpty(Convert.ToString(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value)) OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value <= 0 Then
                            MsgBox(String.Format("El campo '{0}' requiere insertar un valor en '{1}' y en '{2}'", DGVCargasEstructuras.Columns(nColIndex).HeaderText, _
                                       DGVCargasEstructuras.Columns(nColIndex + 1).HeaderText, DGVCargasEstructuras.Columns(nColIndex + 2).HeaderText), _
                                       MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Conflicto en campos")
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex + 1).Selected = True
                            Return False
                        ElseIf String.IsNullOrEmpty(Convert.ToString(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 2).Value)) OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 2).Value <= 0 OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 2).Value > 3 Then
                            MsgBox(String.Format("El campo '{0}' admite un máxima de 3 roturas. Verifique que sea un valor positivo.", _
                                                 DGVCargasEstructuras.Columns(nColIndex + 2).HeaderText), _
                                                 MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Conflicto en campos")
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex + 2).Selected = True
                            Return False
                        End If
                    Case Else 'Tipo "C" y "D"
                        ' Other types fail only when both value columns are missing. This happens
                        ' when the first is empty or not positive and the second is empty or
                        ' exactly 0, so one filled value is enough.
                        If (String.IsNullOrEmpty(Convert.ToString(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value)) OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 1).Value <= 0) AndAlso _
                           (String.IsNullOrEmpty(Convert.ToString(DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 2).Value)) OrElse _
                            DGVCargasEstructuras.Rows(posFilaActual).Cells(nColIndex + 2).Value = 0) Then
                            MsgBox(String.Format("El campo '{0}' requiere insertar un valor en '{1}' y/ó en '{2}'", DGVCargasEstructuras.Columns(nColIndex).HeaderText, _
                                            DGVCargasEstructuras.Columns(nColIndex + 1).HeaderText, DGVCargasEstructuras.Columns(nColIndex + 2).HeaderText), _
                                            MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Conflicto en campos")
                            DGVCargasEstructuras.CurrentRow.Cells(nColIndex + 1).Selected = True
                            Return False
                        End If
                End Select
            End If
        Next
        Return True
    End Function

    Private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVCargasEstructuras.CurrentCellDirtyStateChanged
        ' Commits the edit as soon as the cell becomes dirty, so the new value reaches the row
        ' without the user leaving the cell. CType(0, ...) passes no error-context flags.
        If DGVCargasEstructuras.IsCurrentCellDirty Then
            DGVCargasEstructuras.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    Private Sub BClonarCargaEstructura_Click(sender As Object, e As EventArgs) Handles BClonarCargaEstructura.Click
        ' Clones only when a row is selected and VerificarCamposTupla accepts it.
        If Not DGVCargasEstructuras.CurrentRow Is Nothing AndAlso VerificarCamposTupla() Then
            ' Each tab of TCControlZonas has its own table in DSCargasEstructuras, chosen by the
            ' selected tab index.
            Dim dtActual As DataTable = DSCargasEstructuras.Tables(TCControlZonas.SelectedIndex)
            Dim nIndex As Integer = DGVCargasEstructuras.CurrentRow.Index
            Dim rowActual As DataRow = dtActual.NewRow
            ' The new row takes a copy of the source row's values. Column 0 then gets "-copia"
            ' appended, so "X" becomes "X-copia".
            rowActual.ItemArray = dtActual.Rows(nIndex).ItemArray.Clone()
            With rowActual
                .Item(0) &= "-copia"
            End With
            'Evento para gestionar la inserción de cambios de tipo Insert.
            RemoveHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
            ' Inserts the copy directly below the source row. Validation is detached so that
            ' moving the current cell into the new row does not trigger DGV_Row_Validating.
            dtActual.Rows.InsertAt(rowActual, nIndex + 1)
            ' Moves to the first cell of the new row. This relies on grid row order matching table
            ' row order right after the insert.
            DGVCargasEstructuras.CurrentCell = DGVCargasEstructuras.Rows(DGVCargasEstructuras.CurrentRow.Index + 1).Cells(0)
            DGVCargasEstructuras.RefreshEdit()
            DGVCargasEstructuras.BeginEdit(True)
            ' Sets the new row's adjustment cells using the same column-11 test that
            ' ValidarCasosParticularesDGV applies.
            HabilitarAjustes(nIndex + 1, Array.IndexOf(AJUSTE_CABLES_CRITERIOS_CARGAS, DGVCargasEstructuras.Rows(nIndex + 1).Cells(11).Value) = 0, False)
            AddHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
        End If
    End Sub

    Private Sub DGVCargasEstructuras_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCargasEstructuras.CellContentClick
        ' Column 10 holds a comma-separated list of support types. Its current value is split to
        ' preselect entries in the dialog, and the selection is written back joined with commas
        ' only when the dialog returns OK.
        If e.ColumnIndex = 10 Then
            If FSeleccionarTipoApoyoEnCargaEstructura.ShowDialog(parametrosDeCalculoNL, Split(Convert.ToString(DGVCargasEstructuras.CurrentCell.Value), ",")) = System.Windows.Forms.DialogResult.OK Then
                DGVCargasEstructuras.CurrentCell.Value = FSeleccionarTipoApoyoEnCargaEstructura.GetStringSplitTiposTorresSeleccionados(",")
            End If
        End If
    End Sub

    Private Sub BSubirCriterioCarga_Click(sender As Object, e As EventArgs) Handles BSubirCriterioCarga.Click
        If Not DGVCargasEstructuras.CurrentRow Is Nothing Then
            Dim pos1 As Integer = DGVCargasEstructuras.CurrentRow.Index
            ' The top row cannot move up.
            If pos1 > 0 Then
                IntercambiarCriteriosCargaEnLineaDGV(pos1, DGVCargasEstructuras.CurrentRow.Index - 1)
                ' Keeps the same column and follows the row to its new position.
                DGVCargasEstructuras.CurrentCell = DGVCargasEstructuras.Rows(pos1 - 1).Cells(DGVCargasEstructuras.CurrentCell.ColumnIndex)
            End If
        End If
    End Sub

    Private Sub BBajarCriterioCarga_Click(sender As Object, e As EventArgs) Handles BBajarCriterioCarga.Click
        If Not DGVCargasEstructuras.CurrentRow Is Nothing Then
            Dim pos1 As Integer = DGVCargasEstructuras.CurrentRow.Index
            ' The last row cannot move down.
            If pos1 < DGVCargasEstructuras.Rows.Count - 1 Then
                IntercambiarCriteriosCargaEnLineaDGV(pos1, DGVCargasEstructuras.CurrentRow.Index + 1)
                DGVCargasEstructuras.CurrentCell = DGVCargasEstructuras.Rows(pos1 + 1).Cells(DGVCargasEstructuras.CurrentCell.ColumnIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the two rows by exchanging every cell value, not by removing and reinserting rows.
    ''' </summary>
    Private Sub IntercambiarCriteriosCargaEnLineaDGV(pos1 As Integer, pos2 As Integer)
        Dim iObjAux As Object = Nothing
        For nIndex As Integer = 0 To DGVCargasEstructuras.Columns.Count - 1
            'Deshabilitamos el enlace a las tuplas para evitar quebrantos en el Delete/Insert. Estos controles son nativos de la tabla.
            iObjAux = DGVCargasEstructuras.Rows(pos1).Cells(nIndex).Value
            DGVCargasEstructuras.Rows(pos1).Cells(nIndex).Value = DGVCargasEstructuras.Rows(pos2).Cells(nIndex).Value
            DGVCargasEstructuras.Rows(pos2).Cells(nIndex).Value = iObjAux
        Next
        ' Validation is detached while the adjustment state of both swapped rows is recalculated
        ' from their new column-11 values.
        RemoveHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
        HabilitarAjustes(pos1, Array.IndexOf(AJUSTE_CABLES_CRITERIOS_CARGAS, DGVCargasEstructuras.Rows(pos1).Cells(11).Value) = 0, False)
        HabilitarAjustes(pos2, Array.IndexOf(AJUSTE_CABLES_CRITERIOS_CARGAS, DGVCargasEstructuras.Rows(pos2).Cells(11).Value) = 0, False)
        AddHandler DGVCargasEstructuras.RowValidating, AddressOf DGV_Row_Validating
    End Sub

End Class
