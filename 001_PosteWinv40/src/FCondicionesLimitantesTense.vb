' Edits a tense limiting-conditions object in a modal dialog. ShowDialog stores the object, and
' Cargar copies its checkbox, its safety coefficient and four per-zone condition arrays into four
' five-row grids. Accepting runs VerificarCampos over every zone through FilasValidasEnCadaZona,
' then Guardar writes the grids back through the object's setters and zone arrays. DGVZonaActual
' is the shared state: Cargar sets it, tab changes switch it, and every validator, row reorder and
' Enter move acts on it. Option Compare Text makes plain string "=" comparisons here
' case-insensitive.
Option Compare Text

Public Class FCondicionesLimitantesTense

    ''' <summary>
    ''' Set only by the ShowDialog overload; Cargar reads it and Guardar writes into it and into the
    ''' arrays returned by its zone getters.
    ''' </summary>
    Private condLimitanteTense As CCondicionesLimitantesTense = Nothing

    ''' <summary>
    ''' Grid of the selected tab. The validators read its CurrentRow rather than the event sender.
    ''' It is Nothing until Cargar runs, and the Load handler dereferences it, so the form relies on
    ''' being opened through the ShowDialog overload.
    ''' </summary>
    Private DGVZonaActual As DataGridView = Nothing
    ''' <summary>
    ''' Keeps EscalarFormulario to one call per form instance, even if the dialog is shown more than
    ''' once.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()


        'Vigilar la ejecucion de paint
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        ' Añada cualquier inicialización después de la llamada a InitializeComponent().
        PrepararEstructuras()

    End Sub

#Region "Preparar estructuras"

    Private Sub PrepararEstructuras()

        ' Each zone gets exactly five rows; AsignarValoresEnDGV and GuardarDatosEnDGV map array
        ' slot i to row i, so the zone arrays must have at least five slots.
        PrepararDGV(DGVCondLimTenseZonaA)
        PrepararDGV(DGVCondLimTenseZonaB)
        PrepararDGV(DGVCondLimTenseZonaC)
        PrepararDGV(DGVCondLimTenseZonaU)

        ' Column 1 holds the denomination; the cast assumes it is a text box column.
        CType(DGVCondLimTenseZonaA.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50
        CType(DGVCondLimTenseZonaB.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50
        CType(DGVCondLimTenseZonaC.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50
        CType(DGVCondLimTenseZonaU.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50

    End Sub

    ''' <summary>
    ''' Fills the tense combo (column 5) with a blank item followed by VALORES_TENSE. The blank item
    ''' lets empty rows store "" in that cell, because a combo cell value has to match one of its
    ''' items. Validation handlers are wired here rather than with Handles.
    ''' </summary>
    Private Sub PrepararDGV(ByRef dgv As DataGridView)

        'Añadir filas iniciales
        For i As Integer = 1 To 5
            dgv.Rows.Add()
        Next

        'Añadir sus valores a Tense
        With CType(dgv.Columns(5), DataGridViewComboBoxColumn)
            'Añadir un valor en blanco al principio
            .Items.Add("")
            'Añadir los valores correspondientes
            For Each valor As String In VALORES_TENSE
                .Items.Add(valor)
            Next
        End With

        'ASignando controladores de eventos para verificar campos
        AddHandler dgv.RowValidating, AddressOf VerificarCampos
        ' RowValidated fires only when RowValidating was not cancelled, so reordering only ever
        ' sees rows that passed VerificarCampos.
        AddHandler dgv.RowValidated, AddressOf DGVCondLimTenseZonas_RowValidated

    End Sub

#End Region

#Region "Mostrar FCondicionesLimitantesTense"

    ''' <summary>
    ''' Muestra el formulario asociando las condiciones limitantes de tense pasadas.
    ''' Al aceptar, los cambios se guardan en el objeto pasado.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condLimitanteTense As MClases_Genericas.CCondicionesLimitantesTense) As Windows.Forms.DialogResult

        ' Must be stored before Cargar, which reads it.
        Me.condLimitanteTense = condLimitanteTense
        Cargar()

        ' Calls the base parameterless ShowDialog; the caller's object is changed only if Aceptar
        ' reaches Guardar.
        Return Me.ShowDialog()

    End Function

#End Region


#Region "Cargar"

    ''' <summary>
    ''' Carga los datos de las condiciones limitantes de tense
    ''' </summary>
    Private Sub Cargar()

        'Cargar condiciones limitantes de tense
        Me.CBLimitarTraccionMaxPuntoAlto.Checked = condLimitanteTense.GetLimitarTraccionMaxPuntoMasAlto()
        Me.TBCoefSeguridadMecanica.Text = condLimitanteTense.GetCoeficienteSeguridadMecanica()

        ' Called explicitly, since assigning Checked may not raise CheckStateChanged when the
        ' value does not change.
        ComprobarLimitarTraccionMaxPuntoAlto()

        'Cargar los datos de las tablas
        AsignarValoresEnDGV(DGVCondLimTenseZonaA, condLimitanteTense.GetListaCondTenseZonaA())
        AsignarValoresEnDGV(DGVCondLimTenseZonaB, condLimitanteTense.GetListaCondTenseZonaB())
        AsignarValoresEnDGV(DGVCondLimTenseZonaC, condLimitanteTense.GetListaCondTenseZonaC())
        AsignarValoresEnDGV(DGVCondLimTenseZonaU, condLimitanteTense.GetListaCondTenseZonaU())

        ' Setting index 0 raises no SelectedIndexChanged when tab 0 is already selected, so
        ' DGVZonaActual is assigned directly as well.
        TabZonas.SelectedIndex = 0
        DGVZonaActual = DGVCondLimTenseZonaA
        DGVZonaActual.Select()

    End Sub

    Private Sub ComprobarLimitarTraccionMaxPuntoAlto()

        If Me.CBLimitarTraccionMaxPuntoAlto.Checked Then
            Me.LCoefSeguridadMecanica.Enabled = True
            Me.TBCoefSeguridadMecanica.Enabled = True
        Else
            Me.LCoefSeguridadMecanica.Enabled = False
            Me.TBCoefSeguridadMecanica.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Row i gets the label "Límite i+1" in column 0 (slot 2 shows "Límite 3"). A Nothing slot
    ''' blanks columns 1 to 5. The boolean tense flag becomes VALORES_TENSE(0) when true and
    ''' VALORES_TENSE(1) when false. An array longer than the five rows would index past the grid.
    ''' </summary>
    Private Sub AsignarValoresEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As CCondicionLimTense)

        Dim i As Integer = 0

        For Each cond As CCondicionLimTense In condiciones

            dgv.Rows(i).Cells(0).Value = "Límite " & (i + 1).ToString()

            If cond IsNot Nothing Then
                dgv.Rows(i).Cells(1).Value = cond.GetDenominacion()
                dgv.Rows(i).Cells(2).Value = cond.GetTemperatura()
                dgv.Rows(i).Cells(3).Value = cond.GetViento()
                dgv.Rows(i).Cells(4).Value = cond.GetHielo()
                dgv.Rows(i).Cells(5).Value = If(cond.GetTenseEnPorcentaje(), VALORES_TENSE(0), VALORES_TENSE(1))
            Else
                dgv.Rows(i).Cells(1).Value = ""
                dgv.Rows(i).Cells(2).Value = ""
                dgv.Rows(i).Cells(3).Value = ""
                dgv.Rows(i).Cells(4).Value = ""
                dgv.Rows(i).Cells(5).Value = ""
            End If

            i = i + 1

        Next

    End Sub
#End Region

#Region "Verificación de campos"

    ''' <summary>
    ''' Handles RowValidating and is also passed to FilasValidasEnCadaZona when accepting. Rows are
    ''' skipped while Cancel has focus or when every data cell is empty. Otherwise the checks run in
    ''' order: non-empty, duplicate name, numeric. OrElse stops at the first failure, so only one
    ''' message appears. Cancelling keeps the user on the row.
    ''' </summary>
    Private Sub VerificarCampos(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)

        'Si ha pulsado en cancelar o no ha escrito nada en la fila anterior, se valida automáticamente la fila
        If BCancelar.Focused OrElse Not EsNecesarioValidarTupla() Then
            Return
        End If

        If Not VerificarCamposNoNulos() OrElse ExistenDuplicadoEnNombres() OrElse Not VerificarDatosTipoNumericos() Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Comprueba si hay que validar los datos de la tupla.
    ''' </summary>
    ''' <returns>True si hay datos introducidos en la tupla, False en caso contrario.</returns>
    ''' <remarks>Hay que hacer la valdiación cuando se ha modificococualquier campo de la tupla</remarks>
    Private Function EsNecesarioValidarTupla() As Boolean

        ' "Or" evaluates all five cells. Column 0 is left out because it always holds the "Límite
        ' n" label.
        If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(1).Value)) Or _
           Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(2).Value)) Or _
           Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(3).Value)) Or _
           Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(4).Value)) Or _
           Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(5).Value)) Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Starts at True through the function-name variable and returns False at the first non-numeric
    ''' cell. It also focuses that cell for editing. With six columns (0 to 5) the loop checks 2, 3
    ''' and 4 and leaves out the last column, the tense combo.
    ''' </summary>
    Private Function VerificarDatosTipoNumericos() As Boolean

        Dim cell As DataGridViewCell

        VerificarDatosTipoNumericos = True

        For i As Integer = 2 To DGVZonaActual.ColumnCount - 2
            cell = DGVZonaActual.CurrentRow.Cells(i)
            If Not IsNumeric(cell.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVZonaActual.Columns(cell.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(i)
                DGVZonaActual.BeginEdit(True)
                Return False
            End If
        Next

    End Function

    ''' <summary>
    ''' Stops at the first other row whose trimmed, upper-cased denomination matches the current
    ''' one; empty rows are ignored. Cells(1).Value.ToString() does not fail on Nothing, because
    ''' VerificarCamposNoNulos runs first in VerificarCampos.
    ''' </summary>
    Private Function ExistenDuplicadoEnNombres()

        Dim existe = False
        Dim nombre = DGVZonaActual.CurrentRow.Cells(1).Value.ToString()

        Dim i = 0
        While Not existe And i < DGVZonaActual.Rows.Count
            'Dejamos un hueco para poder hacer la comprobación con otras condiciones limitantes de sobrecarga
            If (i <> DGVZonaActual.CurrentRow.Index) Then
                'Si no es hueco, comprobamos que no esté repetido el valor
                If (Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value))) Then
                    If Trim(UCase(nombre)) = Trim(UCase(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                        MsgBox("Ya existe una condición con esa misma denominación.", MsgBoxStyle.Critical, "Error en duplicado")
                        DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(1)
                        DGVZonaActual.BeginEdit(True)
                        existe = True
                    End If
                End If
            End If
            i = i + 1
        End While

        Return existe

    End Function

    ''' <summary>
    ''' Covers columns 1 through the last, so a blank tense combo also fails. Returns True unless a
    ''' cell converts to an empty string, and in that case focuses the cell.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean

        Dim cell As DataGridViewCell

        VerificarCamposNoNulos = True

        For i As Integer = 1 To DGVZonaActual.ColumnCount - 1
            cell = DGVZonaActual.CurrentRow.Cells(i)
            If String.IsNullOrEmpty(Convert.ToString(cell.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVZonaActual.Columns(cell.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(i)
                DGVZonaActual.BeginEdit(True)
                Return False
            End If
        Next

    End Function

#End Region

#Region "Guardar"

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        ' On failure Exit Sub leaves the dialog open and nothing is saved.
        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TabZonas, Function() DGVZonaActual, 0, AddressOf VerificarCampos) Then Exit Sub
        Guardar()
        ' Setting DialogResult closes the modal dialog and returns OK from ShowDialog.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub CBLimitarTraccionMaxPuntoAlto_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBLimitarTraccionMaxPuntoAlto.CheckStateChanged
        ComprobarLimitarTraccionMaxPuntoAlto()
    End Sub

    ''' <summary>
    ''' Guarda los valores introducidos en el formulario en el objeto.
    ''' </summary>
    Private Sub Guardar()

        ' The coefficient text goes to the setter as typed; the only numeric check on it is
        ' ValidarNumerico on Leave.
        condLimitanteTense.SetCoeficienteSeguridadMecanica(Me.TBCoefSeguridadMecanica.Text)
        condLimitanteTense.SetLimitarTraccionMaxPuntoMasAlto(Me.CBLimitarTraccionMaxPuntoAlto.Checked)
        GuardarDatosEnDGV(DGVCondLimTenseZonaA, condLimitanteTense.GetListaCondTenseZonaA())
        GuardarDatosEnDGV(DGVCondLimTenseZonaB, condLimitanteTense.GetListaCondTenseZonaB())
        GuardarDatosEnDGV(DGVCondLimTenseZonaC, condLimitanteTense.GetListaCondTenseZonaC())
        GuardarDatosEnDGV(DGVCondLimTenseZonaU, condLimitanteTense.GetListaCondTenseZonaU())

    End Sub

    ''' <summary>
    ''' Row i writes slot i. A row with an empty denomination sets its slot to Nothing. Otherwise
    ''' the existing object is reused, or a new one is created, and given the trimmed name, the
    ''' three numeric cells and tense flag 1 when the combo equals VALORES_TENSE(0), else 0. This
    ''' mirrors AsignarValoresEnDGV.
    ''' </summary>
    Private Sub GuardarDatosEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As CCondicionLimTense)

        For i As Integer = 0 To dgv.Rows.Count - 1
            If Not String.IsNullOrEmpty(Convert.ToString(dgv.Rows(i).Cells(1).Value)) Then
                If condiciones(i) Is Nothing Then
                    condiciones(i) = New CCondicionLimTense()
                End If
                condiciones(i).SetDenominacion(Trim(dgv.Rows(i).Cells(1).Value))
                condiciones(i).SetTemperatura(dgv.Rows(i).Cells(2).Value)
                condiciones(i).SetViento(dgv.Rows(i).Cells(3).Value)
                condiciones(i).SetHielo(dgv.Rows(i).Cells(4).Value)
                condiciones(i).SetPorcentajeEnPorcentaje(If(dgv.Rows(i).Cells(5).Value = VALORES_TENSE(0), 1, 0))
            Else
                condiciones(i) = Nothing
            End If
        Next

    End Sub

#End Region


#Region "Validación de caracteres"

    ''' <summary>
    ''' Filters keys only for columns after the denomination, and backspace always passes. A '.' is
    ''' rewritten to ','. Column 2 also accepts '-', while the other columns accept only digits and
    ''' ','. For example, '-' typed in column 3 is swallowed.
    ''' </summary>
    Private Sub ValidarCaracteresDGV(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If DGVZonaActual.CurrentCell.ColumnIndex > 1 Then
            If e.KeyChar <> vbBack Then

                If e.KeyChar = "." Then
                    e.KeyChar = ","

                ElseIf DGVZonaActual.CurrentCell.ColumnIndex = 2 Then
                    If (e.KeyChar <> ",") AndAlso Not Char.IsNumber(e.KeyChar) AndAlso (e.KeyChar <> "-") AndAlso (e.KeyChar <> vbBack) Then
                        e.Handled = True
                    End If

                ElseIf (e.KeyChar <> ",") AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    Private Sub EditandoControlLimTenseDGV(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles _
        DGVCondLimTenseZonaA.EditingControlShowing, DGVCondLimTenseZonaB.EditingControlShowing, DGVCondLimTenseZonaC.EditingControlShowing, DGVCondLimTenseZonaU.EditingControlShowing

        ' Editing controls are reused between cells. Removing first keeps the handler attached
        ' once; otherwise it would stack and run several times per key.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV

    End Sub

    ''' <summary>
    ''' Indexes outside 0 to 3 leave DGVZonaActual unchanged.
    ''' </summary>
    Private Sub TabZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabZonas.SelectedIndexChanged

        Select Case TabZonas.SelectedIndex
            Case 0
                DGVZonaActual = DGVCondLimTenseZonaA
            Case 1
                DGVZonaActual = DGVCondLimTenseZonaB
            Case 2
                DGVZonaActual = DGVCondLimTenseZonaC
            Case 3
                DGVZonaActual = DGVCondLimTenseZonaU
        End Select

    End Sub

    Private Sub DGVCondLimTenseZonaA_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
        DGVCondLimTenseZonaA.CellClick, DGVCondLimTenseZonaB.CellClick, DGVCondLimTenseZonaC.CellClick, DGVCondLimTenseZonaU.CellClick

        ' Opens the editor on the first click instead of needing a second one.
        If DGVZonaActual.CurrentRow IsNot Nothing Then
            DGVZonaActual.BeginEdit(True)
        End If

    End Sub

    ''' <summary>
    ''' Compacts filled rows toward the top after a row passes validation, except while Cancel has
    ''' focus. A filled row moves up to the earliest empty slot. An emptied row pulls each later
    ''' filled row into it. Example: [A,"",C,"",E] after row 1 is validated empty: C goes to 1,
    ''' filaActual becomes 2, E goes to 2, giving [A,C,E,"",""].
    ''' </summary>
    Private Sub DGVCondLimTenseZonas_RowValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Dim filaActual As Integer

        If Not BCancelar.Focused Then

            filaActual = DGVZonaActual.CurrentRow.Index

            'Comprobamos si hay que ordenar los límites
            If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(filaActual).Cells(1).Value)) Then
                If filaActual > 0 Then
                    OrdenarLimite(filaActual)
                End If
            Else
                If filaActual >= 0 Then
                    For i As Integer = filaActual + 1 To DGVZonaActual.Rows.Count - 1
                        If Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(i).Cells(1).Value)) Then
                            'Si toca intercambiar filas
                            IntercambiarFilas(i, filaActual)
                            ' Every row from filaActual to i-1 is empty at this point, so the next
                            ' moved row never overwrites data.
                            filaActual = filaActual + 1
                        End If
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scans every row above posLimite and keeps the lowest-index empty one. Example: ["",B,"",D]
    ''' with posLimite 3 finds 2, then 0, so D moves to row 0, giving [D,B,"",""].
    ''' </summary>
    Private Sub OrdenarLimite(ByVal posLimite As Integer)

        Dim posicionAntesValida As Integer
        Dim nuevaPosicion As Integer

        posicionAntesValida = posLimite - 1
        nuevaPosicion = posLimite

        While posicionAntesValida >= 0
            If String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.Rows(posicionAntesValida).Cells(1).Value)) Then
                nuevaPosicion = posicionAntesValida
            End If
            posicionAntesValida = posicionAntesValida - 1
        End While

        'Si cambia de posición 
        If nuevaPosicion <> posLimite Then
            IntercambiarFilas(posLimite, nuevaPosicion)
        End If

    End Sub

    ''' <summary>
    ''' Not a true swap: copies columns 1 onward to posDestino, then blanks posOrigen. Column 0
    ''' keeps its label. Both callers only pass empty destinations, so no data is lost.
    ''' </summary>
    Private Sub IntercambiarFilas(ByVal posOrigen As Integer, ByVal posDestino As Integer)

        For i As Integer = 1 To DGVZonaActual.ColumnCount - 1
            DGVZonaActual.Rows(posDestino).Cells(i).Value = DGVZonaActual.Rows(posOrigen).Cells(i).Value
            DGVZonaActual.Rows(posOrigen).Cells(i).Value = ""
        Next

    End Sub

#End Region

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        Dim cell As DataGridViewCell
        Dim colIndex, rowIndex As Integer

        ' Escape discards the edit and turns off validation on the current grid, so the row can be
        ' left or the form closed without VerificarCampos blocking it. Load sets CausesValidation
        ' back to True.
        If keyData = Keys.Escape Then
            DGVZonaActual.CancelEdit()
            DGVZonaActual.CausesValidation = False
            Return False
        End If

        ' Only Enter pressed while the current grid is focused or editing, with a current cell,
        ' gets custom handling; everything else goes to the base class.
        If Not (DGVZonaActual.Focused OrElse DGVZonaActual.IsCurrentCellInEditMode) Or DGVZonaActual.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        'Si el evento no se ha generado al pulsar enter
        If keyData <> Windows.Forms.Keys.Enter Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        cell = DGVZonaActual.CurrentCell()
        colIndex = cell.ColumnIndex()
        rowIndex = cell.RowIndex()

        ' Enter moves right. From the last column it goes to column 1 of the next row, skipping
        ' the label column. On the last cell nothing moves, but True is still returned, so the
        ' Enter key is consumed anyway.
        If colIndex = DGVZonaActual.Columns.Count - 1 Then
            If rowIndex <> DGVZonaActual.Rows.Count - 1 Then
                ' Moving CurrentCell can throw when the grid cannot leave the current cell; the
                ' move is then silently dropped.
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

#Region "Gestión visual"

    ''' <summary>
    ''' Turns validation back on for all four grids, undoing any earlier Escape, and puts the
    ''' current cell on the first row's label.
    ''' </summary>
    Private Sub FCondicionesLimitantesTense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        DGVCondLimTenseZonaA.CausesValidation = True
        DGVCondLimTenseZonaB.CausesValidation = True
        DGVCondLimTenseZonaC.CausesValidation = True
        DGVCondLimTenseZonaU.CausesValidation = True

        DGVZonaActual.CurrentCell = DGVZonaActual.Rows(0).Cells(0)
    End Sub

    ''' <summary>
    ''' Same filter as the grid's numeric columns, but without '-', so the coefficient cannot be
    ''' typed as negative.
    ''' </summary>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBCoefSeguridadMecanica.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf (e.KeyChar <> ",") AndAlso (e.KeyChar <> vbBack) AndAlso Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub DGVCondLimTense_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles _
       DGVCondLimTenseZonaA.CellFormatting, DGVCondLimTenseZonaB.CellFormatting, DGVCondLimTenseZonaC.CellFormatting, DGVCondLimTenseZonaU.CellFormatting

        ' Skips header rows and DBNull values. Only the displayed text is trimmed; the stored cell
        ' value keeps any spaces until Guardar trims the denomination.
        If e.RowIndex > -1 AndAlso e.Value IsNot System.DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString().Trim()
        End If

    End Sub

    Private Sub FCondicionesLimitantesTense_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub BCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Skipped while Cancel has focus, so the dialog can still be cancelled. The sender is
    ''' late-bound (Text, focus, selectAll), so this handler relies on it being the text box.
    ''' </summary>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBCoefSeguridadMecanica.Leave

        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Const WM_CLOSE As Integer = &H10
        ' WM_CLOSE is the standard window close message; the pending grid edit is discarded before
        ' the base class handles the close.
        If m.Msg = WM_CLOSE Then
            If DGVZonaActual IsNot Nothing Then
                DGVZonaActual.CancelEdit()
            End If
        End If
        MyBase.WndProc(m)

    End Sub

#End Region

End Class
