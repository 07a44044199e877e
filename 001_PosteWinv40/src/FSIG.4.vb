Option Compare Text

Imports MapWindow.Interfaces
Imports MapWinGIS

Imports MClases_Genericas

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements ICallback

#Region "SIG - (Operaciones con Capas y Shapes)"
    ''' <summary>
    ''' Carga una capa del SIG.
    ''' </summary>
    ''' <param name="rutaCapa">Ruta de la capa.</param>
    ''' <param name="tipoAperturaVentanaColorGrid">Indica cómo se abrirá la ventana de opciones de color de grid.</param>
    ''' <returns>Devuelve el handle de la capa si se ha insertado con éxito.</returns>
    Private Function CargarCapa(ByVal rutaCapa As String, Optional ByVal itemOnline As CCatalogoItemOnline = Nothing, Optional ByVal tipoAperturaVentanaColorGrid As ETipoAperturaVentanaColorGridSIG = ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion) As Integer
        ' -1 means nothing was loaded. It is returned for an empty path, a cancelled colour
        ' dialog, an unrecognised extension or a failed insert.
        Dim idCapa As Integer = -1
        If Not String.IsNullOrEmpty(rutaCapa) Then
            Dim shape As New Shapefile
            Dim imagen As New Image
            Dim grid As New Grid

            ActualizarTextoBarraEstado(String.Format(My.Resources.propLang.str181, IO.Path.GetFileNameWithoutExtension(rutaCapa)))

            Dim ext = IO.Path.GetExtension(rutaCapa).ToLower
            'Compruebo que la extensión es de un shapefile.
            If shape.CdlgFilter.ToLower.Contains(ext) Then
                ' Passing Me as the callback lets the form receive the library's progress and
                ' error reports while the file opens.
                shape.Open(rutaCapa, Me)
                idCapa = InsertarCapa(shape)
            Else
                'Compruebo que la extensión es de un grid o imagen.
                If grid.CdlgFilter.ToLower.Contains(ext) Then
                    ' A .tif that is not a TIFF grid is opened as a plain image. All other grid
                    ' extensions, and TIFF grids, take the colour-scheme path below.
                    If rutaCapa.ToLower.EndsWith(".tif") AndAlso Not map.IsTIFFGrid(rutaCapa) Then
                        imagen.Open(rutaCapa, ImageType.USE_FILE_EXTENSION, True, Me)
                        idCapa = InsertarCapa(imagen, , , True, itemOnline)
                    Else
                        Select Case tipoAperturaVentanaColorGrid
                            Case ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion
                                ' On cancel, the method returns -1 at once. The status bar,
                                ' progress bar and legend refresh at the end are skipped.
                                If Not FColorGridSIG.ShowDialog(tipoAperturaVentanaColorGrid) = System.Windows.Forms.DialogResult.OK Then Return idCapa
                            Case ETipoAperturaVentanaColorGridSIG.AbrirNormal
                                FColorGridSIG.ShowDialog(tipoAperturaVentanaColorGrid)
                            Case ETipoAperturaVentanaColorGridSIG.AbrirSinDialogo
                                'No hagas nada.
                        End Select
                        Dim imagenGrid As Image = AbrirGrid(grid, rutaCapa, FColorGridSIG.GetColorEsquema)
                        imagenGrid.AllowHillshade = FColorGridSIG.GetSombreado
                        imagenGrid.SetToGrey = FColorGridSIG.GetBlancoONegro
                        imagenGrid.UseHistogram = FColorGridSIG.GetHistograma
                        imagenGrid.UpsamplingMode = FColorGridSIG.GetTipoAltaResolucion
                        imagenGrid.DownsamplingMode = FColorGridSIG.GetTipoBajaResolucion

                        idCapa = InsertarCapa(imagenGrid, gridColorEsquema, IO.Path.GetFileNameWithoutExtension(grid.Filename))
                        If idCapa <> -1 Then
                            ' The other grids are recoloured here, before this grid is added to
                            ' grids, so the loop below covers only the grids already open. The new
                            ' grid was already drawn with gridColorEsquema when it was inserted.
                            If tipoAperturaVentanaColorGrid = ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion Then
                                'Reajusta la escala de colores en los grids ya abiertos.
                                'Solo se lanza si ha aceptado la opción de apertura, no cuando hay alguna capa así y se ha cancelado la apertura de otra.
                                ReajustarColoresEnGrids()
                            End If

                            ' The grid is keyed by its layer handle. Dictionary.Add throws if that
                            ' handle is already a key.
                            grids.Add(idCapa, New CGrid_SIG(grid))
                            ' The pixel size is shown only when DeltasIgualesEnGrids is true.
                            ' Otherwise the label is cleared, so it never shows one grid's size as
                            ' if it held for all.
                            If DeltasIgualesEnGrids() Then
                                'Actualiza cuáles son las dimensiones del pixel.
                                ActualizarTextoLdXdY(String.Format("Dimensiones del pixel: {0} (m) en el eje X y {1} (m) en el eje Y.", grid.Header.dX, grid.Header.dY))
                            Else
                                'No actualiza ninguna información sobre las dimensiones del pixel.
                                ActualizarTextoLdXdY("")
                            End If

                            hayQueObtenerCoordenadasPerfil = True
                        End If
                    End If
                Else
                    'Por último, compruebo que la extensión es de una imagen.
                    If imagen.CdlgFilter.ToLower.Contains(ext) Then
                        imagen.Open(rutaCapa, ImageType.USE_FILE_EXTENSION, True, Me)
                        idCapa = InsertarCapa(imagen, , , True, itemOnline)
                    End If
                End If
            End If
            If idCapa <> -1 Then
                ActualizarTextoBarraEstado(My.Resources.propLang.str182)

                leyenda.SelectedLayer = idCapa
                map.ZoomToMaxExtents()
            End If

            ActualizarTextoBarraEstado(My.Resources.propLang.str69)

            ' This is set for any non-empty path, even when nothing was loaded.
            hayQueObtenerCoordenadasPerfil = True
            ' The progress bar is reset once the load ends, whether or not a layer was added.
            BarraProgreso.Value = 0
        End If

        ' This also runs for an empty path.
        leyenda.Refresh()

        Return idCapa
    End Function
    ''' <summary>
    ''' Pasa los valores indicados si los valores de las cotas mínimas
    ''' y máximas son menores los que nos indican.
    ''' </summary>
    ''' <param name="minNuevo">Valor de cota mínimo que queremos contrastar con el actual.</param>
    ''' <param name="maxNuevo">Valor de cota máximo que queremos contrastar con el actual.</param>
    Private Sub EstablecerMinMaxColoresGrid(minNuevo As Double, maxNuevo As Double)
        If grids.Count > 0 Then
            Dim minimo, maximo As Double
            ObtenerCotaMinimaYMaximaEnGrids(minimo, maximo)
            ' The scheme range is widened to cover both the open grids and the new values. For
            ' example, grids spanning 120 to 850 and new values of 100 to 600 give a scheme from
            ' 100 to 850.
            gridColorEsquema.UsePredefined(MinDouble(minimo, minNuevo), _
                                   MaxDouble(maximo, maxNuevo), _
                                   FColorGridSIG.GetColorEsquema)
        Else
            ' With no grids open, a fresh scheme replaces the old one and covers only the new
            ' values.
            gridColorEsquema = New MapWinGIS.GridColorScheme
            gridColorEsquema.UsePredefined(minNuevo, _
                                   maxNuevo, _
                                   FColorGridSIG.GetColorEsquema)
        End If
    End Sub
    ''' <summary>
    ''' Obtiene de todos los grids abiertos, cuál es la cota mínima
    ''' y la cota máxima, las cuales se pasan por referencia.
    ''' </summary>
    ''' <param name="minimo">Cota mínima de todos los grids abiertos que se pasa por referencia.</param>
    ''' <param name="maximo">Cota máxima de todos los grids abiertos que se pasa por referencia.</param>
    Private Sub ObtenerCotaMinimaYMaximaEnGrids(ByRef minimo As Double, _
                                                ByRef maximo As Double)
        Dim imagenGrid As Grid
        ' These start values are overwritten by the first grid. With no grids, they come back as
        ' Double.MaxValue and Double.MinValue, which is why the caller checks grids.Count first.
        minimo = Double.MaxValue
        maximo = Double.MinValue
        For Each idGrid In grids.Keys
            imagenGrid = grids(idGrid).GetGrid
            If imagenGrid.Minimum < minimo Then
                minimo = imagenGrid.Minimum
            End If

            If imagenGrid.Maximum > maximo Then
                maximo = imagenGrid.Maximum
            End If
        Next
    End Sub
    ''' <summary>
    ''' Selecciona la capa siguiente, si está, a la que se encontraba seleccionada.
    ''' </summary>
    ''' <param name="posCapa">Posición de la capa que se encontraba seleccionada.</param>
    Private Sub SeleccionarCapaSegunPosicion(posCapa As Integer)
        Dim layer As LegendControl.Layer = Nothing
        ' Nothing is selected when there are 5 or fewer legend layers or the position is negative.
        ' Otherwise the layer at posCapa is tried, then the one before it, then the one after it,
        ' and handle 0 is used if none of these exist.
        If leyenda.Layers.Count > 5 And posCapa >= 0 Then
            layer = leyenda.Layers.Item(posCapa)
            If layer Is Nothing Then
                layer = leyenda.Layers.Item(posCapa - 1)
                If layer Is Nothing Then
                    layer = leyenda.Layers.Item(posCapa + 1)
                End If
            End If
            If Not layer Is Nothing Then
                leyenda.SelectedLayer = layer.Handle
            Else
                leyenda.SelectedLayer = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reajusta la escala de colores y el máximo y mínimo en todos los grids abiertos.
    ''' </summary>
    Private Sub ReajustarColoresEnGrids()
        Dim nuevaGrid As Image = Nothing
        Dim posCapa As Integer
        Dim utilidades As New Utils

        Dim capaVisible As Boolean = True
        posCapa = -1
        For Each idGrid As Integer In grids.Keys
            posCapa = Me.map.LayerPosition(idGrid)
            capaVisible = Me.map.LayerVisible(idGrid)
            ActualizarTextoBarraEstado(String.Format(My.Resources.propLang.str179, IO.Path.GetFileNameWithoutExtension(grids(idGrid).GetGrid.Filename)))
            ' Every grid is re-rendered with the one shared gridColorEsquema, so a given height
            ' gets the same colour in every open grid.
            nuevaGrid = utilidades.GridToImage(grids(idGrid).GetGrid, gridColorEsquema)
            nuevaGrid.AllowHillshade = FColorGridSIG.GetSombreado
            nuevaGrid.SetToGrey = FColorGridSIG.GetBlancoONegro
            nuevaGrid.UseHistogram = FColorGridSIG.GetHistograma
            nuevaGrid.UpsamplingMode = FColorGridSIG.GetTipoAltaResolucion
            nuevaGrid.DownsamplingMode = FColorGridSIG.GetTipoBajaResolucion

            Me.leyenda.Layers.Remove(idGrid)
            InsertarCapa(nuevaGrid, gridColorEsquema, IO.Path.GetFileNameWithoutExtension(grids(idGrid).GetGrid.Filename), capaVisible)
            ' The position and visibility were read before the Remove, because once the layer is
            ' removed they can no longer be read. The re-added layer is moved back to one place
            ' below the position it had.
            Me.leyenda.Layers.MoveLayerWithinGroup(idGrid, posCapa - 1)
        Next
    End Sub
    ''' <summary>
    ''' Actualiza la casilla correspondiente a 'Lx y Ly'.
    ''' </summary>
    ''' <param name="texto">Contenido que se mostrará en la casilla 'Delta X y Y'.</param>
    Private Sub ActualizarTextoLdXdY(ByRef texto As String)
        LdXdY.Text = texto
    End Sub
    ''' <summary>
    ''' Incluye una capa en el SIG. También algunos datos asociados al mismo (shape, grid o imagen).
    ''' </summary>
    ''' <param name="capa">Shape, grid o imagen que se desea incluir como capa en el SIG.</param>
    ''' <param name="gridScheme">Esquema de colores. La utilizaremos para los grids, dado que el esquema de colores va a ser el mismo en todos ellos.</param>
    ''' <param name="nombreCapa">Nombre que tendrá la capa en el sIG. En caso de omitirlo, se tomará el nombre que tenga el shape, grid o imagen.</param>
    ''' <param name="visible">Determina si la capa se visualizará (True) o no se verá (False).</param>
    ''' <returns>Handle de la capa cargada.</returns>
    Private Function InsertarCapa(ByRef capa As Object, _
                                  Optional ByRef gridScheme As MapWinGIS.GridColorScheme = Nothing, _
                                  Optional nombreCapa As String = Nothing, _
                                  Optional ByVal visible As Boolean = True, Optional itemOnline As CCatalogoItemOnline = Nothing) As Integer
        ' A handle that the legend does not accept makes this function return -1, which is what
        ' CargarCapa tests for.
        Dim handleCapa As Integer = leyenda.Layers.Add(capa, visible)
        If leyenda.Layers.IsValidHandle(handleCapa) Then
            ' The type is read after Add because ObtenerTipoCapa looks the object up by handle in
            ' the map. A non-null gridScheme makes an image count as a Grid.
            Dim dimension As eLayerType = ObtenerTipoCapa(handleCapa, gridScheme)
            ' capa is an Object, so Filename is resolved at run time. Any object passed in without
            ' a Filename member needs a nombreCapa.
            leyenda.Map.LayerName(handleCapa) = If(nombreCapa Is Nothing, IO.Path.GetFileNameWithoutExtension(capa.Filename), nombreCapa)
            leyenda.Layers.ItemByHandle(handleCapa).Type = dimension

            Select Case dimension
                Case eLayerType.PointShapefile, eLayerType.LineShapefile, eLayerType.PolygonShapefile
                    ' Every shapefile that comes through here is tagged USUARIO. The trazado and
                    ' shape-to-create functions are never assigned on this path.
                    shapeFiles.Add(New CShapeFile_SIG(handleCapa, capa, FUNCION_SHAPEFILE.USUARIO, dimension))
                Case Else
                    'Almacenamos las imágenes (tanto imágenes propiamente dichas como grids.)
                    If Not images.ContainsKey(handleCapa) Then
                        images.Add(handleCapa, New CImagen_SIG(capa, itemOnline))
                    Else
                        images.Item(handleCapa).SetImagen(capa)
                    End If
            End Select
            If Not gridScheme Is Nothing Then
                map.SetImageLayerColorScheme(leyenda.SelectedLayer, gridScheme)
            End If
            leyenda.Layers.ItemByHandle(leyenda.SelectedLayer).Refresh()

            'Se lanza una cola de eventos para evitar que se solapen pulsaciones con leyenda.Refresh().
            System.Windows.Forms.Application.DoEvents()

            Return handleCapa
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Obtiene el tipo de la capa de la que se proporciona su handle.
    ''' </summary>
    ''' <param name="idCapa">Handle de la capa cuyo tipo se desea obtener.</param>
    Friend Function ObtenerTipoCapa(ByVal idCapa As Integer, Optional ByVal gridSchema As GridColorScheme = Nothing) As eLayerType
        Dim objeto As Object = map.GetObject(idCapa)
        If objeto Is Nothing Then
            ' For an unknown handle or shape type, -1 is returned as an eLayerType value. Callers
            ' must treat it as "no type".
            Return -1
        ElseIf TypeOf objeto Is Shapefile Then
            Dim shape As Shapefile = objeto
            Select Case shape.ShapefileType
                Case ShpfileType.SHP_POINT, ShpfileType.SHP_POINTM, ShpfileType.SHP_POINTZ
                    Return eLayerType.PointShapefile
                Case ShpfileType.SHP_POLYGON, ShpfileType.SHP_POLYGONM, ShpfileType.SHP_POLYGONZ
                    Return eLayerType.PolygonShapefile
                Case ShpfileType.SHP_POLYLINE, ShpfileType.SHP_POLYLINEM, ShpfileType.SHP_POLYLINEZ
                    Return eLayerType.LineShapefile
                ' Multipoint shapefiles are shown as point layers.
                Case ShpfileType.SHP_MULTIPOINT, ShpfileType.SHP_MULTIPOINTM, ShpfileType.SHP_MULTIPOINTZ
                    Return eLayerType.PointShapefile
                Case Else
                    Return -1
            End Select
        ElseIf TypeOf objeto Is Image Then
            ' An image counts as a Grid if the legend already marks it so, or if a colour scheme
            ' came with it. Otherwise it is a plain image.
            If leyenda.Layers.ItemByHandle(idCapa).Type = eLayerType.Grid OrElse _
                Not gridSchema Is Nothing Then
                Return eLayerType.Grid
            Else
                Return eLayerType.Image
            End If
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Vacía todas las shapes de la capa proporcionada.
    ''' </summary>
    ''' <param name="capa">Shapefile cuyas shapes se desean eliminar.</param>
    Private Sub VaciarShapesCapa(ByRef capa As Shapefile)
        ' Shapes are deleted from the last index down, so each deletion leaves the indices still
        ' to be visited unchanged.
        For i = capa.NumShapes - 1 To 0 Step -1
            capa.EditDeleteShape(i)
        Next
    End Sub
    ''' <summary>
    ''' Obtiene todos los ShapeFiles cuya función es la de vista temporal de un Trazado.
    ''' </summary>
    Private Function GetShapesFilesTmpTrazado() As List(Of CShapeFile_SIG)
        Dim lista As New List(Of CShapeFile_SIG)
        For Each sf As CShapeFile_SIG In shapeFiles
            If sf.funcionShapeFile = FUNCION_SHAPEFILE.TRAZADO Then
                lista.Add(sf)
            End If
        Next
        Return lista
    End Function
    ''' <summary>
    ''' Obtiene todos los ShapeFiles cuya función es la de vista temporal de un Shape a Crear.
    ''' </summary>
    Private Function GetShapesFilesTmpShapeACrear() As List(Of CShapeFile_SIG)
        Dim lista As New List(Of CShapeFile_SIG)
        For Each sf As CShapeFile_SIG In shapeFiles
            If sf.funcionShapeFile = FUNCION_SHAPEFILE.SHAPE_A_CREAR Then
                lista.Add(sf)
            End If
        Next
        Return lista
    End Function
    ''' <summary>
    ''' Vacía las estructuras asociadas al Shape a Crear.
    ''' </summary>
    Private Sub VaciarEstructurasShapeACrear(Optional perderReferencia As Boolean = True)
        listaPuntosShapeACrear.Clear()
        Dim shapeFileTmpPuntosShapeACrear As Shapefile = map.GetObject(GetShapeFileTmpPuntosShapeACrear.idShapeFile)
        shapeFileTmpPuntosShapeACrear.EditClear()
        Dim shapePolilineaACrear As Shapefile = map.GetObject(GetShapeFileTmpPolilineaShapeACrear.idShapeFile)
        shapePolilineaACrear.EditClear()

        ' When perderReferencia is False, shapeFileTmpACrearShape is kept while its points and
        ' line are cleared.
        If perderReferencia Then
            shapeFileTmpACrearShape = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Inicializa todas las estructuras que se utilizan para almacenar los datos de los shapes.
    ''' </summary>
    Private Sub VaciarTodasEstructuras()
        shapeFiles.Clear()
        grids.Clear()
        images.Clear()
        listaPuntosPerfil.Clear()
        listaPuntosPlanta.Clear()
        listaDatosCruzamientosSIG.Clear()
        listaCruzamientos.Clear()
        listaPuntosShapeACrear.Clear()
        shapeFileTmpACrearShape = Nothing
        idLineaDrawing = -1
    End Sub
    ''' <summary>
    ''' Resetea el SIG al estado inicial que tenía al cargarse.
    ''' </summary>
    Public Sub ResetearTodasLasCapas()
        ' reseteandoCapas is True for the whole reset and is set back to False only after the
        ' temporary shapes are rebuilt.
        reseteandoCapas = True
        map.RemoveAllLayers()
        VaciarTodasEstructuras()
        ActualizarTextoBarraEstado("Insertar un shapefile, grid o imagen !!!")
        hayQueObtenerCoordenadasPerfil = False
        leyenda.Layers.Clear()
        ' The temporary point and polyline shapefiles are recreated after the legend is cleared,
        ' so that the Clear does not remove them.
        CrearShapesPuntosYPolilinea()
        reseteandoCapas = False
    End Sub
    ''' <summary>
    ''' Redibuja las capas del SIG.
    ''' </summary>
    Private Sub RedibujarSIG()
        map.Refresh()
        map.Redraw()
        leyenda.FullRedraw()
    End Sub
#End Region
#Region "Clic Botones Barra de Herramientas: Ninguno, ZoomIn, ZoomOut, Pan, FulExtents, Redibujar, Crear Shape , Rotar, Eliminar y Otros"
    Private Sub BNinguno_Click(sender As System.Object, e As System.EventArgs) Handles BNinguno.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
    End Sub
    Private Sub BZoomIn_Click(sender As System.Object, e As System.EventArgs) Handles BZoomIn.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.ZOOM_IN)
    End Sub
    Private Sub BZoomOut_Click(sender As System.Object, e As System.EventArgs) Handles BZoomOut.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.ZOOM_OUT)
    End Sub
    Private Sub BPan_Click(sender As System.Object, e As System.EventArgs) Handles BPan.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.PAN)
    End Sub
    Private Sub BFullExtents_Click(sender As System.Object, e As System.EventArgs) Handles BFullExtents.Click
        map.ZoomToMaxExtents()
    End Sub
    Private Sub BRedibujar_Click(sender As System.Object, e As System.EventArgs) Handles BRedibujar.Click
        ' Re-applying the current mode resets the tool state before the redraw.
        CambiarModoTrabajo(modotrabajo)
        RedibujarSIG()
    End Sub
    Private Sub BInsertarNodoTrazado_Click(sender As System.Object, e As System.EventArgs) Handles BInsertarNodoTrazado.Click
        FCoordenadasSIG.Show()
        CambiarModoTrabajo(SIG_ModoTrabajo.INSERTAR_NODO_TRAZADO)
    End Sub
    Private Sub BEliminarTodo_Click(sender As System.Object, e As System.EventArgs) Handles BEliminarTodo.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        ResetearTodasLasCapas()
    End Sub
    Private Sub EliminarTrazado_Click(sender As System.Object, e As System.EventArgs) Handles EliminarTrazado.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        VaciarTrazadoYCruzamientos()
    End Sub

#End Region

    ''' <summary>
    ''' Dibuja el punto y la polilínea del shape a crear.
    ''' </summary>
    ''' <param name="proyeccion">Punto de proyección del trazado en el ZDC</param>
    Private Sub DibujarShapeACrear(ByRef proyeccionAnterior As CPunto, ByRef proyeccion As CPunto)
        'Puntos Shape a Crear
        Dim shapeFileTmpPuntosShapeACrear As Shapefile = map.GetObject(GetShapeFileTmpPuntosShapeACrear.idShapeFile)
        'Línea del ShapeACrear.
        Dim shapePolilineaACrear As Shapefile = map.GetObject(GetShapeFileTmpPolilineaShapeACrear.idShapeFile)
        'Inicializo las shapes que funcionarán de intermediarios.
        Dim shapeACrear As New Shape
        Dim puntoACrear As New Point
        ' Shape 0 is used only when a line already exists. On the second point it is replaced by a
        ' new polyline.
        Dim shapeResultante As Shape = shapePolilineaACrear.Shape(0)
        puntoACrear.x = proyeccion.GetX                'Recuperamos las coordenadas de la proyección del trazado
        puntoACrear.y = proyeccion.GetY

        shapeACrear.Create(ShpfileType.SHP_POINT)       'Creamos una shape para insertar el punto.
        shapeACrear.InsertPoint(puntoACrear, 0)        'Damos forma a la shape.

        If shapeFileTmpPuntosShapeACrear.EditAddShape(shapeACrear) <> -1 Then
            ' After the add, a count of 1 means this is the first point, so no line exists yet. A
            ' count of 2 creates the first segment from the previous and the new point. A higher
            ' count extends polyline shape 0.
            Select Case shapeFileTmpPuntosShapeACrear.NumShapes
                Case 0, 1
                    'No hacer nada. No tiene sentido que suceda.
                Case 2
                    'Creamos la shape con el punto antiguo y el nuevo.
                    shapeResultante = New Shape
                    shapeResultante.Create(ShpfileType.SHP_POLYLINE)
                    Dim puntoAnterior As New Point
                    puntoAnterior.x = proyeccionAnterior.GetX
                    puntoAnterior.y = proyeccionAnterior.GetY
                    shapeResultante.InsertPoint(puntoAnterior, 0)
                    shapeResultante.InsertPoint(puntoACrear, 1)
                    shapePolilineaACrear.StartEditingShapes(True, Me)
                    shapePolilineaACrear.EditAddShape(shapeResultante)
                Case Else
                    'Actualizamos la polilínea (vista temporal del trazado)
                    puntoACrear = New Point
                    puntoACrear.x = proyeccion.GetX  'Recuperamos las coordenadas de la proyección del trazado
                    puntoACrear.y = proyeccion.GetY
                    'Actualizamos la polilínea que representa el trazado e indica cuál es el mismo.
                    shapePolilineaACrear.StartEditingShapes(True, Me)
                    ' Inserting at numPoints appends the point to the end of the polyline.
                    shapeResultante.InsertPoint(puntoACrear, shapeResultante.numPoints)    'Actualizamos la shape con el nuevo punto.
            End Select
        End If
        'Actualizo visualmente
        RedibujarSIG()
    End Sub
    ''' <summary>
    ''' Dibuja las vistas temporales del nuevo Trazado y de los puntos cada vez que se crea o se actualiza el Trazado con la información
    ''' referente al punto que se proporcionó.
    ''' </summary>
    Private Sub DibujarTrazado(ByRef proyeccionAnterior As CPunto, ByRef proyeccion As CPunto)
        'Puntos Shape a Crear
        Dim shapeFileTmpPuntosTrazado As Shapefile = map.GetObject(GetShapeFileTmpTrazadoPuntos.idShapeFile)
        'Línea del ShapeACrear.
        Dim shapePolilineaTrazado As Shapefile = map.GetObject(GetShapeFileTmpTrazadoPolilinea.idShapeFile)
        'Inicializo las shapes que funcionarán de intermediarios.
        Dim shapeNuevoTrazado As New Shape
        Dim puntoACrear As New Point
        Dim shapeResultante As Shape = shapePolilineaTrazado.Shape(0)
        puntoACrear.x = proyeccion.GetX                'Recuperamos las coordenadas de la proyección del trazado
        puntoACrear.y = proyeccion.GetY

        shapeNuevoTrazado.Create(ShpfileType.SHP_POINT)       'Creamos una shape para insertar el punto.
        shapeNuevoTrazado.InsertPoint(puntoACrear, 0)        'Damos forma a la shape.

        ' Inserting at index NumShapes appends. EditInsertShape returns a Boolean, whereas
        ' EditAddShape above returns an index that is -1 on failure.
        If shapeFileTmpPuntosTrazado.EditInsertShape(shapeNuevoTrazado, shapeFileTmpPuntosTrazado.NumShapes) Then
            ' This follows the same count rule as DibujarShapeACrear: the first point draws no
            ' line, the second creates the segment, and later points extend shape 0.
            Select Case shapeFileTmpPuntosTrazado.NumShapes
                Case 0, 1
                    'No hacer nada. No tiene sentido que suceda.
                Case 2
                    'Creamos la shape con el punto antiguo y el nuevo.
                    shapeResultante = New Shape
                    shapeResultante.Create(ShpfileType.SHP_POLYLINE)
                    Dim puntoAnterior As New Point
                    puntoAnterior.x = proyeccionAnterior.GetX
                    puntoAnterior.y = proyeccionAnterior.GetY
                    shapeResultante.InsertPoint(puntoAnterior, 0)
                    shapeResultante.InsertPoint(puntoACrear, 1)
                    shapePolilineaTrazado.EditInsertShape(shapeResultante, shapePolilineaTrazado.NumShapes)
                Case Else
                    'Actualizamos la polilínea (vista temporal del trazado)
                    puntoACrear = New Point
                    puntoACrear.x = proyeccion.GetX  'Recuperamos las coordenadas de la proyección del trazado
                    puntoACrear.y = proyeccion.GetY
                    'Actualizamos la polilínea que representa el trazado e indica cuál es el mismo.
                    shapeResultante.InsertPoint(puntoACrear, shapeResultante.numPoints)    'Actualizamos la shape con el nuevo punto.
            End Select
        End If
        'Actualizo visualmente
        DetectarColisiones(True)
    End Sub
    Private Sub ActualizarTextoBarraEstado(ByRef texto As String)
        LBarraEstado.Text = texto
        ' Refresh repaints the strip at once, so the text shows up during long loads that do not
        ' pump messages.
        BarraEstado.Refresh()
    End Sub
    ''' <returns>Devuelve la cota del primer grid donde se encuentra dentro y tenga cota válida.</returns>
    Private Function ObtenerCotaDelPrimerGridValido(ByRef xProyeccion As Double, ByRef yProyeccion As Double) As Double
        Dim fila, columna As Integer
        Dim cota As Double
        For Each idGrid As Integer In DirectCast(grids.Keys, ICollection)
            With grids(idGrid).GetGrid
                .ProjToCell(xProyeccion, yProyeccion, fila, columna)
                cota = .Value(fila, columna)
                ' -999 is treated as a no-data height. Where grids overlap, the first grid in the
                ' dictionary's key order that has a height wins.
                If cota <> -999 Then
                    Return cota
                End If
            End With
        Next
        ' -999 is also returned when no grid is open or none has a height at this point.
        Return -999
    End Function
    ''' <summary>
    ''' Devuelve si se tiene cota válida en alguno de los grids actualmente abiertos.
    ''' </summary>
    Private Function ExisteCotaValidaEnGrids(xProyeccion As Double, yProyeccion As Double) As Boolean
        Dim fila, columna As Integer
        Dim imagenGrid As Grid = Nothing
        For Each idGrid As Integer In grids.Keys
            imagenGrid = grids(idGrid).GetGrid
            imagenGrid.ProjToCell(xProyeccion, yProyeccion, fila, columna)
            ' This uses the same -999 rule as ObtenerCotaDelPrimerGridValido. An empty grids
            ' dictionary gives False.
            If imagenGrid.Value(fila, columna) <> -999 Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
