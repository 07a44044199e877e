' Checks and stores the edits made in a form for the selected conductor in the line. Key presses
' in the numeric boxes are filtered, and each box is checked for a numeric value when focus leaves
' it. When Accept is pressed, the form runs VerificarCamposCorrectos. If that passes, GuardarDatos
' writes everything back into the shared conductorEnLinea object and the dialog closes with OK.
' Option Compare Text makes the string "=" comparisons in this class case-insensitive, including
' the insulator name lookup.
Option Compare Text

Imports PosteWin_v4._0.MConfiguracionEjecutable.General

Partial Public Class FPropiedadesConductorSeleccionado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each grid cell is written to one zone array: rows 0 to 3 of matrizEnPorcentaje map to zones
    ''' A, B, C and U, and the column is the condition index 0 to 4. When a cell is flagged as a
    ''' percentage, PorcentajeaDan converts the text using the conductor's breaking load from
    ''' GetCargaRotura. Otherwise the raw text is assigned, which relies on implicit conversion.
    ''' </summary>
    Private Sub GuardarDatos()
        conductorEnLinea.SetIndexFuncionCable(CBFuncionCable.SelectedIndex)
        ' CInt converts the text and throws if it is not numeric. Because of that, this must run
        ' only after validation has accepted the field.
        conductorEnLinea.SetNumCables(CInt(TBNumCablesLinea.Text))

        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(0) = If(matrizEnPorcentaje(0, 0), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaACond1.Text), TBZonaACond1.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(1) = If(matrizEnPorcentaje(0, 1), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaACond2.Text), TBZonaACond2.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(2) = If(matrizEnPorcentaje(0, 2), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaACond3.Text), TBZonaACond3.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(3) = If(matrizEnPorcentaje(0, 3), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaACond4.Text), TBZonaACond4.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(4) = If(matrizEnPorcentaje(0, 4), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaACond5.Text), TBZonaACond5.Text)

        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(0) = If(matrizEnPorcentaje(1, 0), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaBCond1.Text), TBZonaBCond1.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(1) = If(matrizEnPorcentaje(1, 1), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaBCond2.Text), TBZonaBCond2.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(2) = If(matrizEnPorcentaje(1, 2), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaBCond3.Text), TBZonaBCond3.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(3) = If(matrizEnPorcentaje(1, 3), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaBCond4.Text), TBZonaBCond4.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(4) = If(matrizEnPorcentaje(1, 4), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaBCond5.Text), TBZonaBCond5.Text)

        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(0) = If(matrizEnPorcentaje(2, 0), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaCCond1.Text), TBZonaCCond1.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(1) = If(matrizEnPorcentaje(2, 1), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaCCond2.Text), TBZonaCCond2.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(2) = If(matrizEnPorcentaje(2, 2), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaCCond3.Text), TBZonaCCond3.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(3) = If(matrizEnPorcentaje(2, 3), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaCCond4.Text), TBZonaCCond4.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(4) = If(matrizEnPorcentaje(2, 4), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaCCond5.Text), TBZonaCCond5.Text)

        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(0) = If(matrizEnPorcentaje(3, 0), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaUcond1.Text), TBZonaUcond1.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(1) = If(matrizEnPorcentaje(3, 1), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaUcond2.Text), TBZonaUcond2.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(2) = If(matrizEnPorcentaje(3, 2), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaUcond3.Text), TBZonaUcond3.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(3) = If(matrizEnPorcentaje(3, 3), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaUcond4.Text), TBZonaUcond4.Text)
        conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(4) = If(matrizEnPorcentaje(3, 4), MFuncionesGenericas.PorcentajeaDan(conductorEnLinea.GetCargaRotura(), TBZonaUcond5.Text), TBZonaUcond5.Text)

        ' Function index 0 takes both insulators from the combo box selections. Any other index
        ' gets two new CAislador objects built from the same fixed denomination, so the combo
        ' boxes are ignored.
        If (CBFuncionCable.SelectedIndex = 0) Then
            ' If no listed insulator matches the combo text, BuscarAisladorPorNombre returns
            ' Nothing, and that is what gets passed to the setter.
            conductorEnLinea.SetAisladorAmarre(BuscarAisladorPorNombre(CBAisladoresAmarre.Text))
            conductorEnLinea.SetAisladorSuspension(BuscarAisladorPorNombre(CBAisladoresSuspension.Text))
        Else
            conductorEnLinea.SetAisladorAmarre(New MClases_Genericas.CAislador("DENOM_AISLADOR_HILO_TIERRA_"))
            conductorEnLinea.SetAisladorSuspension(New MClases_Genericas.CAislador("DENOM_AISLADOR_HILO_TIERRA_"))
        End If

    End Sub

    ''' <summary>
    ''' Does a linear search of the line's insulator list and returns the first entry whose
    ''' denomination equals the name. The match is case-insensitive under Option Compare Text. It
    ''' returns Nothing when no entry matches or the list is empty.
    ''' </summary>
    Private Function BuscarAisladorPorNombre(ByVal nombreAislador As String) As MClases_Genericas.CAislador

        Dim resultado As MClases_Genericas.CAislador = Nothing
        Dim i As Integer = 0
        ' The loop stops either when a match is found or when the index reaches the end of the
        ' list. Once a match is found, i stops advancing, so resultado holds the first match.
        While (resultado Is Nothing And i < MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Count)
            If (MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Item(i).GetDenominacion() = nombreAislador) Then
                resultado = MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Item(i)
            Else
                i = i + 1
            End If
        End While

        Return resultado

    End Function

#Region "Rutinas de validadción y cálculo"

#Region "Rutinas de validación"

    ''' <summary>
    ''' If verification fails, nothing is saved and the form stays open. Setting DialogResult to OK
    ''' closes the form when it is shown modally, and tells the caller that conductorEnLinea was
    ''' updated.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If VerificarCamposCorrectos() Then
            GuardarDatos()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Esta función transforma el punto en la coma, que es el separador decimal sobre el que se opera,
    ''' y no deja introducir caracteres no numéricos salvo la coma y el backspace.
    ''' </summary>
    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles TBZonaUcond1.KeyPress, TBZonaUcond2.KeyPress, TBZonaUcond3.KeyPress, TBZonaUcond4.KeyPress, TBZonaUcond5.KeyPress, _
           TBZonaCCond1.KeyPress, TBZonaCCond2.KeyPress, TBZonaCCond3.KeyPress, TBZonaCCond4.KeyPress, TBZonaCCond5.KeyPress, _
           TBZonaBCond1.KeyPress, TBZonaBCond2.KeyPress, TBZonaBCond3.KeyPress, TBZonaBCond4.KeyPress, TBZonaBCond5.KeyPress, _
           TBZonaACond1.KeyPress, TBZonaACond2.KeyPress, TBZonaACond3.KeyPress, TBZonaACond4.KeyPress, TBZonaACond5.KeyPress, TBNumCablesLinea.KeyPress
        ' Typing "." becomes "," so that either key produces the decimal comma. Any other key that
        ' is not a digit, a comma or backspace is swallowed by setting Handled. The cable count
        ' box shares this handler, so it also accepts a comma.
        If (e.KeyChar = ".") Then
            e.KeyChar = CChar(",")
        ElseIf Not (e.KeyChar = "," OrElse e.KeyChar = ControlChars.Back OrElse Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBZonaUcond1.Leave, TBZonaUcond2.Leave, TBZonaUcond3.Leave, TBZonaUcond4.Leave, TBZonaUcond5.Leave, _
         TBZonaCCond1.Leave, TBZonaCCond2.Leave, TBZonaCCond3.Leave, TBZonaCCond4.Leave, TBZonaCCond5.Leave, _
         TBZonaBCond1.Leave, TBZonaBCond2.Leave, TBZonaBCond3.Leave, TBZonaBCond4.Leave, TBZonaBCond5.Leave, _
         TBZonaACond1.Leave, TBZonaACond2.Leave, TBZonaACond3.Leave, TBZonaACond4.Leave, TBZonaACond5.Leave, TBNumCablesLinea.Leave
        ' The check is skipped while Cancel has focus, so the user can leave an invalid field by
        ' cancelling instead of being trapped in it. IsNumeric returns False for empty text, so
        ' clearing a box also triggers the message. sender is used late-bound as the TextBox that
        ' lost focus.
        If Not Me.BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", vbCritical, "Valor inválido")
            ' Focus goes back to the offending box and its text is selected, so the next typing
            ' replaces the bad value.
            sender.focus()
            sender.selectAll()
        End If
    End Sub

#End Region

#End Region

End Class
