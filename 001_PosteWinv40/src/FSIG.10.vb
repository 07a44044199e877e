' Form code for editing a line route and adding map layers. The route is rebuilt from a list of
' plan points, and the profile is flagged for recalculation. Layers come either from a file picked
' by the user or from an online catalogue. For the catalogue, WMS items are downloaded as a
' georeferenced image and WFS items are converted from GML to a shapefile, and both are then
' loaded like file layers.
Option Compare Text

Imports MapWinGIS
Imports AxMapWinGIS
Imports MClases_Genericas
Imports System.Math
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements ICallback

#Region "Clases internas"

#End Region

#Region "Atributos"
#End Region

#Region "Métodos que tienen que ver con el trazado de la línea"

    ''' <summary>
    ''' The current point list seeds the dialog, and on OK the route is rebuilt from the edited
    ''' list, emptying the previous route first by default.
    ''' </summary>
    Private Sub BCoordenadasTrazado_Click(sender As Object, e As EventArgs) Handles BCoordenadasTrazado.Click
        FCoordenadasSIG.Visible = False
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        'Presento el diálogo de inserción de coordenadas tabuladas del trazado.
        If FCoordenadasTrazadoSIG.ShowDialog(listaPuntosPlanta) = Windows.Forms.DialogResult.OK Then
            ActualizarTrazado(FCoordenadasTrazadoSIG.GetListaPuntosPlanta)
        End If
    End Sub

    ''' <summary>
    ''' Each point is inserted through InsertarNodoEnTrazado with the given offsets added. Unless
    ''' vaciarPreviamente is False, the existing route and crossings are cleared first. A Nothing
    ''' list just clears the route and resets the progress bar.
    ''' </summary>
    Public Sub ActualizarTrazado(ByRef listaPuntosPlantaAInsertar As List(Of CPunto), _
                                 Optional ByVal desplazamientoX As Double = 0, Optional ByVal desplazamientoY As Double = 0, _
                                 Optional ByVal vaciarPreviamente As Boolean = True)
        If vaciarPreviamente Then
            VaciarTrazadoYCruzamientos()
        End If
        ActualizarTextoBarraEstado("Actualizando trazado y detectando posibles colisiones. ")
        BarraProgreso.Value = 0

        Dim puntoAInsertar As CPunto = Nothing
        If listaPuntosPlantaAInsertar IsNot Nothing Then
            For i As Integer = 0 To listaPuntosPlantaAInsertar.Count - 1 Step 1
                puntoAInsertar = listaPuntosPlantaAInsertar.Item(i)
                ' The double quotient is rounded when stored. With 3 points the bar shows 0, 33
                ' and 67, and it never reaches 100 before being reset.
                BarraProgreso.Value = i * 100 / listaPuntosPlantaAInsertar.Count
                InsertarNodoEnTrazado(puntoAInsertar.GetX + desplazamientoX, puntoAInsertar.GetY + desplazamientoY)
            Next i
        End If

        BarraProgreso.Value = 0
        ActualizarTextoBarraEstado("")
        ' The profile coordinates depend on the route just rebuilt, so they are marked for
        ' recomputation.
        hayQueObtenerCoordenadasPerfil = True
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "Métodos que tienen que ver con las capas de ficheros de formas"

    Private Sub BInsertarCapaArchivos_Click(sender As Object, e As EventArgs) Handles BInsertarCapaArchivos.Click
        Dim nombreFichero As String
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Layers are matched by file name only, so the same name from another folder is
            ' rejected.
            If ExisteCapa(IO.Path.GetFileName(dlg.FileName)) = False Then
                CargarCapa(dlg.FileName, Nothing, ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion)
            Else
                nombreFichero = IO.Path.GetFileName(dlg.FileName)
                MsgBox(String.Format("Ya existe una capa con dicha denominación ({0})", nombreFichero), MsgBoxStyle.Critical, "")
            End If
        End If
    End Sub

    Private Sub BInsertarCapaOnline_Click(sender As Object, e As EventArgs) Handles BInsertarCapaOnline.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        If FCatalogoOnline.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim item As CCatalogoItemOnline = FCatalogoOnline.GetItemDelCatalogo()
            Dim ruta As String = FCatalogoOnline.GetPathDestino()
            Dim bb As CExtensionOnlineSIG = item.BoundingBox
            ' Invariant culture makes the numbers use a decimal point, so the query string and
            ' world file stay readable in any locale.
            Dim ci As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Select Case item.DataType
                Case COnlineDataType.OGCWMS
                    'Mapa de 512 x 512 píxeles (el tamaño con el que se consulta GetFeatureInfo) y su fichero de georreferencia (.pgw)
                    ruta = CSIGOnlineComunicaciones.DescargarFicheroBinarioDesdeWeb(QuitarParametrosURL(item.ResourceLink) & "?SERVICE=WMS&REQUEST=getmap&LAYERS=" & item.Name & "&FORMAT=image/png&SRS=" & item.GetSRS() & "&VERSION=1.1.1&WIDTH=512&HEIGHT=512&BBOX=" & String.Join(",", {bb.MinX, bb.MinY, bb.MaxX, bb.MaxY}.Select(Function(v) v.ToString(ci))), ruta)
                    ' The world file lines are pixel width, two zero rotations, negative pixel
                    ' height, and the centre of the top-left pixel. For a bounding box with X from
                    ' 0 to 1024, the pixel width is 2 and the first centre X is 1. The file is
                    ' written only when the download returned a path.
                    If ruta <> "" Then IO.File.WriteAllLines(IO.Path.ChangeExtension(ruta, "pgw"), {(bb.MaxX - bb.MinX) / 512, 0, 0, -(bb.MaxY - bb.MinY) / 512, bb.MinX + (bb.MaxX - bb.MinX) / 1024, bb.MaxY - (bb.MaxY - bb.MinY) / 1024}.Select(Function(v) v.ToString(ci)))
                Case COnlineDataType.OGCWFS
                    CSIGOnlineComunicaciones.GMLToShapefile(CSIGOnlineComunicaciones.ObtenerXMLDesdeWeb(item.ResourceLink & "?SERVICE=WFS&VERSION=1.0.0&REQUEST=getfeature&TYPENAME=" & item.Name), ruta)
            End Select
            ' For data types other than WMS and WFS, ruta is still the destination path chosen in
            ' the catalogue.
            CargarCapa(ruta, item)
        End If
    End Sub

    ''' <summary>
    ''' Holds one section of the route between the point nearest its start and the point nearest its
    ''' end, with its grids and a distance. These values are stored as given, and the distance
    ''' defaults to 0.
    ''' </summary>
    Private Class CTramo
        Dim puntoAnt As CPunto = Nothing 'Punto más cercano al inicio de trazado
        Dim puntoSig As CPunto = Nothing 'Punto más cercano al final de trazado
        Dim grid As List(Of Grid) = Nothing
        Dim distancia As Double = Nothing

        Sub New(ByRef puntoAnt As CPunto, ByRef puntoSig As CPunto)
            Me.puntoAnt = puntoAnt
            Me.puntoSig = puntoSig
        End Sub

        Public Sub SetPuntoAnterior(ByRef puntoAnt As CPunto)
            Me.puntoAnt = puntoAnt
        End Sub

        Public Function GetPuntoAnterior() As CPunto
            Return puntoAnt
        End Function

        Public Sub SetPuntoSiguiente(ByRef puntoSig As CPunto)
            Me.puntoSig = puntoSig
        End Sub

        Public Function GetPuntoSiguiente() As CPunto
            Return puntoSig
        End Function

        Public Sub SetDistancia(ByRef distancia As Double)
            Me.distancia = distancia
        End Sub

        Public Function GetDistancia() As Double
            Return distancia
        End Function

        Public Sub SetGrids(ByRef grid As List(Of Grid))
            Me.grid = grid
        End Sub

        Public Function GetGrids() As List(Of Grid)
            Return grid
        End Function

    End Class
#End Region

End Class
