' Modal form that scales itself only on its first load, fades in and out, and keeps a scrolling
' message log that other code in the assembly fills through ResetearMensajes and InsertarMensaje.
' Closing it with any result but OK ends the whole application.
Option Compare Text
Public Class FConnecting

#Region "ATRIBUTOS"
    ''' <summary>
    ''' Stays True until the first Load, so EscalarFormulario runs once even if the form is shown
    ''' again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
#End Region

#Region "CONSTRUCTOR"
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

#End Region

#Region "FUNCIONES PÚBLICAS"
    Public Shadows Function ShowDialog() As DialogResult
        Return MyBase.ShowDialog()
    End Function
#End Region

#Region "FUNCIONES PRIVADAS"
    Private Sub FRegistro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If (esPrimeraVez) Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
        LBienvenido.Text = "Bienvenido a Postewin v5.2"
    End Sub


    Private Sub FRegistro_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
        ' Any close not marked OK, including closing the window, shuts the application down.
        If (Me.DialogResult <> Windows.Forms.DialogResult.OK) Then
            Application.Exit()
        End If
    End Sub

    Friend Sub ResetearMensajes()
        Me.TBMensajes.Text = ""
        Me.TBMensajes.Refresh()
    End Sub

    Friend Sub InsertarMensaje(ByVal mensaje As String)
        ' Adds a CRLF only when text already exists, so the first message has no leading blank
        ' line.
        TBMensajes.Text &= If(Not String.IsNullOrEmpty(TBMensajes.Text), vbCrLf, "") & mensaje
        TBMensajes.SelectionStart = TBMensajes.TextLength
        TBMensajes.ScrollToCaret()
        TBMensajes.Refresh()
    End Sub

#End Region

End Class
