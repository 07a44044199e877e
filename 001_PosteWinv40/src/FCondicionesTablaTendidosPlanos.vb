' A modal dialog that edits twelve conditions, each with a temperature, wind and ice value, in a
' three-column grid. ShowDialog keeps the caller's array, Cargar fills any empty slot with a
' default and copies each element into its grid row, and only then the form is shown. Key
' filtering, commit on every change and row validation keep the current row filled and numeric
' unless the cancel button has focus. Accepting writes the grid back into the same array elements
' through Guardar, so the caller's objects change in place; slots filled by Cargar stay filled
' even after cancelling.
Option Compare Text
Imports MClases_Genericas
Imports MClases_Genericas.MFuncionesGenericas
Public Class FCondicionesTablaTendidosPlanos

#Region "Objeto Vano"
    ''' <summary>
    ''' Lets EscalarFormulario run only on the first load, so showing the same instance again does
    ''' not scale it twice.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Private condTendidosPlanos As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
#End Region

#Region "Rutinas generales"
    Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        'Pintado manual
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub


    ''' <summary>
    ''' The array must have at least twelve elements, because indices 0 to 11 are read and written
    ''' without a length check.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condTendidosPlanos As CCondicionTraccionOFlechasOTendidoOAngDesvCad()) As DialogResult
        Me.condTendidosPlanos = condTendidosPlanos
        Cargar()
        Return MyBase.ShowDialog()
    End Function
#End Region

#Region "Rutinas de control del DGV"
    Private Sub Cargar()
        ' Rows are added only when the grid is empty, so showing the dialog again reuses the
        ' twelve rows instead of appending more.
        If DGVTablaTendidos.Rows.Count = 0 Then
            For i As Integer = 0 To 11
                DGVTablaTendidos.Rows.Add()
            Next
        End If
        Dim cond As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        ' The default temperature is -5 + 5 * i, with wind and ice at 0: row 0 gets -5, row 1 gets
        ' 0 and row 11 gets 50.
        For i As Integer = 0 To 11
            ' A slot left empty by the constructor gets the default AdaptarAVersion gives it.
            If condTendidosPlanos(i) Is Nothing Then condTendidosPlanos(i) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5 + 5 * i, 0, 0)
            cond = condTendidosPlanos(i)
            DGVTablaTendidos.Rows(i).Cells(0).Value = cond.GetTemperatura
            DGVTablaTendidos.Rows(i).Cells(1).Value = cond.GetViento
            DGVTablaTendidos.Rows(i).Cells(2).Value = cond.GetHielo
            cond = Nothing
        Next
        DGVTablaTendidos.RefreshEdit()
    End Sub

    ''' <summary>
    ''' Checks only the current row, column by column, and stops at the first empty cell, which it
    ''' selects for the user.
    ''' </summary>
    Private Function VerificarCamposNoNulos() As Boolean
        For i As Integer = 0 To DGVTablaTendidos.ColumnCount - 1
            If String.IsNullOrEmpty(Convert.ToString(DGVTablaTendidos.CurrentRow.Cells(i).Value)) = True Then
                MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVTablaTendidos.Columns(DGVTablaTendidos.CurrentRow.Cells(i).ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
                DGVTablaTendidos.Rows(DGVTablaTendidos.CurrentRow.Index).Cells(i).Selected = True
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Runs after the empty check, so a failure here means the cell has text that IsNumeric
    ''' rejects.
    ''' </summary>
    Private Function VerificarCamposNumericosCorrectos() As Boolean
        For i As Integer = 0 To DGVTablaTendidos.ColumnCount - 1
            If IsNumeric(DGVTablaTendidos.CurrentRow.Cells(i).Value) = False Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", DGVTablaTendidos.Columns(i).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                DGVTablaTendidos.CurrentCell = DGVTablaTendidos.CurrentRow.Cells(i)
                Return False
            End If
        Next
        Return True
    End Function


    Private Sub ValidarCaracteres(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' A typed period is turned into a comma, so decimals entered with either key use the
        ' comma. Only column 0, the temperature, accepts a minus sign. Backspace always passes.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf DGVTablaTendidos.CurrentCell.ColumnIndex = 0 Then
            If e.KeyChar <> "-" AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then e.Handled = True
        Else
            If e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then e.Handled = True
        End If
    End Sub

    Private Function VerificarCampos() As Boolean
        Dim b As Boolean = True
        ' With the cancel button focused, the edit is not ended and no check runs, so the user can
        ' leave a row that is not valid.
        If BCancelar.Focused = False Then
            DGVTablaTendidos.EndEdit()

            If VerificarCamposNoNulos() = False Then
                b = False
            ElseIf VerificarCamposNumericosCorrectos() = False Then
                b = False
            End If
        End If
        Return b
    End Function

    'Validado de los campos al salir del formulario
    Private Sub DGVCondTablaTendidos_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DGVTablaTendidos.RowValidating
        ' Cancelling RowValidating keeps the user in the invalid row until it is corrected.
        If BCancelar.Focused = True OrElse VerificarCampos() = True Then Exit Sub
        e.Cancel = True
    End Sub

    Private Sub FCondicionesTablaTendidosPlanos_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub
#End Region

#Region "Funciones adicionales del DGV"

    ''' <summary>
    ''' Handling the event with an empty body stops the grid from showing its default error dialog.
    ''' </summary>
    Private Sub DGVTablaTendidos_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVTablaTendidos.DataError

    End Sub

    Private Sub DGVTablaTendidos_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DGVTablaTendidos.CurrentCellDirtyStateChanged
        If Me.DGVTablaTendidos.IsCurrentCellDirty Then
            ' Commits each change at once, so the cell value is up to date before the row is
            ' validated.
            Me.DGVTablaTendidos.CommitEdit(CType(0, DataGridViewDataErrorContexts))
        End If
    End Sub


    Private Sub DGVTablaTendidos_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTablaTendidos.CellFormatting
        If (e.RowIndex > -1) Then
            ' Only rows with an index of 0 or more are trimmed. This skips the header row, whose
            ' index is -1.
            If e.Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
                e.Value = e.Value.ToString.Trim
            End If
        End If
    End Sub


    Private Sub ControlCelda(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVTablaTendidos.EditingControlShowing
        ' Removing the handler before adding it keeps a reused editing control from filtering each
        ' key twice.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteres
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteres
    End Sub
#End Region

#Region "Botones"
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Guardar()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Passes the raw cell values to the setters. Any conversion is left to them.
    ''' </summary>
    Private Sub Guardar()
        Dim cond As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        For i As Integer = 0 To 11
            cond = condTendidosPlanos(i)
            cond.SetTemperatura(DGVTablaTendidos.Rows(i).Cells(0).Value)
            cond.SetViento(DGVTablaTendidos.Rows(i).Cells(1).Value)
            cond.SetHielo(DGVTablaTendidos.Rows(i).Cells(2).Value)
            cond = Nothing
        Next

    End Sub
#End Region

#Region "Cierre del formulario"

    Private Sub FCondicionesTablaTendidosPlanos_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether the user accepted or cancelled.
        FormFade(Me, "out")
    End Sub
#End Region

End Class
