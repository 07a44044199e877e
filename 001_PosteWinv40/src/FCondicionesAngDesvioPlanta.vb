' Lets the user edit the temperature, wind and ice values of one condition object in a modal
' dialog. ShowDialog stores the condition and calls Cargar to copy its values into the three text
' boxes. Accept checks the boxes, then Guardar writes the text back through the same stored
' reference. Key filtering and a check on leaving each box keep the entries numeric.
Option Compare Text
Public Class FCondicionesAngDesvioPlanta
    Dim condAnguloDesvioPlanta As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
    Dim esPrimeraVez As Boolean = True

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

        'Añade cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Function ShowDialog(ByRef condAnguloDesvioPlanta As CCondicionTraccionOFlechasOTendidoOAngDesvCad) As DialogResult
        ' Guardar later writes to this stored object, so it must be set before Cargar runs.
        Me.condAnguloDesvioPlanta = condAnguloDesvioPlanta
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub Cargar()
        'Llena los datos en el diálogo
        TBTemperatura.Text = condAnguloDesvioPlanta.GetTemperatura
        TBViento.Text = condAnguloDesvioPlanta.GetViento()
        TBHielo.Text = condAnguloDesvioPlanta.GetHielo()

        'Selecciona el primer TB
        TBTemperatura.Select()
    End Sub

    Private Sub Guardar()
        'Actualizar la condición con los datos del diálogo
        condAnguloDesvioPlanta.SetTemperatura(TBTemperatura.Text)
        condAnguloDesvioPlanta.SetViento(TBViento.Text)
        condAnguloDesvioPlanta.SetHielo(TBHielo.Text)
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' If any box is not numeric, the dialog stays open and the condition is left unchanged.
        If Not MFuncionesGenericas.CajasConNumero(TBTemperatura, TBViento, TBHielo) Then Exit Sub
        Guardar()
        ' Setting DialogResult closes the modal form, so ShowDialog returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ValidaNumeros(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBTemperatura.KeyPress, TBViento.KeyPress, TBHielo.KeyPress
        'Cambiar el . por coma
        If (e.KeyChar = ".") Then
            ' The period becomes a comma, so typing "-12.5" in temperature gives "-12,5".
            e.KeyChar = ","
        Else
            If sender Is TBTemperatura Then
                'Permite recibir signo -
                If (e.KeyChar <> "," AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar)) Then
                    e.Handled = True
                End If
            Else
                'No está permitido el signo -
                If (e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar)) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBTemperatura.Leave, TBViento.Leave, TBHielo.Leave
        ' The check is skipped while Cancel has focus, so the dialog can be cancelled without a
        ' valid number.
        If Not BCancelar.Focused Then
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", vbCritical, "Valor inválido")
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub

    Private Sub FCondicionesAnguloDesvioPlanta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The flag keeps EscalarFormulario from running more than once for this instance.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    Private Sub FCondicionesAngDesvioPlanta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub
End Class
