' Option Compare Text makes string comparisons in this file case-insensitive. This part of
' FEditarCruzamiento fills the edit form from an existing cruzamiento, deletes nodes from the two
' border grids, switches grid editing on or off, and turns a border table into a list of points.
' Deleting a node recalculates distance and angle, then runs the grid error check. For types other
' than 0, 1, 6 and 7 in manual mode with width checking, a change to border 1 also rebuilds border
' 2. ObtenerNodosBorderEnLista refills and returns the shared listaNodosBorder field, so each call
' replaces the previous result.
Option Compare Text

Imports MClases_Genericas

Partial Public Class FEditarCruzamiento
    Inherits Form

    Private Sub CargarDatosCruzamiento()
        VaciarDataSet()
        ' Types 7 and 9 each keep the stored origin distance in one temporary slot (Edificio for
        ' 7, Gen for 9). The other slots are reset to 0 and flagged for recalculation. Every other
        ' type keeps the distance in the plain Cruz slot.
        Select Case cruzamiento.GetTipoCruzamiento
            Case 7
                recalcularPuntoOrigenTmpCruz = True
                distPuntoOrigenTmpCruz = 0
                recalcularPuntoOrigenTmpCruzGen = True
                distPuntoOrigenTmpCruzGen = 0
                recalcularPuntoOrigenTmpCruzEdificio = False
                distPuntoOrigenTmpCruzEdificio = cruzamiento.GetDistanciaPuntoOrigen
            Case 9
                recalcularPuntoOrigenTmpCruz = True
                distPuntoOrigenTmpCruz = 0
                recalcularPuntoOrigenTmpCruzGen = False
                distPuntoOrigenTmpCruzGen = cruzamiento.GetDistanciaPuntoOrigen
                recalcularPuntoOrigenTmpCruzEdificio = True
                distPuntoOrigenTmpCruzEdificio = 0
            Case Else
                recalcularPuntoOrigenTmpCruz = False
                distPuntoOrigenTmpCruz = cruzamiento.GetDistanciaPuntoOrigen
                recalcularPuntoOrigenTmpCruzGen = True
                distPuntoOrigenTmpCruzGen = 0
                recalcularPuntoOrigenTmpCruzEdificio = True
                distPuntoOrigenTmpCruzEdificio = 0
        End Select

        CargarDatosBasicos(cruzamiento)

        'ACTUALIZAR DATASET
        If cruzamiento.GetTipoCruzamiento <> 9 Then
            CargarDataSet(cruzamiento.GetTipoCruzamiento)
            Dim cruceTmp = cruzamiento.GetTipoCruzamiento
            ' For width-based types the allowed range runs from the origin distance to origin plus
            ' width in the trace. For example, origin 10 and width 4 give a minimum of 10 and a
            ' maximum of 14.
            If cruceTmp = 2 Or cruceTmp = 3 Or cruceTmp = 4 Or cruceTmp = 5 Or cruceTmp = 8 Then
                ' A negative stored width is shown as an empty box rather than a number.
                TBAnchuraCruz.Text = If(cruzamiento.GetAnchuraCruz < 0, "", cruzamiento.GetAnchuraCruz)
                TBAnchuraCruzEnTrazado.Text = cruzamiento.GetAnchuraCruzEnTrazado
                CBAnchura.Checked = cruzamiento.GetChequeoAnchura
                contenidoAnchuraTmpCruz = cruzamiento.GetAnchuraCruz
                contenidoAnchuraEnTrazadoTmpCruz = cruzamiento.GetAnchuraCruzEnTrazado
                valorMinimoDistOrigen = cruzamiento.GetDistanciaPuntoOrigen
                distOrigenBorder1 = valorMinimoDistOrigen
                valorMaximoDistOrigen = cruzamiento.GetDistanciaPuntoOrigen + cruzamiento.GetAnchuraCruzEnTrazado
                distOrigenBorder2 = valorMaximoDistOrigen
            Else
                ' Type 7 may span the whole plant length (0 to longitudPlanta), but border 1
                ' starts at the stored origin distance. Other types use the full 0 to
                ' longitudPlanta range for both borders.
                If cruceTmp = 7 Then
                    TBAnchuraCruzEnTrazado.Text = cruzamiento.GetAnchuraCruzEnTrazado
                    valorMinimoDistOrigen = 0
                    distOrigenBorder1 = cruzamiento.GetDistanciaPuntoOrigen
                    valorMaximoDistOrigen = longitudPlanta
                    distOrigenBorder2 = longitudPlanta
                Else
                    valorMinimoDistOrigen = 0
                    distOrigenBorder1 = 0
                    valorMaximoDistOrigen = longitudPlanta
                    distOrigenBorder2 = longitudPlanta
                End If
            End If

        Else
            TBAnchuraCruzEnTrazado.Text = cruzamiento.GetAnchuraCruzEnTrazado
            contenidoAnchuraTmpCruzGen = cruzamiento.GetAnchuraCruzEnTrazado
        End If

        TBDenominacion.Text = cruzamiento.GetDenominacion
        TBDistOrigen.Text = cruzamiento.GetDistanciaPuntoOrigen
        ' The type cannot be changed while editing. SelectedIndex is set straight from the type
        ' code, so the combo's item order must match those codes.
        CBTiposCruzamiento.Enabled = False
        CBTiposCruzamiento.SelectedIndex = cruzamiento.GetTipoCruzamiento
        FAnguloLinea.TBAngulo.Text = cruzamiento.GetAnguloLinea
        ' Each radio button is cleared and then checked, so its CheckedChanged handling runs even
        ' when it was already selected.
        Select Case cruzamiento.GetModo
            Case 1
                RBSeleccionar.Checked = False
                RBSeleccionar.Checked = True
            Case 2
                RBLinea.Checked = False
                RBLinea.Checked = True
            Case 3
                RBCirculoIzq.Checked = False
                RBCirculoIzq.Checked = True
            Case 4
                RBCirculoDer.Checked = False
                RBCirculoDer.Checked = True
            Case Else
                RBManual.Checked = False
                RBManual.Checked = True
        End Select
    End Sub

    Private Sub EliminarNodo1(sender As Object, e As EventArgs) Handles BEliminarNodoBorder1.Click
        'Obtener celda actual y eliminar la fila
        Dim currentRow As Integer = DGVBorder1.CurrentCell.RowIndex
        Dim currentColumn As Integer = DGVBorder1.CurrentCell.ColumnIndex
        ' eliminandoNodo stays True until the deletion and its follow-up recalculations have
        ' finished.
        eliminandoNodo = True
        DSBorder1.Tables(0).Rows.RemoveAt(currentRow)
        'Actualizar posición y establecer la nueva celda actual
        If DGVBorder1.Rows.Count > 0 Then
            ' This clamps the selection after deleting the last row. For example, with 5 rows,
            ' deleting index 4 leaves 4 rows, so the selection moves to index 3.
            If currentRow > DGVBorder1.Rows.Count - 1 Then currentRow = DGVBorder1.Rows.Count - 1
            DGVBorder1.Rows(currentRow).Cells(currentColumn).Selected = True
        Else
            BEliminarNodoBorder1.Enabled = False
        End If
        CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorder1)
        'Si el modo es manual y está activado el chequeo de la anchura actualizar la tabla del otro borde
        If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
            If RBManual.Checked And CBAnchura.Checked Then
                ActualizarBorder2Automatico()
            End If
        End If
        ComprobarErroresEnDGV()
        ' The incorrect-cells flag is cleared only after the error check has run on the updated
        ' grids.
        hayValoresCeldasIncorrectas = False
        eliminandoNodo = False
    End Sub

    Private Sub EliminarNodo2(sender As Object, e As EventArgs) Handles BEliminarNodoBorder2.Click
        'Obtener celda actual y eliminar la fila
        Dim currentRow As Integer = DGVBorder2.CurrentCell.RowIndex
        Dim currentColumn As Integer = DGVBorder2.CurrentCell.ColumnIndex
        eliminandoNodo = True
        DSBorder2.Tables(0).Rows.RemoveAt(currentRow)
        'Actualizar posición y establecer la nueva celda actual
        If DGVBorder2.Rows.Count > 0 Then
            If currentRow > DGVBorder2.Rows.Count - 1 Then currentRow = DGVBorder2.Rows.Count - 1
            DGVBorder2.Rows(currentRow).Cells(currentColumn).Selected = True
        Else
            BEliminarNodoBorder2.Enabled = False
        End If
        ' Unlike border 1, deleting from border 2 never rebuilds the other border.
        CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorder2)
        ComprobarErroresEnDGV()
        hayValoresCeldasIncorrectas = False
        eliminandoNodo = False
    End Sub

#Region "Permitir edicion de DGV"
    ''' <summary>
    ''' The insert and add buttons follow habil. Delete is enabled only when editing is allowed and
    ''' the backing table has rows. Any exception is swallowed, so a grid whose table is not yet
    ''' available is left as it was.
    ''' </summary>
    Private Sub PermitirONoEdicionEnDGV(ByRef dgv As DataGridView, ByVal habil As Boolean)
        Try
            dgv.ReadOnly = Not habil
            If dgv Is DGVBorder1 Then
                BInsertarNodoBorder1.Enabled = habil
                BAgregarNodoBorder1.Enabled = habil
                If habil And DSBorder1.Tables(0).Rows.Count > 0 Then
                    BEliminarNodoBorder1.Enabled = habil
                Else
                    BEliminarNodoBorder1.Enabled = False
                End If
            ElseIf dgv Is DGVBorder2 Then
                BInsertarNodoBorder2.Enabled = habil
                BAgregarNodoBorder2.Enabled = habil
                If habil And DSBorder2.Tables(0).Rows.Count > 0 Then
                    BEliminarNodoBorder2.Enabled = habil
                Else
                    BEliminarNodoBorder2.Enabled = False
                End If
            End If
        Catch
            'La primera vez que se entra el datagridview no tiene elementos y da error
        End Try
    End Sub
#End Region

    Private Function ObtenerNodosBorderEnLista(ByRef DS As DataSet) As List(Of CPunto)
        Dim dataGrid As DataTable = DS.Tables(0)
        Dim nodoBorder As CPunto = Nothing
        listaNodosBorder.Clear()
        For i = 0 To dataGrid.Rows.Count - 1
            Try
                ' Rows marked Deleted, and rows whose first or second column is empty, are
                ' skipped. Column 0 becomes X, column 1 becomes Y, and Z is 0.
                If dataGrid.Rows(i).RowState <> DataRowState.Deleted AndAlso Not String.IsNullOrEmpty(dataGrid.Rows(i)(0).ToString) AndAlso Not String.IsNullOrEmpty(dataGrid.Rows(i)(1).ToString) Then
                    listaNodosBorder.Add(New CPunto(CDbl(dataGrid.Rows(i)(0).ToString), CDbl(dataGrid.Rows(i)(1).ToString), 0))
                End If
            Catch ex As System.Data.RowNotInTableException
            End Try
        Next
        Return listaNodosBorder
    End Function
End Class
