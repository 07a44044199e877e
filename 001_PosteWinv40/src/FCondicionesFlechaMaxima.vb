' Lets the user edit the maximum-sag limit conditions of a condition set, with one grid per zone
' (A, B, C and U) on a tab control. Each grid has up to five limits of temperature, wind and ice.
' ShowDialog stores the condition set and calls Cargar to fill the grids from the set's four zone
' arrays. Once the form opens, row validation, row compaction, keystroke filtering and Enter
' navigation all act on whichever grid DGVZonaActual points to, and the tab change handler keeps
' that field pointing at the visible grid. Accepting revalidates every zone through
' MFuncionesGenericas and then writes the grids back into the same arrays with Guardar.
Option Compare Text

Imports MClases_Genericas

Public Class FCondicionesFlechaMaxima

    ''' <summary>
    ''' Calculo flecha maxima.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Double buffering with all painting in WM_PAINT reduces flicker when the grids repaint.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' The grid rows must exist before Cargar writes into them, so this runs in the
        ' constructor, ahead of any ShowDialog call.
        PrepararEstructuras()
    End Sub
    Private Sub PrepararEstructuras()
        PrepararDGV(DGVCondFlechaMaximaZonaA)
        PrepararDGV(DGVCondFlechaMaximaZonaB)
        PrepararDGV(DGVCondFlechaMaximaZonaC)
        PrepararDGV(DGVCondFlechaMaximaZonaU)
    End Sub
    ''' <summary>
    ''' Each grid gets exactly five rows, one per limit. The handlers are attached only here, once
    ''' per grid, because the constructor is the only caller.
    ''' </summary>
    Private Sub PrepararDGV(ByRef dgv As DataGridView)
        'Añadimos condiciones
        For iNumCondFlecha As Integer = 1 To 5

            'Añadimos una fila
            dgv.Rows.Add()

        Next

        'Especificamos el evento de validación que lanzará la DGV cuando se termine la
        'edición de una tupla
        AddHandler dgv.RowValidating, AddressOf VerificarCampos

        'Si es válida la tupla la alamcenamos en la estructura
        AddHandler dgv.RowValidated, AddressOf DGVCondFlechaMaxima_RowValidated
    End Sub


    ''' <summary>
    ''' Set by ShowDialog; Cargar and Guardar read and write its zone arrays, so it must be assigned
    ''' before either runs.
    ''' </summary>
    Private condFlechaMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad = Nothing
    ''' <summary>
    ''' Every validation, key and reordering routine works on this grid rather than on the event
    ''' sender, so it must always match the selected tab.
    ''' </summary>
    Private DGVZonaActual As DataGridView = Nothing
    ''' <summary>
    ''' Per instance, so scaling happens only on the first Load even if the same form is shown
    ''' several times.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Overloads Function ShowDialog(ByRef condFlechaMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad) As DialogResult
        Me.condFlechaMaxima = condFlechaMaxima

        Cargar()
        Return MyBase.ShowDialog
    End Function

    Private Sub Cargar()
        'Cargamos los datos en el DGV correspondiente
        AsignarValoresEnDGV(DGVCondFlechaMaximaZonaA, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA)
        AsignarValoresEnDGV(DGVCondFlechaMaximaZonaB, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB)
        AsignarValoresEnDGV(DGVCondFlechaMaximaZonaC, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC)
        AsignarValoresEnDGV(DGVCondFlechaMaximaZonaU, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU)

        TabZonas.SelectedIndex = 0
        DGVZonaActual = DGVCondFlechaMaximaZonaA
        DGVZonaActual.Select()
    End Sub
    ''' <summary>
    ''' Rows are matched to array entries by position, so entry i goes to row i. An array longer
    ''' than the grid's five rows would index past the last row. A Nothing entry shows as a row with
    ''' blank values but still gets its label.
    ''' </summary>
    Private Sub AsignarValoresEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        Dim fila As Integer = 0

        For Each condTupla As CCondicionTraccionOFlechasOTendidoOAngDesvCad In condiciones

            'Antes va la columna 0
            dgv.Rows(fila).Cells(0).Value = "Límite " & (fila + 1).ToString

            If Not condTupla Is Nothing Then
                dgv.Rows(fila).Cells(1).Value = condTupla.GetTemperatura
                dgv.Rows(fila).Cells(2).Value = condTupla.GetViento
                dgv.Rows(fila).Cells(3).Value = condTupla.GetHielo
            Else
                dgv.Rows(fila).Cells(1).Value = ""
                dgv.Rows(fila).Cells(2).Value = ""
                dgv.Rows(fila).Cells(3).Value = ""
            End If

            fila += 1
        Next
    End Sub
    Private Sub Guardar()
        'Guardamos los datos en el DGV correspondiente
        GuardarDatosEnDGV(DGVCondFlechaMaximaZonaA, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA)
        GuardarDatosEnDGV(DGVCondFlechaMaximaZonaB, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB)
        GuardarDatosEnDGV(DGVCondFlechaMaximaZonaC, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC)
        GuardarDatosEnDGV(DGVCondFlechaMaximaZonaU, condFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU)
    End Sub
    ''' <summary>
    ''' Temperature decides whether a row counts as filled. For example, a row with temperature "15"
    ''' gets a condition object (created if the slot was Nothing) holding all three values converted
    ''' to Double. A row with no temperature clears its slot to Nothing. The writes go into the
    ''' array returned by the zone getter.
    ''' </summary>
    Private Sub GuardarDatosEnDGV(ByRef dgv As DataGridView, ByRef condiciones() As CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        For fila As Integer = 0 To dgv.Rows.Count - 1
            'Leemos la temperatura para saber si la tupla está informada o no
            If Not String.IsNullOrEmpty(Convert.ToString(dgv.Rows(fila).Cells(1).Value)) Then
                If condiciones(fila) Is Nothing Then
                    condiciones(fila) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad
                End If

                With condiciones(fila)
                    .SetTemperatura(CType(dgv.Rows(fila).Cells(1).Value, Double))
                    .SetViento(CType(dgv.Rows(fila).Cells(2).Value, Double))
                    .SetHielo(CType(dgv.Rows(fila).Cells(3).Value, Double))
                End With
            Else
                condiciones(fila) = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Leaving a row is blocked (e.Cancel) when the row is partly filled and some value cell is
    ''' empty or not numeric. The empty check runs first, and AndAlso stops at the first failure, so
    ''' only one message appears per attempt. While the Cancel button has focus, no check is made,
    ''' so the user can always close.
    ''' </summary>
    Private Sub VerificarCampos(sender As Object, e As DataGridViewCellCancelEventArgs)
        If Not Me.BCancelar.Focused AndAlso EsNecesarioValidarTupla() Then
            If Not (VerificarCamposNoNulos() AndAlso VerificarDatosTipoNumericos()) Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' A row with all three value cells empty is treated as an unused limit and is not validated.
    ''' </summary>
    Private Function EsNecesarioValidarTupla() As Boolean
        Return Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(1).Value)) _
            Or Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(2).Value)) _
            Or Not String.IsNullOrEmpty(Convert.ToString(DGVZonaActual.CurrentRow.Cells(3).Value))
    End Function
    ''' <summary>
    ''' Checks columns from 1 to the last and skips the label column 0. At the first non-numeric
    ''' cell it shows the column header in the message, moves the cursor there and opens it for
    ''' editing.
    ''' </summary>
    Private Function VerificarDatosTipoNumericos() As Boolean
        Dim esValido As Boolean = True
        Dim celda As DataGridViewCell

        For columnIndex As Integer = 1 To DGVZonaActual.ColumnCount - 1
            celda = DGVZonaActual.CurrentRow.Cells(columnIndex)

            If Not IsNumeric(celda.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVZonaActual.Columns(celda.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(columnIndex)
                DGVZonaActual.BeginEdit(True)

                esValido = False
                Exit For
            End If
        Next

        Return esValido
    End Function
    ''' <summary>
    ''' Works like the numeric check but looks for empty cells, again stopping at the first one and
    ''' putting the user into it.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean
        Dim esValido As Boolean = True
        Dim celda As DataGridViewCell

        For columnIndex As Integer = 1 To DGVZonaActual.ColumnCount - 1
            celda = DGVZonaActual.CurrentRow.Cells(columnIndex)

            If String.IsNullOrEmpty(System.Convert.ToString(celda.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVZonaActual.Columns(celda.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                DGVZonaActual.CurrentCell = DGVZonaActual.Rows(DGVZonaActual.CurrentRow.Index).Cells(columnIndex)
                DGVZonaActual.BeginEdit(True)

                esValido = False
                Exit For
            End If
        Next

        Return esValido
    End Function

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' The lambda is passed rather than the grid itself so that DGVZonaActual is read each time
        ' it is called. If the check returns False, nothing is saved and the dialog stays open.
        If Not MFuncionesGenericas.FilasValidasEnCadaZona(TabZonas, Function() DGVZonaActual, 0, AddressOf VerificarCampos) Then Exit Sub
        Guardar()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Attached to each editing control's KeyPress. Column 0 holds the fixed "Límite n" labels and
    ''' is not filtered here. A typed '.' is turned into ',' so both keys give the decimal
    ''' separator. Column 1 (temperature) also accepts '-'; the later columns accept only digits,
    ''' ',' and backspace. For example, '-' typed in column 2 is discarded.
    ''' </summary>
    Public Sub ValidarCaracteresDGV(sender As Object, e As KeyPressEventArgs)
        Dim esValido As Boolean = (Me.DGVZonaActual.CurrentCell.ColumnIndex >= 1) And (Me.DGVZonaActual.CurrentCell.ColumnIndex < Me.DGVZonaActual.ColumnCount)

        If esValido Then
            If e.KeyChar = "." Then
                e.KeyChar = ","
            ElseIf Me.DGVZonaActual.CurrentCell.ColumnIndex = 1 Then
                esValido = (e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar)) And e.KeyChar <> "-"

                If esValido Then
                    e.Handled = True
                End If

            ElseIf e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                'Si se introduce una letra o cualquier carácter distinto de ",",
                'backspace o algún dígito la pulsación es despreciada.

                e.Handled = True
            End If
        End If
    End Sub

    Private Sub EditandoControlFlechaMaximaDGV(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVCondFlechaMaximaZonaA.EditingControlShowing, DGVCondFlechaMaximaZonaB.EditingControlShowing, DGVCondFlechaMaximaZonaC.EditingControlShowing, DGVCondFlechaMaximaZonaU.EditingControlShowing
        ' The grid may reuse its editing control, so the handler is removed first to keep it
        ' attached only once. Removing a handler that is not attached does nothing.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV

        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteresDGV
    End Sub

    ''' <summary>
    ''' Indexes 0 to 3 follow the tab order A, B, C, U. Any other index leaves the current grid
    ''' unchanged.
    ''' </summary>
    Private Sub TabZonas_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabZonas.SelectedIndexChanged
        Select Case Me.TabZonas.SelectedIndex
            Case 0
                DGVZonaActual = DGVCondFlechaMaximaZonaA
            Case 1
                DGVZonaActual = DGVCondFlechaMaximaZonaB
            Case 2
                DGVZonaActual = DGVCondFlechaMaximaZonaC
            Case 3
                DGVZonaActual = DGVCondFlechaMaximaZonaU
        End Select
    End Sub

    ''' <summary>
    ''' Escape drops the current edit and turns off validation on the current grid so the row check
    ''' does not fire while closing. Load turns validation back on for all grids.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            DGVZonaActual.CancelEdit()

            'Para que no se lance el evento de validación
            DGVZonaActual.CausesValidation = False

            Return False
        End If

        ' Enter is taken over only while the grid has focus or is editing and has a current cell;
        ' every other key goes to the base handling.
        If (Not Me.DGVZonaActual.Focused AndAlso Not Me.DGVZonaActual.IsCurrentCellInEditMode) Or (Me.DGVZonaActual.CurrentCell Is Nothing) Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        If Not keyData = Keys.Enter Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        Dim celda As DataGridViewCell = Me.DGVZonaActual.CurrentCell
        Dim indiceColumna As Integer = celda.ColumnIndex
        Dim indiceFila As Integer = celda.RowIndex

        ' From the last column, Enter moves to column 1 of the next row, skipping the label
        ' column. On the last row it stays put. Elsewhere it moves one column right. An exception
        ' from changing the current cell is ignored.
        If indiceColumna = Me.DGVZonaActual.Columns.Count - 1 Then
            If Not indiceFila = Me.DGVZonaActual.Rows.Count - 1 Then
                Try
                    Me.DGVZonaActual.CurrentCell = Me.DGVZonaActual.Rows(indiceFila + 1).Cells(1)
                Catch
                End Try
            End If
        Else
            Try
                Me.DGVZonaActual.CurrentCell = Me.DGVZonaActual.Rows(indiceFila).Cells(indiceColumna + 1)
            Catch
            End Try
        End If

        ' Returning True consumes Enter so the grid does not also apply its own move down.
        Return True
    End Function

    ''' <summary>
    ''' Keeps the filled limits packed at the top of the grid with no gaps. It uses the current row
    ''' rather than e.RowIndex.
    ''' </summary>
    Private Sub DGVCondFlechaMaxima_RowValidated(sender As Object, e As DataGridViewCellEventArgs)
        If Not Me.BCancelar.Focused Then
            Dim indiceFilaActual As Integer = Me.DGVZonaActual.CurrentRow.Index
            'Comprobamos si la fila ha sido informada 
            'Es necesario ordenar la estructura
            'la fila se ha informado
            If Not String.IsNullOrEmpty(Convert.ToString(Me.DGVZonaActual.Rows(indiceFilaActual).Cells(1).Value)) Then
                If indiceFilaActual > 0 Then
                    'Realizamos la ordenación de la estructura
                    OrdenarLimite(indiceFilaActual)
                End If
            Else
                ' For an emptied row, each later filled row is moved up into the current gap in
                ' turn. For example, if row 1 is cleared while rows 2 and 3 are filled, row 2
                ' moves to 1 and row 3 moves to 2, keeping their order.
                If indiceFilaActual >= 0 Then
                    'Saltamos todas las filas posteriores a la actual
                    For indice As Integer = indiceFilaActual + 1 To Me.DGVZonaActual.Rows.Count - 1
                        'Hasta encontrar alguna tupla informada
                        If Not String.IsNullOrEmpty(Convert.ToString(Me.DGVZonaActual.Rows(indice).Cells(1).Value)) Then
                            'Intercambiamos la fila indice con la fila actual
                            IntercambiarFilas(indice, indiceFilaActual)
                            indiceFilaActual += 1
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The loop keeps the lowest empty index above posLimite. For example, with row 0 filled, rows
    ''' 1 and 2 empty and row 3 just filled, posDestino ends at 1 and row 3's values move to row 1.
    ''' </summary>
    Private Sub OrdenarLimite(posLimite As Integer)
        'Colocamos el límite informado en el puesto que le corresponde
        Dim indice As Integer
        Dim posDestino As Integer = posLimite

        For indice = posLimite - 1 To 0 Step -1
            If String.IsNullOrEmpty(Convert.ToString(Me.DGVZonaActual.Rows(indice).Cells(1).Value)) Then
                'Si el indice anterior no está informado es candidato a ser la posición de destino
                posDestino = indice
            End If
        Next

        'Intercambiamos el límite con el de la fila destino
        If posDestino <> posLimite Then
            IntercambiarFilas(posLimite, posDestino)
        End If
    End Sub
    ''' <summary>
    ''' Copies columns 1 and onward from the source to the destination and then blanks the source,
    ''' so the destination's earlier values are lost. Both callers pass an empty destination row.
    ''' Column 0 labels stay with their row positions.
    ''' </summary>
    Private Sub IntercambiarFilas(posOrigen As Integer, posDestino As Integer)
        For indiceColumna As Integer = 1 To Me.DGVZonaActual.ColumnCount - 1
            Me.DGVZonaActual.Rows(posDestino).Cells(indiceColumna).Value = Me.DGVZonaActual.Rows(posOrigen).Cells(indiceColumna).Value
            Me.DGVZonaActual.Rows(posOrigen).Cells(indiceColumna).Value = ""
        Next
    End Sub

    Private Sub FCondicionesFlechaMaxima_Load(sender As Object, e As EventArgs) Handles Me.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' DGVZonaActual was set to zone A by Cargar, which ShowDialog runs before the form loads,
        ' so the cursor starts on the first cell of zone A.
        Me.DGVZonaActual.CurrentCell = DGVZonaActual.Rows(0).Cells(0)

        Me.DGVCondFlechaMaximaZonaA.CausesValidation = True
        Me.DGVCondFlechaMaximaZonaB.CausesValidation = True
        Me.DGVCondFlechaMaximaZonaC.CausesValidation = True
        Me.DGVCondFlechaMaximaZonaU.CausesValidation = True

        Call FormFade(Me, "in")
    End Sub

    Private Sub DGVCondFlechaMaxima_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVCondFlechaMaximaZonaA.CellFormatting, DGVCondFlechaMaximaZonaB.CellFormatting, DGVCondFlechaMaximaZonaC.CellFormatting, DGVCondFlechaMaximaZonaU.CellFormatting
        ' Trims the displayed text of data cells; header cells (row index -1) and DBNull values
        ' are left alone.
        If e.RowIndex > -1 AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

    Private Sub FCondicionesFlechaMaxima_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' For window message 16, any edit in progress on the current grid is dropped before the base
    ''' class processes the message. The null check covers messages that arrive before Cargar has
    ''' set the grid.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Por algun motivo, el escape no es tratado desde el ProcessCmdKey si no hay algún botón
        If m.Msg = 16 Then
            If Not DGVZonaActual Is Nothing Then
                Me.DGVZonaActual.CancelEdit()
            End If
        End If

        MyBase.WndProc(m)
    End Sub

End Class
