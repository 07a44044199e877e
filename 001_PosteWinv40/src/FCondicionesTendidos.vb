' Edits four zones (A, B, C, U) of twelve conditions each. Each condition is a temperature, wind
' and ice triple held in one DataGridView row per zone. The ShowDialog overload copies the
' caller's condition arrays into the grids. On Accept, the grids are written back into those
' arrays, but only if every zone has twelve filled rows. While editing, row validation requires
' complete numeric rows, validated rows are packed toward the top, and rows that match a
' limiting-tense condition are locked and coloured. DGVZonaActual is shared state naming the grid
' of the selected tab, and validation, key handling and row moves all act through it.
Option Compare Text

Public Class FCondicionesTendidos

    ''' <summary>
    ''' Caller's object; Cargar reads its per-zone arrays and Guardar writes to them.
    ''' </summary>
    Private condicionesTendidos As MClases_Genericas.CCondicionesTraccionOFlechasOTendidosOAngDesvCad = Nothing
    ''' <summary>
    ''' Read only in Shown, to lock the rows that match a limiting condition.
    ''' </summary>
    Private condicionesLimTense As MClases_Genericas.CCondicionesLimitantesTense = Nothing
    ''' <summary>
    ''' Grid of the selected tab, set by Cargar and TabZonas_SelectedIndexChanged. It must be
    ''' non-Nothing before Load runs, because Load, the key handling and the validation handlers
    ''' dereference it.
    ''' </summary>
    Private DGVZonaActual As DataGridView = Nothing
    ''' <summary>
    ''' Stops EscalarFormulario from scaling the form a second time if the form is loaded more than
    ''' once.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Double buffering with user painting reduces flicker while the grids redraw.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        ' Rows must exist before Cargar fills them by index, so the grids are built here rather
        ' than when the form is shown.
        CargarEstructuras()
    End Sub

    Private Sub CargarEstructuras()
        PrepararDGV(DGVTendidoZonaA)
        PrepararDGV(DGVTendidoZonaB)
        PrepararDGV(DGVTendidoZonaC)
        PrepararDGV(DGVTendidoZonaU)
    End Sub

    ''' <summary>
    ''' Gives each grid a fixed twelve rows, the count that NumeroCondicionesDGV and
    ''' VerificarCantidadCondicionesEnZonas expect. It also wires the shared row handlers; the same
    ''' handlers serve all four grids and act on DGVZonaActual, not on the sender.
    ''' </summary>
    Private Sub PrepararDGV(ByRef dgv As DataGridView)
        For i = 1 To 12
            dgv.Rows.Add()
        Next
        AddHandler dgv.RowValidating, AddressOf VerificarCampos
        AddHandler dgv.RowValidated, AddressOf DGVCondFlechaMaxima_RowValidated
    End Sub

    ''' <summary>
    ''' Must be used instead of the base ShowDialog: it stores both objects and fills the grids
    ''' before the form loads, and Load relies on DGVZonaActual already being set.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condicionesTendidos As MClases_Genericas.CCondicionesTraccionOFlechasOTendidosOAngDesvCad, ByRef condicionesLimTense As MClases_Genericas.CCondicionesLimitantesTense) As DialogResult
        Me.condicionesTendidos = condicionesTendidos
        Me.condicionesLimTense = condicionesLimTense
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        AsignarValoresEnDGV(DGVTendidoZonaA, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA())
        AsignarValoresEnDGV(DGVTendidoZonaB, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB())
        AsignarValoresEnDGV(DGVTendidoZonaC, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC())
        AsignarValoresEnDGV(DGVTendidoZonaU, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU())
        ' Setting the index to 0 raises no change event when the first tab is already selected, so
        ' DGVZonaActual is assigned explicitly.
        TabZonas.SelectedIndex = 0
        DGVZonaActual = DGVTendidoZonaA
        DGVZonaActual.Select()
    End Sub

    ''' <summary>
    ''' Copies each array slot into the row of the same index and labels column 0 as Condición 1, 2
    ''' and so on; a Nothing slot gives a blank row. The array must be no longer than the grid's
    ''' twelve rows, and rows past its end keep their previous contents.
    ''' </summary>
    Private Sub AsignarValoresEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        Dim i As Integer = 0
        For Each condicion In condiciones
            dgv.Rows(i).Cells(0).Value = "Condición " & (i + 1).ToString()
            If condicion IsNot Nothing Then 'está asignado
                dgv.Rows(i).Cells(1).Value = condicion.GetTemperatura()
                dgv.Rows(i).Cells(2).Value = condicion.GetViento()
                dgv.Rows(i).Cells(3).Value = condicion.GetHielo()
            Else
                dgv.Rows(i).Cells(1).Value = ""
                dgv.Rows(i).Cells(2).Value = ""
                dgv.Rows(i).Cells(3).Value = ""
            End If
            i = i + 1
        Next
    End Sub

    Private Sub Guardar()
        GuardarDatosEnDGV(DGVTendidoZonaA, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA())
        GuardarDatosEnDGV(DGVTendidoZonaB, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB())
        GuardarDatosEnDGV(DGVTendidoZonaC, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC())
        GuardarDatosEnDGV(DGVTendidoZonaU, condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU())
    End Sub

    ''' <summary>
    ''' Writes each row back into the slot of the same index. A row with a non-blank temperature
    ''' cell creates the slot object if it is missing and sets its three values; a blank row sets
    ''' the slot to Nothing. Cell values go to the setters as stored, with no conversion here.
    ''' </summary>
    Private Sub GuardarDatosEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        For i = 0 To dgv.Rows.Count - 1
            If Not String.IsNullOrEmpty(Convert.ToString(dgv.Rows(i).Cells(1).Value)) Then 'está asignado
                If condiciones(i) Is Nothing Then
                    condiciones(i) = New MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad()
                End If
                condiciones(i).SetTemperatura(dgv.Rows(i).Cells(1).Value)
                condiciones(i).SetViento(dgv.Rows(i).Cells(2).Value)
                condiciones(i).SetHielo(dgv.Rows(i).Cells(3).Value)
            Else
                condiciones(i) = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' RowValidating handler. A row is checked only if Cancel lacks focus and at least one of its
    ''' three value cells is filled, so blank rows and a click on Cancel never block leaving a row.
    ''' Setting Cancel keeps the user on the row.
    ''' </summary>
    Private Sub VerificarCampos(sender As System.Object, e As DataGridViewCellCancelEventArgs)
        If Not BCancelar.Focused AndAlso EsNecesarioValidarTupla() Then
            ' OrElse checks emptiness first, so a partly filled row reports the missing field
            ' rather than a non-numeric one.
            If Not VerificarCamposNoNulos() OrElse Not VerificarDatosTipoNumericos() Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Function EsNecesarioValidarTupla() As Boolean
        If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(1).Value)) Or
       Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(2).Value)) Or
       Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(3).Value)) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Scans the value columns left to right and stops at the first value IsNumeric rejects. It
    ''' shows that column's header, moves the current cell there and opens it for editing.
    ''' </summary>
    Private Function VerificarDatosTipoNumericos() As Boolean
        Dim ControlsOK As Boolean = True

        Dim cell As DataGridViewCell
        For i = 1 To DGVZonaActual.ColumnCount - 1
            cell = DGVZonaActual.CurrentRow.Cells(i)
            If Not IsNumeric(cell.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.",
                                     DGVZonaActual.Columns(cell.ColumnIndex).HeaderText),
                       MsgBoxStyle.Critical, "Dato erróneo")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(i)
                DGVZonaActual.BeginEdit(True)
                ControlsOK = False
                Exit For
            End If
        Next

        Return ControlsOK
    End Function

    ''' <summary>
    ''' Same scan as VerificarDatosTipoNumericos, but it fails on the first empty value;
    ''' Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean
        Dim ControlsOK As Boolean = True

        Dim cell As DataGridViewCell

        For i = 1 To DGVZonaActual.ColumnCount - 1
            cell = DGVZonaActual.CurrentRow.Cells(i)
            If String.IsNullOrEmpty(Convert.ToString(cell.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.",
                                     DGVZonaActual.Columns(cell.ColumnIndex).HeaderText),
                       MsgBoxStyle.Critical, "Dato incompleto")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(i)
                DGVZonaActual.BeginEdit(True)
                ControlsOK = False
                Exit For
            End If
        Next

        Return ControlsOK
    End Function

    ''' <summary>
    ''' DialogResult is set only after every zone passes and Guardar has run. A failed check leaves
    ''' the dialog open and the caller's arrays untouched.
    ''' </summary>
    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        If VerificarCantidadCondicionesEnZonas() Then
            Guardar()
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Checks the zones in the order A, B, C, U and reports only the first one with fewer than
    ''' twelve leading filled rows. It names that zone from MConfiguracion.ZONAS_COTA at the same
    ''' index.
    ''' </summary>
    Private Function VerificarCantidadCondicionesEnZonas() As Boolean
        Dim nCondicionesZonaA As Integer = NumeroCondicionesDGV(DGVTendidoZonaA)
        If nCondicionesZonaA <> 12 Then
            MsgBox(String.Format("La zona {0} ha de tener {1} condiciones.",
                                 MConfiguracion.ZONAS_COTA(0), 12), MsgBoxStyle.Critical, "Error en nº de condiciones")
            Return False
        End If

        Dim nCondicionesZonaB As Integer = NumeroCondicionesDGV(DGVTendidoZonaB)
        If nCondicionesZonaB <> 12 Then
            MsgBox(String.Format("La zona {0} ha de tener {1} condiciones.",
                                 MConfiguracion.ZONAS_COTA(1), 12), MsgBoxStyle.Critical, "Error en nº de condiciones")
            Return False
        End If

        Dim nCondicionesZonaC As Integer = NumeroCondicionesDGV(DGVTendidoZonaC)
        If nCondicionesZonaC <> 12 Then
            MsgBox(String.Format("La zona {0} ha de tener {1} condiciones.",
                                 MConfiguracion.ZONAS_COTA(2), 12), MsgBoxStyle.Critical, "Error en nº de condiciones")
            Return False
        End If

        Dim nCondicionesZonaU As Integer = NumeroCondicionesDGV(DGVTendidoZonaU)
        If nCondicionesZonaU <> 12 Then
            MsgBox(String.Format("La zona {0} ha de tener {1} condiciones.",
                                 MConfiguracion.ZONAS_COTA(3), 12), MsgBoxStyle.Critical, "Error en nº de condiciones")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Counts filled temperature cells from the top and stops at the first blank one. Example: rows
    ''' 0 to 4 filled, row 5 blank and row 6 filled gives 5, so any gap makes the count less than
    ''' twelve.
    ''' </summary>
    Private Function NumeroCondicionesDGV(ByRef dgv As DataGridView) As Integer
        Dim i As Integer = 0
        Dim exito As Boolean = True
        Do While (exito And i < 12)
            If String.IsNullOrEmpty(dgv.Rows(i).Cells(1).Value.ToString()) Then
                exito = False
            Else
                i = i + 1
            End If
        Loop
        Return i 'i es el número de condiciones validadas
    End Function

    ''' <summary>
    ''' KeyPress filter for the editing control, applied only to the value columns. A '.' is
    ''' rewritten to ',', so both keys give the same decimal separator. Column 1 (temperature) also
    ''' accepts '-', while the other columns accept only digits, ',' and backspace. Setting
    ''' e.Handled drops the key.
    ''' </summary>
    Public Sub ValidarCaracterEnDGV(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If DGVZonaActual.CurrentCell.ColumnIndex >= 1 And DGVZonaActual.CurrentCell.ColumnIndex < DGVZonaActual.ColumnCount Then
            If e.KeyChar = "." Then
                e.KeyChar = ","
            ElseIf DGVZonaActual.CurrentCell.ColumnIndex = 1 Then
                If Not e.KeyChar = "," AndAlso Not e.KeyChar = "-" AndAlso Not e.KeyChar = vbBack AndAlso
                   Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            Else
                If Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub EditandoControlTendidoDGV(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVTendidoZonaA.EditingControlShowing, DGVTendidoZonaB.EditingControlShowing, DGVTendidoZonaC.EditingControlShowing, DGVTendidoZonaU.EditingControlShowing
        ' The grid reuses its editing control between edits, so removing the handler first keeps
        ' the filter from being attached more than once.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
    End Sub

    Private Sub TabZonas_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabZonas.SelectedIndexChanged
        ' Keeps DGVZonaActual in step with the visible tab; indices 0 to 3 map to zones A, B, C
        ' and U.
        Select Case TabZonas.SelectedIndex
            Case 0
                DGVZonaActual = DGVTendidoZonaA
            Case 1
                DGVZonaActual = DGVTendidoZonaB
            Case 2
                DGVZonaActual = DGVTendidoZonaC
            Case 3
                DGVZonaActual = DGVTendidoZonaU
        End Select
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape cancels the edit and turns off validation on the current grid, so focus can leave
        ' a half-filled row. Returning False lets the key go on through normal processing, and
        ' Load sets CausesValidation back to True.
        If keyData = Keys.Escape Then
            DGVZonaActual.CancelEdit()
            DGVZonaActual.CausesValidation = False
            Return False
        End If
        ' Keys get default handling unless the grid is focused or editing and has a current cell.
        ' Because AndAlso binds tighter than Or, a Nothing current cell always takes this branch.
        If Not DGVZonaActual.Focused AndAlso Not DGVZonaActual.IsCurrentCellInEditMode Or
        DGVZonaActual.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        If keyData <> Keys.Enter Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        Dim cell As DataGridViewCell = DGVZonaActual.CurrentCell
        Dim c As Integer = cell.ColumnIndex
        Dim r As Integer = cell.RowIndex
        ' Enter moves right within a row, and from the last column to column 1 of the next row,
        ' skipping the label column. On the last cell of the last row it stays put. Any exception
        ' from the move is ignored. Returning True stops the grid's own Enter handling.
        If c = DGVZonaActual.Columns.Count - 1 Then
            If Not r = DGVZonaActual.Rows.Count - 1 Then
                Try
                    DGVZonaActual.CurrentCell = DGVZonaActual.Rows(r + 1).Cells(1)
                Catch
                End Try
            End If
        Else
            Try
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(r).Cells(c + 1)
            Catch
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' After a row passes validation, keeps filled rows packed at the top of the current grid. A
    ''' filled row moves up into the first empty row above it. An emptied row is refilled by
    ''' shifting each later filled row up, in order.
    ''' </summary>
    Private Sub DGVCondFlechaMaxima_RowValidated(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        If Not BCancelar.Focused Then
            Dim r As Integer = DGVZonaActual.CurrentRow.Index
            If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(r).Cells(1).Value)) Then
                ' Row 0 is never moved up; emptying any row, row 0 too, pulls later rows up.
                If r > 0 Then
                    OrdenarLimite(r)
                End If
            Else
                If r >= 0 Then
                    ' Example: r = 2 is emptied and rows 3 and 5 are filled. Row 3 moves to 2 and
                    ' r becomes 3, row 4 is skipped, then row 5 moves to 3 and r becomes 4.
                    For i = r + 1 To DGVZonaActual.Rows.Count - 1
                        If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                            IntercambiarFilas(i, r)
                            r = r + 1
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the lowest-index empty row above posLimite, because the downward loop overwrites
    ''' posDestino at every empty row. Example: row 0 filled, rows 1 and 2 empty and posLimite = 3
    ''' gives posDestino = 1, so row 3's values move to row 1.
    ''' </summary>
    Private Sub OrdenarLimite(ByVal posLimite As Integer)
        Dim posDestino As Integer = posLimite
        For i = posLimite - 1 To 0 Step -1
            If String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                posDestino = i
            End If
        Next

        If Not posDestino = posLimite Then
            IntercambiarFilas(posLimite, posDestino)
        End If
    End Sub

    ''' <summary>
    ''' Copies the value columns from posOrigen to posDestino and blanks posOrigen rather than
    ''' swapping, so the destination must be empty or its data is lost. Column 0 keeps its label.
    ''' </summary>
    Private Sub IntercambiarFilas(ByVal posOrigen As Integer, ByVal posDestino As Integer)
        For i = 1 To DGVZonaActual.ColumnCount - 1
            DGVZonaActual.Rows(posDestino).Cells(i).Value = DGVZonaActual.Rows(posOrigen).Cells(i).Value
            DGVZonaActual.Rows(posOrigen).Cells(i).Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Runs after Cargar, so the first grid already holds its values. CausesValidation is restored
    ''' on every grid because Escape may have turned it off during an earlier showing.
    ''' </summary>
    Private Sub FCondicionesFlechaMaxima_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Puts the cursor on the label cell of the first row.
        DGVZonaActual.CurrentCell = DGVZonaActual.Rows(0).Cells(0)

        DGVTendidoZonaA.CausesValidation = True
        DGVTendidoZonaB.CausesValidation = True
        DGVTendidoZonaC.CausesValidation = True
        DGVTendidoZonaU.CausesValidation = True

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Clears any previous locking on all rows. Then, for each non-Nothing limiting condition, it
    ''' locks and colours the first row whose temperature, wind and ice all equal that condition, so
    ''' the row cannot be edited here. A condition with no matching row changes nothing.
    ''' </summary>
    Private Sub DeshabilitarCondicionesTendidosLimTense(ByRef dgv As DataGridView,
                                                        ByRef condicionesLimTense() As MClases_Genericas.CCondicionLimTense)
        Dim encontradoElemento As Boolean = False
        Dim pos As Integer = 0

        'Se devuelven las condiciones limitantes al estado por defecto
        For pos = 0 To dgv.Rows.Count - 1
            dgv.Rows(pos).ReadOnly = False
            dgv.Rows(pos).DefaultCellStyle = Nothing
        Next

        For Each condicionLimTense In condicionesLimTense
            If condicionLimTense IsNot Nothing Then
                encontradoElemento = False
                pos = 0
                Do Until encontradoElemento Or (pos >= dgv.Rows.Count)
                    ' All three values must match; And evaluates every comparison even after one
                    ' has failed.
                    If condicionLimTense.GetTemperatura() = dgv.Rows(pos).Cells(1).Value And
                        condicionLimTense.GetViento() = dgv.Rows(pos).Cells(2).Value And
                        condicionLimTense.GetHielo() = dgv.Rows(pos).Cells(3).Value Then
                        dgv.Rows(pos).ReadOnly = True
                        dgv.Rows(pos).DefaultCellStyle.BackColor = Color.Red
                        dgv.Rows(pos).DefaultCellStyle.ForeColor = Color.Yellow
                        dgv.Rows(pos).DefaultCellStyle.SelectionBackColor = Color.Red
                        dgv.Rows(pos).DefaultCellStyle.SelectionForeColor = Color.Yellow
                        encontradoElemento = True
                    Else
                        pos = pos + 1
                    End If
                Loop
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs once the form is visible and the grids are filled, so the locking sees the loaded
    ''' values.
    ''' </summary>
    Private Sub FCondicionesTendidos_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        DeshabilitarCondicionesTendidosLimTense(DGVTendidoZonaA, condicionesLimTense.GetListaCondTenseZonaA())
        DeshabilitarCondicionesTendidosLimTense(DGVTendidoZonaB, condicionesLimTense.GetListaCondTenseZonaB())
        DeshabilitarCondicionesTendidosLimTense(DGVTendidoZonaC, condicionesLimTense.GetListaCondTenseZonaC())
        DeshabilitarCondicionesTendidosLimTense(DGVTendidoZonaU, condicionesLimTense.GetListaCondTenseZonaU())
    End Sub

    Private Sub DGVTendido_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTendidoZonaA.CellFormatting, DGVTendidoZonaB.CellFormatting, DGVTendidoZonaC.CellFormatting, DGVTendidoZonaU.CellFormatting
        ' Trims only the displayed text; the stored cell value is unchanged.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    Private Sub FCondicionesTendidos_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades the form out as it closes, matching the fade-in in Load.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    'Al recibir WM_CLOSE se cancela la edición de la celda actual
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = 16 Then
            ' DGVZonaActual is Nothing until Cargar runs, so it is checked before the pending edit
            ' is discarded.
            If DGVZonaActual IsNot Nothing Then
                DGVZonaActual.CancelEdit()
            End If
        End If

        MyBase.WndProc(m)
    End Sub

End Class
