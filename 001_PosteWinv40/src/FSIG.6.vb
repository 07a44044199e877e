' Builds the longitudinal profile of the drawn route from the plan points in listaPuntosPlanta.
' The plan is split into pieces, the pieces are cut where they cross grid outlines, each piece
' gets the grids covering its midpoint and a sampling step, and elevations are then sampled along
' each piece at that step. ObtenerCoordenadasPerfil drives this grid path:
' ObtenerTramosDeLaListaPlanta, then InsertarTramosTrazadoConLimitesGrids, then
' ObtenerGridsDeLosTramos, in that order, because grid membership is judged at each piece's
' midpoint after the cuts. A second path gets elevations through WMS GetFeatureInfo requests to an
' online layer. Both paths append to the shared listaPuntosPerfil, whose X is a running chainage
' counted from the origin point's X.
Option Compare Text

Imports MapWinGIS

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements MapWinGIS.ICallback

    ''' <summary>
    ''' Samples the route every 25 units, queries the online layer's WMS GetFeatureInfo at each
    ''' sample's pixel and reads Altitud_m as elevation. Plan vertices also take Coordenada_X and
    ''' Coordenada_Y from the response, and those values overwrite the items of listaPuntosPlanta in
    ''' place.
    ''' </summary>
    Private Sub ObtenerTrazadoPerfilViaOnline()
        Dim imagen As MClases_Genericas.CImagen_SIG
        Dim recortada As Image
        Dim capa As MClases_Genericas.CCatalogoItemOnline
        ' The image supplies the projection-to-pixel mapping and the layer item whose
        ' ResourceLink, SRS, Name and BoundingBox build each request.
        imagen = ObtenerPrimeraImagenOnline()
        recortada = imagen.GetImagen
        capa = imagen.GetItemOnline


        Dim PosicioncabeceraX As Integer
        Dim PosicioncabeceraY As Integer
        Dim CoordCabeceraX As Double
        Dim CoordCabeceraY As Double

        Dim extensionCapaON As MClases_Genericas.CExtensionOnlineSIG
        extensionCapaON = capa.BoundingBox

        Dim distanciaTotalTrazado As Double

        Dim anguloDesvio As Double
        Dim anguloDesvioAnterior As Double
        Dim anguloEntreRectas As Double
        Dim diferenciaAngulos As Double

        Dim longitudTrazado As Double
        Dim moduloVector As Double
        Dim multiploModulo As Double

        Dim puntoPlantaMinimoModulo As MClases_Genericas.CPunto
        Dim puntoPlantaAnterior As MClases_Genericas.CPunto = Nothing
        Dim puntoPlantaAcomprobar As MClases_Genericas.CPunto
        Dim puntoPlantaNuevo As MClases_Genericas.CPunto
        Dim desplazamientoX As Double
        Dim desplazamientoY As Double

        Dim parametroXML As String = ""

        distanciaTotalTrazado = ObtenerLongitudTotalTrazado()

        ' Fixed sampling step along each segment, in map units.
        moduloVector = 25

        For i As Integer = 0 To listaPuntosPlanta.Count - 1

            puntoPlantaMinimoModulo = listaPuntosPlanta.Item(i)
            puntoPlantaNuevo = puntoPlantaMinimoModulo.Clonar

            'Calculo de las coordenadas de la imagen en pixels.
            imagen.GetImagen.ProjectionToImage(puntoPlantaMinimoModulo.GetX, puntoPlantaMinimoModulo.GetY, PosicioncabeceraX, PosicioncabeceraY)
            ' X and Y come from ProjectionToImage and are sent against a 512 by 512 frame covering
            ' the layer's bounding box. Numbers are formatted with InvariantCulture, so a comma
            ' decimal separator never enters the URL.
            parametroXML = MClases_Genericas.CSIGOnlineComunicaciones.ObtenerXMLDesdeWeb(MFuncionesGenericas.QuitarParametrosURL(capa.ResourceLink) & "?SERVICE=WMS&REQUEST=GetFeatureInfo&FORMAT=image/png&SRS=" & capa.GetSRS & "&VERSION=1.1.1&layers=" & capa.Name & _
                                                                                          "&query_layers=" & capa.Name & "&feature_count=50&BBOX=" & extensionCapaON.MinX.ToString(Globalization.CultureInfo.InvariantCulture) & "," & extensionCapaON.MinY.ToString(Globalization.CultureInfo.InvariantCulture) & _
                                                                                          "," & extensionCapaON.MaxX.ToString(Globalization.CultureInfo.InvariantCulture) & "," & extensionCapaON.MaxY.ToString(Globalization.CultureInfo.InvariantCulture) & "&WIDTH=" & "512" & "&HEIGHT=" & "512" & "&" & _
                                                                                          "X=" & PosicioncabeceraX.ToString & "&Y=" & PosicioncabeceraY.ToString & "&INFO_FORMAT=application/vnd.ogc.gml&exceptions=application/vnd.ogc.gml")
            ' The vertex is updated from the response rather than kept from the plan, so later
            ' segment lengths and angles use the service's coordinates.
            puntoPlantaMinimoModulo.SetX(MClases_Genericas.CSIGOnlineComunicaciones.GetParametroInfoWMS(parametroXML, "Coordenada_X"))
            puntoPlantaMinimoModulo.SetY(MClases_Genericas.CSIGOnlineComunicaciones.GetParametroInfoWMS(parametroXML, "Coordenada_Y"))
            puntoPlantaMinimoModulo.SetZ(MClases_Genericas.CSIGOnlineComunicaciones.GetParametroInfoWMS(parametroXML, "Altitud_m"))

            ' The first vertex becomes the origin, and its stored X is the base from which every
            ' later chainage is counted.
            If listaPuntosPerfil.Count = 0 Then 'Si es el primer punto, origen del perfil...
                listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico("Punto Origen", puntoPlantaMinimoModulo.Clonar))
                anguloDesvioAnterior = 0

            Else

                ' Line terms between the previous and current vertex feed
                ' ObtenerPuntoRectaSegunDistanciaModulo below.
                MFuncionesGenericas.CalcularFormulaRecta(puntoPlantaAnterior, puntoPlantaMinimoModulo, desplazamientoX, desplazamientoY, True)

                longitudTrazado = MFuncionesGenericas.CalcularLongitudSegmento(puntoPlantaAnterior, puntoPlantaMinimoModulo, True)
                multiploModulo = moduloVector

                'Calculamos el ángulo con el punto anterior
                anguloEntreRectas = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoPlantaAnterior, puntoPlantaMinimoModulo, True)

                ' Deflection at a vertex is the change in direction between the previous and
                ' current segments, wrapped into the range -PI to PI. For example, a previous
                ' angle of 3.0 rad and a current one of -3.0 rad give -6.0, which becomes about
                ' 0.283 after adding 2PI.
                diferenciaAngulos = (anguloEntreRectas - anguloDesvioAnterior)

                'Si la diferencia es menor que -PI se le suma 2PI
                If (diferenciaAngulos < -Math.PI) Then
                    diferenciaAngulos = diferenciaAngulos + 2 * Math.PI
                    'si es mayor de PI se le resta 2PI
                ElseIf (diferenciaAngulos > Math.PI) Then
                    diferenciaAngulos = diferenciaAngulos - 2 * Math.PI
                End If

                ' The angle is stored on the last profile point, the vertex where the previous
                ' segment ended. For the first segment this is the origin, measured against 0.
                listaPuntosPerfil.Last.SetAnguloSexagDesvio(MFuncionesGenericas.RadianesAGrados(diferenciaAngulos, True))

                anguloDesvioAnterior = anguloEntreRectas

                ' Chainage of the segment start; each sample gets this plus its distance along the
                ' segment.
                CoordCabeceraX = listaPuntosPerfil.Last.GetCoordenadas.GetX


                ' Samples at 25, 50 and so on, strictly below the segment length; a 60-unit
                ' segment yields samples at 25 and 50.
                Do While multiploModulo < longitudTrazado

                    puntoPlantaAcomprobar = New MClases_Genericas.CPunto
                    MFuncionesGenericas.ObtenerPuntoRectaSegunDistanciaModulo(desplazamientoX, desplazamientoY, anguloEntreRectas, multiploModulo, puntoPlantaAnterior, puntoPlantaAcomprobar, True)

                    'Calculo de las coordenadas de la imagen en pixels.
                    imagen.GetImagen.ProjectionToImage(puntoPlantaAcomprobar.GetX, puntoPlantaAcomprobar.GetY, PosicioncabeceraX, PosicioncabeceraY)
                    parametroXML = MClases_Genericas.CSIGOnlineComunicaciones.ObtenerXMLDesdeWeb(MFuncionesGenericas.QuitarParametrosURL(capa.ResourceLink) & "?SERVICE=WMS&REQUEST=GetFeatureInfo&FORMAT=image/png&SRS=" & capa.GetSRS & "&VERSION=1.1.1&layers=" & capa.Name & _
                                                                                                  "&query_layers=" & capa.Name & "&feature_count=50&BBOX=" & extensionCapaON.MinX.ToString(Globalization.CultureInfo.InvariantCulture) & "," & extensionCapaON.MinY.ToString(Globalization.CultureInfo.InvariantCulture) & _
                                                                                                  "," & extensionCapaON.MaxX.ToString(Globalization.CultureInfo.InvariantCulture) & "," & extensionCapaON.MaxY.ToString(Globalization.CultureInfo.InvariantCulture) & "&WIDTH=" & "512" & "&HEIGHT=" & "512" & "&" & _
                                                                                                  "X=" & PosicioncabeceraX.ToString & "&Y=" & PosicioncabeceraY.ToString & "&INFO_FORMAT=application/vnd.ogc.gml&exceptions=application/vnd.ogc.gml")
                    puntoPlantaAcomprobar.SetZ(MClases_Genericas.CSIGOnlineComunicaciones.GetParametroInfoWMS(parametroXML, "Altitud_m"))

                    ' X is replaced by chainage after the query, so the plan X only locates the
                    ' pixel, while Y keeps the sample's plan Y.
                    puntoPlantaAcomprobar.SetX(CoordCabeceraX + multiploModulo)

                    listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico(listaPuntosPerfil.Count + 1, puntoPlantaAcomprobar))

                    multiploModulo = multiploModulo + moduloVector
                Loop

                ' Steps back to the last sampled distance, or 0 if none, so the end point is added
                ' unless the segment has zero length. In the 60-unit example, 50 differs from 60,
                ' so an end point at chainage plus 60 is added, and it becomes the next segment's
                ' CoordCabeceraX.
                multiploModulo = multiploModulo - moduloVector

                If longitudTrazado <> multiploModulo Then
                    listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico(listaPuntosPerfil.Count + 1, New MClases_Genericas.CPunto(CoordCabeceraX + longitudTrazado, puntoPlantaMinimoModulo.GetY, puntoPlantaMinimoModulo.GetZ)))
                End If
            End If
            ' The updated current vertex becomes the start of the next segment.
            puntoPlantaAnterior = puntoPlantaMinimoModulo
        Next

    End Sub



    ''' <summary>
    ''' Selection sort of the points by straight distance from nodoBase, closest first, swapping the
    ''' distance array and the list together so they stay in step. An empty list gives an empty
    ''' array and no passes.
    ''' </summary>
    Private Sub OrdenarPuntosSegunPuntoBase(ByRef nodoBase As MClases_Genericas.CPunto, ByRef listaPuntosInterseccion As Generic.List(Of MClases_Genericas.CPunto))
        Dim datoMin() As Double
        Dim min As Integer
        Dim datoTemp As Object
        ReDim datoMin(listaPuntosInterseccion.Count - 1)

        datoTemp = Nothing
        For ig As Integer = 0 To listaPuntosInterseccion.Count - 1
            datoMin(ig) = MFuncionesGenericas.CalcularLongitudSegmento(nodoBase, listaPuntosInterseccion(ig), True)
        Next

        min = 0

        For d As Integer = 0 To datoMin.Count - 2
            min = d
            For f As Integer = d + 1 To datoMin.Count - 1

                ' Strict less-than keeps the earlier position on ties.
                If (datoMin(f) < datoMin(min)) Then
                    min = f
                End If

            Next

            'intercambia el menor con datoMin(i)
            If (d <> min) Then
                datoTemp = datoMin(d)
                datoMin(d) = datoMin(min)
                datoMin(min) = datoTemp

                datoTemp = listaPuntosInterseccion(d)
                listaPuntosInterseccion(d) = listaPuntosInterseccion(min)
                listaPuntosInterseccion(min) = datoTemp
            End If

        Next

    End Sub
    ''' <summary>
    ''' Moves a grid with a smaller cell to the front, then sets the piece's sampling distance to
    ''' the smaller of that grid's dX and dY. A piece with no grids keeps its distance unchanged.
    ''' </summary>
    Private Sub OrdenarGridTramoSegunDXDY(ByRef tramo As CTramo)
        If tramo.GetGrids().Count > 0 Then
            Dim listaGrids As List(Of MapWinGIS.Grid)
            listaGrids = tramo.GetGrids()
            Dim min As Integer
            Dim temp As Grid
            min = 0
            temp = Nothing
            For i As Integer = 0 To listaGrids.Count - 2
                min = i
                For j As Integer = i + 1 To listaGrids.Count - 1
                    ' A candidate replaces the current minimum when either its dX or its dY is
                    ' smaller, so for grids whose cells differ in shape the chosen grid depends on
                    ' which comes first.
                    If (listaGrids(j).Header.dX < listaGrids(min).Header.dX OrElse listaGrids(j).Header.dY < listaGrids(min).Header.dY) Then
                        min = j
                    End If
                Next
                If (min <> i) Then
                    temp = listaGrids(i)
                    listaGrids(i) = listaGrids(min)
                    listaGrids(min) = temp
                End If
            Next
            ' The first grid is the one sampled primarily in ObtenerTrazadoPerfilViaGrid, and its
            ' finer cell side becomes the step.
            tramo.SetDistancia(MFuncionesGenericas.MinDouble(listaGrids.First.Header.dX, listaGrids.First.Header.dY))
        End If
    End Sub
    ''' <summary>
    ''' Attaches to each piece every grid in the shared grids dictionary that contains the piece's
    ''' midpoint, in key order, then sorts them by cell size.
    ''' </summary>
    Private Sub ObtenerGridsDeLosTramos(ByRef listaTramos As List(Of CTramo))
        Dim puntoCentro As MClases_Genericas.CPunto = Nothing
        For Each tramo As CTramo In listaTramos
            'Get grids que contienen el punto medio del tramo
            Dim listaGrids As New List(Of MapWinGIS.Grid)()
            ' Testing only the midpoint relies on the pieces having been cut at grid edges
            ' beforehand, so that each piece lies wholly inside or outside each grid.
            puntoCentro = MFuncionesGenericas.ObtenerPuntoMedioSegmento(tramo.GetPuntoAnterior(), tramo.GetPuntoSiguiente(), True)
            For Each clave As Integer In grids.Keys
                If grids(clave).EstaPuntoEnGrid(puntoCentro) Then
                    listaGrids.Add(grids(clave).GetGrid())
                End If
            Next
            tramo.SetGrids(listaGrids)

            OrdenarGridTramoSegunDXDY(tramo)

        Next
    End Sub

    ''' <summary>
    ''' Collects every crossing of the segment with the outline edges of every grid, walking each
    ''' grid's projected vertices as a closed ring. The result is in grid-key and edge order, not
    ''' along the segment.
    ''' </summary>
    Private Function ObtenerColisionesRectaConLimitesGrids(ByRef puntoAnt As MClases_Genericas.CPunto, ByRef puntoSig As MClases_Genericas.CPunto) As List(Of MClases_Genericas.CPunto)
        Dim listaPuntosInterseccion As New List(Of MClases_Genericas.CPunto)
        Dim pColision As MClases_Genericas.CPunto = Nothing
        Dim pVertAnt As MClases_Genericas.CPunto = Nothing
        Dim pVertSig As MClases_Genericas.CPunto = Nothing
        Dim grid As MClases_Genericas.CGrid_SIG = Nothing
        For Each claveGrid As Integer In grids.Keys

            grid = grids(claveGrid)

            For i As Integer = 0 To grid.GetProyeccionesVertices.Count - 1

                pVertAnt = grid.GetProyeccionesVertices(i)
                ' The last vertex pairs with vertex 0 to close the outline.
                If (i < grid.GetProyeccionesVertices.Count - 1) Then
                    pVertSig = grid.GetProyeccionesVertices(i + 1)
                Else
                    pVertSig = grid.GetProyeccionesVertices(0)
                End If

                ' A Nothing result means this edge gives no crossing, and it is skipped.
                pColision = FPlanos.GetPlanta().CalcularInterseccionEntre2Rectas(puntoAnt, puntoSig, pVertAnt, pVertSig, True)
                If pColision IsNot Nothing Then
                    listaPuntosInterseccion.Add(pColision)
                End If
            Next
        Next
        Return listaPuntosInterseccion
    End Function

    ''' <summary>
    ''' Splits each piece at the grid-edge crossings along it, inserting the new pieces right after
    ''' it so the list stays in route order.
    ''' </summary>
    Private Sub InsertarTramosTrazadoConLimitesGrids(ByRef listaTramos As List(Of CTramo))
        Dim pos As Integer = 0
        Dim listadoColisiones As List(Of MClases_Genericas.CPunto)
        Dim tramoAnte As CTramo = Nothing
        Dim tramoNuevo As CTramo = Nothing
        Dim tramoPunto As CTramo = Nothing
        Dim puntoTrAnt As MClases_Genericas.CPunto = Nothing
        Dim puntoTrSig As MClases_Genericas.CPunto = Nothing
        Dim puntoRecta As MClases_Genericas.CPunto = Nothing
        Dim cTramos As Integer

        listadoColisiones = New List(Of MClases_Genericas.CPunto)
        cTramos = 0
        Do While cTramos < listaTramos.Count
            puntoTrAnt = listaTramos.Item(cTramos).GetPuntoAnterior
            puntoTrSig = listaTramos.Item(cTramos).GetPuntoSiguiente

            listadoColisiones = ObtenerColisionesRectaConLimitesGrids(puntoTrAnt, puntoTrSig)
            If listadoColisiones.Count > 0 Then


                ' Crossings must be ordered from the start point, because each cut shortens the
                ' piece just inserted. Unsorted, a later cut could land outside the piece being
                ' cut.
                OrdenarPuntosSegunPuntoBase(puntoTrAnt, listadoColisiones)


                pos = cTramos
                ' For a piece A-B crossed at P1 and then P2, A-B becomes A-P1, P1-B is inserted
                ' and cut to P1-P2, then P2-B is inserted, giving three pieces.
                For Each punto As MClases_Genericas.CPunto In listadoColisiones
                    puntoRecta = punto
                    tramoPunto = listaTramos.Item(pos)
                    puntoTrSig = tramoPunto.GetPuntoSiguiente()
                    tramoPunto.SetPuntoSiguiente(puntoRecta)

                    tramoNuevo = New CTramo(puntoRecta, puntoTrSig)
                    pos = pos + 1
                    listaTramos.Insert(pos, tramoNuevo)
                Next
                ' Skips the newly inserted pieces, plus one below for the original, so they are
                ' not tested again; in the example the index moves by 3.
                cTramos = cTramos + listadoColisiones.Count
                listadoColisiones.Clear()
            End If
            cTramos = cTramos + 1
        Loop
    End Sub

    ''' <summary>
    ''' One piece per pair of consecutive plan points; fewer than two points gives an empty list.
    ''' </summary>
    Private Function ObtenerTramosDeLaListaPlanta() As List(Of CTramo)
        Dim listaTramos As New List(Of CTramo)

        For i As Integer = 0 To listaPuntosPlanta.Count - 2
            listaTramos.Add(New CTramo(listaPuntosPlanta(i), listaPuntosPlanta(i + 1)))
        Next
        Return listaTramos
    End Function

    ''' <summary>
    ''' Smallest cell side over all grids; with no grids the result stays Double.MaxValue.
    ''' </summary>
    Public Function CalcularDeltaMinimoGrids()
        Dim deltaMin As Double = Double.MaxValue
        Dim grid As Grid = Nothing
        For Each claveGrid As Integer In grids.Keys
            grid = grids(claveGrid).GetGrid()
            If (MFuncionesGenericas.MinDouble(grid.Header.dX, grid.Header.dY) < deltaMin) Then
                deltaMin = MFuncionesGenericas.MinDouble(grid.Header.dX, grid.Header.dY)
            End If
        Next
        Return deltaMin
    End Function

    ''' <summary>
    ''' Overrides each piece's grid-based step with one shared value.
    ''' </summary>
    Private Sub AsignarDistanciaEntreNodosTramo(ByRef listaTramos As List(Of CTramo), distanciaMinimaEntreNodosTramo As Double)
        For Each tramo In listaTramos
            tramo.SetDistancia(distanciaMinimaEntreNodosTramo)
        Next
    End Sub

    ''' <summary>
    ''' Builds and cuts the pieces, then walks each one, sampling elevation at its step from the
    ''' first attached grid. Where a cell holds -999 it tries the other attached grids, and it
    ''' writes -999 where the piece has no grid.
    ''' </summary>
    Private Sub ObtenerTrazadoPerfilViaGrid()
        Dim valorPerfil As Double
        Dim valorPerfilAnt As Double

        Dim grid As Grid = Nothing

        Dim columna As Integer, fila As Integer
        Dim PosicioncabeceraX As Integer
        Dim PosicioncabeceraY As Integer
        Dim CoordCabeceraX As Double

        Dim distanciaTotalTrazado As Double

        Dim moduloVector As Integer
        Dim minimoModulo As Double

        Dim anguloDesvio As Double
        Dim anguloDesvioAnterior As Double
        Dim anguloEntreRectas As Double
        Dim diferenciaAngulos As Double

        Dim longitudTrazado As Double
        Dim cambioGrids As Integer
        Dim longitudModuloVector As Double
        Dim i As Integer = 0

        Dim puntoPlantaAnterior As MClases_Genericas.CPunto = Nothing
        Dim puntoPlantaMinimoModulo As MClases_Genericas.CPunto = Nothing
        Dim puntoPlantaAcomprobar As MClases_Genericas.CPunto = Nothing
        Dim desplazamientoX As Double
        Dim desplazamientoY As Double
        Dim distanciaMinimaEntreNodosTramo As Double
        Dim listaTramos As List(Of CTramo)

        ' Default step for a piece without grids until a piece with grids sets minimoModulo; later
        ' gridless pieces reuse the step of the last piece that had grids.
        minimoModulo = 25

        listaTramos = ObtenerTramosDeLaListaPlanta()
        InsertarTramosTrazadoConLimitesGrids(listaTramos)

        ObtenerGridsDeLosTramos(listaTramos)

        'calcular distancia entre nodos dividiendo la longitud total del trazado entre el número máximo de puntos en el perfil menos el número de tramos
        distanciaMinimaEntreNodosTramo = ObtenerLongitudTotalTrazado() / (20000 - listaTramos.Count)

        'Si la distancia MÁS PEQUEÑA es mayor que el el módulo de los puntos , todos se asignan al pequeño
        If ((distanciaMinimaEntreNodosTramo > CalcularDeltaMinimoGrids())) Then
            ' Dividing the total length by 20000 minus the piece count caps the profile near 20000
            ' points. For example, 100000 units over 100 pieces gives about 5.03, and if that
            ' exceeds the finest grid cell (say 2), every piece uses 5.03 instead of its own cell
            ' size.
            AsignarDistanciaEntreNodosTramo(listaTramos, distanciaMinimaEntreNodosTramo)
        End If

        For Each cTramos As CTramo In listaTramos 'Se recorren los tramos 

            puntoPlantaAnterior = cTramos.GetPuntoAnterior
            puntoPlantaMinimoModulo = cTramos.GetPuntoSiguiente

            'Se obtiene el grid pequeño si lo hay
            If cTramos.GetGrids.Count > 0 Then
                ' The first grid is the one moved to the front by OrdenarGridTramoSegunDXDY.
                grid = cTramos.GetGrids.First

                'Calculo de las coordenadas de la capa en celdas.
                grid.ProjToCell(puntoPlantaAnterior.GetX, puntoPlantaAnterior.GetY, columna, fila)

                'Si es el primer punto, origen del perfil...
                If listaPuntosPerfil.Count = 0 Then
                    ' The origin's elevation is read once, at the first piece's start; later
                    ' pieces start at the end point added for the previous piece.
                    puntoPlantaAnterior.SetZ(grid.Value(columna, fila))
                    listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico("Punto Origen", puntoPlantaAnterior.Clonar))
                    anguloDesvioAnterior = 0
                End If
                ' Both the first sample and the increment use the piece's own step here.
                longitudModuloVector = cTramos.GetDistancia
                minimoModulo = cTramos.GetDistancia
            Else ' Si se sale del grid

                grid = Nothing
                'Si es el primer punto, origen del perfil...
                If listaPuntosPerfil.Count = 0 Then
                    ' -999 is the no-data value written wherever no grid covers a point.
                    puntoPlantaAnterior.SetZ(-999)
                    listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico("Punto Origen", puntoPlantaAnterior.Clonar))
                    anguloDesvioAnterior = 0
                End If

                ' GetDistancia is not used here; the step is whatever minimoModulo holds from
                ' earlier pieces.
                longitudModuloVector = minimoModulo
            End If

            MFuncionesGenericas.CalcularFormulaRecta(puntoPlantaAnterior, puntoPlantaMinimoModulo, desplazamientoX, desplazamientoY, True)

            longitudTrazado = MFuncionesGenericas.CalcularLongitudSegmento(puntoPlantaAnterior, puntoPlantaMinimoModulo, True)

            'Calculamos el ángulo con el punto anterior
            anguloEntreRectas = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoPlantaAnterior, puntoPlantaMinimoModulo, True)

            ' Same wrap of the direction change into -PI to PI as in the online path, stored on
            ' the vertex that ends the previous piece.
            diferenciaAngulos = (anguloEntreRectas - anguloDesvioAnterior)

            'Si la diferencia es menor que -PI se le suma 2PI
            If (diferenciaAngulos < -Math.PI) Then
                diferenciaAngulos = diferenciaAngulos + 2 * Math.PI
                'si es mayor de PI se le resta 2PI
            ElseIf (diferenciaAngulos > Math.PI) Then
                diferenciaAngulos = diferenciaAngulos - 2 * Math.PI
            End If

            listaPuntosPerfil.Last.SetAnguloSexagDesvio(MFuncionesGenericas.RadianesAGrados(diferenciaAngulos, True))

            anguloDesvioAnterior = anguloEntreRectas

            ' Chainage of the piece start; each piece begins where the previous piece's end point
            ' was placed.
            CoordCabeceraX = listaPuntosPerfil.Last.GetCoordenadas.GetX

            Do While longitudModuloVector < longitudTrazado
                puntoPlantaAcomprobar = New MClases_Genericas.CPunto
                MFuncionesGenericas.ObtenerPuntoRectaSegunDistanciaModulo(desplazamientoX, desplazamientoY, anguloEntreRectas, longitudModuloVector, puntoPlantaAnterior, puntoPlantaAcomprobar, True)

                If grid IsNot Nothing Then

                    'Calculo de las coordenadas de la capa en celdas.
                    grid.ProjToCell(puntoPlantaAcomprobar.GetX, puntoPlantaAcomprobar.GetY, columna, fila)
                    valorPerfil = grid.Value(columna, fila)

                    cambioGrids = 1
                    ' A -999 cell in the first grid falls back to the next attached grids in
                    ' order, until one gives data or all have been tried.
                    Do While (valorPerfil = -999 AndAlso cambioGrids < cTramos.GetGrids().Count)
                        grid = cTramos.GetGrids()(cambioGrids)
                        Dim columnaOtro, filaOtro As Integer
                        grid.ProjToCell(puntoPlantaAcomprobar.GetX, puntoPlantaAcomprobar.GetY, columnaOtro, filaOtro)
                        valorPerfil = grid.Value(columnaOtro, filaOtro)
                        cambioGrids = cambioGrids + 1
                    Loop
                    puntoPlantaAcomprobar.SetZ(valorPerfil)

                    ' Restores the first grid so the next sample starts from it again.
                    grid = cTramos.GetGrids.First
                Else
                    puntoPlantaAcomprobar.SetZ(-999)
                End If

                ' X becomes chainage, while Y keeps the sample's plan Y.
                puntoPlantaAcomprobar.SetX(CoordCabeceraX + longitudModuloVector)
                listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico(listaPuntosPerfil.Count + 1, puntoPlantaAcomprobar))

                longitudModuloVector = longitudModuloVector + minimoModulo
            Loop

            ' Back to the last sampled distance, so the end point is added unless the piece has
            ' zero length.
            longitudModuloVector = longitudModuloVector - minimoModulo

            If longitudTrazado <> longitudModuloVector Then
                If grid IsNot Nothing Then
                    ' The end elevation comes from the first grid only, without the -999 fallback.
                    grid.ProjToCell(puntoPlantaMinimoModulo.GetX, puntoPlantaMinimoModulo.GetY, columna, fila)
                    puntoPlantaMinimoModulo.SetZ(grid.Value(columna, fila))
                Else
                    puntoPlantaMinimoModulo.SetZ(-999)
                End If
                listaPuntosPerfil.Add(New MClases_Genericas.CPuntoTopografico(listaPuntosPerfil.Count + 1, New MClases_Genericas.CPunto(CoordCabeceraX + longitudTrazado, puntoPlantaMinimoModulo.GetY, puntoPlantaMinimoModulo.GetZ)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds listaPuntosPerfil from scratch; it stays empty when there are no plan points or no
    ''' grids. The flag is cleared in every case.
    ''' </summary>
    Private Sub ObtenerCoordenadasPerfil()

        listaPuntosPerfil.Clear()


        If listaPuntosPlanta.Count > 0 Then
            If grids.Count > 0 Then
                ObtenerTrazadoPerfilViaGrid()
            End If
        End If

        hayQueObtenerCoordenadasPerfil = False

    End Sub

    ''' <summary>
    ''' Length of the first shape in the temporary route shapefile, fetched from the map by its
    ''' handle.
    ''' </summary>
    Private Function ObtenerLongitudTotalTrazado() As Double
        Dim idShapefile As Integer
        Dim longitudTotal As Double

        idShapefile = GetShapeFileTmpTrazadoPolilinea().idShapeFile

        longitudTotal = CType(map.GetObject(idShapefile), MapWinGIS.Shapefile).Shape(0).Length

        Return longitudTotal

    End Function

    ''' <summary>
    ''' Estimates the node count as the steps of distanciaAcomprobar along the route plus the plan
    ''' points plus 2. For example, 1000 over 25 with 5 points gives 40 + 5 + 2 = 47. Fewer than two
    ''' plan points gives 0.
    ''' </summary>
    Private Function ObtenerNúmeroNodosPolilinea(ByVal longitudTrazado As Double, ByVal distanciaAcomprobar As Double) As Integer

        If listaPuntosPlanta.Count > 1 Then

            Dim NumNodos As Integer = 0

            ' Assigning the Double sum to an Integer rounds to the nearest whole number, with
            ' halves to even. A zero distance gives an infinite quotient, which raises
            ' OverflowException on conversion.
            NumNodos = NumNodos + (longitudTrazado / distanciaAcomprobar)

            NumNodos = NumNodos + listaPuntosPlanta.Count + 2

            ObtenerNúmeroNodosPolilinea = NumNodos

        Else
            ObtenerNúmeroNodosPolilinea = 0
        End If

    End Function

End Class
