' Handles zoom on the plan held in the CAD control PlanoGUI and builds the plan in tramos from the
' configured blocks and floor-plan layers. DibujarPlanta draws each layer and splits the route
' polyline into straight runs through ExplotarPolilineaEnTramos, which fills
' listasTmp.listaIDTramosPlanta. It then adds supports and catenaries and calls
' PosicionarTramosPlanta. For each run, PosicionarTramosPlanta copies a band around it, turns the
' band by the run's angle, clips it to a rectangle and moves it into place. Entity ids and
' original colours are kept in listasTmp, and escalaPlanos holds the latest view scale for the
' zoom handlers.
Option Compare Text

Imports PosteWin_v4._0.FGenerarPlanos

Partial Public Class FGenerarPlanosEnTramos
    Inherits Form


    'Zoom del mouse: gestión de zoom
    Private Sub Planos_View(sender As Object, e As AxVECAD_OCXLib._DVecadEvents_ViewEvent) Handles PlanoGUI.View
        ' Caches the scale reported by the control on every view change; the wheel and zoom-button
        ' handlers compare against this value instead of querying the control.
        escalaPlanos = e.scale
    End Sub


    Private Sub Planos_MouseWheelEvent(sender As Object, e As AxVECAD_OCXLib._DVecadEvents_MouseWheelEvent) Handles PlanoGUI.MouseWheelEvent
        ' Under VB precedence this reads as (scale above ESCALAMINIMA and wheel delta negative) or
        ' (scale below 0.03 and delta positive); in either case 1 is handed back to the control
        ' through SetReturnInt.
        If escalaPlanos > MConfiguracion.ESCALAMINIMA And e.delta < 0 Or escalaPlanos < 0.03 And e.delta > 0 Then
            sender.SetReturnInt(1)
        End If
    End Sub

    Private Sub BAumentarZoom_Click_1(sender As System.Object, e As System.EventArgs) Handles BAumentarZoom.Click

        ' Command 103 is only sent while the cached scale is above 0.03, the same bound the wheel
        ' handler tests.
        If (escalaPlanos > 0.03) Then
            PlanoGUI.Execute(103)
        End If

    End Sub

    Private Sub BDisminuirZoom_Click_1(sender As System.Object, e As System.EventArgs) Handles BDisminuirZoom.Click

        ' Command 104 is only sent while the cached scale is below ESCALAMINIMA, matching the
        ' other bound used by the wheel handler.
        If (escalaPlanos < MConfiguracion.ESCALAMINIMA) Then
            PlanoGUI.Execute(104)
        End If

    End Sub

    Private Sub BSeleccionarArea_Click(sender As System.Object, e As System.EventArgs) Handles BSeleccionarArea.Click

        PlanoGUI.Execute(106)

    End Sub

    Private Sub BZoomCompleto_Click_1(sender As System.Object, e As System.EventArgs) Handles BZoomCompleto.Click

        ZoomTodo()

    End Sub

    Private Sub BZoomMouse_Click(sender As System.Object, e As System.EventArgs) Handles BZoomMouse.Click

        PlanoGUI.Execute(107)

    End Sub


    ''' <summary>
    ''' Registers every configured block in the control and draws its member entities through
    ''' DibujarEntidadPlanta, so each member gets both a block membership and an entry in the
    ''' original-colour list.
    ''' </summary>
    Private Sub CrearBloques()
        Dim idBloque As Integer
        Dim idNueva As Integer
        Dim estructuraColor As EntidadColorOriginal
        Dim estructuraBloque As CBloque

        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(2), 5)

        If MConfiguracionEjecutable.General.GetListadoBloques() IsNot Nothing Then
            For Each estructuraBloque In MConfiguracionEjecutable.General.GetListadoBloques()

                idBloque = PlanoGUI.AddBlock(estructuraBloque.GetNombre(), estructuraBloque.GetOrigen().GetX(), estructuraBloque.GetOrigen().GetY(), estructuraBloque.GetOrigen().GetZ())

                For Each entidadBase As CEntidadBase In estructuraBloque.GetListadoEntidadesBloque()
                    idNueva = DibujarEntidadPlanta(entidadBase, True)

                    ' A non-positive id from DibujarEntidadPlanta is treated as nothing drawn, so
                    ' it is neither added to the block nor recorded.
                    If idNueva > 0 Then
                        PlanoGUI.BlockAddEntity(idBloque, idNueva)

                        estructuraColor.id = idNueva
                        estructuraColor.colorOriginal = PlanoGUI.EntityGetColor(estructuraColor.id)
                        listasTmp.listaIDEntidadesColoresOriginales.Add(estructuraColor)
                    End If

                Next

            Next

            ' Purge runs once after all blocks are built and only when a block list exists.
            PlanoGUI.Purge(1)
        End If
    End Sub

    'Convierte la polilínea en diferentes polilíneas en función al ángulo de cada par de vértices
    Private Sub ExplotarPolilineaEnTramos(ByRef polilinea As CPolilinea)
        Dim anguloNodoActual As Double
        Dim anguloNodoSiguiente As Double
        Dim ubiTerna1 As Integer
        Dim ampliar As Boolean = False
        Dim ubiTerna2 As Integer

        ubiTerna1 = 0
        PlanoGUI.ClearVertices()
        ' Splits the point list into runs of equal direction, with each run ending on the vertex
        ' where the next one starts; for points A,B,C,D with A-B-C aligned and C turning toward D,
        ' the first pass emits A-B-C and the second emits C-D. A list with fewer than two points
        ' creates no polyline.
        Do While ubiTerna1 < polilinea.GetListaPuntos().Count - 1
            Dim nodoPtwinActual As CPunto = polilinea.GetListaPuntos()(ubiTerna1)
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(nodoPtwinActual.GetX()), CoordenadaYSegunEscala(nodoPtwinActual.GetY() + desplazamientoYEnPlanta), 0)
            ubiTerna1 = ubiTerna1 + 1

            Dim nodoPtwinSiguiente As CPunto = polilinea.GetListaPuntos()(ubiTerna1)
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(nodoPtwinSiguiente.GetX()), CoordenadaYSegunEscala(nodoPtwinSiguiente.GetY() + desplazamientoYEnPlanta), 0)

            anguloNodoActual = CalcularAnguloEntre2NodoRadDesvio(nodoPtwinActual, nodoPtwinSiguiente, True)

            ampliar = True
            Do While ampliar AndAlso ubiTerna1 < polilinea.GetListaPuntos().Count - 1
                ubiTerna1 = ubiTerna1 + 1
                Dim nodoPimedSiguiente As CPunto = polilinea.GetListaPuntos()(ubiTerna1)
                anguloNodoSiguiente = CalcularAnguloEntre2NodoRadDesvio(nodoPtwinSiguiente, nodoPimedSiguiente, True)

                ' Angles are rounded to 8 decimals before comparing, so tiny floating-point
                ' differences between aligned segments do not split a run.
                If Math.Round(anguloNodoActual, 8) = Math.Round(anguloNodoSiguiente, 8) Then
                    'Si los ángulos son iguales se trata de la misma polilínea y se añade el vértice
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(nodoPimedSiguiente.GetX()), CoordenadaYSegunEscala(nodoPimedSiguiente.GetY() + desplazamientoYEnPlanta), 0)
                Else
                    'Si los ángulos son diferentes, se detiene la ampliación de la polilínea actual
                    'y se vuelve al vértice anterior para comenzar la siguiente
                    ubiTerna1 = ubiTerna1 - 1
                    ampliar = False

                End If
                ' After a mismatch the loop ends anyway, and the outer loop restarts from the
                ' rolled-back index, so the break vertex opens the next run.
                nodoPtwinSiguiente = nodoPimedSiguiente

            Loop

            'Se crea una polilínea y se almacena el identificador para gestionar su visibilidad posteriormente
            ubiTerna2 = PlanoGUI.AddPolyline(0, 0)

            ' Each run inherits the colour of the source polyline, and its id order in
            ' listaIDTramosPlanta is the tramo order later used by PosicionarTramosPlanta.
            PlanoGUI.EntityPutColor(ubiTerna2, polilinea.GetColor())

            listasTmp.listaIDTramosPlanta.Add(ubiTerna2)

            PlanoGUI.ClearVertices()

        Loop

    End Sub

    ''' <summary>
    ''' Selects all given ids, joins them with tolerance delta, and leaves the selection empty
    ''' afterwards.
    ''' </summary>
    Public Sub UnirEntidades(ByRef listaIds As List(Of Integer), delta As Double)
        Dim idEnt As Integer
        PlanoGUI.SelClear()
        For Each idEnt In listaIds
            PlanoGUI.SelectEntity(idEnt, -1)
        Next
        PlanoGUI.SelJoin(delta)

        PlanoGUI.SelClear()

        PlanoGUI.Update()

    End Sub

    'Dibuja en el plano de planta las catenarias generadas y el nuevo trazado
    Private Sub DibujarPlanta()
        Dim estructuraColor As EntidadColorOriginal

        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(5), 20)

        ' Runs before any layer is drawn, ahead of the route explosion that offsets Y by
        ' desplazamientoYEnPlanta.
        ObtenerCoordenadasDesplazamientoEnPlanta()

        For Each index As String In MConfiguracionEjecutable.General.GetListadoCapasPlanta().Keys
            ' The two support layers are skipped here; supports are added afterwards by
            ' CrearApoyosEnPlanta.
            If Not index.Equals("Apoyos__ptw_") AndAlso Not index.Equals("Denominación apoyos__ptw_") Then
                ' Commas and periods are stripped from the layer name before it is looked up in
                ' the control.
                PlanoGUI.SetCurLayerByName(index.Replace(",", "").Replace(".", ""))

                If index.Equals(MConfiguracionEjecutable.General.GetNombreCapaTrazado()) Then
                    'La capa del trazado solo presenta una entidad que realmente representa el trazado, con todos sus vértices
                    'El resto son polilíneas que resultan de la explotación de la original
                    ExplotarPolilineaEnTramos(MConfiguracionEjecutable.General.GetListadoCapasPlanta()(index)(0))

                Else
                    ' Every other entity is drawn and its id goes into both the original-colour
                    ' list and listaIDEntidadesPlanta, the list SeleccionarPlantaOriginal uses to
                    ' erase the original plan.
                    For Each entidadBase As CEntidadBase In CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta()(index), IList(Of CEntidadBase))

                        'Se almacenan los identificadores y colores originales de las entidades de la planta original
                        estructuraColor.id = DibujarEntidadPlanta(entidadBase, True)
                        estructuraColor.colorOriginal = PlanoGUI.EntityGetColor(estructuraColor.id)
                        listasTmp.listaIDEntidadesColoresOriginales.Add(estructuraColor)
                        listasTmp.listaIDEntidadesPlanta.Add(estructuraColor.id)

                    Next

                End If

            End If

        Next

        ' The order matters: the run ids must exist before supports, catenaries and positioning,
        ' which look up per-run lists by run index.
        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(6), 25)
        CrearApoyosEnPlanta()

        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(7), 28)
        DibujarCatenariasApoyoEnPlanta()

        PosicionarTramosPlanta()

    End Sub

    'Detecta si la capa a la que pertenece la entidad a dibujar es de tipo Cruzamiento
    Private Function EsCapaCruzamiento(nombreCapa As String) As Boolean
        Dim tipoCruzamiento As String

        For Each tipoCruzamiento In MConfiguracion.TIPOS_CRUZAMIENTOS
            ' String.Equals is an ordinal comparison, so Option Compare Text does not make this
            ' match case-insensitive.
            If nombreCapa.Equals(tipoCruzamiento) Then Return True
        Next
        Return False
    End Function

    'Posicionamos cada tramo para generar el tramo en el plano
    Private Sub PosicionarTramosPlanta()

        Dim ini_x As Double, ini_y As Double, ini_z As Double
        Dim fin_x As Double, fin_y As Double, fin_z As Double

        Dim angulo As Double, idPolilinea As Integer, tramos As Integer, idPoligono As Integer, idEntidad As Integer
        Dim ptrEntidad As Integer
        Dim p1 As New CPunto, p2 As New CPunto
        Dim ancho As Double
        Dim idEntidadesEnCapaPlanta As New List(Of Integer)
        Dim idEntidadesTmp As New List(Of Integer)
        Dim numTramos As Integer = listasTmp.listaIDTramosPlanta.Count

        Dim aumentoProgreso As Integer = 30
        ' Progress starts at 30 and each run adds CInt(50 / numTramos); with 4 runs the step is
        ' CInt(12.5) = 12 by banker's rounding, giving 42, 54, 66, 78.
        Dim avanceProgresoTramo As Integer = CInt(50 / numTramos)

        'Coordenadas del hueco del plano en el formato A3
        Dim inicX As Double = -125001 'coordenada mínima en X del rectángulo
        Dim inicY As Double = -1 'coordenada mínima en Y del rectángulo

        ' ancho is still 0 here, so finX starts at 2 and is recomputed for each run once the
        ' rotated band width is known.
        Dim finX As Double = ancho + 2 'ancho del rectángulo
        Dim finY As Double = 302 'alto del rectángulo
        Dim epsilon As Double = 0.001

        Dim haySolape As Boolean

        Dim colisionCorte As Integer

        'Quitamos eventos de selección de entidades que generamos para ir añadiendo las opciones de modificación de los tramos
        RemoveHandler PlanoGUI.EntSelect, AddressOf PlanoGUI_EntSelect

        ZoomTodo()
        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(8), 30)

        PlanoGUI.SelClear()
        PlanoGUI.ClearVertices()

        'Insertamos el primer apoyo de la primera catenaria para el cálculo del ángulo (esto se hace sólo una vez 
        'ya que se reinicia el proceso en cada tramo)
        listasTmp.listaPuntosAngulosYUltimoPerfil.Insert(0, MConfiguracionEjecutable.General.GetTrazadoPerfil().First().GetCoordenadas())

        EstablecerVisibilidadEntidadesEnCapa("Denominación apoyos__ptw_", False)

        PlanoGUI.Update()
        For tramos = 0 To numTramos - 1
            aumentoProgreso = aumentoProgreso + avanceProgresoTramo
            ActualizarProgreso(String.Format(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(9), tramos + 1, numTramos), aumentoProgreso)

            'Obtenemos el tramo actual
            idPolilinea = listasTmp.listaIDTramosPlanta(tramos)
            'Se oculta todo lo que ya se haya tratado en tramos anteriores: catenarias, apoyos y polilíneas de tramos
            QuitarVisibilidadApoyosCatenariasYTramosNoNecesarios(tramos)


            'Obtenemos el ángulo de todo el tramo de catenaria a generar en el plano
            PlanoGUI.PlineGetVer(idPolilinea, 0, ini_x, ini_y, ini_z) 'obtenemos el primer vértice del tramo actual
            ' The run's direction is taken from its first and last vertex only, which is exact
            ' because each run holds aligned vertices.
            PlanoGUI.PlineGetVer(idPolilinea, PlanoGUI.PlineGetNumVers(idPolilinea) - 1, fin_x, fin_y, fin_z)

            p1.SetXYZ(ini_x, ini_y, ini_z)
            p2.SetXYZ(fin_x, fin_y, fin_z)

            angulo = CalcularAnguloEntre2NodoRadDesvio(p1, p2, True)
            Dim pNAI As New CPunto
            Dim pNAS As New CPunto
            Dim pNSI As New CPunto
            Dim pNSS As New CPunto

            ' Offsets of 150 and -150 give the four corners of a band around the run, one pair on
            ' each side.
            ObtenerNodosParalelosTramoEnPlanta(p1, p2, pNAI, pNAS, 150)
            ObtenerNodosParalelosTramoEnPlanta(p1, p2, pNSI, pNSS, -150)

            'Creamos un rectángulo y rotamos tantos grados los vértices 
            PlanoGUI.AddVertex(pNSI.GetX(), pNSI.GetY(), pNSI.GetZ())
            PlanoGUI.AddVertex(pNSS.GetX(), pNSS.GetY(), pNSS.GetZ())
            PlanoGUI.AddVertex(pNAS.GetX(), pNAS.GetY(), pNAS.GetZ())
            PlanoGUI.AddVertex(pNAI.GetX(), pNAI.GetY(), pNAI.GetZ())

            PlanoGUI.SetCurLayerByName("0")

            ' The filled band polygon lives on layer 0 and serves only as a selection boundary; it
            ' is erased once its width has been read.
            idPoligono = PlanoGUI.AddPolygon(2, -1)
            PlanoGUI.EntityPutFilled(idPoligono, -1)

            PlanoGUI.ClearVertices()
            PlanoGUI.SelClear()

            PlanoGUI.SelectByPolygon(idPoligono, -1, -1)
            ' Entities inside the band are copied; hidden ones in the selection are then erased so
            ' parts of other runs, hidden by QuitarVisibilidad, are not carried into this run.
            PlanoGUI.SelCopy()

            ptrEntidad = PlanoGUI.SelGetFirstPtr()

            Do While ptrEntidad <> 0

                idEntidad = PlanoGUI.GetEntityByPtr(ptrEntidad)

                If Not PlanoGUI.EntityGetVisible(idEntidad) Then
                    PlanoGUI.EntityErase(idEntidad, -1)
                End If

                ptrEntidad = PlanoGUI.SelGetNextPtr(ptrEntidad)

            Loop

            PlanoGUI.SelectEntity(idPoligono, -1)

            ' Moves the band so p1 lands on (-125000, 150); for p1 = (300, 400) the shift is
            ' (-125300, -250).
            PlanoGUI.SelMove((-125000 - p1.GetX()), (-1) * (p1.GetY() - 150), 0)
            PlanoGUI.SelClear()

            PlanoGUI.SelectByPolygon(idPoligono, -1, -1)
            PlanoGUI.SelectEntity(idPoligono, -1)

            ' Rotating by the negative run angle around p1's new position lays the run along X,
            ' starting at x = -125000.
            PlanoGUI.SelRotate(-125000, 150, 0, -angulo)
            PlanoGUI.SelClear()

            ' Vertex 1 of the rotated band gives its far X; for x = -124387.3, ancho =
            ' Ceiling(612.7) = 613 and finX = 615.
            PlanoGUI.EntityGetVer(idPoligono, 1, ini_x, ini_y)

            'Obtenemos el ancho exacto para el responsive del tramo de catenaria
            ancho = Math.Ceiling(ini_x - (-125000))
            finX = ancho + 2

            ' The clipping rectangle spans x from -125001 to -125001 + finX and y from -1 to 301,
            ' covering the band's 0 to 300 height with one unit of margin on each side.
            PlanoGUI.EntityErase(idPoligono, -1)

            PlanoGUI.AddVertex(inicX, inicY, 0)
            PlanoGUI.AddVertex(inicX + finX, inicY, 0)
            PlanoGUI.AddVertex(inicX + finX, inicY + finY, 0)
            PlanoGUI.AddVertex(inicX, inicY + finY, 0)


            PlanoGUI.SetCurLayerByName("0")

            idPoligono = PlanoGUI.AddPolygon(2, -1)

            PlanoGUI.EntityPutFilled(idPoligono, 0)
            PlanoGUI.ClearVertices()

            ' Supports and catenaries are hidden during clipping, and since only visible entities
            ' are collected below, they are never trimmed.
            EstablecerVisibilidadEntidadesEnCapa("Apoyos__ptw_", False)
            EstablecerVisibilidadEntidadesEnCapa("Catenarias planta__ptw_", False)

            idEntidadesEnCapaPlanta.Clear()
            PlanoGUI.Update()

            haySolape = True
            colisionCorte = 0
            ' Clipping repeats while any trim succeeded in the last pass, up to 16 passes, because
            ' a trim can leave pieces that still cross the rectangle.
            Do While haySolape AndAlso colisionCorte < 16

                haySolape = False

                PlanoGUI.SelClear()
                PlanoGUI.SelectByPolygon(idPoligono, -1, -1)

                ' The rectangle itself is dropped from the selection so it is never tested or
                ' trimmed.
                PlanoGUI.SelectEntity(idPoligono, 0)
                idEntidadesTmp.Clear()

                ptrEntidad = PlanoGUI.SelGetFirstPtr()
                Do While ptrEntidad <> 0

                    idEntidad = PlanoGUI.GetEntityByPtr(ptrEntidad)

                    ' Entities finished in earlier passes were hidden, so this check limits each
                    ' pass to entities still pending.
                    If CBool(PlanoGUI.EntityGetVisible(idEntidad)) Then idEntidadesTmp.Add(idEntidad)

                    ptrEntidad = PlanoGUI.SelGetNextPtr(ptrEntidad)

                Loop

                PlanoGUI.SelClear()
                ' The rectangle is added as an edge before the trims below.
                PlanoGUI.AddEdge(idPoligono)
                PlanoGUI.Update()
                For Each idEntidad In idEntidadesTmp

                    Dim forzarRectangulo As Boolean = False

                    Select Case PlanoGUI.EntityGetType(idEntidad)

                        ' Type 3 is checked vertex by vertex over every path, and the first point
                        ' outside the rectangle where EntityTrim succeeds ends the check for that
                        ' entity.
                        Case 3
                            For index As Integer = 0 To PlanoGUI.EntityGetNumPaths(idEntidad) - 1 Step 1
                                PlanoGUI.EntityGetVer(idEntidad, 0, ini_x, ini_y)
                                For Each indexvertice As Integer In Enumerable.Range(0, PlanoGUI.EntityGetPathSize(idEntidad, index))
                                    PlanoGUI.EntityGetVer(idEntidad, indexvertice, ini_x, ini_y)
                                    If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, ini_x, ini_y, epsilon) Then
                                        If PlanoGUI.EntityTrim(idEntidad, ini_x, ini_y) Then
                                            forzarRectangulo = True
                                            Exit For
                                        End If
                                    End If
                                Next
                                If forzarRectangulo Then Exit For
                            Next

                        ' Type 2 is tested at its two end points; the second is only checked when
                        ' the first did not trigger a trim.
                        Case 2

                            PlanoGUI.LineGetPoint1(idEntidad, ini_x, ini_y, ini_z)

                            If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, ini_x, ini_y, epsilon) Then
                                If PlanoGUI.EntityTrim(idEntidad, ini_x, ini_y) Then
                                    forzarRectangulo = True
                                End If
                            End If

                            If Not forzarRectangulo Then
                                PlanoGUI.LineGetPoint2(idEntidad, fin_x, fin_y, fin_z)

                                If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, fin_x, fin_y, epsilon) Then
                                    If PlanoGUI.EntityTrim(idEntidad, fin_x, fin_y) Then
                                        forzarRectangulo = True
                                    End If
                                End If
                            End If

                        ' Only arc subtype 2 is tested, at start, middle and end points; subtypes
                        ' 1 and 3, and types 5, 19 and 6, fall through untouched and are accepted
                        ' as they are.
                        Case 4
                            Select Case PlanoGUI.ArcGetType(idEntidad)
                                Case 1

                                Case 2

                                    PlanoGUI.ArcGetStartPt(idEntidad, ini_x, ini_y, ini_z)
                                    If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, ini_x, ini_y, epsilon) Then
                                        If PlanoGUI.EntityTrim(idEntidad, ini_x, ini_y) Then
                                            forzarRectangulo = True
                                        End If
                                    End If

                                    If Not forzarRectangulo Then
                                        PlanoGUI.ArcGetMidPt(idEntidad, ini_x, ini_y, ini_z)
                                        If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, ini_x, ini_y, epsilon) Then
                                            If PlanoGUI.EntityTrim(idEntidad, ini_x, ini_y) Then
                                                forzarRectangulo = True
                                            End If
                                        End If
                                    End If

                                    If Not forzarRectangulo Then
                                        PlanoGUI.ArcGetEndPt(idEntidad, ini_x, ini_y, ini_z)
                                        If Not PuntoComprendidoEnRectangulo(inicX, inicY, finX, finY, ini_x, ini_y, epsilon) Then
                                            If PlanoGUI.EntityTrim(idEntidad, ini_x, ini_y) Then
                                                forzarRectangulo = True
                                            End If
                                        End If
                                    End If

                                Case 3

                            End Select
                        Case 5

                        Case 19

                        Case 6
                    End Select

                    ' A successful trim keeps the entity visible so the next pass re-examines it;
                    ' otherwise it is hidden and recorded as done.
                    If forzarRectangulo Then
                        haySolape = True
                    Else
                        PlanoGUI.EntityPutVisible(idEntidad, 0)
                        idEntidadesEnCapaPlanta.Add(idEntidad)
                    End If

                Next

                PlanoGUI.Update()
                colisionCorte = colisionCorte + 1
            Loop

            ' Finished entities are made visible again only after all passes, since hiding them is
            ' what excluded them from later passes.
            For Each entidad As Integer In idEntidadesEnCapaPlanta
                PlanoGUI.EntityPutVisible(entidad, -1)
            Next

            EstablecerVisibilidadEntidadesEnCapa("Apoyos__ptw_", True)
            EstablecerVisibilidadEntidadesEnCapa("Catenarias planta__ptw_", True)

            ' The selection now holds the clipped content plus supports and catenaries; their
            ' current colours are stored with the other original colours.
            PlanoGUI.SelectByPolygon(idPoligono, -1, -1)
            ptrEntidad = PlanoGUI.SelGetFirstPtr()

            Do While ptrEntidad <> 0

                Dim estructuraColor As EntidadColorOriginal

                estructuraColor.id = PlanoGUI.GetEntityByPtr(ptrEntidad)
                estructuraColor.colorOriginal = PlanoGUI.EntityGetColor(estructuraColor.id)

                listasTmp.listaIDEntidadesColoresOriginales.Add(estructuraColor)

                ptrEntidad = PlanoGUI.SelGetNextPtr(ptrEntidad)

            Loop


            ' Moves x = -125000 to the run's reference point X plus tramos *
            ' DESP_X_APOYO_ANG_PLANO_GEN and y = 150 to desplazamientoYEnTramosPlanta. Index
            ' tramos lines up with the run because the first profile point was inserted at
            ' position 0 of listaPuntosAngulosYUltimoPerfil.
            PlanoGUI.SelMove(125000 + listasTmp.listaPuntosAngulosYUltimoPerfil(tramos).GetX() + (tramos * DESP_X_APOYO_ANG_PLANO_GEN), desplazamientoYEnTramosPlanta - 150, 0)
            PlanoGUI.SelClear()
            PlanoGUI.EntityErase(idPoligono, -1)

            PlanoGUI.Regen()

        Next

        ' With the original plan kept, every run, catenary and support hidden during positioning
        ' is shown again; otherwise the original plan is erased.
        If conservarPlantaOriginal Then
            PonerVisiblesTodosApoyosCatenariasYTramos()
        Else
            EliminarPlantaOriginal()
        End If

        EstablecerVisibilidadEntidadesEnCapa("Denominación apoyos__ptw_", True)
        CrearDenominacionApoyoPlantaEnTramos()

        'Ya no nos hace falta y se elimina
        listasTmp.listaPuntosAngulosYUltimoPerfil.RemoveAt(0)

        'Permitimos seleccionar entidades de la planta para gestionar su modificación
        AddHandler PlanoGUI.EntSelect, AddressOf PlanoGUI_EntSelect

    End Sub

    ''' <summary>
    ''' Walks the layer's entity chain until the control returns 0; CInt(True) is -1 and CInt(False)
    ''' is 0, the same values passed directly elsewhere.
    ''' </summary>
    Public Sub EstablecerVisibilidadEntidadesEnCapa(nombreCapa As String, visible As Boolean)
        Dim idCapa As Integer = PlanoGUI.GetLayerByName(nombreCapa)
        Dim idEntidad As Integer

        idEntidad = PlanoGUI.LayerGetFirstEntity(idCapa)

        Do While idEntidad <> 0

            PlanoGUI.EntityPutVisible(idEntidad, CInt(visible))
            idEntidad = PlanoGUI.LayerGetNextEntity(idCapa, idEntidad)
        Loop
    End Sub

    ''' <summary>
    ''' Expects listaIDCatenariasPlanta and listaIDApoyosPlanta to have an entry for every run index
    ''' in listaIDTramosPlanta.
    ''' </summary>
    Public Sub PonerVisiblesTodosApoyosCatenariasYTramos()
        Dim idEntidad As Integer

        For index As Integer = 0 To listasTmp.listaIDTramosPlanta.Count - 1

            PlanoGUI.EntityPutVisible(listasTmp.listaIDTramosPlanta(index), -1)

            For Each idEntidad In listasTmp.listaIDCatenariasPlanta(index)

                PlanoGUI.EntityPutVisible(idEntidad, -1)

            Next

            For Each idEntidad In listasTmp.listaIDApoyosPlanta(index)

                PlanoGUI.EntityPutVisible(idEntidad, -1)

            Next

        Next

    End Sub

    Public Sub QuitarVisibilidadApoyosCatenariasYTramosNoNecesarios(posTramoVisible As Integer)
        Dim idEntidad As Integer
        Dim visibilidad As Boolean

        For index As Integer = 0 To listasTmp.listaIDTramosPlanta.Count - 1

            ' Only the run at posTramoVisible keeps its polyline, catenaries and supports visible;
            ' every other run is hidden.
            visibilidad = (posTramoVisible = index)
            PlanoGUI.EntityPutVisible(listasTmp.listaIDTramosPlanta(index), visibilidad)

            For Each idEntidad In listasTmp.listaIDCatenariasPlanta(index)

                PlanoGUI.EntityPutVisible(idEntidad, visibilidad)

            Next

            For Each idEntidad In listasTmp.listaIDApoyosPlanta(index)

                PlanoGUI.EntityPutVisible(idEntidad, visibilidad)

            Next

        Next

        'Dejamos visible siempre el último apoyo anclado del tramo más reciente para georreferenciación
        PlanoGUI.EntityPutVisible(CType(listasTmp.listaIDApoyosPlanta(posTramoVisible), List(Of Integer)).Last(), -1)

    End Sub

    ''' <summary>
    ''' Runs after the last run's SelClear, so the selection holds only what
    ''' SeleccionarPlantaOriginal adds.
    ''' </summary>
    Private Sub EliminarPlantaOriginal()
        SeleccionarPlantaOriginal()

        PlanoGUI.SelErase()
    End Sub

    Private Sub SeleccionarPlantaOriginal()
        Dim id As Integer
        Dim idCapa As Object
        Dim idEnt As Object

        ' Gathers the original plan entities, the run polylines, the support labels and every
        ' support id across all keys of listaIDApoyosPlanta into one selection.
        For Each index As Integer In listasTmp.listaIDEntidadesPlanta
            PlanoGUI.SelectEntity(index, -1)
        Next

        For Each id In listasTmp.listaIDTramosPlanta
            PlanoGUI.SelectEntity(id, -1)
        Next

        For Each id In listasTmp.listaIDDenominacionPlanta
            PlanoGUI.SelectEntity(id, -1)
        Next

        For Each idCapa In listasTmp.listaIDApoyosPlanta.Keys
            For Each idEnt In listasTmp.listaIDApoyosPlanta(idCapa)

                PlanoGUI.SelectEntity(idEnt, -1)

            Next
        Next
    End Sub

End Class
