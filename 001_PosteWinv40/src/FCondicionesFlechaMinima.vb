' A modal dialog for editing temperature, wind and ice values for zones A, B, C and U, each taken
' from the first entry of that zone's list in a conditions object passed in by the caller.
' ShowDialog stores that object, Cargar copies its values into twelve text boxes, and the Aceptar
' button checks that every box is numeric before Guardar writes the values back and the dialog
' returns OK. Key presses are filtered as the user types, and each box is checked again when it
' loses focus. A failed check sets a flag that cancels the next tab change, so focus stays on the
' bad box.
Option Compare Text

Imports MClases_Genericas

Public Class FCondicionesFlechaMinima
    ''' <summary>
    ''' Set by ShowDialog before Cargar runs. Cargar and Guardar both read and write through it, so
    ''' it must not be Nothing when either is called.
    ''' </summary>
    Private condFlechaMinima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad = Nothing
    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load, so showing the same form instance again
    ''' does not scale it a second time.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Set by ValidarNumerico when a box fails its check and cleared by TabZonas_Deselecting, so
    ''' exactly one tab change is blocked per failure.
    ''' </summary>
    Private desSelTab As Boolean = False
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Cargar runs before MyBase.ShowDialog, so the boxes are filled before Load fires. Each zone
    ''' list must have at least one entry, or the (0) index throws. The result is OK only when
    ''' BAceptar_Click sets it.
    ''' </summary>
    Public Shadows Function ShowDialog(ByRef condFlechaMinima As MClases_Genericas.CCondicionesTraccionOFlechasOTendidosOAngDesvCad) As DialogResult
        Me.condFlechaMinima = condFlechaMinima
        Cargar()

        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        ' Values reach the Text properties by implicit conversion, so a number is shown in the
        ' current culture's format.
        TBTemperaturaZonaA.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).GetTemperatura
        TBVientoZonaA.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).GetViento
        TBHieloZonaA.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).GetHielo

        TBTemperaturaZonaB.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).GetTemperatura
        TBVientoZonaB.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).GetViento
        TBHieloZonaB.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).GetHielo

        TBTemperaturaZonaC.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).GetTemperatura
        TBVientoZonaC.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).GetViento
        TBHieloZonaC.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).GetHielo

        TBTemperaturaZonaU.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).GetTemperatura
        TBVientoZonaU.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).GetViento
        TBHieloZonaU.Text = condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).GetHielo
        ' If the first tab is already selected, SelectedIndexChanged does not fire, so the next
        ' line sets focus explicitly.
        TabZonas.SelectedIndex = 0
        Me.TBTemperaturaZonaA.Select()
    End Sub

    Private Sub Guardar()
        ' CDbl throws on a non-numeric field, so BAceptar_Click checks every field is numeric
        ' before calling this.
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).SetTemperatura(CDbl(TBTemperaturaZonaA.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).SetViento(CDbl(TBVientoZonaA.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(0).SetHielo(CDbl(TBHieloZonaA.Text))

        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).SetTemperatura(CDbl(TBTemperaturaZonaB.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).SetViento(CDbl(TBVientoZonaB.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(0).SetHielo(CDbl(TBHieloZonaB.Text))

        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).SetTemperatura(CDbl(TBTemperaturaZonaC.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).SetViento(CDbl(TBVientoZonaC.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(0).SetHielo(CDbl(TBHieloZonaC.Text))

        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).SetTemperatura(CDbl(TBTemperaturaZonaU.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).SetViento(CDbl(TBVientoZonaU.Text))
        condFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU(0).SetHielo(CDbl(TBHieloZonaU.Text))
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' When any box is not numeric, the sub exits without saving and the dialog stays open.
        If Not MFuncionesGenericas.CajasConNumero(TBTemperaturaZonaA, TBVientoZonaA, TBHieloZonaA, TBTemperaturaZonaB, TBVientoZonaB, TBHieloZonaB, TBTemperaturaZonaC, TBVientoZonaC, TBHieloZonaC, TBTemperaturaZonaU, TBVientoZonaU, TBHieloZonaU) Then Exit Sub
        Guardar()
        ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TabZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabZonas.SelectedIndexChanged
        Select Case TabZonas.SelectedIndex
            Case 0
                Me.TBTemperaturaZonaA.Focus()
            Case 1
                Me.TBTemperaturaZonaB.Focus()
            Case 2
                Me.TBTemperaturaZonaC.Focus()
            ' Index 3 and any index past it focus zone U.
            Case Else
                Me.TBTemperaturaZonaU.Focus()
        End Select
    End Sub

    Private Sub FCondicionesFlechaMinima_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' The fade-in runs on every Load, while scaling runs only on the first.
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBVientoZonaC.KeyPress, TBVientoZonaB.KeyPress, TBVientoZonaA.KeyPress, TBTemperaturaZonaC.KeyPress, TBTemperaturaZonaB.KeyPress, TBTemperaturaZonaA.KeyPress, TBHieloZonaC.KeyPress, TBHieloZonaB.KeyPress, TBHieloZonaA.KeyPress, TBVientoZonaU.KeyPress, TBTemperaturaZonaU.KeyPress, TBHieloZonaU.KeyPress
        'Para usar coma en lugar de punto
        If e.KeyChar = "." Then
            ' Swapping the key turns a typed "12.5" into "12,5", so the decimal separator is
            ' always entered as a comma.
            e.KeyChar = ","
        Else
            ' Only temperature boxes accept '-', for negative values. Because '-' is allowed at
            ' any position, text such as "1-2" can be typed and is rejected later by
            ' ValidarNumerico.
            If sender Is TBTemperaturaZonaA OrElse sender Is TBTemperaturaZonaB OrElse sender Is TBTemperaturaZonaC OrElse sender Is TBTemperaturaZonaU Then
                'Temperatura
                If e.KeyChar <> "," AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            Else
                'Condiciones flecha minima
                If e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles TBVientoZonaC.Leave, TBVientoZonaB.Leave, TBVientoZonaA.Leave, TBTemperaturaZonaC.Leave, TBTemperaturaZonaB.Leave, TBTemperaturaZonaA.Leave, TBHieloZonaC.Leave, TBHieloZonaB.Leave, TBHieloZonaA.Leave, TBVientoZonaU.Leave, TBTemperaturaZonaU.Leave, TBHieloZonaU.Leave
        ' The check is skipped while Cancelar has focus, so the user can cancel without first
        ' fixing the box. An empty box fails IsNumeric and shows the message.
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' sender is typed Object, so Focus and SelectAll are late-bound calls on the text box
            ' that raised Leave.
            sender.focus()
            sender.selectAll()
            desSelTab = True
        Else
            desSelTab = False
        End If
    End Sub

    Private Sub TabZonas_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabZonas.Deselecting
        If desSelTab Then
            ' The flag is cleared here so that only the tab change right after a failure is
            ' cancelled.
            desSelTab = False
            e.Cancel = True
        End If
    End Sub

    Private Sub FCondicionesFlechaMinima_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including Cancelar and the window's close button, not only after
        ' Aceptar.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
End Class
