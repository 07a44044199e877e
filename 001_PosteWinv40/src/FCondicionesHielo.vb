Option Compare Text

''' <summary>
''' Edits a CCondicionesHielo passed to ShowDialog. The values are written back only when Aceptar is
''' pressed; Cancel leaves the object as it was.
''' </summary>
Public Class FCondicionesHielo

#Region "Variables miembro"

    ''' <summary>
    ''' Objeto de la clase CCondicionesHielo en el que se guardaran los valores de las condiciones hielo
    ''' </summary>
    ''' <remarks></remarks>
    Private condicionesHielo As MClases_Genericas.CCondicionesHielo = Nothing

    ''' <summary>
    ''' Booleano auxiliar que indica si el formulario se carga por primera vez
    ''' </summary>
    ''' <remarks></remarks>
    Private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Booleano auxiliar que va a servir para impedir que se produzca el evento de deselección del tab
    ''' </summary>
    ''' <remarks></remarks>
    Private desSelTab As Boolean = False

#End Region

#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' Sobrecarga del método ShowDialog basada en pasar por referencia un objeto de la clase CCondicionesHielo que va a ser 
    ''' modificado si pulsamos en Aceptar con las modificaciones que hubiera realizado el usuario.
    ''' </summary>
    ''' <param name="condicionesHielo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowDialog(ByRef condicionesHielo As MClases_Genericas.CCondicionesHielo) As DialogResult

        ' Must be set before Cargar, which reads from it; a Nothing argument fails there.
        Me.condicionesHielo = condicionesHielo

        ' Runs on every show, replacing the designer default "750" with the object's values.
        Me.Cargar()

        Return MyBase.ShowDialog()

    End Function

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Se encarga de asignar a cada control el correspondiente valor del objeto de la clase CCondicionesHielo que se ha pasado.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Cargar()

        TBPesoVolumetricoHielo.Text = condicionesHielo.GetPesoVolumetricoHielo()
        TBSobreCargaZonaA.Text = condicionesHielo.GetSobreCargaZonaA()
        TBSobreCargaZonaB.Text = condicionesHielo.GetSobreCargaZonaB()
        TBSobreCargaZonaC.Text = condicionesHielo.GetSobreCargaZonaC()
        TBSobreCargaZonaU.Text = condicionesHielo.GetSobreCargaZonaU()
        ' Each show starts on the zone A tab with its field focused.
        TabZonas.SelectedIndex = 0
        TBSobreCargaZonaA.Select()

    End Sub

    ''' <summary>
    ''' Se encarga de dar valores al objeto de la clase CCondiciones hielo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Guardar()

        ' The setters receive the raw text, which on Leave is checked only with IsNumeric.
        condicionesHielo.SetSobreCargazonaA(TBSobreCargaZonaA.Text)
        condicionesHielo.SetSobreCargazonaB(TBSobreCargaZonaB.Text)
        condicionesHielo.SetSobreCargazonaC(TBSobreCargaZonaC.Text)
        condicionesHielo.SetSobreCargazonaU(TBSobreCargaZonaU.Text)
        condicionesHielo.SetPesoVolumetricoHielo(TBPesoVolumetricoHielo.Text)

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Al hacer clic en Aceptar se guarda el objeto de la clase CCondicionesHielo y se cierra el formulario 
    ''' estableciendo su resultado del dialogo como "OK".
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If Not MFuncionesGenericas.CajasConNumero(TBSobreCargaZonaA, TBSobreCargaZonaB, TBSobreCargaZonaC, TBSobreCargaZonaU, TBPesoVolumetricoHielo) Then Exit Sub

        Me.Guardar()
        ' Guardar runs before the dialog closes. The Cancel path never calls it.
        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub

    ''' <summary>
    ''' Al cambiar la pestaña se pone el foco en el respectivo TextBox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TabZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabZonas.SelectedIndexChanged

        Select Case TabZonas.SelectedIndex
            Case 0
                TBSobreCargaZonaA.Focus()
            Case 1
                TBSobreCargaZonaB.Focus()
            Case 2
                TBSobreCargaZonaC.Focus()
            ' Covers index 3, the user zone, since there are only four tabs.
            Case Else
                TBSobreCargaZonaU.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Al cargarse por primera vez el formulario se escala en función de la resolución actual del monitor y se ejecuta
    ''' el típico efecto fade-in de aparición del formulario.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FCondicionesHielo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Scaling runs only on the first load; later ShowDialog calls on the same instance skip
        ' it.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")

    End Sub

    ''' <summary>
    ''' Admite en todos los controles los caracteres numéricos, la coma y la tecla retroceso
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBSobreCargaZonaA.KeyPress, TBSobreCargaZonaC.KeyPress, TBSobreCargaZonaU.KeyPress, TBSobreCargaZonaB.KeyPress, TBPesoVolumetricoHielo.KeyPress

        ' A typed period becomes a comma, so the decimal separator entered is always a comma.
        If CStr(e.KeyChar) = "." Then e.KeyChar = ","    'Si tecleamos un punto lo transforma en coma.

        ' Only digits, the comma and Backspace pass. Several commas can still be typed, and
        ' ValidarNumerico rejects that text on Leave.
        If CStr(e.KeyChar) <> "," AndAlso CStr(e.KeyChar) <> Chr(Keys.Back) AndAlso _
           Not Char.IsNumber(e.KeyChar) Then

            e.Handled = True    'Si NO es un numero o una coma, ignorar lo que se ha tecleado o pulsado.
        End If

    End Sub


    ''' <summary>
    ''' Verifica que sea un valor numérico valido
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarNumerico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSobreCargaZonaA.Leave, TBSobreCargaZonaC.Leave, TBSobreCargaZonaU.Leave, TBSobreCargaZonaB.Leave, TBPesoVolumetricoHielo.Leave

        ' Validation is skipped while Cancel has focus, so the user can cancel without first
        ' fixing invalid text. Text that fails IsNumeric shows the message, refocuses the field
        ' and sets desSelTab so the next tab change is blocked.
        If Not BCancelar.Focused _
            AndAlso Not BCancelar.Focused _
            AndAlso Not IsNumeric(sender.Text) Then
            'Mostramos mensaje advertencia
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' funcion que enfoca el campo que contiene valores numericos
            sender.focus()
            'selecionamos el contenido del mismo
            sender.selectAll()
            'Desactivamos la deselección del tab
            desSelTab = True
        Else
            ' A valid value clears the flag so an earlier failure does not keep blocking tab
            ' changes.
            desSelTab = False
        End If

    End Sub

    ''' <summary>
    ''' Evita que se pueda cambiar de tab si ha habido algún error en la validación de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TabZonas_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabZonas.Deselecting

        ' The flag is used once. It is cleared here, so only the one tab change right after a
        ' failed validation is cancelled.
        If desSelTab Then
            desSelTab = False
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Al cerrarse el formulario se ejecuta un efecto fade-out.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FCondicionesHielo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MFuncionesGenericas.FormFade(Me, "out")

    End Sub
#End Region

End Class
