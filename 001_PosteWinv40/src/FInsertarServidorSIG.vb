Option Explicit On
Option Strict On
''' <summary>
''' Dialog that returns a description and an address; Insertar stays enabled only while the current
''' address has passed the connection check.
''' </summary>
Public Class FInsertarServidorSIG

    Private esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Constructor del formulario.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Ajusta el tamaño del formulario.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FInsertarServidorSIG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Me.esPrimeraVez) Then
            MFuncionesGenericas.EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")

        ' Reset on every load so a reused instance starts empty and unconfirmed.
        Me.TBDescripcion.Text = ""
        Me.TBDireccion.Text = ""
        Me.BInsertar.Enabled = False
    End Sub

    ''' <summary>
    ''' Comprueba la conexión a internet, si hay conexión habilita el botón Insertar.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BValidar.Click
        ' The check runs on the address with a protocol added, while GetDireccion returns the box
        ' text as typed.
        Dim direccionURL As String = MFuncionesGenericas.ComprobarEInsertarProctocoloHTTPaURL(Me.TBDireccion.Text)

        If (MFuncionesGenericas.HayConexionAIntenet(direccionURL)) Then
            Me.BInsertar.Enabled = True
        Else
            ' Disable on failure so a success for an earlier address does not stay in effect.
            Me.BInsertar.Enabled = False
            MsgBox("La conexión a internet no esta disponible. Inténtelo de nuevo más tarde !", MsgBoxStyle.Exclamation, "Fallo de conexión")
        End If
    End Sub

    ''' <summary>
    ''' Devuelve la dirección del servidor web.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetDireccion() As String
        Return Me.TBDireccion.Text
    End Function

    ''' <summary>
    ''' Devuelve la descripción del servidor web.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetDescripcion() As String
        Return Me.TBDescripcion.Text
    End Function

    ''' <summary>
    ''' Comprueba que los datos estan introducidos y habilita la inserción del servidor al listado.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertar.Click

        ' The description is not tied to the check and can be emptied after it, so both fields are
        ' tested again here.
        If String.IsNullOrEmpty(Me.TBDescripcion.Text) Then
            Me.TBDescripcion.Select()
            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", Me.LDescripcion.Text), MsgBoxStyle.Critical, "Dato incompleto")
            Exit Sub
        End If
        If String.IsNullOrEmpty(Me.TBDireccion.Text) Then
            Me.TBDireccion.Select()
            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", Me.LDireccion.Text), MsgBoxStyle.Critical, "Dato incompleto")
            Exit Sub
        End If

        ' Under ShowDialog this closes the dialog, which runs the fade-out in FormClosing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FInsertarServidorSIG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub TBDireccion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDireccion.TextChanged
        ' Any edit to the address cancels a previous successful check, so the new text must be
        ' checked again before Insertar is enabled.
        Me.BInsertar.Enabled = False
    End Sub
End Class
