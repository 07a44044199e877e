Option Compare Text

Imports MClases_Genericas
Imports MPerfil

''' <summary>
''' Preview dialog that draws a terrain profile and the clearance zone of each crossing in the CAD
''' control, and warns in Shown about crossings it could not draw.
''' </summary>
Public Class FVistaPreviaPerfilSIG

    Dim listaPuntosTopograficos As List(Of CPuntoTopografico) ' Almacena a nivel de form los puntos topográficos
    Dim listaCruzamientos As List(Of CCruzMadre) 'Almacena a nivel de form los cruzamientos
    Dim distanciaXOrigen As Double ' Almacena a nivel de form la distancia del origen, para calcular las coordenadas reales
    ''' <summary>
    ''' Variable utilizada para determinar si hay error en cruzamientos. Se usa para mostrar ventana de error en FShown
    ''' </summary>
    ''' <remarks></remarks>
    Dim hayErrorEnCruzamientos As Boolean = False

    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Add cualquier inicialización después de la llamada a InitializeComponent().
        '
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub
    ''' <summary>
    ''' Sobrecarga el showDialog para poder instanciarla con una capa
    ''' </summary>
    ''' <remarks></remarks>
    Overloads Function ShowDialog(ByRef listaPuntosTopograficos As List(Of CPuntoTopografico), ByRef listaCruzamientos As List(Of CCruzMadre), ByVal distanciaXOrigen As Double) As System.Windows.Forms.DialogResult
        ' The lists are kept by reference, and CrearEntidadesCruzamientos stores the drawn
        ' polyline back into each crossing object, so the caller's objects are modified.
        Me.listaPuntosTopograficos = listaPuntosTopograficos
        Me.listaCruzamientos = listaCruzamientos
        Me.distanciaXOrigen = distanciaXOrigen
        ' Drawing runs here, before ShowDialog raises Load and Shown, so hayErrorEnCruzamientos is
        ' already set when the Shown handler checks it.
        Redibujar()
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' Procedimiento que inicializa los objetos al cargar el form. Versión mejorada del método original usado en trazado para evitar sobrecargas al conectar
    ''' con el mismo vecad.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FVecad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim colorPanel() As String = Split("155:155:235", ":")
        perfilGUI.Registration(0) ' Número de registro del control
        perfilGUI.SetColor(0, RGB(155, 155, 235))
        perfilGUI.SetColor(0, RGB(colorPanel(0), colorPanel(1), colorPanel(2)))
        ' The panel gets the same RGB as the one passed to SetColor, so both show one colour.
        PanelImagen.BackColor = Drawing.Color.FromArgb(colorPanel(0), colorPanel(1), colorPanel(2))
    End Sub
    ''' <summary>
    ''' Redibuja todo en la interfaz gráfica
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Redibujar()
        EliminarTodoEnGUI()
        DibujarPerfil()
    End Sub
    ''' <summary>
    ''' Método que elimina todas las entidades de la interfaz gráfica
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EliminarTodoEnGUI()
        ' Redibujar depends on this to start from an empty drawing, so repeated calls do not stack
        ' entities.
        perfilGUI.Purge(0)
    End Sub
    ''' <summary>
    ''' Procediemiento que dibuja el perfil
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DibujarPerfil()
        ' At least two points are needed. With fewer, nothing is drawn, crossings included, and
        ' First is never reached on an empty list.
        If listaPuntosTopograficos.Count > 1 Then
            Dim puntoAux As CPunto
            puntoAux = listaPuntosTopograficos.First.GetCoordenadas
            Dim ID As Integer = -1

            ' The vertex buffer is emptied so that AddPolygon uses only the vertices added below.
            perfilGUI.ClearVertices()

            'Añadimos el nodo actual
            Dim cotaMinima As Double = puntoAux.GetZ
            Dim puntoSiguiente As CPunto = Nothing
            For Each punto As CPuntoTopografico In listaPuntosTopograficos
                puntoSiguiente = punto.GetCoordenadas
                'En primer lugar hallaremos la cota mínima
                If puntoSiguiente.GetZ < cotaMinima Then
                    cotaMinima = punto.GetCoordenadas.GetZ
                End If

                perfilGUI.AddVertex(CoordenadaXSegunEscala(puntoSiguiente.GetX), CoordenadaZSegunEscala(puntoSiguiente.GetZ), puntoSiguiente.GetY)
            Next

            'Obtenemos la cota mínima de subsuelo
            Dim cotaSubSuelo As Double = puntoSiguiente.GetZ - (puntoSiguiente.GetZ - cotaMinima) - 20
            'Añadimos la base del estrato 
            perfilGUI.AddVertex(CoordenadaXSegunEscala(puntoSiguiente.GetX), CoordenadaZSegunEscala(cotaSubSuelo), 0)
            perfilGUI.AddVertex(CoordenadaXSegunEscala(puntoAux.GetX), CoordenadaZSegunEscala(cotaSubSuelo), 0)

            ID = perfilGUI.AddPolygon(32, -1)

            perfilGUI.EntityPutBordColor(ID, 248)
            perfilGUI.PlinePutWidth(ID, 0.4)

            DibujarLineasVerticales(cotaSubSuelo)

            ' Emptied again so the crossing polylines do not pick up leftover vertices.
            perfilGUI.ClearVertices()
            CrearEntidadesCruzamientos()
            perfilGUI.Update()
            perfilGUI.Execute(102)
        End If
    End Sub

    Private Sub DibujarLineasVerticales(ByVal cotaSubSuelo As Double)
        Dim ID As Integer
        Dim puntoAUX As CPunto
        Dim index As Integer

        perfilGUI.ClearVertices()

        ' Only interior points get a vertical line, because the polygon edges already mark both
        ' ends. With exactly two points, no lines are drawn.
        For index = 1 To listaPuntosTopograficos.Count - 2
            puntoAUX = listaPuntosTopograficos.Item(index).GetCoordenadas
            ' Dibujamos las lineas verticales
            ID = perfilGUI.AddLine(CoordenadaXSegunEscala(puntoAUX.GetX), CoordenadaZSegunEscala(puntoAUX.GetZ), puntoAUX.GetY, _
                CoordenadaXSegunEscala(puntoAUX.GetX), CoordenadaZSegunEscala(cotaSubSuelo), puntoAUX.GetY)
            perfilGUI.EntityPutColor(ID, 248)


            perfilGUI.ClearVertices()
        Next
    End Sub
    Private Sub perfilGUI_EntSelect(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_EntSelectEvent) Handles perfilGUI.EntSelect

    End Sub
    Private Sub perfilGUI_MouseDownEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseDownEvent) Handles perfilGUI.MouseDownEvent
        If e.button <> 4 Then 'Se pulsó bóton central 
            perfilGUI.SetReturnInt(1)
        End If
    End Sub

    Private Sub FVistaPreviaPerfilSIG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so the form receives every key first and marks it handled.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Función que dibuja las entidades de los elementos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CrearEntidadesCruzamientos()
        perfilGUI.ClearVertices()
        Dim polilinea As CPolilinea
        ' Reset on every redraw so the flag reflects only the latest drawing.
        hayErrorEnCruzamientos = False

        ' Declared as Object, so the crossing members are resolved at run time.
        For Each cruzamiento As Object In listaCruzamientos
            'Primero analizamos que job no empiece por una $, que son vuelos.
            If cruzamiento.GetDistanciaPuntoOrigen < 0 Then
                'El job seguro que empieza por $: tiene una distancia negativa
                'Entonces no hacemos nada
                hayErrorEnCruzamientos = True
            Else
                'Creamos una polilínea
                polilinea = New MClases_Genericas.CPolilinea("[LWPOLYLINE]")

                Dim pAUX, pAUXsup, pAUXinf As CPunto

                Select Case cruzamiento.GetTipoCruzamiento
                    Case 0
                        ' Type 0 outline, traced in order: the lower-right arc around the right
                        ' conductor, then the upper arcs from right to left, then the lower-left
                        ' arc around the left conductor. The order of these calls makes one closed
                        ' loop that does not cross itself, so it must be kept.
                        Dim puntoAEvaluar As CPunto = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen, New CPunto)
                        DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX - cruzamiento.GetDistAnchuraPerfilConductor, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX + cruzamiento.GetDistAnchuraPerfilConductor, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CONDUCTORES_LINEAS_PERFIL, True)

                        ObtenerNNodosElipse(cruzamiento.GetDistMinVert, cruzamiento.GetDistMinVert, NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX + cruzamiento.GetDistAnchuraPerfilConductor, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), 4)

                        If cruzamiento.GetTipoCableMasAltoLineaExistente = 0 And cruzamiento.GetNumeroCableTierra = 1 Then
                            DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CABLETIERRA_LINEAS_ELECT_PERFIL, True)
                            ' A half circle spans two quadrants, so it gets twice the nodes to
                            ' keep the same spacing as one quadrant.
                            ObtenerNNodosElipse(cruzamiento.GetDistMinVertHiloTierra, cruzamiento.GetDistMinVertHiloTierra, 2 * NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), 12)
                        Else
                            Dim anchuraPerfil As Double = 0
                            Dim radioVertical As Double = 0
                            Dim colorConductor As Double = 0
                            If cruzamiento.GetTipoCableMasAltoLineaExistente = 0 Then
                                anchuraPerfil = cruzamiento.GetDistAnchuraPerfilCableTierra
                                radioVertical = cruzamiento.GetDistMinVertHiloTierra
                                colorConductor = COLOR_CABLETIERRA_LINEAS_ELECT_PERFIL
                            Else
                                anchuraPerfil = cruzamiento.GetDistAnchuraPerfilConductor
                                radioVertical = cruzamiento.GetDistMinVert
                                colorConductor = COLOR_CONDUCTORES_LINEAS_PERFIL
                            End If

                            DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX + anchuraPerfil, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), RADIO_PUNTO_LINEAS_PERFIL, colorConductor, True)
                            DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX - anchuraPerfil, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), RADIO_PUNTO_LINEAS_PERFIL, colorConductor, True)

                            ObtenerNNodosElipse(radioVertical, radioVertical, NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX + anchuraPerfil, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), 1)
                            ObtenerNNodosElipse(radioVertical, radioVertical, NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX - anchuraPerfil, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), 2)
                        End If

                        ObtenerNNodosElipse(cruzamiento.GetDistMinVert, cruzamiento.GetDistMinVert, NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX - cruzamiento.GetDistAnchuraPerfilConductor, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), 3)

                        polilinea.SetCerrado(True)
                        polilinea.SetColor(1)
                        polilinea.SetGrosorLinea(0.4)
                    ' Points at minimum and maximum height share one X. The lower half around the
                    ' low point runs left to right, and the upper half around the high point runs
                    ' right to left, so together they close into one loop.
                    Case 1, 6 ' Línea al doble circuito de tierra y baja tensión
                        Dim puntoAEvaluar As CPunto = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen, New CPunto)
                        DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        DibujarEntidadCirculoEnCruzamientos(New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CONDUCTORES_LINEAS_PERFIL, True)

                        ObtenerNNodosElipse(cruzamiento.GetDistMinVert, cruzamiento.GetDistMinVert, 2 * NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMinima), 34)
                        ObtenerNNodosElipse(cruzamiento.GetDistMinVert, cruzamiento.GetDistMinVert, 2 * NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(puntoAEvaluar.GetX, 0, puntoAEvaluar.GetZ + cruzamiento.GetAlturaMaxima), 12)

                        polilinea.SetCerrado(True)
                        polilinea.SetColor(1)
                        polilinea.SetGrosorLinea(0.4)
                    Case 5 ' Cruzamientos por líneas de alta tensión.
                        Dim contador As Integer = 0
                        ' The centre is taken at the middle of the crossing width, at distance
                        ' plus half the width.
                        pAUX = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen + cruzamiento.GetAnchuraCruzEnTrazado / 2, New CPunto)
                        DibujarEntidadCirculoEnCruzamientos(New CPunto(pAUX.GetX, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea), RADIO_PUNTO_LINEAS_PERFIL, COLOR_CONDUCTORES_LINEAS_PERFIL, True)

                        polilinea.InsertarPunto(pAUX)
                        polilinea.InsertarPunto(New CPunto(pAUX.GetX + cruzamiento.GetAnchuraCruzEnTrazado / 2, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea))
                        polilinea.InsertarPunto(New CPunto(pAUX.GetX + cruzamiento.GetDistMinVert, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea))
                        ObtenerNNodosElipse(cruzamiento.GetDistMinVert, cruzamiento.GetDistMinVert, 2 * NUM_NODOS_ELLIPSE_LINEAS_PERFIL, polilinea.GetListaPuntos, New CPunto(pAUX.GetX, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea), 12)
                        polilinea.InsertarPunto(New CPunto(pAUX.GetX - cruzamiento.GetDistMinVert, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea))
                        polilinea.InsertarPunto(New CPunto(pAUX.GetX - cruzamiento.GetAnchuraCruzEnTrazado / 2, 0, pAUX.GetZ + cruzamiento.GetAlturaMaximaConductorLinea))
                        'Añadimos el punto de la distancia al origen
                        pAUXsup = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen, New CPunto)
                        polilinea.InsertarPunto(pAUXsup)
                        While listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX < pAUX.GetX
                            If listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX > pAUX.GetX Then
                                polilinea.InsertarPunto(New CPunto(listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX, 0, listaPuntosTopograficos.Item(contador).GetCoordenadas.GetZ))
                            End If
                            contador += 1
                        End While
                        ' Reversing changes only the direction in which the closed outline is
                        ' traced.
                        polilinea.SetListaPuntos(InvertirListaPuntos(polilinea.GetListaPuntos))

                        polilinea.SetColor(1)
                        polilinea.SetGrosorLinea(0.4)
                        polilinea.SetCerrado(True)

                    ' Band over the terrain between the start distance and start plus width. The
                    ' top edge follows the terrain raised by DistMinVert. The bottom edge follows
                    ' the terrain back in reverse, so the loop closes without crossing.
                    Case 2, 3, 4, 7, 8, 9
                        Dim contador As Integer = 0
                        Dim listaPUntosTopograficosParte As New List(Of CPunto)
                        pAUXsup = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen, New CPunto)
                        pAUXinf = CalcularPuntoDistanciaOrigen(cruzamiento.GetDistanciaPuntoOrigen + cruzamiento.GetAnchuraCruzEnTrazado, New CPunto)

                        polilinea.InsertarPunto(pAUXsup)
                        polilinea.InsertarPunto(New CPunto(pAUXsup.GetX, 0, pAUXsup.GetZ + cruzamiento.GetDistMinVert))

                        contador = 0

                        'Inicio el recorrido
                        While listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX < pAUXinf.GetX
                            If listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX > pAUXsup.GetX Then
                                polilinea.InsertarPunto(New CPunto(listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX, 0, listaPuntosTopograficos.Item(contador).GetCoordenadas.GetZ + cruzamiento.GetDistMinVert))
                                ' Insert(0) reverses the interior points. Points at X 10, 12 and
                                ' 14 go on top as 10, 12, 14 and are added back on the ground as
                                ' 14, 12, 10.
                                listaPUntosTopograficosParte.Insert(0, New CPunto(listaPuntosTopograficos.Item(contador).GetCoordenadas.GetX, 0, listaPuntosTopograficos.Item(contador).GetCoordenadas.GetZ))
                            End If
                            contador += 1
                        End While

                        polilinea.InsertarPunto(New CPunto(pAUXinf.GetX, 0, pAUXinf.GetZ + cruzamiento.GetDistMinVert))
                        polilinea.InsertarPunto(pAUXinf)

                        For Each punto As CPunto In listaPUntosTopograficosParte
                            polilinea.InsertarPunto(punto)
                        Next

                        polilinea.SetCerrado(True)
                        polilinea.SetColor(1)
                        polilinea.SetGrosorLinea(0.4)


                End Select

                'Y dibujamos la entidad en Vecad
                For Each punto As CPunto In polilinea.GetListaPuntos()
                    perfilGUI.AddVertex(CoordenadaXSegunEscala(punto.GetX), CoordenadaZSegunEscala(punto.GetZ), 0)
                Next
                ' AddPolyline uses the vertices added just above, and the returned ID is what the
                ' width and colour calls below refer to.
                polilinea.SetID(perfilGUI.AddPolyline(0, polilinea.GetCerrado))
                ' Asignamos el grosor
                perfilGUI.PlinePutWidth(polilinea.GetID, polilinea.GetGrosorLinea)
                'Asignamos la capa y el color del objeto
                perfilGUI.SetCurColor(1)
                perfilGUI.EntityPutColor(polilinea.GetID, polilinea.GetColor)
                'Creamos su ID de dureza(hatch) relacionada
                polilinea.SetIDHATCH(perfilGUI.AddHatch("Hatches.pat", "ANSI31", 50, 0))

                'Insertamos la entidad dentro de la entidad cruzamiento correspondiente
                cruzamiento.SetEntidadPolilineaPerfil(polilinea)

                'Ahora creamos una entidad mtext y la metemos en el cruzamiento
                'le añadmos el campo D si hay más entidades en la misma distancia al origen
                Dim denominacionCruzamiento As CMTexto = My.Forms.FPlanos.GetPerfil.CrearPosicionarDenominacionCruzamiento(cruzamiento)
                'Y añadimos la entidad a nuestra variable
                denominacionCruzamiento.SetID(perfilGUI.AddMText(denominacionCruzamiento.GetTexto, CoordenadaXSegunEscala(denominacionCruzamiento.GetAnchoRectangulo), CoordenadaXSegunEscala(denominacionCruzamiento.GetPosicion.GetX), CoordenadaZSegunEscala(denominacionCruzamiento.GetPosicion.GetZ), 0, denominacionCruzamiento.GetAlineacion, denominacionCruzamiento.GetAnguloRotacion))
                'Asginamos el color no es necesario cambiar la capa
                perfilGUI.EntityPutColor(denominacionCruzamiento.GetID, denominacionCruzamiento.GetColor)

                ' Emptied so the next crossing starts with no vertices.
                perfilGUI.ClearVertices()

            End If
        Next

    End Sub
    ''' <summary>
    ''' Función que calcula el punto situado a una distancia del origen pasado como parámetro teniendo en cuenta el estado de la pila.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CalcularPuntoDistanciaOrigen(ByVal distPuntoOrigen As Double, ByRef punto As CPunto) As CPunto
        Dim index As Integer
        Dim puntoInf As CPunto
        Dim puntoSup As CPunto

        ' Crossing distances are relative to the first profile point, so they are shifted into
        ' profile X. For example, a first X of 1000 and a distance of 35 give X 1035.
        distPuntoOrigen += listaPuntosTopograficos.First.GetCoordenadas.GetX

        ' Distances before the first point or past the last point are clamped to that end point
        ' instead of being extrapolated.
        If distPuntoOrigen <= listaPuntosTopograficos.First.GetCoordenadas.GetX Then
            punto.SetX(listaPuntosTopograficos.First.GetCoordenadas.GetX)
            punto.SetZ(listaPuntosTopograficos.First.GetCoordenadas.GetZ)
        ElseIf distPuntoOrigen >= listaPuntosTopograficos.Last.GetCoordenadas.GetX Then
            punto.SetX(listaPuntosTopograficos.Last.GetCoordenadas.GetX)
            punto.SetZ(listaPuntosTopograficos.Last.GetCoordenadas.GetZ)
        Else
            'No es ninguna de las posiciones de elementos fijos, la buscamos, sabiendo que no está al final ni al principio
            index = 1
            While listaPuntosTopograficos.Item(index).GetCoordenadas.GetX < distPuntoOrigen
                index += 1
            End While
            puntoInf = listaPuntosTopograficos.Item(index - 1).GetCoordenadas
            puntoSup = listaPuntosTopograficos.Item(index).GetCoordenadas
            InterpolarEntre2NodosEnPerfil(puntoInf, puntoSup, distPuntoOrigen, punto)
        End If

        ' The caller's point object is filled and returned, so every caller passes a New CPunto to
        ' get a separate result.
        Return punto
    End Function

    Private Sub DibujarEntidadCirculoEnCruzamientos(ByRef centro As CPunto, ByVal radio As Integer, ByVal color As Integer, Optional ByVal relleno As Boolean = True)
        Dim circulo As New CCirculo("[CIRCLE]")

        circulo.SetCentro(centro)
        circulo.SetRadio(radio)
        circulo.SetColor(color)
        circulo.SetRelleno(relleno)

        ' The centre goes through the scale conversion, but the radius is passed as it is.
        perfilGUI.EntityPutFilled(perfilGUI.AddCircle(CoordenadaXSegunEscala(circulo.GetCentro.GetX), CoordenadaZSegunEscala(circulo.GetCentro.GetZ), 0, circulo.GetRadio), circulo.GetRelleno)
    End Sub

    ''' <summary>
    ''' Procedimiento que dado un radio y el número de puntos que forman una elipse en el cuadrante, devuelve un número si puntos total de la elipse
    ''' </summary>
    ''' <remarks>Listo</remarks>
    Private Sub ObtenerNNodosElipse(ByVal radioHorizontal As Double, ByVal radioVertical As Double, ByVal numeroNodos As Integer, ByRef listaNodos As List(Of CPunto), ByRef centro As CPunto, ByVal cuadrante As Byte)
        ' Static, so it is set once for all calls. The tolerance keeps a node from being added
        ' within 0.01 of the end point, which is always appended explicitly, so rounding in the
        ' repeated additions cannot leave a near-duplicate vertex.
        Static TOLERANCIA_X_ELIPSE As Double = 0.01
        Dim a, b, e As Double

        Dim puntoInicio As New CPunto
        Dim puntoFin As New CPunto

        ' voy a resolver la ecuación de segundo grado de la elipse.
        a = (radioVertical ^ 2)
        b = -2 * (radioVertical ^ 2) * centro.GetZ
        e = (radioVertical ^ 2) * (centro.GetZ ^ 2) - (radioHorizontal ^ 2) * (radioVertical ^ 2)

        Dim c As Double = 0
        Dim incrementoEjeX As Double
        Dim newX As Double
        Dim newZ As Double = 0

        ' Codes 1, 2, 3 and 4 are the upper-right, upper-left, lower-left and lower-right
        ' quadrants. Code 12 is the upper half from right to left, and 34 is the lower half from
        ' left to right. Any other value adds nothing. The "-" root gives the lower arc and the
        ' "+" root gives the upper arc.
        Select Case cuadrante
            Case 4
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX)
                puntoInicio.SetZ(centro.GetZ - radioVertical)
                puntoFin.SetX(centro.GetX + radioHorizontal)
                puntoFin.SetZ(centro.GetZ)
                listaNodos.Add(puntoInicio)
                ' With a radius of 5 and 10 nodes the step is 0.5, giving interior nodes at 0.5 to
                ' 4.5 plus both end points, 11 in all. With a zero radius the step is 0, the loop
                ' never runs, and only the two coinciding end points are added.
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoInicio.GetX + incrementoEjeX

                While newX + TOLERANCIA_X_ELIPSE < puntoFin.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b - Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX + incrementoEjeX
                End While

                listaNodos.Add(puntoFin)
            Case 1
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX)
                puntoInicio.SetZ(centro.GetZ + radioVertical)
                puntoFin.SetX(centro.GetX + radioHorizontal)
                puntoFin.SetZ(centro.GetZ)
                listaNodos.Add(puntoFin)
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoFin.GetX - incrementoEjeX

                Do While newX - TOLERANCIA_X_ELIPSE > puntoInicio.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b + Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX - incrementoEjeX
                Loop

                listaNodos.Add(puntoInicio)
            Case 2
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX - radioHorizontal)
                puntoInicio.SetZ(centro.GetZ)
                puntoFin.SetX(centro.GetX)
                puntoFin.SetZ(centro.GetZ + radioVertical)
                listaNodos.Add(puntoFin)
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoFin.GetX - incrementoEjeX

                Do While newX - TOLERANCIA_X_ELIPSE > puntoInicio.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b + Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX - incrementoEjeX
                Loop

                listaNodos.Add(puntoInicio)
            Case 3
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX - radioHorizontal)
                puntoInicio.SetZ(centro.GetZ)
                puntoFin.SetX(centro.GetX)
                puntoFin.SetZ(centro.GetZ - radioVertical)
                listaNodos.Add(puntoInicio)
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoInicio.GetX + incrementoEjeX

                While newX + TOLERANCIA_X_ELIPSE < puntoFin.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b - Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX + incrementoEjeX
                End While

                listaNodos.Add(puntoFin)

            Case 12
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX - radioHorizontal)
                puntoInicio.SetZ(centro.GetZ)
                puntoFin.SetX(centro.GetX + radioHorizontal)
                puntoFin.SetZ(centro.GetZ)
                listaNodos.Add(puntoFin)
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoFin.GetX - incrementoEjeX

                Do While newX - TOLERANCIA_X_ELIPSE > puntoInicio.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b + Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX - incrementoEjeX
                Loop

                listaNodos.Add(puntoInicio)
            Case 34
                'Skip el primer elemento 0, para ver cómo realizan los puntos.
                'Xinicial es el centro + radio horizontal, Zfinal es la cota mínima
                puntoInicio.SetX(centro.GetX - radioHorizontal)
                puntoInicio.SetZ(centro.GetZ)
                puntoFin.SetX(centro.GetX + radioHorizontal)
                puntoFin.SetZ(centro.GetZ)
                listaNodos.Add(puntoInicio)
                incrementoEjeX = (puntoFin.GetX - puntoInicio.GetX) / numeroNodos
                newX = puntoInicio.GetX + incrementoEjeX

                While newX + TOLERANCIA_X_ELIPSE < puntoFin.GetX
                    c = e + (radioHorizontal ^ 2) * (newX - centro.GetX) ^ 2
                    newZ = (-b - Math.Sqrt(b ^ 2 - 4 * a * c)) / (2 * a)
                    listaNodos.Add(New CPunto(newX, 0, newZ))
                    newX = newX + incrementoEjeX
                End While

                listaNodos.Add(puntoFin)

        End Select

    End Sub
    ''' <summary>
    ''' Función que devuelve una nueva lista con los puntos de la lista dada en orden inverso.
    ''' </summary>
    ''' <remarks>Listo</remarks>
    Friend Function InvertirListaPuntos(ByVal listaPuntos As List(Of CPunto)) As List(Of CPunto)
        ' Returns a new list holding the same point objects, and an empty input gives an empty
        ' list.
        Dim listaARetornar As New List(Of CPunto)

        For Each punto As CPunto In listaPuntos
            listaARetornar.Insert(0, punto)
        Next

        Return listaARetornar
    End Function

    Private Sub FVistaPreviaPerfilSIG_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is TopMost, and the message comes only once the window is visible.
        If hayErrorEnCruzamientos Then
            MsgBox("Se han detectado cruzamientos cuya anchura sobrepasa los límites del trazado! Éstos no serán visualizados ", MsgBoxStyle.Critical, "Error en anchura cruzamiento")
        End If
    End Sub

End Class
