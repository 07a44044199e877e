' A modal dialog that asks for horizontal and vertical displacements of one support, picked by its
' position in the general configuration's support list. ShowDialog resets both fields to zero,
' locks the horizontal one for angle supports, shows the support's origin distance and height,
' then opens the form. After it closes, the caller reads the values through the two getters. Key
' and leave handlers keep both fields numeric.
Option Compare Text

Public Class FMoverApoyo


#Region "Atributos"

    ''' <summary>
    ''' Lets the form scaling in Load run only once, even if this instance is shown again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

#End Region

#Region "Constructores"

    Public Sub New()
        '' Llamada necesaria para el diseñador.
        InitializeComponent()

        '' Doble buffer (hay que ponerlo AQUI ya que InitializeComponent()
        '' pone false al fomulario)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

#End Region

#Region "Métodos Públicos"

    Public Overloads Function ShowDialog(ByVal posApoyo As Integer) As System.Windows.Forms.DialogResult
        Dim apoyo As MClases_Genericas.CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)
        Me.TBDesplazamientoHorizontal.Text = 0
        Me.TBDesplazamientoVertical.Text = 0
        '' El desplazamiento de los ángulos lo decidirá el tipo de cruceta
        If apoyo.EsDeAngulo Then
            Me.TBDesplazamientoHorizontal.Enabled = False
        Else
            Me.TBDesplazamientoHorizontal.Enabled = True
        End If
        ' Values are rounded to two decimals for display, so 12.3456 shows as 12.35.
        Me.LDistPuntoOrigen.Text = "Distancia al punto origen : " & Math.Round(apoyo.GetDistanciaOrigen, 2) & " (m)."
        Me.LAltura.Text = "Altura : " & Math.Round(apoyo.GetAltura, 2) & " (m)."

        '' Llamada al show original
        Return MyBase.ShowDialog()
    End Function

    Public Function GetDesplazamientoHorizontal() As Double
        ' Converts the text as typed, so callers should read it only after ShowDialog returns.
        Return CDbl(Me.TBDesplazamientoHorizontal.Text)
    End Function

    Public Function GetDesplazamientoVertical() As Double
        Return CDbl(Me.TBDesplazamientoVertical.Text)
    End Function

#End Region

#Region "Métodos Privados"

#Region "Validaciones"

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles TBDesplazamientoHorizontal.KeyPress, TBDesplazamientoVertical.KeyPress
        ' A typed point becomes a comma, so "1.5" is entered as "1,5". Any other key besides
        ' digits, comma, minus and backspace is dropped.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf Not (e.KeyChar = "," OrElse e.KeyChar = vbBack OrElse e.KeyChar = "-" OrElse Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) _
    Handles TBDesplazamientoHorizontal.Leave, TBDesplazamientoVertical.Leave
        ' Skips the check when focus has moved to Cancel, so the user can leave without fixing the
        ' value.
        If Me.BCancelar.Focused Then
            Return
        End If
        ' The message is shown and focus goes back with the text selected, so the user corrects
        ' the field before moving on.
        If Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub


#End Region

#Region "Fade"

    Private Sub FMoverApoyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TBDesplazamientoHorizontal.Select()
        Me.TBDesplazamientoHorizontal.SelectAll()

        '' Forzar el escalado del formulario
        If Me.esPrimeraVez Then
            EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        '' Fade In
        MFuncionesGenericas.FormFade(Me, "in")

    End Sub

    Private Sub FMoverApoyo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '' Fade Out
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

#End Region

#End Region

End Class
