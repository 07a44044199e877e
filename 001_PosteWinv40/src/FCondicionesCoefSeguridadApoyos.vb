Option Compare Text

Public Class FCondicionesCoefSeguridadApoyos

#Region " DECLARACIONES "

    Private coeficienteSeguridadApoyos As CCoeficienteSeguridadApoyos = Nothing
    Private esPrimeraVez As Boolean = True

#End Region

#Region " CONSTRUCTOR "

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Activar Doble buffer.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

#End Region

#Region " PROPIEDADES "


#End Region

#Region " METODOS "

    ''' <summary>
    ''' Abre un cuadro de diálogo modal.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef coeficienteSeguridadApoyos As CCoeficienteSeguridadApoyos) As DialogResult

        ' Keep the caller's object. Guardar writes the edited values back into this same object.
        Me.coeficienteSeguridadApoyos = coeficienteSeguridadApoyos

        ' The text boxes are filled before the dialog opens, so Load can select the first box with
        ' its value already in it.
        Cargar()

        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Carga los datos de la base de datos hacia la capa de presentación.
    ''' </summary>
    Private Sub Cargar()

        TBHipNormalSegNormalCs.Text = coeficienteSeguridadApoyos.GetCoefHipNormalSegNormal()
        TBHipNormalSegReforzadaCs.Text = coeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada()
        TBHipAnormalesCs.Text = coeficienteSeguridadApoyos.GetCoefHipAnormal()

    End Sub

    ''' <summary>
    ''' Guarda los datos de la capa de presentación hacia la base de datos.
    ''' </summary>
    Private Sub Guardar()

        coeficienteSeguridadApoyos.SetCoefHipNormalSegNormal(TBHipNormalSegNormalCs.Text)
        coeficienteSeguridadApoyos.SetCoefHipNormalSegReforzada(TBHipNormalSegReforzadaCs.Text)
        coeficienteSeguridadApoyos.SetCoefHipAnormal(TBHipAnormalesCs.Text)

    End Sub

#End Region

#Region " EVENTOS "

    ''' <summary>
    ''' Guarda los datos cuando se pulsa el botón Aceptar.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click

        ' Values are saved before DialogResult is set, because setting it closes the form.
        Guardar()
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Carga las condiciones cuando se carga el formulario.
    ''' </summary>
    Private Sub FCoeficienteSeguridadApoyos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Selecting all the text lets typing replace the current value.
        TBHipNormalSegNormalCs.Select()
        TBHipNormalSegNormalCs.SelectAll()

        ' Scaling is done only on the first Load, so showing the same instance again does not
        ' scale it twice.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

    End Sub

    ''' <summary>
    ''' Provoca un evento cuando hay que validar un caracter introducido por el usuario.
    ''' </summary>
    Private Sub ValidarCaracter(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBHipNormalSegNormalCs.KeyPress, _
                                                                                                        TBHipNormalSegReforzadaCs.KeyPress, _
                                                                                                        TBHipAnormalesCs.KeyPress
        ' A typed "." becomes ",". Only digits, the comma and backspace get through, so the
        ' decimal separator is always a comma.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
            ' Marking the key as handled throws it away.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Provoca un evento cuando se está validando si el dato es númerico.
    ''' </summary>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles TBHipNormalSegNormalCs.Leave, _
                                                                                        TBHipNormalSegReforzadaCs.Leave, _
                                                                                        TBHipAnormalesCs.Leave

        ' Si el formulario ha dejado de estar activo y el control ya no tiene el foco ...
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            ' The field keeps the focus until its value is numeric. The check is skipped when
            ' Cancel has the focus, so the dialog can still be cancelled with a bad value.
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If

    End Sub

    ''' <summary>
    ''' Cierra el formulario.
    ''' </summary>
    Private Sub FCondicionesCoefSeguridadApoyos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Ocultar formulario.
        FormFade(Me, "out")

    End Sub

#End Region

End Class
