' Checks and corrects what the user types into the DGVApoyos grid, keeps its rows consistent with
' the objects in General.GetListadoApoyos, and puts saved heights back when the form closes
' without OK. Editing starts in ControlCelda, which attaches key filters or the combo handler to
' the grid's editing control. Leaving a row runs DGVApoyos_Validating, which clamps the
' ALTURA_CONDUCTOR value and then runs VerificarCampos. That method runs the per-row checks and
' the first/last-row function check, in order. Closing reads alturasApoyosTmp, which must still
' hold one saved height per entry of General.GetListadoApoyos.
Option Compare Text

Imports System.ComponentModel

Partial Public Class FListadoApoyos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KeyPress filter for the numeric columns. A typed "." is rewritten to "," so either key gives
    ''' a decimal comma. Column 3 also accepts "-", while the other listed columns accept only
    ''' digits, comma and backspace. Any other key is marked Handled and dropped. The Select Case is
    ''' needed because the grid reuses one text editing control across columns, so this handler can
    ''' still be attached while a non-numeric column is being edited.
    ''' </summary>
    Sub ValidarCaracteres(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Select Case DGVApoyos.CurrentCell.ColumnIndex

            Case 3, _
                 DGV_COLUMS_HAS.ALTURA_CONDUCTOR, _
                 9, _
                 10, _
                 11, _
                 12, _
                 13, _
                 14

                If e.KeyChar = "." Then
                    e.KeyChar = ","c
                Else
                    ' Column 3 is the only listed column where a minus sign may be typed; other
                    ' negative values cannot be entered from the keyboard.
                    If (DGVApoyos.CurrentCell.ColumnIndex = 3) Then
                        If (e.KeyChar = "-") OrElse _
                           (e.KeyChar = ",") OrElse _
                           (e.KeyChar = ControlChars.Back) OrElse _
                           Char.IsNumber(e.KeyChar) Then
                        Else
                            e.Handled = True
                        End If
                    Else
                        If (e.KeyChar = ",") OrElse _
                           (e.KeyChar = ControlChars.Back) OrElse _
                           Char.IsNumber(e.KeyChar) Then
                        Else
                            e.Handled = True
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Runs each time the grid shows an editing control. Every AddHandler is preceded by the
    ''' matching RemoveHandler because the grid reuses the same control instance; without the
    ''' removal, each new edit would stack another subscription and fire the handler several times
    ''' per event.
    ''' </summary>
    Private Sub ControlCelda(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVApoyos.EditingControlShowing

        Select Case DGVApoyos.CurrentCell.ColumnIndex
            Case DGV_COLUMS_HAS.TIPO_FUNCION
                ' TryCast yields Nothing if the editor for this column is not a ComboBox, and in
                ' that case nothing is wired.
                celdaFuncionApoyo = TryCast(DGVApoyos.EditingControl, ComboBox)
                If celdaFuncionApoyo IsNot Nothing Then
                    'SI SE HA ACCEDIDO A LA MODIFICACION DEL CAMPO TIPOFUNCION
                    indexFuncionOTipoNL_OLD = celdaFuncionApoyo.SelectedIndex
                    posFilaActual = DGVApoyos.CurrentRow.Index

                    RemoveHandler celdaFuncionApoyo.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarDeFuncion
                    AddHandler celdaFuncionApoyo.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarDeFuncion
                End If
            Case 3, _
                 DGV_COLUMS_HAS.ALTURA_CONDUCTOR, _
                 9, _
                 10, _
                 11, _
                 12, _
                 13, _
                 14

                RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteres
                AddHandler e.Control.KeyPress, AddressOf ValidarCaracteres

                RemoveHandler e.Control.KeyUp, AddressOf DGVCellApoyos_KeyUp
                AddHandler e.Control.KeyUp, AddressOf DGVCellApoyos_KeyUp
        End Select

    End Sub

    ''' <summary>
    ''' Returns True without checking anything while BCancelar has focus, so pressing Cancel is
    ''' never blocked by an invalid row. Otherwise the checks run in a fixed order and stop at the
    ''' first one that fails, so the user sees only one message per attempt.
    ''' </summary>
    Private Function VerificarCampos() As Boolean

        Dim result As Boolean = True

        If BCancelar.Focused = False Then

            ' Commits the value still in the editor so the checks read what the user typed, not
            ' the previous cell value.
            DGVApoyos.EndEdit()

            If VerificarCamposNoNulos() = False Then
                result = False
            Else

                If VerificarCamposNumericosCorrectos() = False Then
                    result = False
                Else

                    ' Unlike the other checks, VerificarDenominacionDuplicada returns True when a
                    ' problem is found, hence the inverted test.
                    If VerificarDenominacionDuplicada() Then
                        result = False
                    Else
                        If VerificarFuncionesApoyos() = False Then
                            result = False
                        End If
                    End If
                End If

            End If

        End If

        Return result

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object. When GetAltura_EsSueloCrucetaInferior is
    ''' on and the row's function is the first one (GetFuncion() = 0 in NL mode, or text equal to
    ''' FUNCIONES_APOYOS(0) otherwise), GetLSuspMaxima(False) is subtracted from the cell. For
    ''' example, a cell of 12 with 1.5 gives 10.5. In every other case the cell value is returned
    ''' unchanged, and an empty or DBNull cell gives 0.
    ''' </summary>
    Private Function ObtenerAlturaConductorSegunConfigUsuario(ByVal posApoyo As Integer)
        If (IsDBNull(DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value) = False AndAlso _
            String.IsNullOrEmpty(CStr(DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value)) = False) Then

            If CBool(General.EsModoNL) Then

                If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior() Then
                    Dim funcion As Object = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value))

                    If (funcion.GetFuncion() = 0) Then
                        Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value - General.GetListadoApoyos(posApoyo).GetLSuspMaxima(False)
                    Else
                        Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value
                    End If
                Else
                    Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value
                End If

            Else

                If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior() Then
                    ' String.Equals is an exact, case-sensitive match, so Option Compare Text does
                    ' not apply here.
                    If DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value.ToString.Equals(FUNCIONES_APOYOS(0)) Then
                        Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value - General.GetListadoApoyos(posApoyo).GetLSuspMaxima(False)
                    Else
                        Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value
                    End If
                Else
                    Return DGVApoyos.Rows(posApoyo).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value
                End If
            End If
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Checks only the first and last grid rows; rows in between may hold any function. With a
    ''' single row, both tests read that same row.
    ''' </summary>
    Private Function VerificarFuncionesApoyos() As Boolean

        If CBool(General.EsModoNL) Then
            Dim funcionApoyoPrimero As Object = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows(0).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value.ToString()))

            If Not funcionApoyoPrimero.GetEsInicioFinDeLinea OrElse _
               Not General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows((DGVApoyos.Rows.Count - 1)).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value.ToString())).GetEsInicioFinDeLinea Then

                MsgBox("El apoyo inicial y final de la línea han de ser Fin de Línea.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Tipos incorrectos")
                Return False
            End If
        Else
            ' In non-NL mode the allowed end functions are those at position 3 or later in
            ' FUNCIONES_APOYOS. A value not found in the array gives -1, so it is also rejected.
            If (Array.IndexOf(FUNCIONES_APOYOS, DGVApoyos.Rows(0).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value) < 3 OrElse _
                Array.IndexOf(FUNCIONES_APOYOS, DGVApoyos.Rows((DGVApoyos.Rows.Count - 1)).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value) < 3) Then

                MsgBox("El apoyo inicial y final de la línea han de ser Fin de Línea, Existente o Especial.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Tipos incorrectos")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks columns 3 to 14 of the current row only, skipping read-only cells. IsNumeric parses
    ''' using the current culture, which is what lets comma decimals entered through
    ''' ValidarCaracteres pass. On failure the offending cell becomes the current cell so the user
    ''' lands on it.
    ''' </summary>
    Private Function VerificarCamposNumericosCorrectos() As Boolean

        Dim indexColumn As Integer = 3

        While (indexColumn <= 14)

            If (DGVApoyos.CurrentRow.Cells.Item(indexColumn).ReadOnly = False) Then

                If indexColumn = DGV_COLUMS_HAS.ALTURA_CONDUCTOR Then
                    ' ALTURA_CONDUCTOR must also be strictly positive, so 0 or -2 fails here while
                    ' other columns accept any number.
                    If Not (IsNumeric(DGVApoyos.CurrentRow.Cells.Item(indexColumn).Value) AndAlso Not (DGVApoyos.CurrentRow.Cells.Item(indexColumn).Value <= 0)) Then
                        MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVApoyos.Columns(indexColumn).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                        DGVApoyos.CurrentCell = DGVApoyos.CurrentRow.Cells.Item(indexColumn)
                        Return False
                    End If
                Else
                    If Not IsNumeric(DGVApoyos.CurrentRow.Cells.Item(indexColumn).Value) Then
                        MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVApoyos.Columns(indexColumn).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                        DGVApoyos.CurrentCell = DGVApoyos.CurrentRow.Cells.Item(indexColumn)
                        Return False
                    End If
                End If
            End If

            indexColumn += 1

        End While

        Return True

    End Function

    ''' <summary>
    ''' Checks columns 0 to 14 of the current row, skipping read-only cells and column 2.
    ''' Convert.ToString turns DBNull and Nothing into an empty string, so both count as missing.
    ''' Unlike the numeric check, this one only selects the cell and does not move the current cell.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean

        Dim _cell As DataGridViewCell = Nothing

        Dim indexColumn As Integer = 0

        While (indexColumn <= 14)

            _cell = DGVApoyos.CurrentRow.Cells.Item(indexColumn)

            If (_cell.ReadOnly = False AndAlso indexColumn <> 2) Then

                _cell = DGVApoyos.CurrentRow.Cells.Item(indexColumn)

                If String.IsNullOrEmpty(Convert.ToString(_cell.Value)) Then
                    MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVApoyos.Columns(_cell.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                    DGVApoyos.Rows(DGVApoyos.CurrentRow.Index).Cells(indexColumn).Selected = True
                    Return False
                End If
            End If

            indexColumn += 1

        End While

        Return True

    End Function

    ''' <summary>
    ''' Despite its name, this handles RowValidating, so it runs whenever the user tries to leave a
    ''' row. Setting e.Cancel keeps the user on that row.
    ''' </summary>
    Private Sub DGVApoyos_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles DGVApoyos.RowValidating

        If BCancelar.Focused = False Then

            Dim apoyoActual As Integer = DGVApoyos.CurrentRow.Index

            If (IsDBNull(DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value)) Then
                ' A DBNull height becomes 0. That 0 then falls into the minimum-height branch
                ' below and is raised to the minimum, so on Windows an emptied height is replaced
                ' rather than rejected.
                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = 0
            End If

            If Not IsNumeric(DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value) Then
                ' Mono's grid keeps "" where Windows gives DBNull: VerificarCampos below refuses the empty height.
            ElseIf (DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value > 200.0) Then
                ' Heights above 200 are capped to 200, and the minimum check is skipped for that
                ' row.
                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = 200.0
            Else

                '###############1. VERIFICACIÓN DE LAS ALTURAS MÍNIMO (NL O NO NL)#################
                Dim apoyoAnalizado As CApoyo = General.GetListadoApoyos.Item(apoyoActual)

                If CBool(General.EsModoNL) Then

                    If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior() Then
                        Dim funcion As Object = General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(General.GetParametrosDeCalculo().GetPosicionTipoApoyoNL(DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.TIPO_FUNCION).Value))

                        If (funcion.GetFuncion() = 0) Then
                            ' The minimum is GetDistMinCondTerreno, plus GetLSuspMaxima(False)
                            ' when the function is the first one and heights are measured to the
                            ' lower crossarm. For example, with a minimum of 7 and 1.2, a height
                            ' of 6 becomes 8.2; in the other branches it would become 7.
                            If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < (General.GetParametrosDeCalculo().GetDistMinCondTerreno() + apoyoAnalizado.GetLSuspMaxima(False)) Then
                                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno() + apoyoAnalizado.GetLSuspMaxima(False)
                            End If
                        Else
                            If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < General.GetParametrosDeCalculo().GetDistMinCondTerreno() Then
                                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno()
                            End If
                        End If
                    Else
                        If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < General.GetParametrosDeCalculo().GetDistMinCondTerreno() Then
                            DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno()
                        End If
                    End If

                Else

                    If General.GetConfiguracionGeneral().GetAltura_EsSueloCrucetaInferior() Then
                        If apoyoAnalizado.GetIndexFuncion() = 0 Then
                            If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < (General.GetParametrosDeCalculo().GetDistMinCondTerreno() + apoyoAnalizado.GetLSuspMaxima(False)) Then
                                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno() + apoyoAnalizado.GetLSuspMaxima(False)
                            End If
                        Else
                            If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < General.GetParametrosDeCalculo().GetDistMinCondTerreno() Then
                                DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno()
                            End If
                        End If
                    Else
                        If DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value < General.GetParametrosDeCalculo().GetDistMinCondTerreno() Then
                            DGVApoyos.Rows(apoyoActual).Cells(DGV_COLUMS_HAS.ALTURA_CONDUCTOR).Value = General.GetParametrosDeCalculo().GetDistMinCondTerreno()
                        End If
                    End If

                End If
            End If

            ' Runs after the clamping, so the checks see the corrected height.
            If (VerificarCampos() = False) Then
                e.Cancel = True
            End If

        End If

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Escape discards the pending edit and clears the grid's CausesValidation. Returning False
        ' lets the key carry on through the form's normal processing.
        If keyData = Keys.Escape Then
            DGVApoyos.CancelEdit()
            DGVApoyos.CausesValidation = False
            Return False
        ElseIf (Not DGVApoyos.Focused AndAlso Not DGVApoyos.IsCurrentCellInEditMode) Or DGVApoyos.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        ElseIf Not keyData = Keys.Return Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        ' Enter moves right one cell, and from the last column to column 0 of the next row. On the
        ' last cell of the last row it does nothing. Returning True consumes the key, so the
        ' grid's default move down does not happen.
        Dim currentCell As DataGridViewCell = DGVApoyos.CurrentCell
        Dim currentCellColumnIndex As Int32 = currentCell.ColumnIndex
        Dim currentCellRowIndex As Int32 = currentCell.RowIndex
        If currentCellColumnIndex = DGVApoyos.Columns.Count - 1 Then
            If Not currentCellRowIndex = DGVApoyos.Rows.Count - 1 Then
                ' Any exception thrown while changing the current cell is swallowed, so Enter
                ' never surfaces an error.
                Try
                    DGVApoyos.CurrentCell = DGVApoyos.Rows(currentCellRowIndex + 1).Cells(0)
                Catch
                End Try
            End If
        Else
            Try
                DGVApoyos.CurrentCell = DGVApoyos.Rows(currentCellRowIndex).Cells(currentCellColumnIndex + 1)
            Catch
            End Try
        End If
        Return True
    End Function

    Private Sub FListadoApoyos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Mono keeps the current cell and its combo editor past the rows cleared below, and the next load then throws.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then DGVApoyos.CurrentCell = Nothing
        ' The rows are cleared before the heights are restored and before the shared lists are
        ' released. Each dialog result clears them, so a later load starts from an empty table.
        DSApoyos.Tables(0).Rows.Clear()
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            ' Any close other than OK, including BCancelar_Click, undoes height changes through
            ' RetornarAlturasALosApoyos. This must run before alturasApoyosTmp is cleared below,
            ' because it reads that list.
            RetornarAlturasALosApoyos()
        End If

        alturasApoyosTmp.Clear()
        dataTableClonada = Nothing

    End Sub

    ''' <summary>
    ''' For each entry whose current GetAltura differs from the height saved at the same index in
    ''' alturasApoyosTmp, the saved height is sent back through FPlanos.GetPerfil. Unchanged entries
    ''' are skipped. alturasApoyosTmp needs at least as many items as General.GetListadoApoyos, or
    ''' Item(i) throws.
    ''' </summary>
    Private Sub RetornarAlturasALosApoyos()
        For i As Integer = 0 To General.GetListadoApoyos.Count - 1 Step 1
            If General.GetListadoApoyos.Item(i).GetAltura() <> alturasApoyosTmp.Item(i) Then
                FPlanos.GetPerfil.ModificarAlturaApoyoSIMODCatenarias(i, alturasApoyosTmp.Item(i), True, True)
            End If
        Next
    End Sub

    Private Sub DGVApoyos_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVApoyos.RowLeave
        ' Detaching here means a combo change made after leaving the row does not trigger
        ' ActualizarDatosAlCambiarDeFuncion for the wrong row. celdaFuncionApoyo is not reset, and
        ' removing a handler that is not attached does nothing, so repeated calls are harmless.
        If celdaFuncionApoyo IsNot Nothing Then
            'Se ha modificado la celda (sale) y posteriormente no se ha modificado otra celda distinta del TipoFuncionApoyo
            RemoveHandler celdaFuncionApoyo.SelectedIndexChanged, AddressOf ActualizarDatosAlCambiarDeFuncion
        End If
    End Sub

    Private Sub DGVApoyos_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVApoyos.RowEnter

        'PROCEDIMIENTO PARA EDICIÓN DE LA CELDA Y VISUALIZACIÓN DE LA FOTO
        DGVApoyos.EndEdit()
        If DGVApoyos.CurrentRow IsNot Nothing Then
            ' Passes e.RowIndex, the row being entered. The CurrentRow test only skips the refresh
            ' when the grid has no current row.
            ActualizarImagenPerfil(Nothing, Nothing, e.RowIndex)
        End If
    End Sub

    Private Sub DGVApoyos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVApoyos.CellFormatting
        ' Changes only the displayed text of data cells; the stored value keeps any surrounding
        ' spaces. Header cells (row -1), DBNull and empty values are left alone.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' BCancelar's focus also suppresses the checks in VerificarCampos and
        ' DGVApoyos_Validating, so closing is not blocked by an invalid row.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restyles every cell of one row from its current ReadOnly state. Read-only cells get gray
    ''' text and a red/yellow selection, and editable cells get the grid's default row colors back.
    ''' The reset is needed because a cell that was read-only earlier would otherwise keep the gray
    ''' style after becoming editable.
    ''' </summary>
    Private Sub ColorearCeldasTupla(ByVal posApoyo As Integer)

        Dim dgvrApoyos = DGVApoyos.Rows(posApoyo)

        For i As Integer = 0 To DGVApoyos.ColumnCount - 1
            If (dgvrApoyos.Cells(i).ReadOnly) Then
                dgvrApoyos.Cells(i).Style.ForeColor = Color.Gray
                dgvrApoyos.Cells(i).Style.SelectionBackColor = Color.Red
                dgvrApoyos.Cells(i).Style.SelectionForeColor = Color.Yellow
            Else
                dgvrApoyos.Cells(i).Style.ForeColor = DGVApoyos.RowsDefaultCellStyle.ForeColor
                dgvrApoyos.Cells(i).Style.SelectionBackColor = DGVApoyos.RowsDefaultCellStyle.SelectionBackColor
                dgvrApoyos.Cells(i).Style.SelectionForeColor = DGVApoyos.RowsDefaultCellStyle.SelectionForeColor
            End If
        Next

    End Sub

End Class
