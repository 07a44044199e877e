Imports PosteWin_v4._0.MConfiguracion

''' <summary>
''' Imagen ampliada de la cabeza de un apoyo (perfil o planta), abierta al pulsar la imagen pequeña en la edición
''' de apoyos o en el listado de apoyos. Dibuja con las mismas rutinas que esas imágenes, a tamaño de la ventana.
''' </summary>
Public Class FImagenApoyo
    Inherits System.Windows.Forms.Form

    Friend WithEvents PBImagen As New PictureBox With {.Dock = DockStyle.Fill}
    Private esPerfil As Boolean
    Private apoyo As CApoyo
    Private nivel As Integer

    Public Sub New()
        Me.Text = "Imagen del apoyo"
        Me.Size = New Size(700, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.Add(PBImagen)
    End Sub

    Public Shadows Function ShowDialog(ByVal esPerfil As Boolean, ByVal apoyo As CApoyo, ByVal nivel As Integer) As DialogResult
        Me.esPerfil = esPerfil
        Me.apoyo = apoyo
        Me.nivel = nivel
        Me.Text = If(esPerfil, "Perfil", "Planta") & " del apoyo " & apoyo.GetDenominacion
        Return MyBase.ShowDialog()
    End Function

    Private Sub PBImagen_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PBImagen.Paint
        If apoyo Is Nothing Then Exit Sub
        If esPerfil Then
            DibujarImagenPerfilNivel(e.Graphics, apoyo, PBImagen.Width, PBImagen.Height, nivel, COLOR_FONDO_EDITAR_PERFIL, 1, 10, 6, COLOR_LINEA_NOMENCLATURA_IMG_PERFIL, COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL)
        Else
            DibujarImagenPlantaNivel(e.Graphics, apoyo, PBImagen.Width, PBImagen.Height, 80, nivel, True, COLOR_FONDO_EDITAR_PLANTA, 0, 1, 10, COLOR_LINEA_PLANTA, COLOR_LINEA_ANTERIOR, COLOR_LINEA_DERIVADA, COLOR_LINEA_POSTERIOR)
        End If
    End Sub

    Private Sub PBImagen_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles PBImagen.Resize
        PBImagen.Invalidate()
    End Sub

End Class
