Option Compare Text

Public Class FAnguloLinea

    ' --------- GESTION DE VARIABLES GLOBALES (ALCANCE A NIVEL DE FORMULARIO)  ---------

    ''' <summary>
    ''' Variable "boolean" para controlar si es la primera vez que se muestra el formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private esPrimeraVez As Boolean = True


    ' --------- PROCEDIMIENTOS PRIVADOS AL FORMULARIO ---------

    ''' <summary>
    ''' Constructor del formulario <c>FAnguloLinea</c>.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Inicializacion de los componentes del formulario "FAnguloLinea"
        InitializeComponent()
        ' Codigo agregado para evitar parpadeo en el control
        SetStyle(ControlStyles.AllPaintingInWmPaint + ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary> 
    ''' Se define un método sobrecargado para mostrar el formulario "FAnguloLinea" en modo "dialog". Donde se añade
    ''' como argumento el ángulo de la linea que se quiere averiguar o modificar.
    ''' </summary>
    ''' <param name="angulo">Elemento de tipo "double" que contiene el angulo que puede modificarse.</param>
    ''' <returns>Se devuelve un valor "object" como resultado del formulario <c>FAnguloLinea</c>.</returns>
    ''' <remarks>Sin requisitos previos</remarks>
    Public Shadows Function ShowDialog(ByVal angulo As Double) As Object
        ' Visualizacion del formulario en modo "dialog"
        TBAngulo.Text = angulo
        ' The text is set before showing, so TextChanged brings the incoming angle into range and
        ' Load then selects it.
        Dim resultado As DialogResult = MyBase.ShowDialog()
        ' A cancelled dialog keeps the angle it was given: the crossing editor reads this box again.
        If resultado <> Windows.Forms.DialogResult.OK Then TBAngulo.Text = angulo
        Return resultado

    End Function

    ''' <summary>
    ''' Se comprueba las condiciones del valor del ángulo cuando se aceptan los cambios del formulario.
    ''' </summary>
    ''' <returns>Valor logico que indica si se ha aceptado el ángulo en el formulario.</returns>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Function VerificaAngulo() As Boolean

        ' Inicializo indicador de validacion de longitud
        Dim resultadoComprobacion As Boolean = False

        If String.IsNullOrEmpty(TBAngulo.Text) Then
            ' Marca de vacío.
            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", LAngulo.Text), MsgBoxStyle.Critical, "Dato incompleto")

        ElseIf Not IsNumeric(TBAngulo.Text) Then
            ' Control de que no es un valor numerico.
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAngulo.Text), MsgBoxStyle.Critical, "Dato erróneo")
        Else
            ' Cualquier otro caso
            resultadoComprobacion = True
        End If
        Return resultadoComprobacion
    End Function

    ''' <summary>
    ''' Acciones a efectuar cuando se carga el formulario.
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento "Load".</param>
    ''' <param name="e">Parametro que almacena los argumentos del evento "Load" sobre el formulario "FAnguloLinea".</param>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Sub FAnguloLinea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Posiciono el foco de escritura en el cuadro de texto "TBAngulo".
        TBAngulo.Select()
        ' Selecting the whole text means the first key typed replaces the preset angle.
        TBAngulo.SelectAll()
        ' Ajuste del formulario al tamaño de la pantalla
        If esPrimeraVez Then
            ' Load can run more than once for the same instance, and the flag makes sure the
            ' scaling is applied only once.
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Acciones a efectuar cuando se pulsa cualquier tecla dentro del Textbox para validar su entrada.
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento "KeyPress".</param>
    ''' <param name="e">Parametro que almacena los argumentos del evento "KeyPess" al pulsar una tecla en el "TextBox" que contiene el angulo.</param>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBAngulo.KeyPress

        ' A typed point becomes a comma, so the comma is the only decimal separator that ends up
        ' in the box.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf (e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back)) AndAlso Not Char.IsNumber(e.KeyChar) Then
            ' Ignoro las teclas
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Acciones cuando el angulo es modificado.
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento "textChanged".</param>
    ''' <param name="e">Argumentos del evento "TextChanged" para el "TextBox" que contiene el ángulo.</param>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Sub AnguloModificado(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAngulo.TextChanged

        ' A minus sign cannot be typed, so negative values can only come from the angle passed to
        ' ShowDialog.
        If IsNumeric(sender.Text) Then
            ' Ajusto el ángulo en la dirección contraria a las agujas del reloj.
            If CDbl(sender.text) < 0 Then
                ' Assigning Text fires TextChanged again, so this repeats until the value lands in
                ' range; 400 becomes 220 and then 40, and -30 becomes 150. Each pass rounds to two
                ' decimals, so 200,456 becomes 20,46. Values of exactly 0 or 180 are left as they
                ' are.
                sender.text = Math.Round(CDbl(sender.text) + 180, 2)
            ElseIf CDbl(sender.text) > 180 Then
                sender.text = Math.Round(CDbl(sender.text) - 180, 2)
            Else
                ' No paso nada
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acciones a efectuar cuando se pierde el foco sobre los controles del formulario. Dichos objetos realizan 
    ''' la pérdida del foco al ser tabulados o pulsados con el ratón, y el control actual pierde el foco.
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento "Leave".</param>
    ''' <param name="e">Parametro que almacena los argumentos del evento "leave" sobre el formulario "FAnguloLinea".</param>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAngulo.Leave

        ' Compruebo si el valor del control contiene caracteres no numéricos
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' The focus goes back to the box with its text selected, so the user cannot leave it
            ' while the value is invalid.
            sender.focus()
            sender.selectAll()
        End If

    End Sub

    Private Sub FAnguloLinea_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This runs on every close, whether the user accepts or cancels.
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Acciones a efectuar cuando se pulsa el botón "BAceptar".
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento "Click".</param>
    ''' <param name="e">Parametro que almacena los argumentos del evento "click" sobre el formulario "FAnguloLinea".</param>
    ''' <remarks>Sin requisitos previos</remarks>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Only an accepted angle closes the dialog: a refused one keeps it open.
        If VerificaAngulo() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
