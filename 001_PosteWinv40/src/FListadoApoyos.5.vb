' Part of the supports list form. It decides row by row which grid cells the user may edit, puts
' chosen supports and head dimensions back to their initial or default values, and draws the
' current support's profile picture. The row-locking logic reads the shared configuration's
' support list and this form's reset flag, so ResetearApoyosDGV sets that flag before it
' re-evaluates each row. Edits are committed as soon as a cell goes dirty, and a key release in
' column 1 or 4 can trigger a recalculation. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports MDataBase.CRUD

Imports System.Math
Imports System.Drawing

Partial Public Class FListadoApoyos
    Inherits System.Windows.Forms.Form

#Region "Métodos DataGrid"

    ''' <summary>
    ''' Sets ReadOnly on one row's cells from its support's state, then recolours the row. Head
    ''' columns 9–14 are locked when the armed type is "none of the previous", when the predominant
    ''' circuit index is 2, or when no support counts as chosen. Columns 1, 2, 4 and 15 follow the
    ''' opposite rule: they are locked exactly when a support is chosen.
    ''' </summary>
    Private Sub ComprobarHabilitarDeshabilitarCeldasTupla(posApoyo As Integer)

        Dim dgRow As DataGridViewRow = Me.DGVApoyos.Rows(posApoyo)
        Dim celdaIsReadOnly As Boolean = False

        ' A pending reset makes every row count as unchosen, even if its list entry still holds a
        ' chosen support.
        Dim hayApoyoSeleccionado As Boolean = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo).GetHayApoyoSeleccionado AndAlso Me.hayQueResetearApoyosElegidos = False

        If MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo).EsArmadoNingunoAnteriores OrElse
           MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo).GetIndexCircuitoPredominante = 2 Then
            celdaIsReadOnly = True
        Else
            If Not hayApoyoSeleccionado Then
                celdaIsReadOnly = True
            End If
        End If

        dgRow.Cells(9).ReadOnly = celdaIsReadOnly
        dgRow.Cells(10).ReadOnly = celdaIsReadOnly
        dgRow.Cells(11).ReadOnly = celdaIsReadOnly
        dgRow.Cells(12).ReadOnly = celdaIsReadOnly
        ' Column 13 can open only with at least one ground wire, and column 14 only with exactly
        ' two. With 1 ground wire, column 13 follows the rule above and column 14 stays locked.
        dgRow.Cells(13).ReadOnly = If(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 _
                                      , celdaIsReadOnly _
                                      , True)
        dgRow.Cells(14).ReadOnly = If(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 _
                                      , celdaIsReadOnly _
                                      , True)

        celdaIsReadOnly = hayApoyoSeleccionado

        dgRow.Cells(1).ReadOnly = celdaIsReadOnly
        dgRow.Cells(2).ReadOnly = celdaIsReadOnly
        dgRow.Cells(4).ReadOnly = celdaIsReadOnly
        dgRow.Cells(15).ReadOnly = celdaIsReadOnly
        ' Column 3 is editable only in span-data mode and only while no support is chosen.
        dgRow.Cells(3).ReadOnly = If(Not MConfiguracionEjecutable.General.EsModoDatosVano OrElse hayApoyoSeleccionado _
                                     , True _
                                     , False)

        ColorearCeldasTupla(posApoyo)

    End Sub

#End Region

    Private Sub BResetearApoyos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BResetearApoyosSeleccionados.Click
        ResetearApoyosDGV()

        ' A current combo-box cell is deselected before the grid is repainted.
        If Me.DGVApoyos.CurrentCell IsNot Nothing AndAlso Me.DGVApoyos.CurrentCell.GetType Is GetType(DataGridViewComboBoxCell) Then
            Me.DGVApoyos.CurrentCell = Nothing
        End If

        Me.DGVApoyos.Refresh()
    End Sub

    Private Sub ResetearApoyosDGV()
        ' The flag must be set before the loop because ComprobarHabilitarDeshabilitarCeldasTupla
        ' reads it. With the flag set, every row gets the unchosen lock pattern. Nothing here
        ' clears it again.
        Me.hayQueResetearApoyosElegidos = True
        For i = 0 To Me.DGVApoyos.Rows.Count - 1
            ComprobarHabilitarDeshabilitarCeldasTupla(i)
            If MConfiguracionEjecutable.General.GetListadoApoyos(i).GetHayApoyoSeleccionado Then
                ' Rows with a chosen support get the height cell back to that support's initial
                ' useful height, rounded to two decimals (14.5678 becomes 14.57).
                Me.DGVApoyos.Rows(i).Cells(4).Value = Round(MConfiguracionEjecutable.General.GetListadoApoyos(i).GetAlturaUtilInicialApoyoElegido, 2)
            End If
        Next
        Me.hayAlgunApoyoSeleccionado = False
        Me.BResetearApoyosSeleccionados.Enabled = False
    End Sub

#Region "Métodos Imagen"

    ''' <summary>
    ''' Profile images are drawn only when cantons do not have to be calculated.
    ''' </summary>
    Public Function HayQueRepresentarImagenes() As Boolean
        Dim imagen As Boolean = False

        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
            imagen = True
        End If

        Return imagen
    End Function

    ''' <summary>
    ''' When called from a Paint handler, it draws into the event's Graphics. Otherwise it creates a
    ''' Graphics on the picture box and disposes of it at the end. The support drawn is posApoyo if
    ''' given, otherwise the current row, otherwise row 0.
    ''' </summary>
    Public Sub ActualizarImagenPerfil(Optional ByVal sender As System.Object = Nothing,
                                     Optional ByVal e As System.Windows.Forms.PaintEventArgs = Nothing,
                                     Optional ByVal posApoyo As Integer = -1)

        If e IsNot Nothing Then
            Me.imgApoyoPerfil = e.Graphics
        Else
            Me.imgApoyoPerfil = Me.PBImgApoyoPerfil.CreateGraphics
        End If

        If HayQueRepresentarImagenes() Then
            MFuncionesGenericas.DibujarImagenPerfilNivel(Me.imgApoyoPerfil,
                                                        MConfiguracionEjecutable.General.GetListadoApoyos(If(posApoyo = -1,
                                                                                                              If(Me.DGVApoyos.CurrentCell IsNot Nothing,
                                                                                                                 Me.DGVApoyos.CurrentCell.RowIndex,
                                                                                                                 0),
                                                                                                              posApoyo)),
                                                        Me.PBImgApoyoPerfil.Width, Me.PBImgApoyoPerfil.Height, -1, MConfiguracion.COLOR_FONDO_EDITAR_PERFIL, 1, 8, 5,
                                                        MConfiguracion.COLOR_LINEA_NOMENCLATURA_IMG_PERFIL,
                                                        MConfiguracion.COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL)
        Else
            ' With no image to draw, the box is just filled with the background brush.
            Me.imgApoyoPerfil.FillRectangle(Me.fondoPerfil, 0, 0, Me.PBImgApoyoPerfil.Width, Me.PBImgApoyoPerfil.Height)
        End If

        If e Is Nothing Then
            Me.imgApoyoPerfil.Dispose()
        End If

    End Sub

#End Region

    Private Sub FListadoApoyos_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.CentrarNavegador()
    End Sub

    Private Sub DGVCellApoyos_KeyUp(sender As Object, e As KeyEventArgs)
        ' A recalculation runs only when Cancel is not focused, the current cell is in column 1 or
        ' 4, and the row's column 4 value is numeric.
        If Not Me.BCancelar.Focused _
            AndAlso Not Me.DGVApoyos.CurrentCell Is Nothing _
            AndAlso ((Me.DGVApoyos.CurrentCell.ColumnIndex = 1 OrElse
                       Me.DGVApoyos.CurrentCell.ColumnIndex = 4) AndAlso
                       IsNumeric(Me.DGVApoyos.CurrentRow.Cells(4).Value)) Then
            If Me.RBConservarTerreno.Checked Then
                CalcularNEnApoyo(Me.DGVApoyos.CurrentCell.RowIndex, True)
                ' Mono's grid leaves edit mode at CalcularNEnApoyo's EndEdit (in EditOnEnter mode it stays), and the next
                ' key began a new edit over the number being typed: there the edit goes on after the text.
                If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Me.DGVApoyos.BeginEdit(False) Then
                    CType(Me.DGVApoyos.EditingControl, TextBox).SelectionStart = Me.DGVApoyos.EditingControl.Text.Length
                End If
            End If
        End If
    End Sub

    Private Sub PBImgApoyoPerfil_Click(sender As Object, e As System.EventArgs) Handles PBImgApoyoPerfil.Click
        If Me.DGVApoyos.CurrentRow IsNot Nothing Then
            ' Opens the image dialog for the current row's support.
            FImagenApoyo.ShowDialog(True, MConfiguracionEjecutable.General.GetListadoApoyos(Me.DGVApoyos.CurrentRow.Index), -1)
        End If
    End Sub

    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVApoyos.CurrentCellDirtyStateChanged
        If Me.DGVApoyos.IsCurrentCellDirty = True Then
            ' Committing on dirty makes a new value, such as a combo-box choice, reach the cell at
            ' once rather than when the cell is left.
            Me.DGVApoyos.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub

    Private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        ' Ending the edit first makes sure a value still being typed is included in the export.
        Me.DGVApoyos.EndEdit()
        MExportarDataGridView.ExportarDGV(Me.DGVApoyos, Nothing)
    End Sub

    Private Sub BResetearCabezas_Click(sender As Object, e As EventArgs) Handles BResetearCabezas.Click

        Dim hayQueResetear As Boolean
        ' When some supports are chosen, the user must confirm. Answering No aborts the whole
        ' action and leaves the head values untouched. With no chosen supports there is no prompt.
        If Me.hayAlgunApoyoSeleccionado Then
            hayQueResetear = (MsgBox("Los apoyos seleccionados serán reseteados, ¿Deseas continuar?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "")) = MsgBoxResult.Yes
            If hayQueResetear Then
                ResetearApoyosDGV()
            Else
                Exit Sub
            End If
        End If

        ' This index selects the voltage-dependent defaults for columns 9, 11, 12 and 13. Columns
        ' 10 and 14 take single values that do not depend on voltage.
        Dim posTension = MConfiguracionEjecutable.General.GetDatosGenerales.GetPosicionValoresPorDefectoCabezaSegunTension
        For i = 0 To Me.DGVApoyos.Rows.Count - 1
            Me.DGVApoyos.Rows(i).Cells(9).Value = MConfiguracion.A_APOYO(posTension)
            Me.DGVApoyos.Rows(i).Cells(10).Value = MConfiguracion.B_APOYO
            Me.DGVApoyos.Rows(i).Cells(11).Value = MConfiguracion.C_APOYO(posTension)
            Me.DGVApoyos.Rows(i).Cells(12).Value = MConfiguracion.G_APOYO(posTension)
            Me.DGVApoyos.Rows(i).Cells(13).Value = MConfiguracion.H_APOYO(posTension)
            Me.DGVApoyos.Rows(i).Cells(14).Value = MConfiguracion.J_APOYO
        Next

        ' The same variable is reused here to decide whether to deselect a current combo-box cell
        ' before the refresh.
        hayQueResetear = Me.DGVApoyos.CurrentCell IsNot Nothing AndAlso Me.DGVApoyos.CurrentCell.GetType Is GetType(DataGridViewComboBoxCell)
        If hayQueResetear Then
            Me.DGVApoyos.CurrentCell = Nothing
        End If

        Me.DGVApoyos.Refresh()
    End Sub

End Class
