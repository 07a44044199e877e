Option Compare Text

Imports MClases_Genericas

Partial Public Class FEditarAisladores
    'Campos
    Private eliminandoAislador As Boolean = False
    Private formularioActivo As Boolean = True
    Private esPrimeraVez As Boolean = True

#Region "Constructor"
    'PRE:---
    'POST: Se crea y dibuja la ventana de visualización de aisladores
    '---
    Public Sub New()
        ' Llamada exigida por el diseñador. 
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent(). 
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub
#End Region

#Region "Subrutinas Generales"
    'PRE: ---
    'POST: Centra el navegador con respecto al DataGridView
    Private Sub CentrarNavegador()
        ' Resize can fire before the navigator has a parent; nothing is moved until then.
        If Not Navegador.Parent Is Nothing Then
            ' Centres the navigator on the grid width with integer division, e.g. (653 - 274) \ 2
            ' = 189.
            Navegador.Left = (DGVTablaAisladores.Width - Navegador.Width) \ 2
        End If
    End Sub
#End Region

#Region "Métodos públicos"

    'PRE: ---
    'POST: Carga el formulario y actualiza la tabla de aisladores
    Private Sub CargarFormularioAisladores(sender As Object, e As EventArgs) Handles MyBase.Load
        'Actualizamos el DataTable con la BB.DD.
        Call ActualizarAisladores()

        'Asignamos los manejadores de eventos que hemos creado al DataGrid
        AddHandler DGVTablaAisladores.RowValidating, AddressOf VerificarCampos

        'Establecemos algunas propiedades
        DirectCast(DGVTablaAisladores.Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 50

        ' Scaling is applied once per form instance, so a later Load does not scale the form
        ' twice.
        If esPrimeraVez = True Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Restores the validation that Escape switches off.
        DGVTablaAisladores.CausesValidation = True

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub


    'PRE:---
    'POST: Actualiza los aisladores de la configuración
    Public Sub ActualizarAisladores()
        'Actualizamos los aisladores
        Me.AisladoresTableAdapter.ObtenerTodasLasTuplasAisladores(Me.DSAisladores.Aisladores)

        'Comprobamos si en el listado hay aisladores que se hayan borrado en la sesión anterior
        Call DeshabilitarAisladoresEnLinea()
    End Sub

    'PRE: ---
    'POST: Verificamos si el aislador actual es inválido
    Private Sub VerificarCampos(sender As Object, e As DataGridViewCellCancelEventArgs)
        ' Validation is skipped while the form is inactive (for example while a MsgBox is up),
        ' while a delete is in progress, or when Cancelar has the focus.
        If formularioActivo AndAlso (Not eliminandoAislador) AndAlso (Not BCancelar.Focused) Then
            If VerificarCamposNoNulos() Then
                If ExisteDuplicadoEnDenominacion() Then
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    'PRE: ---
    'POST: Función auxiliar
    Private Function ExisteDuplicadoEnDenominacion()
        Dim denominacion As String
        Dim resultado As Boolean = False

        ' Names compare without regard to case or surrounding spaces, so " abc" and "ABC " count
        ' as duplicates.
        denominacion = DGVTablaAisladores.CurrentRow.Cells(1).Value.ToString()

        'Búsqueda recorriendo la tabla
        Dim i As Integer = 0
        ' The search stops at the first match, so only one duplicate is reported.
        While resultado = False And i < DGVTablaAisladores.Rows.Count
            If i <> DGVTablaAisladores.CurrentRow.Index Then
                If Trim(UCase(denominacion)) = Trim(UCase(DGVTablaAisladores.Rows.Item(i).Cells(1).Value.ToString())) Then
                    ' Ha saltado cuando escribia en la primera columna del nuevo aislador
                    MsgBox("Ya existe  un aislador con esa misma denominación.", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error en duplicado")
                    DGVTablaAisladores.Rows(DGVTablaAisladores.CurrentRow.Index).Cells(1).Selected = True
                    resultado = True
                End If
            End If
            i = i + 1
        End While

        Return (resultado)
    End Function

    'PRE: ---
    'POST: Verificamos si los campos del aislador actual son correctos
    Private Function VerificarCamposNoNulos() As Boolean
        Dim unaCelda As DataGridViewCell
        Dim estado = True
        For i As Integer = 0 To DGVTablaAisladores.ColumnCount - 1 Step 1
            unaCelda = DGVTablaAisladores.CurrentRow.Cells(i)

            ' Column 3 is "Longitud (m)", the only field that must be strictly positive. Every
            ' other column, the hidden ID included, only has to be non-empty.
            If i = 3 Then
                If String.IsNullOrEmpty(Convert.ToString(unaCelda.Value)) OrElse CDbl(unaCelda.Value) <= 0 Then
                    MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVTablaAisladores.Columns(unaCelda.ColumnIndex).HeaderText), MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Dato incompleto")
                    DGVTablaAisladores.Rows(DGVTablaAisladores.CurrentRow.Index).Cells(i).Selected = True
                    estado = False
                    ' Only the first failing field is reported and selected.
                    Exit For
                End If
            ElseIf String.IsNullOrEmpty(Convert.ToString(unaCelda.Value)) Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVTablaAisladores.Columns(unaCelda.ColumnIndex).HeaderText), MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Dato incompleto")
                DGVTablaAisladores.Rows(DGVTablaAisladores.CurrentRow.Index).Cells(i).Selected = True
                estado = False
                Exit For
            End If
        Next

        Return (estado)
    End Function

    'PRE: ---
    'POST: Controla el evento del navegador de eliminar un aislador
    Private Sub EliminarAislador(sender As Object, e As EventArgs) Handles bEliminarAislador.Click
        ' This stays True until RowsRemoved fires, so the row being deleted is not validated on
        ' its way out.
        eliminandoAislador = True
        ' Mono's grid moves to the next row before the removal and keeps that place after it, editing another row than
        ' it shows (or the removed one, with a data error): the grid is left with no current cell.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then DGVTablaAisladores.CurrentCell = Nothing
    End Sub

    'PRE: ---
    'POST: Controla el evento del navegador de eliminar un aislador
    Private Sub AisladorEliminado(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DGVTablaAisladores.RowsRemoved
        eliminandoAislador = False
    End Sub

    'PRE: ---
    'POST: Acepta los cambios en los aisladores
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        If Not MFuncionesGenericas.FilasValidas(DGVTablaAisladores, 1, AddressOf VerificarCampos) Then Exit Sub
        ' Eliminar en la BBDD los aisladores eliminados
        AisladoresTableAdapter.Update(DSAisladores.Aisladores.Select(Nothing, Nothing, DataViewRowState.Deleted))
        ' Modificar en la BBDD los aisladores modificados
        AisladoresTableAdapter.Update(DSAisladores.Aisladores.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent))
        ' Insertar en la BBDD los aisladores añadidos
        AisladoresTableAdapter.Update(DSAisladores.Aisladores.Select(Nothing, Nothing, DataViewRowState.Added))
        ' Cerramos el formulario
        Me.Close()
    End Sub

    'PRE: ---
    'POST: Controlo los errores producidos al introducir datos incorrectos en la tabla de '
    Private Sub ControlErrores(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVTablaAisladores.DataError
        If Not BCancelar.Focused Then
            ' The contexts are compared as exact flag combinations. Only Parsing|Commit, with or
            ' without LeaveControl, counts as a bad number; every other combination gets the
            ' database message.
            If e.Context = (DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.Commit) Or e.Context = (DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.Commit Or DataGridViewDataErrorContexts.LeaveControl) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVTablaAisladores.Columns(e.ColumnIndex).HeaderText), MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Dato erróneo")
            Else
                MsgBox(String.Format("Se ha producido un error de comunicación con la base de datos de '{0}'." & vbCrLf & vbCrLf & "SUGERENCIAS: " & vbCrLf & vbTab & vbTab & "* Verifica que la base de datos exista. " & vbCrLf & vbTab & vbTab & "* Permisos de escritura." & vbCrLf & vbTab & vbTab & "* Modo uso compartido." & vbCrLf & vbTab & vbTab & "* ...", "Aisladores"), MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error en BB.DD.")
            End If
        Else
            ' A data error raised while Cancelar has the focus shows no message and closes the
            ' form.
            e.Cancel = False
            Me.Close()
        End If
    End Sub

    'PRE: ---
    'POST: Comprueba si el caracter es válido
    Private Sub ValidarCaracterEnDGV(sender As Object, e As KeyPressEventArgs)
        'Taparse la porción de código siguiente si quieres que sean todas las columnas bien validadas (a costa de ello pierdes las acentuaciones).
        'Disminuiría el tiempo de ejecución.
        If (DGVTablaAisladores.CurrentCell.ColumnIndex > 1) Then
            ' In the numeric columns (index above 1) only digits, comma and backspace get through.
            ' "." becomes the decimal comma, so typing 1.5 gives 1,5. A minus sign is rejected, so
            ' negatives cannot be typed.
            If (e.KeyChar <> vbBack) Then
                If (e.KeyChar = ".") Then
                    e.KeyChar = ","
                ElseIf e.KeyChar <> "," AndAlso (Not Char.IsNumber(e.KeyChar)) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub EditandoControlDelAislador(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVTablaAisladores.EditingControlShowing
        'Quitamos los manejadores para evitar mas de uno
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
        'Añadimos los manejadores necesarios
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
    End Sub

    'PRE: ---
    'POST: Gestiona de manera manual el último mensaje enviado 
    Protected Overrides Sub WndProc(ByRef m As Message)
        'Mensaje enviado al pulsar el aspa
        If m.Msg = &H10 Then
            DSAisladores.RejectChanges()
            DGVTablaAisladores.CancelEdit()
            RemoveHandler DGVTablaAisladores.RowValidating, AddressOf VerificarCampos
        End If

        MyBase.WndProc(m)
    End Sub

    'PRE: ---
    'POST: Controla el elemento cerrarse
    Private Sub FEditConductores_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub FEditarAisladores_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        formularioActivo = True
    End Sub

    Private Sub FEditarAisladores_DeActivated(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        formularioActivo = False
    End Sub

    '''' <summary>
    '''' PRE: ---
    '''' POST: Previene del BUG cuando pulsas un aislador en linea y das a una tecla
    '''' </summary>
    Private Sub DGVTablaAisladores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVTablaAisladores.CellClick
        If DGVTablaAisladores.CurrentRow IsNot Nothing Then
            DGVTablaAisladores.BeginEdit(True)
        End If
    End Sub

    '''' <summary>
    '''' PRE: ---
    '''' POST: Coloca en color rojo los elementos configuración de la tabla que ya no harán falta porque se han definido
    '''' </summary>
    Private Sub DeshabilitarAisladoresEnLinea()
        Dim encontrado = False
        Dim contador = 0

        'Fuerza que se complete la edición de la última linea editada
        DGVTablaAisladores.Focus()

        'Comprobamos si hay algún aislador en línea para bloquearlo en la tabla
        For Each s In MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea()
            encontrado = False
            contador = 0

            While encontrado = False And contador < DGVTablaAisladores.Rows.Count
                ' Matching uses trimmed, case-insensitive names, and only the first matching row
                ' per in-use insulator is locked.
                If Trim(UCase(s.GetDenominacion)) = Trim(UCase(DGVTablaAisladores.Rows(contador).Cells(1).Value)) Then
                    DGVTablaAisladores.Rows(contador).ReadOnly = True
                    DGVTablaAisladores.Rows(contador).DefaultCellStyle.BackColor = Color.Red
                    DGVTablaAisladores.Rows(contador).DefaultCellStyle.ForeColor = Color.Yellow
                    DGVTablaAisladores.Rows(contador).DefaultCellStyle.SelectionBackColor = Color.Red
                    DGVTablaAisladores.Rows(contador).DefaultCellStyle.SelectionForeColor = Color.Yellow
                    encontrado = True
                Else
                    contador = contador + 1
                End If
            End While
        Next

        'Forzamos el focus de nuevo
        DGVTablaAisladores.Focus()

        If DGVTablaAisladores.Rows.Count > 0 Then
            DGVTablaAisladores.Rows(0).Cells(1).Selected = True
            ' RowEnter may not fire for the row selected by code, so row 0 is checked here as
            ' well.
            If DGVTablaAisladores.Rows(0).DefaultCellStyle.BackColor = Color.Red Then
                bEliminarAislador.Enabled = False
            End If
        End If
    End Sub

    Private Sub DGVTablaAisladores_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVTablaAisladores.RowEnter
        ' The red back colour is the only marker of an in-use insulator. Delete is enabled or
        ' disabled from it, so changing the colour in DeshabilitarAisladoresEnLinea breaks this
        ' check.
        If DGVTablaAisladores.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Red Then
            bEliminarAislador.Enabled = False
        Else
            bEliminarAislador.Enabled = True
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' Escape cancels the edit and turns off grid validation, so the close is not blocked by
        ' RowValidating. Returning False lets the key reach CancelButton. Validation is switched
        ' back on only in Load.
        If keyData = (Keys.Escape) Then
            DGVTablaAisladores.CancelEdit()
            DGVTablaAisladores.CausesValidation = False
            Return False
        End If

        If (DGVTablaAisladores.Focused = False AndAlso DGVTablaAisladores.IsCurrentCellInEditMode = False) Or DGVTablaAisladores.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

        If Not keyData = (Keys.Enter) Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            Dim cell As DataGridViewCell = DGVTablaAisladores.CurrentCell
            Dim columnIndex As Integer = cell.ColumnIndex
            Dim rowIndex As Integer = cell.RowIndex

            If columnIndex = (DGVTablaAisladores.Columns.Count - 1) Then
                If rowIndex <> (DGVTablaAisladores.Rows.Count - 1) Then
                    Try
                        ' Cells(0) is the hidden ID column, so the move goes to Cells(1). A move
                        ' refused by row validation throws, and the empty Catch leaves the current
                        ' cell where it was.
                        DGVTablaAisladores.CurrentCell = DGVTablaAisladores.Rows(rowIndex + 1).Cells(1)
                    Catch
                    End Try
                End If
            Else
                Try
                    DGVTablaAisladores.CurrentCell = DGVTablaAisladores.Rows(rowIndex).Cells(columnIndex + 1)
                Catch
                End Try
            End If

            ' Returning True consumes Enter, so it moves one cell to the right instead of a row
            ' down. On the last cell of the last row nothing moves.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Row read-only state and colours are set per row, so they are reapplied after every sort.
    ''' </summary>
    Private Sub DGVTablaAisladores_Sorted(sender As Object, e As EventArgs) Handles DGVTablaAisladores.Sorted
        DeshabilitarAisladoresEnLinea()
    End Sub

    Private Sub FEditarAisladores_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        DeshabilitarAisladoresEnLinea()
    End Sub

    Private Sub DGVTablaAisladores_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVTablaAisladores.CellFormatting
        ' Only the displayed text is trimmed; the stored value keeps its spaces.
        If e.RowIndex > (-1) AndAlso e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString().Trim()
        End If
    End Sub

    Private Sub FEditarAisladores_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        FControladorMDI.VerificarNumVentanasAbiertas()
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

#End Region

    Private Sub AisladoresBindingSource_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles AisladoresBindingSource.ListChanged
        MFuncionesGenericas.QuitarFilasDeMas(DGVTablaAisladores, e)
    End Sub

    Private Sub FEditarAisladores_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CentrarNavegador()
    End Sub
End Class
