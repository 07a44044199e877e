''' <summary>
''' Imagen ampliada del tipo de cruzamiento, abierta al pulsar la imagen de la edición de cruzamientos.
''' </summary>
Public Class FImagenCruzamiento
    Inherits System.Windows.Forms.Form

    Friend WithEvents PBImagen As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Sub New()
        Me.Text = "Cruzamiento"
        Me.Size = New Size(600, 500)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.Add(PBImagen)
    End Sub

    Public Shadows Function ShowDialog(ByVal imagen As Image) As DialogResult
        PBImagen.Image = imagen
        Return MyBase.ShowDialog()
    End Function

End Class
