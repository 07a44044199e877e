' Shows collision-point distances in a grid and returns the one the user picks. The caller passes
' the distances to ShowDialog, which fills the grid before showing the form. After it closes,
' GetDistPuntoColisionSeleccionado reads the chosen value.
Imports System.Windows.Forms

Public Class FSeleccionarPuntoColision

    Private esPrimeraVez As Boolean = True


    Public Sub New()
        InitializeComponent()
        'activamos el doble buffer para evitar el flickering al redimensionar
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub


    Public Overloads Function ShowDialog(ByRef listaPuntosColision As List(Of Double)) As System.Windows.Forms.DialogResult
        CargarPuntosColision(listaPuntosColision)
        Return MyBase.ShowDialog()
    End Function


    Private Sub FSelecionarPuntoColision_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Scaling happens only on the first load, so reopening the same instance does not scale it
        ' again.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub


    Private Sub CargarPuntosColision(ByRef listaPuntosColision As List(Of Double))

        ' Clearing first keeps repeated ShowDialog calls from piling up old distances.
        DGVPuntosColision.Rows.Clear()
        For Each distanciaPuntoColision As Double In listaPuntosColision
            DGVPuntosColision.Rows.Add(New Object() {distanciaPuntoColision})
        Next

    End Sub


    Private Sub FAnguloLinea_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FormFade(Me, "out")
    End Sub


    Public Function GetDistPuntoColisionSeleccionado() As Double
        ' The current cell holds one distance, so the user's last selection becomes the result.
        Return DGVPuntosColision.CurrentCell.Value
    End Function

End Class
