' Handles the map form's interactive editing. Mouse movement shows the projected coordinates and
' the elevation from the first valid grid, and while tracing a profile or creating a shape it
' draws a temporary line from the last placed vertex to the cursor. Left clicks add vertices, but
' only where an elevation other than -999 is found, or delete shapes under the cursor. Right
' clicks end tracing or commit the new shape, and typed coordinates go through the same insertion
' methods. Before the profile preview opens, the profile elevations are checked and -999 gaps are
' filled from neighbouring points. The temporary screen line is tracked through idLineaDrawing,
' which is -1 when no line is drawn.
Option Compare Text

Imports MClases_Genericas
Imports MapWinUtility
Imports MapWinGIS
Imports MapWindow.Interfaces

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements ICallback

#Region "Atributos"

#End Region

#Region "Dibujado en vector cursor"
    ''' <summary>
    ''' Every move first removes the previous temporary line, so at most one follows the cursor. The
    ''' Static locals keep their values between calls, but PixelToProj overwrites xMap and yMap
    ''' before they are read. The status bar gets coordinates rounded to two decimals only when
    ''' grids exist and an elevation is found.
    ''' </summary>
    Private Sub Map_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMapWinGIS._DMapEvents_MouseMoveEvent) Handles map.MouseMoveEvent
        Static xMap, yMap, cota As Double
        Static mapPrimerPuntoPixelX, mapPrimerPuntoPixelY As Integer

        EliminarLineaDrawing()

        map.PixelToProj(e.x, e.y, xMap, yMap)

        If grids.Count > 0 Then
            cota = ObtenerCotaDelPrimerGridValido(xMap, yMap)

            ' -999 marks a point where no grid gives an elevation, and in that case the status
            ' text is cleared.
            If cota <> -999 Then
                ActualizarTextoBarraEstado(String.Format("Proyección del cursor: ({0} ; {1} ; {2})  (m)", Math.Round(xMap, 2), Math.Round(yMap, 2), Math.Round(cota, 2)))
            Else
                ActualizarTextoBarraEstado("")
            End If
        Else
            ActualizarTextoBarraEstado("")
        End If

        Select Case modotrabajo
            Case SIG_ModoTrabajo.TRAZAR_PERFIL
                If listaPuntosPlanta.Count > 0 Then
                    ' The line goes into a new screen-referenced drawing, so it works in pixels:
                    ' the last vertex is projected back to pixel coordinates and joined to the
                    ' cursor position with width 2. The handle is stored so the next move or click
                    ' can clear it.
                    idLineaDrawing = map.NewDrawing(MapWinGIS.tkDrawReferenceList.dlScreenReferencedList)
                    map.ProjToPixel(listaPuntosPlanta.Last.GetX, listaPuntosPlanta.Last.GetY, mapPrimerPuntoPixelX, mapPrimerPuntoPixelY)

                    map.DrawLine(mapPrimerPuntoPixelX, mapPrimerPuntoPixelY, e.x, e.y, 2, Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG))
                End If
                ' The coordinates form is refreshed in both editing modes, even before the first
                ' vertex exists.
                FCoordenadasSIG.ActualizarCampos(xMap, yMap)
            Case SIG_ModoTrabajo.CREAR_SHAPE
                If listaPuntosShapeACrear.Count > 0 Then
                    idLineaDrawing = map.NewDrawing(MapWinGIS.tkDrawReferenceList.dlScreenReferencedList)
                    map.ProjToPixel(listaPuntosShapeACrear.Last.GetX, listaPuntosShapeACrear.Last.GetY, mapPrimerPuntoPixelX, mapPrimerPuntoPixelY)

                    map.DrawLine(mapPrimerPuntoPixelX, mapPrimerPuntoPixelY, e.x, e.y, 2, Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG))
                End If
                FCoordenadasSIG.ActualizarCampos(xMap, yMap)
        End Select
    End Sub

    ''' <summary>
    ''' Resetting the handle to -1 after clearing makes repeated calls do nothing until a new line
    ''' is drawn.
    ''' </summary>
    Private Sub EliminarLineaDrawing()
        If idLineaDrawing <> -1 Then
            map.ClearDrawing(idLineaDrawing)
            idLineaDrawing = -1
        End If
    End Sub
#End Region

#Region "Shapes"

    ''' <summary>
    ''' True for the plain, M and Z polygon variants, and false for every other shapefile type.
    ''' </summary>
    Private Function EsUnPoligono(ByRef capa As MapWinGIS.Shapefile) As Boolean
        With capa
            If (.ShapefileType = ShpfileType.SHP_POLYGON) OrElse (.ShapefileType = ShpfileType.SHP_POLYGONM) OrElse _
            (.ShapefileType = ShpfileType.SHP_POLYGONZ) Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Same test as EsUnPoligono, but for the three polyline variants.
    ''' </summary>
    Private Function EsUnaPolilinea(ByRef capa As MapWinGIS.Shapefile) As Boolean
        With capa
            If (.ShapefileType = ShpfileType.SHP_POLYLINE) Or (.ShapefileType = ShpfileType.SHP_POLYLINEM) Or _
            (.ShapefileType = ShpfileType.SHP_POLYLINEZ) Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

#End Region

#Region "Envío de información al formulario de previsualización"

    ''' <summary>
    ''' Builds a new list with Clonar applied to each profile point, in order, so listaPuntosPerfil
    ''' itself is never handed out.
    ''' </summary>
    Public Function GetListaPuntosPerfil() As List(Of CPuntoTopografico)
        Dim listaInterseccionClonada As New List(Of CPuntoTopografico)

        For Each punto As CPuntoTopografico In listaPuntosPerfil
            listaInterseccionClonada.Add(punto.Clonar)
        Next

        Return listaInterseccionClonada
    End Function

    Public Function GetListaPuntosPlanta() As List(Of CPunto)
        Dim listaPuntosPlantaClonada As New List(Of CPunto)

        For Each punto As CPunto In listaPuntosPlanta
            listaPuntosPlantaClonada.Add(punto.Clonar)
        Next

        Return listaPuntosPlantaClonada
    End Function

    ''' <summary>
    ''' Empties listaDestino first, then fills it with Clonar(Nothing) for each crossing in source
    ''' order and returns that same list.
    ''' </summary>
    Private Function ClonarCruzamientos(ByRef listaOrigen As List(Of CCruzMadre), ByRef listaDestino As List(Of CCruzMadre))
        listaDestino.Clear()
        For Each cruzamiento As CCruzMadre In listaOrigen
            listaDestino.Add(cruzamiento.Clonar(Nothing))
        Next
        Return listaDestino
    End Function

    Public Function GetListaCruzamiemtos() As List(Of CCruzMadre)
        ' A fresh destination list is passed, so the caller gets a new list and listaCruzamientos
        ' is left unchanged.
        Return Me.ClonarCruzamientos(Me.listaCruzamientos, New List(Of CCruzMadre))
    End Function

#End Region

#Region "Eventos Barra Herramientas"

    ''' <summary>
    ''' Leaves any editing mode and hides the coordinates form. Nothing happens with fewer than two
    ''' plan points. Profile coordinates are recomputed only when a vertex or a crossing shape was
    ''' added since the last run. Otherwise the stored cotasValidas value from the previous check
    ''' decides whether the preview opens.
    ''' </summary>
    Private Sub Vecad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTrazaPerfil.Click
        FCoordenadasSIG.Visible = False
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        If listaPuntosPlanta.Count > 1 Then
            If hayQueObtenerCoordenadasPerfil = True Then

                ObtenerCoordenadasPerfil()

                ' ComprobarCotasValidas also fills -999 elevations and sets Me.cotasValidas, which
                ' is read just below.
                If Me.ComprobarCotasValidas() Then
                    CrearCruzamientos()
                Else
                    MsgBox("No se han encontrado cotas válidas, se recomienda reiniciar el trazado.", MsgBoxStyle.Critical, "")
                End If

            End If

            If cotasValidas Then
                ' The preview receives the profile points, the crossings and the X of the first
                ' plan point.
                FVistaPreviaPerfilSIG.ShowDialog(listaPuntosPerfil, listaCruzamientos, If(listaPuntosPlanta.Count > 0, listaPuntosPlanta.First.GetX, Nothing))
            End If
        End If
    End Sub

    Private Sub BZoomLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomLayer.Click
        ' Re-applies the current mode before zooming to the layer selected in the legend.
        CambiarModoTrabajo(modotrabajo)
        map.ZoomToLayer(leyenda.SelectedLayer)
    End Sub

#End Region

#Region "Trazado de perfiles"

    ''' <summary>
    ''' Each vertex is stored with Z 0. The first one is drawn alone, and every later one is drawn
    ''' as a segment from the previous vertex: on the third click the segment runs from index 1 to
    ''' index 2. The flag makes the next profile request recompute coordinates.
    ''' </summary>
    Private Sub InsertarNodoEnTrazado(xProjection As Double, yProjection As Double)
        listaPuntosPlanta.Add(New CPunto(xProjection, yProjection, 0))
        If listaPuntosPlanta.Count < 2 Then
            DibujarTrazado(Nothing, listaPuntosPlanta.Last)
        Else
            DibujarTrazado(listaPuntosPlanta(listaPuntosPlanta.Count - 2), listaPuntosPlanta.Last)
        End If

        hayQueObtenerCoordenadasPerfil = True
    End Sub

#End Region

#Region "Eventos de Ratón"

    ''' <summary>
    ''' Button 1 is the left button and 2 is the right. The Static coordinates are overwritten by
    ''' PixelToProj before each use.
    ''' </summary>
    Private Sub MapMain_MouseDownEvent(sender As Object, e As AxMapWinGIS._DMapEvents_MouseDownEvent) Handles map.MouseDownEvent
        Static xMap, yMap As Double

        Select Case e.button
            Case 1
                map.ClearDrawing(idLineaDrawing)
                Select Case modotrabajo
                    Case SIG_ModoTrabajo.TRAZAR_PERFIL
                        map.PixelToProj(e.x, e.y, xMap, yMap)
                        ' Clicks where no grid gives an elevation are ignored, so every clicked
                        ' vertex lies over valid terrain data.
                        If ObtenerCotaDelPrimerGridValido(xMap, yMap) <> -999 Then
                            InsertarNodoEnTrazado(xMap, yMap)
                        End If
                    Case SIG_ModoTrabajo.CREAR_SHAPE
                        map.PixelToProj(e.x, e.y, xMap, yMap)
                        If ObtenerCotaDelPrimerGridValido(xMap, yMap) <> -999 Then
                            InsertarNodoEnShapeACrear(xMap, yMap)
                        End If
                    Case SIG_ModoTrabajo.ELIMINAR_SHAPE
                        ' Collision detection is rerun only when at least one shape was actually
                        ' deleted.
                        If EliminarShape(e.x, e.y) = True Then
                            DetectarColisiones(True)
                        End If
                End Select
            Case 2
                ' A right click removes the temporary line. In tracing mode it ends the trace by
                ' switching to NINGUNO. In creation mode it commits the collected points through
                ' CrearShape. Both then redraw the map.
                Me.EliminarLineaDrawing()
                Select Case modotrabajo
                    Case SIG_ModoTrabajo.TRAZAR_PERFIL
                        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
                        RedibujarSIG()
                    Case SIG_ModoTrabajo.CREAR_SHAPE
                        CrearShape()
                        RedibujarSIG()
                End Select

        End Select
    End Sub

#End Region

#Region "Eventos de Capas y Grupos"

    ''' <summary>
    ''' Ignored while reseteandoCapas is set. Otherwise the six temporary layers are moved to the
    ''' highest positions in a fixed order, and the selected layer goes just below them. With 10
    ''' layers, trace points go to position 9 and the selected layer to position 3.
    ''' </summary>
    Private Sub leyenda_LayerSelected(idCapaSeleccionada As Integer) Handles leyenda.LayerSelected
        If reseteandoCapas = False Then
            Dim iConfigCapaActual As Integer
            iConfigCapaActual = map.NumLayers

            map.MoveLayer(map.LayerPosition(GetShapeFileTmpTrazadoPuntos.idShapeFile), iConfigCapaActual - 1)
            map.MoveLayer(map.LayerPosition(GetShapeFileTmpTrazadoPolilinea.idShapeFile), iConfigCapaActual - 2)
            map.MoveLayer(map.LayerPosition(GetShapeFileTmpCruzamientoPuntos.idShapeFile), iConfigCapaActual - 3)
            map.MoveLayer(map.LayerPosition(GetShapeFileTmpCruzamientoPolilinea.idShapeFile), iConfigCapaActual - 4)
            map.MoveLayer(map.LayerPosition(GetShapeFileTmpPuntosShapeACrear.idShapeFile), iConfigCapaActual - 5)
            map.MoveLayer(map.LayerPosition(GetShapeFileTmpPolilineaShapeACrear.idShapeFile), iConfigCapaActual - 6)
            map.MoveLayer(map.LayerPosition(idCapaSeleccionada), iConfigCapaActual - 7)

            ' In creation mode a new selection becomes the target shapefile. If the selection is
            ' not a shapefile, the pending points are discarded and the mode is left.
            If modotrabajo = SIG_ModoTrabajo.CREAR_SHAPE Then
                EliminarLineaDrawing()

                shapeFileTmpACrearShape = ObtenerShapeFileSeleccionado()

                If shapeFileTmpACrearShape Is Nothing Then
                    VaciarEstructurasShapeACrear(True)
                    CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Eliminación y creación de Shapes"

    ''' <summary>
    ''' Turns listaPuntosShapeACrear into a shape in the target shapefile. A line needs at least two
    ''' points and a polygon at least three. With too few points a message is shown, except that a
    ''' line with zero points gets none. The pending points are cleared at the end in every case.
    ''' </summary>
    Private Sub CrearShape()
        Dim forma As MapWinGIS.Shape
        Dim puntoForma As MapWinGIS.Point
        Dim archivoShape As MapWinGIS.Shapefile
        Dim opcionesDibujo As MapWinGIS.ShapeDrawingOptions

        Select Case shapeFileTmpACrearShape.tipoShapeFile
            Case eLayerType.LineShapefile

                Dim iLongitudPuntosLinea As Integer = listaPuntosShapeACrear.Count

                If iLongitudPuntosLinea = 1 Then
                    MsgBox("Debe haber al menos dos puntos para la línea", MsgBoxStyle.Critical, "No existen puntos suficientes")
                ElseIf iLongitudPuntosLinea > 1 Then
                    archivoShape = shapeFileTmpACrearShape.shapeFile
                    forma = New MapWinGIS.Shape
                    puntoForma = Nothing

                    forma.Create(ShpfileType.SHP_POLYLINE)
                    For Each punto As CPunto In listaPuntosShapeACrear
                        puntoForma = New MapWinGIS.Point
                        puntoForma.x = punto.GetX
                        puntoForma.y = punto.GetY
                        ' Inserting at numPoints appends, so vertices keep the click order.
                        forma.InsertPoint(puntoForma, forma.numPoints)
                    Next

                    ' FixUp writes a repaired copy back into forma through its output argument, so
                    ' the repaired geometry is what gets added.
                    If forma.IsValid = False Then forma.FixUp(forma)

                    opcionesDibujo = New MapWinGIS.ShapeDrawingOptions
                    opcionesDibujo.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
                    opcionesDibujo.LineColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
                    opcionesDibujo.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
                    opcionesDibujo.LineWidth = 2

                    archivoShape.DefaultDrawingOptions = opcionesDibujo

                    ' Editing mode is started with this form as callback, so library progress
                    ' reaches the Progress method below.
                    archivoShape.StartEditingShapes(True, Me)


                    ' Only a nonzero result from EditAddShape records the shape in
                    ' shapesNuevosCreadosTmp.
                    If archivoShape.EditAddShape(forma) <> 0 Then
                        shapeFileTmpACrearShape.shapesNuevosCreadosTmp.Add(forma)
                    End If

                    ' A non-negative tipoCruzamiento triggers collision detection and marks the
                    ' profile for recomputation on the next profile request.
                    If shapeFileTmpACrearShape.tipoCruzamiento >= 0 Then
                        DetectarColisiones(False)
                        hayQueObtenerCoordenadasPerfil = True
                    End If

                End If

            Case eLayerType.PolygonShapefile

                Dim iLongitudPolilinea As Integer = listaPuntosShapeACrear.Count

                If iLongitudPolilinea < 3 Then
                    MsgBox("Debe haber al menos tres puntos para el polígono", MsgBoxStyle.Critical, "No existen puntos suficientes")
                ElseIf iLongitudPolilinea >= 3 Then
                    archivoShape = shapeFileTmpACrearShape.shapeFile
                    forma = New MapWinGIS.Shape
                    puntoForma = Nothing

                    forma.Create(ShpfileType.SHP_POLYGON)
                    For Each punto As CPunto In listaPuntosShapeACrear
                        puntoForma = New MapWinGIS.Point
                        puntoForma.x = punto.GetX
                        puntoForma.y = punto.GetY
                        forma.InsertPoint(puntoForma, forma.numPoints)
                    Next
                    ' The ring is closed by repeating the first point, so clicks A, B, C give the
                    ' vertices A, B, C, A.
                    puntoForma = New MapWinGIS.Point
                    puntoForma.x = listaPuntosShapeACrear.First.GetX
                    puntoForma.y = listaPuntosShapeACrear.First.GetY
                    forma.InsertPoint(puntoForma, forma.numPoints)

                    If forma.IsValid = False Then forma.FixUp(forma)

                    opcionesDibujo = New MapWinGIS.ShapeDrawingOptions
                    opcionesDibujo.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
                    opcionesDibujo.LineColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
                    opcionesDibujo.LineWidth = 2
                    opcionesDibujo.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)

                    opcionesDibujo.FillBgColor = Convert.ToUInt32(COLOR_RELLENO_POLIGONO_SIG)
                    opcionesDibujo.FillColor = Convert.ToUInt32(COLOR_RELLENO_POLIGONO_SIG)
                    opcionesDibujo.FillColor2 = Convert.ToUInt32(COLOR_RELLENO_POLIGONO_SIG)

                    archivoShape.DefaultDrawingOptions = opcionesDibujo

                    archivoShape.StartEditingShapes(True, Me)

                    If archivoShape.EditAddShape(forma) <> 0 Then
                        shapeFileTmpACrearShape.shapesNuevosCreadosTmp.Add(forma)
                    End If

                    If shapeFileTmpACrearShape.tipoCruzamiento >= 0 Then
                        DetectarColisiones(False)
                        hayQueObtenerCoordenadasPerfil = True
                    End If

                End If

        End Select

        ' Runs after every branch, so the collected points are discarded even when too few were
        ' given.
        Me.VaciarEstructurasShapeACrear(False)
    End Sub

    ''' <summary>
    ''' Returns the first image, in key enumeration order, whose GetItemOnline is not Nothing, or
    ''' Nothing if there is none.
    ''' </summary>
    Private Function ObtenerPrimeraImagenOnline() As CImagen_SIG
        For Each key As Integer In images.Keys
            If (images(key).GetItemOnline IsNot Nothing) Then
                Return images(key)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same drawing logic as InsertarNodoEnTrazado, but it leaves the profile recomputation flag
    ''' untouched.
    ''' </summary>
    Private Sub InsertarNodoEnShapeACrear(xProjection As Double, yProjection As Double)
        listaPuntosShapeACrear.Add(New CPunto(xProjection, yProjection, 0))
        If listaPuntosShapeACrear.Count = 1 Then
            DibujarShapeACrear(Nothing, listaPuntosShapeACrear.Last)
        Else
            DibujarShapeACrear(listaPuntosShapeACrear(listaPuntosShapeACrear.Count - 2), listaPuntosShapeACrear.Last)
        End If
    End Sub

    ''' <summary>
    ''' Looks for shapes of the selected shapefile inside a box reaching 5 pixels each way from the
    ''' click, converted to map coordinates. When several are found the user must confirm. Returns
    ''' True if at least one shape was deleted, and False when the selection is not a shapefile or
    ''' the user declines.
    ''' </summary>
    Private Function EliminarShape(xPixel As Double, yPixel As Double) As Boolean
        Dim shapeFileEliminar As CShapeFile_SIG
        Dim archivoShape As MapWinGIS.Shapefile
        Dim seleccionados As Object
        Dim seleccion As MapWinGIS.Extents
        Dim xProjInf, yProjInf, xProjSup, ySprSup As Double
        Dim formaEliminada As MapWinGIS.Shape
        Dim shapeID As Integer
        Dim shapeEliminado As Boolean = False

        shapeFileEliminar = ObtenerShapeFileSeleccionado()

        If Not shapeFileEliminar Is Nothing Then
            archivoShape = shapeFileEliminar.shapeFile
            seleccionados = Nothing
            seleccion = New MapWinGIS.Extents

            map.PixelToProj(xPixel - 5, yPixel - 5, xProjInf, yProjInf)
            map.PixelToProj(xPixel + 5, yPixel + 5, xProjSup, ySprSup)
            ' The box has no height range, so both Z bounds are 0.
            seleccion.SetBounds(xProjInf, yProjInf, 0, xProjSup, ySprSup, 0)

            ' INTERSECTION mode with tolerance 0 counts any shape touching the box, and the
            ' matching shape indices come back in seleccionados.
            If archivoShape.SelectShapes(seleccion, 0, MapWinGIS.SelectMode.INTERSECTION, seleccionados) Then
                If seleccionados.Length > 1 Then
                    If MsgBox("Se ha detectado más de un shape, ¿ Deseas continuar con la eliminación ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
                        Return False
                    End If
                End If

                archivoShape.StartEditingShapes(True, Me)
                formaEliminada = Nothing

                ' Deleting from the highest index down keeps the remaining indices valid.
                Array.Sort(CType(seleccionados, Array))
                Array.Reverse(CType(seleccionados, Array))

                For Each shapeIDObject In seleccionados
                    shapeID = CInt(shapeIDObject)
                    ' The shape is fetched before deletion so it can be kept in
                    ' shapesEliminadosTmp after its index is gone.
                    formaEliminada = archivoShape.Shape(shapeID)
                    If archivoShape.EditDeleteShape(shapeID) = True Then
                        shapeFileEliminar.shapesEliminadosTmp.Add(formaEliminada)
                        shapeEliminado = True
                    Else
                        MsgBox("Se ha producido un error en la eliminación de shapes ! ", MsgBoxStyle.Critical, "Error en eliminación de shapes")
                        ' On the first failed deletion the loop stops, so shapes already removed
                        ' stay removed.
                        Exit For
                    End If
                Next
                Me.RedibujarSIG()

                ' The progress bar is reset after editing, since the callback may have left it
                ' partly filled.
                BarraProgreso.Value = 0

            End If
        Else
            MsgBox("La capa seleccionada ha de ser un shapefile !", MsgBoxStyle.Critical, "")
        End If
        Return shapeEliminado
    End Function

#End Region

#Region "Inserción de coordenadas UTM manualmente a formulario FSIG"
    ''' <summary>
    ''' Typed coordinates skip the -999 elevation check that mouse clicks apply. In other modes they
    ''' are ignored.
    ''' </summary>
    Friend Sub InsertarCoordenadaUTMManual(xProjection As Double, yProjection As Double)
        Select Case modotrabajo
            Case SIG_ModoTrabajo.TRAZAR_PERFIL
                map.ClearDrawing(idLineaDrawing)
                Me.InsertarNodoEnTrazado(xProjection, yProjection)
            Case SIG_ModoTrabajo.CREAR_SHAPE
                map.ClearDrawing(idLineaDrawing)
                Me.InsertarNodoEnShapeACrear(xProjection, yProjection)
        End Select
    End Sub
#End Region

#Region "ICallback Métodos"

    ''' <summary>
    ''' Errors reported by the library are dropped.
    ''' </summary>
    Public Sub [Error](KeyOfSender As String, ErrorMsg As String) Implements ICallback.Error
    End Sub

    Public Sub Progress(KeyOfSender As String, Percent As Integer, Message As String) Implements ICallback.Progress
        ' Percent is assigned directly, and a value outside the bar's Minimum and Maximum makes
        ' the ProgressBar throw ArgumentOutOfRangeException.
        BarraProgreso.Value = Percent
    End Sub

#End Region

#Region "Comprobaciones Cotas en Cruzamientos"

    ''' <summary>
    ''' Each -999 elevation takes the nearest valid earlier value, or, if none exists, the nearest
    ''' valid later one. Elevations -999, 5, -999, 8 become 5, 5, 5, 8. It fails only when no point
    ''' has a valid elevation, and an empty list passes. The local cotasValidas hides the field, so
    ''' the result is also written to Me.cotasValidas.
    ''' </summary>
    Private Function ComprobarCotasValidas() As Boolean
        Dim punto As CPuntoTopografico = Nothing
        Dim cotasValidas As Boolean = False

        For i = 0 To listaPuntosPerfil.Count - 1
            punto = listaPuntosPerfil(i)
            If punto.GetCoordenadas.GetZ = -999 Then
                cotasValidas = False
                For j = i - 1 To 0 Step -1
                    If listaPuntosPerfil(j).GetCoordenadas.GetZ <> -999 Then
                        listaPuntosPerfil(i).GetCoordenadas.SetZ(listaPuntosPerfil(j).GetCoordenadas.GetZ)
                        cotasValidas = True
                        Exit For
                    End If
                Next
                If cotasValidas = False Then
                    For j = i + 1 To listaPuntosPerfil.Count - 1
                        If listaPuntosPerfil(j).GetCoordenadas.GetZ <> -999 Then
                            listaPuntosPerfil(i).GetCoordenadas.SetZ(listaPuntosPerfil(j).GetCoordenadas.GetZ)
                            cotasValidas = True
                            Exit For
                        End If
                    Next
                    ' No valid elevation exists anywhere in the profile, so the field is set to
                    ' False for the profile button.
                    If Not cotasValidas Then
                        Me.cotasValidas = False
                        Return False
                    End If
                End If
            End If
        Next

        Me.cotasValidas = True
        Return True
    End Function

#End Region

End Class
