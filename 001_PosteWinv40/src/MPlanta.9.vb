Option Compare Text

Imports MapWinGIS
Imports PosteWin_v4._0.MConstantes
Imports System.Runtime.InteropServices

Partial Module MPlanta

    Partial Class CPlanta
        Private dk As List(Of CPunto)


        'OBTENCIÓN DEL LISTADO DE NODOS QUE FORMAN PARTE DE UNA POLILÍNEA O LÍNEA (DEVUELVE LA LISTA DE NODOS RECIBIDA POR REFERENCIA Y DEVUELVE UN BOOLEANO QUE INDICA SI SE HA PODIDO OBTENER EL LISTADO)
        Friend Function ObtenerNodosPolilineaOLinea(ByVal idGUI As Integer, ByRef listaNodos As List(Of CPunto)) As Boolean
            ' The GUI id is turned into its entity, and the overload fills listaNodos.
            Return ObtenerNodosPolilineaOLinea(BuscarEntidadAPartirDeSuIDGUI(idGUI), listaNodos)
        End Function

        'CALCULA UNA LISTA DE DISTANCIAS DESDE EL PUNTO ORIGEN DEL TRAZADO DE LA PLANTA INDICADO A LOS NODOS DE LA LISTA DE NODOS INDICADA
        Friend Function CalcularListaDistPuntoOrigen(ByRef listaNodos As List(Of CPunto), Optional ByVal listaTrazado As List(Of CPunto) = Nothing) As List(Of Double)
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim punto As CPunto = Nothing
            Dim listaPuntosTrazado As List(Of CPunto) = Nothing
            Dim distPuntoOrigen As Double = 0
            Dim listaDist As New List(Of Double)

            'CONFIGURACIÓN DEL PUNTO ORIGEN DEL TRAZADO
            If (listaTrazado Is Nothing) Then
                listaPuntosTrazado = MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0).GetListaPuntos()
            Else
                listaPuntosTrazado = listaTrazado
            End If

            'SI LAS LISTAS NO VIENEN VACÍAS, SE CALCULAN LAS DISTANCIAS
            If (listaNodos.Count > 1 AndAlso listaPuntosTrazado.Count > 1) Then
                'SE INTENTA OBTENER UNA DISTANCIA POR CADA NODO
                While (j < listaPuntosTrazado.Count - 1)
                    i = 0
                    While (i < listaNodos.Count - 1)
                        punto = CalcularInterseccionEntre2Rectas(listaNodos.Item(i), listaNodos.Item(i + 1), listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)
                        If Not punto Is Nothing Then
                            'SI EL NODO CALCULADO NO ES IGUAL QUE EL SIGUIENTE NODO DE LA LISTA DE NODOS, SE AÑADE LA DISTANCIA
                            If (Not punto.SonIguales(listaNodos.Item(i + 1)) OrElse i = listaNodos.Count - 2) Then
                                listaDist.Add(distPuntoOrigen + CalcularLongitudSegmento(listaPuntosTrazado.Item(j), punto, True))
                            End If
                        End If
                        i += 1
                    End While
                    'SI EL NODO DEL TRAZADO NO ES EL ÚLTIMO VÉRTICE DEL TRAZADO, SE SUMA AL PUNTO ORIGEN
                    If j <> listaPuntosTrazado.Count - 2 Then distPuntoOrigen += CalcularLongitudSegmento(listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)
                    j += 1
                End While
            End If
            ' Distances are gathered by route segment and then by node segment, and the node
            ' segments need not follow the route. Sorting puts them in ascending order along the
            ' route.
            listaDist.Sort()
            Return listaDist
        End Function

        'CALCULA LA DISTANCIA DESDE EL PUNTO ORIGEN DEL TRAZADO DE LA PLANTA INDICADO HASTA EL PRIMER NODO DE LA LISTA DE NODOS 
        Friend Function CalcularDistPuntoOrigen(ByRef listaNodos As List(Of CPunto), Optional ByVal listaTrazado As List(Of CPunto) = Nothing) As Double
            Dim interseccionEncontrada As Boolean = False
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim punto As CPunto = Nothing
            Dim listaPuntosTrazado As List(Of CPunto) = Nothing
            Dim distPuntoOrigen As Double = 0

            'CONFIGURACIÓN DEL PUNTO ORIGEN DEL TRAZADO
            If (listaTrazado Is Nothing) Then
                listaPuntosTrazado = MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0).GetListaPuntos()
            Else
                listaPuntosTrazado = listaTrazado
            End If

            'SI LAS LISTAS NO VIENEN VACÍAS, SE CALCULA LA DISTANCIA
            If (listaNodos.Count > 1 AndAlso listaPuntosTrazado.Count > 1) Then
                'SE RECORREN LOS TRAMOS DEL TRAZADO HASTA ENCONTRAR UNA INTERSECCIÓN
                While (Not interseccionEncontrada And j < listaPuntosTrazado.Count - 1)
                    i = 0
                    While (Not interseccionEncontrada And i < listaNodos.Count - 1)
                        punto = CalcularInterseccionEntre2Rectas(listaNodos.Item(i), listaNodos.Item(i + 1), listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)
                        If Not punto Is Nothing Then
                            'SE SUMA LA DISTANCIA ENTRE EL PUNTO DE INTERSECCIÓN Y EL PUNTO ORIGEN DEL TRAZADO
                            distPuntoOrigen += CalcularLongitudSegmento(listaPuntosTrazado.Item(j), punto, True)
                            'SE ESTABLECE QUE SE HA ENCONTRADO UNA INTERSECCIÓN
                            interseccionEncontrada = True
                            'EL TRAMO ACTUAL "i" NO TIENE INTERSECCIÓN CON EL TRAMO "j" DEL TRAZADO
                        Else
                            i += 1
                        End If
                    End While

                    'SI NO SE HA ENCONTRADO UNA INTERSECCIÓN, SE SUMA EL TRAMO "j" DEL TRAZADO Y SE PASA AL SIGUIENTE
                    If Not interseccionEncontrada Then
                        ' The whole segment is added before moving on, so at the crossing the
                        ' total is the lengths of the earlier segments plus the part of the
                        ' crossed segment.
                        distPuntoOrigen += CalcularLongitudSegmento(listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)
                        j += 1
                    End If
                End While
            End If
            'SE DEVUELVE LA DISTANCIA SI SE HA OBTENIDO, SI NO SE DEVUELVE -1
            If interseccionEncontrada Then
                Return distPuntoOrigen
            Else
                ' -1 means no crossing was found. Callers must check for it, since 0 is a valid
                ' distance for a crossing at the route start.
                Return -1
            End If
        End Function

        'GIRA Y DESPLAZA EL NODO RECIBIDO EL MISMO ÁNGULO QUE EL PRIMER TRAMO DE LA PLANTA SEGÚN UN DESPLAZAMIENTO DETERMINADO POR EL PUNTO ORIGEN
        Private Function CalcularNodoGiradoYDesplazadoEnTramo(ByRef nuevoPuntoOrigen As CPunto, ByVal angulo As Double, ByRef nodo As CPunto) As CPunto
            ' Moves the node so the segment start is the origin and mixes its offsets by the
            ' angle's cosine and sine. X is the position along the segment. With angle 0 the
            ' result is just the offsets: node (15, 8) from start (10, 5) gives (5, 3).
            Return New CPunto((nodo.GetX - nuevoPuntoOrigen.GetX) * System.Math.Cos(angulo) + (nodo.GetY - nuevoPuntoOrigen.GetY) * System.Math.Sin(angulo), (nodo.GetX - nuevoPuntoOrigen.GetX) * System.Math.Sin(angulo) + (nodo.GetY - nuevoPuntoOrigen.GetY) * System.Math.Cos(angulo), 0)
        End Function

        'CALCULA LA DISTANCIA DESDE EL PUNTO ORIGEN DEL TRAZADO DE LA PLANTA INDICADO HASTA EL PRIMER NODO DE LA LISTA DE NODOS Y LA SEPARACIÓN EN UNIDADES DEL PUNTO ORIGEN A PERPENDICULAR
        Friend Function CalcularDistanciaPuntoOrigenYAnchuraEdificio(ByRef listaNodos As List(Of CPunto), Optional ByRef xMin As Object = Nothing, Optional ByRef anchura As Object = Nothing) As Boolean
            Dim interseccionEncontrada As Boolean = False
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim punto As CPunto = Nothing
            Dim listaPuntosTrazado As List(Of CPunto) = MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0).GetListaPuntos()
            Dim distPuntoOrigen As Double = 0
            Dim nodo1Segm1 As CPunto = Nothing, nodo2Segm1 As CPunto = Nothing
            Dim nodoGirado As CPunto = Nothing
            Dim anguloTrazado As Double

            'SE RECORREN LOS TRAMOS DEL TRAZADO HASTA ENCONTRAR UNA INTERSECCIÓN
            While (Not interseccionEncontrada And j < listaPuntosTrazado.Count - 1)
                i = 0
                While (Not interseccionEncontrada And i < listaNodos.Count - 1)
                    punto = CalcularInterseccionEntre2Rectas(listaNodos.Item(i), listaNodos.Item(i + 1), listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)

                    'SI SE HA ENCONTRADO UNA INTERSECCIÓN, SE CALCULA LA ANCHURA DE LA TORRE (si ha sido pasado el parámetro)
                    If Not punto Is Nothing Then
                        'OBTENCIÓN DEL ÁNGULO DEL TRAMO ACTUAL DEL TRAZADO
                        anguloTrazado = CalcularAnguloEntre2NodoRadDesvio(listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)

                        'CALCULO DE LOS NODOS DE LA ANCHURA DEL EDIFICIO EN EL TRAMO INDICADO
                        nodo1Segm1 = CalcularNodoGiradoYDesplazadoEnTramo(listaPuntosTrazado.Item(j), anguloTrazado, listaNodos.Item(0))
                        ' nodo1Segm1 and nodo2Segm1 hold the smallest and largest X along the
                        ' crossed segment. Their difference is the building's width across the
                        ' route.
                        nodo2Segm1 = nodo1Segm1
                        ' This For reuses i. The intersection flag set below ends both While
                        ' loops, so the value of i after the For is never read.
                        For i = 1 To listaNodos.Count - 1
                            nodoGirado = CalcularNodoGiradoYDesplazadoEnTramo(listaPuntosTrazado.Item(j), anguloTrazado, listaNodos.Item(i))

                            'SE CONTROLA EL RECUBRIMIENTO DESDE EL NODO QUE PASARÁ A SER EL NODO ORIGEN
                            If (nodoGirado.GetX < nodo1Segm1.GetX()) Then
                                nodo1Segm1 = nodoGirado
                            ElseIf (nodoGirado.GetX > nodo2Segm1.GetX()) Then
                                nodo2Segm1 = nodoGirado
                            End If
                        Next
                        ' Adding the length of the earlier segments turns a position along this
                        ' segment into a distance from the route start. The result is clamped to
                        ' the route's length.
                        nodo1Segm1.SetX(ComprobarValorDentroDelTrazado(nodo1Segm1.GetX + distPuntoOrigen))
                        nodo2Segm1.SetX(ComprobarValorDentroDelTrazado(nodo2Segm1.GetX + distPuntoOrigen))
                        interseccionEncontrada = True
                    Else
                        i += 1
                    End If
                End While

                'SI NO SE HA ENCONTRADO UNA INTERSECCIÓN, SE SUMA EL TRAMO "j" DEL TRAZADO Y SE PASA AL SIGUIENTE
                If Not interseccionEncontrada Then
                    distPuntoOrigen += CalcularLongitudSegmento(listaPuntosTrazado.Item(j), listaPuntosTrazado.Item(j + 1), True)
                    j += 1
                End If
            End While

            'SE DEVUELVE LA POSICIÓN Y LA ANCHURA SI SE HAN OBTENIDO, SI NO SE DEVUELVE 0
            If (interseccionEncontrada) Then
                ' The outputs are only written when the caller passes them. When no crossing is
                ' found, both are set to 0.
                If (Not xMin Is Nothing) Then xMin = nodo1Segm1.GetX()
                ' If the minimum X is 12.5 and the maximum is 20, the width is 7.5.
                If (Not anchura Is Nothing) Then anchura = nodo2Segm1.GetX() - nodo1Segm1.GetX()
            Else
                If (Not xMin Is Nothing) Then xMin = 0
                If (Not anchura Is Nothing) Then anchura = 0
            End If
            Return interseccionEncontrada
        End Function

        'CALCULA LOS NODOS DE UNA LÍNEA PARALELA A LA LISTA DE NODOS A LA ANCHURA INDICADA
        Friend Function CalcularNodosLineaParalelaCruz(ByRef listaNodos As List(Of CPunto), ByVal anchura As Double) As List(Of CPunto)
            ' Fewer than two nodes returns Nothing. With n nodes the result has n points: the
            ' first offset point, n-2 corners and the last offset point.
            Dim listaPuntosParcelaCrus As List(Of CPunto) = Nothing
            If listaNodos.Count > 1 Then
                listaPuntosParcelaCrus = New List(Of CPunto)

                '--Obtención de los puntos de la línea recta que se había de dibujar--
                'SE CALCULAN LOS PRIMEROS NODOS
                Dim nodoAnguloCruz1, nodoAnguloCruz2 As New CPunto
                ObtenerNodosParalelosTramoEnPlanta(listaNodos.Item(0), listaNodos.Item(1), nodoAnguloCruz1, nodoAnguloCruz2, anchura)
                listaPuntosParcelaCrus.Add(nodoAnguloCruz1)
                If listaNodos.Count = 2 Then
                    listaPuntosParcelaCrus.Add(nodoAnguloCruz2)
                Else
                    'SE HALLAN LOS SIGUIENTES NODOS HASTA CONSEGUIR LA LONGITUD PREVISTA 
                    Dim nuevoNodoParcelaCruz1, nuevoNodoParcelaCruz2 As New CPunto
                    Dim nodoInterseccionCruz As CPunto = Nothing
                    For j As Integer = 1 To listaNodos.Count - 2
                        ObtenerNodosParalelosTramoEnPlanta(listaNodos.Item(j), listaNodos.Item(j + 1), nuevoNodoParcelaCruz1, nuevoNodoParcelaCruz2, anchura)

                        'SE CALCULA LA INTERSECCIÓN DE LA ÚLTIMA RECTA DE EJE CON LA PERPENDICULAR DEL NODO ACTUAL PARA PODER DIBUJAR LA LÍNEA INTERRUPTORA
                        nodoInterseccionCruz = CalcularInterseccionEntre2Rectas(nodoAnguloCruz1, nodoAnguloCruz2, nuevoNodoParcelaCruz1, nuevoNodoParcelaCruz2, False)
                        listaPuntosParcelaCrus.Add(nodoInterseccionCruz)
                        ' The same two objects are refilled on every pass, so the previous offset
                        ' segment is kept as copies.
                        nodoAnguloCruz1 = nuevoNodoParcelaCruz1.Clonar
                        nodoAnguloCruz2 = nuevoNodoParcelaCruz2.Clonar
                    Next
                    'SE AÑADE EL ÚLTIMO NODO AL DIBUJO
                    listaPuntosParcelaCrus.Add(nuevoNodoParcelaCruz2)
                End If
            End If
            Return listaPuntosParcelaCrus
        End Function

        ''' <summary>
        ''' Clamps a distance to the range 0 to longitudTrazadoPlanta. With a length of 100, -3
        ''' gives 0, 130 gives 100 and 45 gives 45.
        ''' </summary>
        Private Function ComprobarValorDentroDelTrazado(ByVal valor As Double) As Object
            If (valor < 0) Then
                Return 0
            ElseIf (valor > longitudTrazadoPlanta) Then
                Return longitudTrazadoPlanta
            Else
                Return valor
            End If
        End Function

        'DEVUELVE EL ÁNGULO FORMADO ENTRE EL PRIMER TRAMO DEL TRAZADO Y EL PRIMER TRAMO DE LA LISTA DE NODOS 
        Friend Function CalcularAnguloListaNodosConTrazado(ByRef listaNodos As List(Of CPunto)) As Double
            Dim i As Integer = 0
            Dim punto As CPunto = Nothing
            Dim listaPuntosTrazado As List(Of CPunto) = MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0).GetListaPuntos()
            Dim anguloTramoPlanta As Double = -1
            Dim anguloTramoAlineacion As Double
            ' -1 marks that no crossing has been found yet. It is also the value returned when the
            ' route never meets the nodes.
            While (anguloTramoPlanta = -1 And i < listaPuntosTrazado.Count - 1)
                Dim j As Integer = 0
                While (anguloTramoPlanta = -1 And j < listaNodos.Count - 1)
                    punto = CalcularInterseccionEntre2Rectas(listaNodos.Item(j), listaNodos.Item(j + 1), listaPuntosTrazado.Item(i), listaPuntosTrazado.Item(i + 1), True)
                    If Not punto Is Nothing Then
                        'SE OBTIENEN LOS ÁNGULOS FORMADOS POR EL TRAZADO Y EL TRAMO DE LA ALINEACIÓN
                        anguloTramoPlanta = CalcularAnguloEntre2NodoRadDesvio(listaNodos.Item(j), listaNodos.Item(j + 1), True)
                        anguloTramoAlineacion = CalcularAnguloEntre2NodoRadDesvio(listaPuntosTrazado.Item(i), listaPuntosTrazado.Item(i + 1), True)
                        'SE DEVUELVE EL VALOR ABSOLUTO DE LA DIFERENCIA DE LOS ÁNGULOS EN GRADOS
                        Return (System.Math.Abs(RadianesAGrados(anguloTramoPlanta - anguloTramoAlineacion, True)))
                    Else
                        j += 1
                    End If
                End While
                ' Here i walks the route segments and j walks the node segments, the reverse of
                ' the other methods.
                i += 1
            End While
            Return anguloTramoPlanta
        End Function

        'OBTIENE EL PUNTO SITUADO A UNA DETERMINADA DISTANCIA DEL PUNTO ORIGEN DEL TRAZADO DE LA PLANTA
        Friend Function CalcularPuntoDistanciaOrigen(ByVal distPuntoOrigen As Double, ByRef punto As CPunto) As CPunto
            ' Only the first entity of the route layer is used as the route.
            dk = MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0).GetListaPuntos()
            Dim i As Integer = 0, distPuntosiActual As Double = 0, distPuntosiAnterior As Double = 0
            Dim encontrado As Boolean = False
            ' Distances at or before the start give the first vertex, and at or past the end give
            ' the last. The point passed in is changed in place and also returned.
            If distPuntoOrigen <= 0 Then
                punto.SetX(dk.First().GetX())
                punto.SetY(dk.First().GetY())
            ElseIf distPuntoOrigen >= longitudTrazadoPlanta Then
                punto.SetX(dk.Last().GetX())
                punto.SetY(dk.Last().GetY())
            Else
                i = 1
                'RECORRER LA LISTA DE PUNTOS A PARTIR DEL SEGUNDO PUNTO
                While (Not encontrado And i < dk.Count)
                    distPuntosiAnterior = distPuntosiActual
                    distPuntosiActual = distPuntosiActual + CalcularLongitudSegmento(dk.Item(i - 1), dk.Item(i), True)
                    ' The test is strict, so a distance that falls exactly on a vertex moves on to
                    ' the next segment. With segments of 10 and 5 and a distance of 12, the loop
                    ' stops at i = 2, and the point is placed 2 from vertex 1.
                    If distPuntosiActual > distPuntoOrigen Then
                        encontrado = True
                    Else
                        i += 1
                    End If
                End While
                ' If the loop runs past the last vertex, it steps back one so that dk.Item(i)
                ' stays inside the list.
                If i = dk.Count Then i = i - 1
                InterpolarEntre2NodosEnPlanta(dk.Item(i - 1), distPuntoOrigen - distPuntosiAnterior, CalcularAnguloEntre2NodoRadDesvio(dk.Item(i - 1), dk.Item(i), True), punto, True)
            End If
            Return punto
        End Function

    End Class
End Module
