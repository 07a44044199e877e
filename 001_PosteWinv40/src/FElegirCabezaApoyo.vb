''' <summary>
''' Elige una cabeza de apoyo guardada (fichero .pcab de MRestaurarGuardarConfiguraciones.GuardarCabezaApoyo) para
''' cargar sus coordenadas en la edición de apoyos. Sólo acepta cabezas con tantos puntos de cable como el apoyo.
''' </summary>
Public Class FElegirCabezaApoyo
    Inherits System.Windows.Forms.Form

    Private listaCoordenadasCabeza As New List(Of CCoordenadasCabezaApoyo)

    Public Shadows Function ShowDialog(ByVal indexFuncion As Integer, ByVal numPuntosCable As Integer) As DialogResult
        Dim ofd As New OpenFileDialog With {.Title = "Cargar cabeza apoyo", .Filter = "Cabeza apoyo (*." & MConfiguracion.EXTENSION_FICH_CABEZA_APOYO & ")|*." & MConfiguracion.EXTENSION_FICH_CABEZA_APOYO}
        If ofd.ShowDialog() <> DialogResult.OK Then Return DialogResult.Cancel
        Try
            MRestaurarGuardarConfiguraciones.CargarCabezaApoyo(ofd.FileName, listaCoordenadasCabeza)
        Catch ex As Exception
            MsgBox("No se ha podido leer la cabeza del apoyo.", MsgBoxStyle.Critical, "Error en carga")
            Return DialogResult.Cancel
        End Try
        If listaCoordenadasCabeza.Count <> numPuntosCable Then
            MsgBox(String.Format("La cabeza elegida tiene {0} puntos de cable y el apoyo {1}.", listaCoordenadasCabeza.Count, numPuntosCable), MsgBoxStyle.Exclamation, "Cabeza no válida")
            Return DialogResult.Cancel
        End If
        Return DialogResult.OK
    End Function

    Public Function GetListaCoordenadasCAbeza() As List(Of CCoordenadasCabezaApoyo)
        Return listaCoordenadasCabeza
    End Function

End Class
