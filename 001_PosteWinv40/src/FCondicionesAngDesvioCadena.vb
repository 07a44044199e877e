' Edits a CCondicionesAnguloDesvioCadena object: temperature, wind and ice for the tense condition
' and a separate wind value for each of zones A, B, C and U, plus one maximum chain deviation
' angle. The caller passes the object to ShowDialog, which stores it and fills the boxes through
' Cargar before showing the form modally. Only when Aceptar passes the numeric check does Guardar
' write every box back into that same object, and the result becomes OK. Key filtering turns '.'
' into ',' and limits which characters can be typed. Leaving a box with non-numeric text shows an
' error, refocuses the box and sets desSelTab, which TabZonas_Deselecting uses to block one tab
' switch.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas

''' <summary>
''' Modal dialog whose values reach the caller only through the object given to ShowDialog; the form
''' keeps no copy of the values beyond its text boxes.
''' </summary>
Public Class FCondicionesAngDesvioCadena

    ''' <summary>
    ''' Object being edited, set only by ShowDialog; Cargar and Guardar dereference it, so
    ''' ShowDialog must run before either of them.
    ''' </summary>
    Private condicionesAngDesvCadena As CCondicionesAnguloDesvioCadena = Nothing
    Private esPrimeraVez As Boolean = True 'Variable usada para, sólo en la primera carga, redimensionar el formulario a la resolución actual  (soluciona BUG de la librería)
    ''' <summary>
    ''' Set to True by ValidarNumerico when a box fails the check, and cleared by a valid Leave or
    ''' when TabZonas_Deselecting consumes it.
    ''' </summary>
    Private desSelTab As Boolean = False  'Variable usada para saber cuando pasar el foco al control TabControl
    
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' AllPaintingInWmPaint, DoubleBuffer and UserPaint are set together so the form paints
        ' through an off-screen buffer, which reduces flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Overloads this ShowDialog with a parameter, so callers must pass the conditions object. Only
    ''' its reference is kept, and edits are written straight into it by Guardar. Cancelling leaves
    ''' it unchanged because Guardar is never reached.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef condicionesAngDesvCadena As CCondicionesAnguloDesvioCadena) As DialogResult
        Me.condicionesAngDesvCadena = condicionesAngDesvCadena
        Cargar()
        Return MyBase.ShowDialog()
    End Function


    ''' <summary>
    ''' Copies each getter's value into its box; the assignment to Text converts any non-string
    ''' value to text.
    ''' </summary>
    Private Sub Cargar()
        Me.TBTemperaturaZonaA.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.GetTemperatura()
        Me.TBVientoCondTenseZonaA.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.GetViento()
        Me.TBHieloZonaA.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.GetHielo()
        Me.TBVientoCondVientoZonaA.Text = condicionesAngDesvCadena.GetCondicionVientoZonaA()

        Me.TBTemperaturaZonaB.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.GetTemperatura()
        Me.TBVientoCondTenseZonaB.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.GetViento()
        Me.TBHieloZonaB.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.GetHielo()
        Me.TBVientoCondVientoZonaB.Text = condicionesAngDesvCadena.GetCondicionVientoZonaB()

        Me.TBTemperaturaZonaC.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.GetTemperatura()
        Me.TBVientoCondTenseZonaC.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.GetViento()
        Me.TBHieloZonaC.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.GetHielo()
        Me.TBVientoCondVientoZonaC.Text = condicionesAngDesvCadena.GetCondicionVientoZonaC()

        Me.TBTemperaturaZonaU.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.GetTemperatura()
        Me.TBVientoCondTenseZonaU.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.GetViento()
        Me.TBHieloZonaU.Text = condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.GetHielo()
        Me.TBVientoCondVientoZonaU.Text = condicionesAngDesvCadena.GetCondicionVientoZonaU()

        Me.TBAnguloMaxDesvioCadena.Text = condicionesAngDesvCadena.GetAnguloMaximoDesvioCadena()

        ' Opens on the zone A tab with its temperature box focused, whatever tab was active when
        ' the dialog was last used.
        Me.TabZonas.SelectedIndex = 0
        TBTemperaturaZonaA.Select()
    End Sub

    ''' <summary>
    ''' Passes the raw Text of each box to the matching setter, in the same zone order as Cargar. It
    ''' relies on BAceptar_Click having checked all seventeen boxes first.
    ''' </summary>
    Private Sub Guardar()
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.SetTemperatura(Me.TBTemperaturaZonaA.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.SetViento(Me.TBVientoCondTenseZonaA.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaA.SetHielo(Me.TBHieloZonaA.Text)
        condicionesAngDesvCadena.SetCondicionVientoZonaA(Me.TBVientoCondVientoZonaA.Text)

        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.SetTemperatura(Me.TBTemperaturaZonaB.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.SetViento(Me.TBVientoCondTenseZonaB.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaB.SetHielo(Me.TBHieloZonaB.Text)
        condicionesAngDesvCadena.SetCondicionVientoZonaB(Me.TBVientoCondVientoZonaB.Text)

        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.SetTemperatura(Me.TBTemperaturaZonaC.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.SetViento(Me.TBVientoCondTenseZonaC.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaC.SetHielo(Me.TBHieloZonaC.Text)
        condicionesAngDesvCadena.SetCondicionVientoZonaC(Me.TBVientoCondVientoZonaC.Text)

        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.SetTemperatura(Me.TBTemperaturaZonaU.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.SetViento(Me.TBVientoCondTenseZonaU.Text)
        condicionesAngDesvCadena.GetListaCondTenseAngDesvZonaU.SetHielo(Me.TBHieloZonaU.Text)
        condicionesAngDesvCadena.SetCondicionVientoZonaU(Me.TBVientoCondVientoZonaU.Text)

        condicionesAngDesvCadena.SetAnguloMaximoDesvioCadena(Me.TBAnguloMaxDesvioCadena.Text)
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' If CajasConNumero returns False for the seventeen boxes, the handler returns without
        ' saving, so the dialog stays open and the object is untouched.
        If Not MFuncionesGenericas.CajasConNumero(TBTemperaturaZonaA, TBVientoCondTenseZonaA, TBHieloZonaA, TBVientoCondVientoZonaA, TBTemperaturaZonaB, TBVientoCondTenseZonaB, TBHieloZonaB, TBVientoCondVientoZonaB, TBTemperaturaZonaC, TBVientoCondTenseZonaC, TBHieloZonaC, TBVientoCondVientoZonaC, TBTemperaturaZonaU, TBVientoCondTenseZonaU, TBHieloZonaU, TBVientoCondVientoZonaU, TBAnguloMaxDesvioCadena) Then Exit Sub
        Guardar()
        ' Assigning DialogResult on a modal form closes it and makes ShowDialog return OK. Guardar
        ' runs first, so the object is already updated when the caller sees OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TabZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabZonas.SelectedIndexChanged
        ' Indexes 0, 1 and 2 map to zones A, B and C. Every other index, such as 3 for zone U,
        ' takes Case Else, so a tab added later would also move focus to the zone U box.
        Select Case Me.TabZonas.SelectedIndex
            Case 0
                TBTemperaturaZonaA.Focus()
            Case 1
                TBTemperaturaZonaB.Focus()
            Case 2
                TBTemperaturaZonaC.Focus()
            Case Else
                TBTemperaturaZonaU.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' EscalarFormulario runs only on the first Load of this instance because esPrimeraVez is then
    ''' cleared. FormFade "in" runs on every Load and pairs with the "out" call in FormClosing.
    ''' </summary>
    Private Sub FCondicionesAngDesvioCadena_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cambiamos el tamaño del formulario en función de la resolución de pantalla, solo la primera vez.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub


    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBTemperaturaZonaA.KeyPress, _
                                                                                                                                    TBTemperaturaZonaB.KeyPress, _
                                                                                                                                    TBTemperaturaZonaC.KeyPress, _
                                                                                                                                    TBTemperaturaZonaU.KeyPress, _
                                                                                                                                    TBVientoCondVientoZonaA.KeyPress, _
                                                                                                                                    TBVientoCondVientoZonaB.KeyPress, _
                                                                                                                                    TBVientoCondVientoZonaC.KeyPress, _
                                                                                                                                    TBVientoCondVientoZonaU.KeyPress, _
                                                                                                                                    TBHieloZonaA.KeyPress, _
                                                                                                                                    TBHieloZonaB.KeyPress, _
                                                                                                                                    TBHieloZonaC.KeyPress, _
                                                                                                                                    TBHieloZonaU.KeyPress, _
                                                                                                                                    TBVientoCondTenseZonaA.KeyPress, _
                                                                                                                                    TBVientoCondTenseZonaB.KeyPress, _
                                                                                                                                    TBVientoCondTenseZonaC.KeyPress, _
                                                                                                                                    TBVientoCondTenseZonaU.KeyPress, _
                                                                                                                                    TBAnguloMaxDesvioCadena.KeyPress
        ' Rewrites a typed '.' as ',' so that typing 1, 2, '.', 5 gives "12,5". The early exit
        ' skips the filter below, which would allow ',' anyway.
        If e.KeyChar = "." Then
            e.KeyChar = ","
            Exit Sub
        End If

        ' Only the four temperature boxes accept '-', so negative values can be typed there alone.
        ' Backspace is let through so editing still works, and any other rejected key is dropped
        ' by setting Handled.
        If sender Is Me.TBTemperaturaZonaA Or sender Is Me.TBTemperaturaZonaB Or sender Is Me.TBTemperaturaZonaC Or sender Is Me.TBTemperaturaZonaU Then
            If e.KeyChar <> "," And e.KeyChar <> "-" And e.KeyChar <> vbBack And Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        Else
            If e.KeyChar <> "," And e.KeyChar <> vbBack And Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the whole text on Leave, since KeyPress filtering does not cover pasted text or a
    ''' '-' typed in an odd place. Empty text fails IsNumeric, so leaving a cleared box also raises
    ''' the error. The check is skipped when Cancelar has focus, so the user can cancel with an
    ''' invalid value in a box. sender is used late-bound through Text, focus and selectAll.
    ''' </summary>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBTemperaturaZonaA.Leave, _
                                                                                                TBTemperaturaZonaB.Leave, _
                                                                                                TBTemperaturaZonaC.Leave, _
                                                                                                TBTemperaturaZonaU.Leave, _
                                                                                                TBVientoCondVientoZonaA.Leave, _
                                                                                                TBVientoCondVientoZonaB.Leave, _
                                                                                                TBVientoCondVientoZonaC.Leave, _
                                                                                                TBVientoCondVientoZonaU.Leave, _
                                                                                                TBHieloZonaA.Leave, _
                                                                                                TBHieloZonaB.Leave, _
                                                                                                TBHieloZonaC.Leave, _
                                                                                                TBHieloZonaU.Leave, _
                                                                                                TBVientoCondTenseZonaA.Leave, _
                                                                                                TBVientoCondTenseZonaB.Leave, _
                                                                                                TBVientoCondTenseZonaC.Leave, _
                                                                                                TBVientoCondTenseZonaU.Leave, _
                                                                                                TBAnguloMaxDesvioCadena.Leave

        'Si se ha seleccionado el botón Cancelar entonces no se chequea este evento
        If Not Me.BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            ' The message is modal, so focus is restored only after the user dismisses it.
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' Returns focus to the failing box and selects its whole text, so the next keystroke
            ' replaces the invalid value.
            sender.focus()
            sender.selectAll()

            ' Tells a following TabZonas_Deselecting to cancel the tab change, so the user stays
            ' on the tab with the invalid box.
            desSelTab = True

        Else

            ' Cleared on a valid Leave, so an earlier failure cannot block a later, legitimate tab
            ' change.
            desSelTab = False

        End If
    End Sub

    ''' <summary>
    ''' Cancels a single tab switch and resets the flag at once, so one failed validation blocks one
    ''' switch. The flag stays set until it is consumed here or a valid Leave clears it.
    ''' </summary>
    Private Sub TabZonas_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabZonas.Deselecting
        If desSelTab Then
            desSelTab = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs however the form closes, whether through OK, Cancel or the title bar. It never cancels
    ''' the close, so the fade-out always runs before the form goes away.
    ''' </summary>
    Private Sub FCondicionesAngDesvioCadena_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")
    End Sub
End Class
