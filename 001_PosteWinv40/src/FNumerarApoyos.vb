Option Compare Text

Public Class FNumerarApoyos

    '' <summary>Bool.
    '' False: el formulario ha aparecido ya por primera vez.
    '' True: si el formulario se muestra por primera vez.
    '' Usado para realizar ajustes en el formulario que solo tiene que realizarse una vez </summary>
    Private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Constructor.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' Estilo para eliminar problemas en las transiciones: parpadeos.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Carga del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FNumerarApoyos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Introducimos valores por defecto
        Me.TBPrimerIdentificador.Text = "1"
        Me.RBAscendente.Checked = True

        ' solucionar problemas de foco  
        Me.TBPrimerIdentificador.Select()
        ' The default "1" is selected, so typing replaces it.
        Me.TBPrimerIdentificador.SelectAll()

        ' Scaling runs only on the first Load of this instance; the flag is cleared right after.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Aplicar la transpariencia de tipo fade in (aparición suave)
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Evento leave del identificador
    ''' Validamos que se ha insertado un número
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarNumerico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPrimerIdentificador.Leave
        ' Validation is skipped when focus is moving to Cancel, so the user can close the dialog
        ' without first fixing an invalid value.
        If Not Me.BCancelar.Focused _
           AndAlso _
           Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' Focus is returned to the box, so the user stays on the field until the value is
            ' numeric.
            sender.focus()
            sender.selectAll()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Evento keyPress del identificador
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBPrimerIdentificador.KeyPress
        ' Control characters pass so Backspace and editing keys work. Pasted text and a misplaced
        ' minus sign get through here; the Leave check rejects them.
        If ((Not e.KeyChar = "-") And Not (Char.IsNumber(e.KeyChar)) And Not (Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Evento FormClosing Salida del formulario
    ''' </summary>
    Private Sub FNumerarApoyos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Aplicar la transpariencia de tipo fade out (desaparición suave)
        FormFade(Me, "out")
    End Sub
End Class
