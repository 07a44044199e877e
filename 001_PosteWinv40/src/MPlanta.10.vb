Imports PosteWin_v4._0.Configuracion

Partial Module MPlanta

    Partial Class CPlanta


        ''' <summary>
        ''' Returns the point at a GUI distance along the route. It is clamped to the first node at
        ''' or below 0 and to the last node at or past the scaled length, and it is Nothing when the
        ''' route has no GUI entity.
        ''' </summary>
        Private Function CalcularPuntoDistanciaOrigenENGUI(ByVal distanciaGUIPuntoOrigen As Double) As MClases_Genericas.CPunto
            'longitudAcumulada es la suma de todas las longitudes de los tramos
            Static punto1 As New MClases_Genericas.CPunto, punto2 As New MClases_Genericas.CPunto, punto3 As New MClases_Genericas.CPunto
            Static i As Integer = 1
            Static coordenadaX As Double, longitudAcumulada As Double = 0, coordenadaY As Double, longitudAnterior As Double = 0
            Static finBusqueda As Boolean = False
            'recogemos el trazado
            Dim Trazado As MClases_Genericas.CPolilinea = MConfiguracionEjecutable.General.GetListadoCapasPlanta(MConfiguracionEjecutable.General.GetNombreCapaTrazado)(0)

            If Trazado.GetID <> -1 Then
                'para cada caso obtenemos el id del punto y su posicion
                If distanciaGUIPuntoOrigen <= 0 Then
                    GUI.EntityGetVer(Trazado.GetID, 0, coordenadaX, coordenadaY)
                    punto3.SetX(coordenadaX)
                    punto3.SetY(coordenadaY)
                ElseIf distanciaGUIPuntoOrigen >= CoordenadaXSegunEscala(longitudTrazadoPlanta) Then
                    GUI.EntityGetVer(Trazado.GetID, Trazado.GetListaPuntos.Count - 1, coordenadaX, coordenadaY)
                    punto3.SetX(coordenadaX)
                    punto3.SetY(coordenadaY)
                Else
                    'si el punto se encuentra en alguna alineacion del trazado
                    i = 1
                    ' Static locals keep their values between calls, so the search counters are
                    ' reset before each search. Without this the loop would resume from the
                    ' previous segment and running length.
                    longitudAcumulada = 0
                    longitudAnterior = 0
                    finBusqueda = False
                    ' The loop ends only because the distance is below the scaled route length
                    ' tested above. i ends as the index of the node closing the segment that holds
                    ' the distance. Example: scaled segments 10, 20, 15 and distance 25 stop at i
                    ' = 2 with longitudAnterior 10.
                    While (Not finBusqueda)
                        longitudAnterior = longitudAcumulada
                        longitudAcumulada += CoordenadaXSegunEscala(MFuncionesGenericas.CalcularLongitudSegmento(Trazado.GetListaPuntos(i - 1), Trazado.GetListaPuntos(i), True))
                        'Hasta que la longitud entre los puntos sea mayor 
                        If longitudAcumulada > distanciaGUIPuntoOrigen Then
                            finBusqueda = True
                        Else
                            i += 1
                        End If
                    End While
                    'calculamos los dos puntos entre los que se encuentra el punto
                    GUI.EntityGetVer(Trazado.GetID, i - 1, coordenadaX, coordenadaY)
                    punto1.SetX(coordenadaX)
                    punto1.SetY(coordenadaY)
                    GUI.EntityGetVer(Trazado.GetID, i, coordenadaX, coordenadaY)
                    punto2.SetX(coordenadaX)
                    punto2.SetY(coordenadaY)
                    'nos quedamos con el punto comprendido en la alineacion
                    InterpolarEntre2NodosEnPlanta(punto1, distanciaGUIPuntoOrigen - longitudAnterior, CalcularAnguloEntre2NodoRadDesvio(punto1, punto2, True), punto3, True)
                End If
                ' punto3 is Static, so every call returns the same object. The next call
                ' overwrites the point an earlier caller still holds, so copy it if it must be
                ' kept.
                Return punto3
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Returns the index of the node that ends the segment containing xReal, in real units. It
        ''' gives 0 for xReal &lt;= 0 and the last index at or beyond the route length. A distance
        ''' exactly on a node gives the next node: with segments 10, 20, 15, xReal 10 returns 2.
        ''' </summary>
        Friend Function PosNodoAPartirDeXReal(ByVal xReal As Double) As Integer
            Dim Trazado As MClases_Genericas.CPolilinea = MConfiguracionEjecutable.General.GetListadoCapasPlanta(MConfiguracionEjecutable.General.GetNombreCapaTrazado)(0)
            Dim longitudAnterior As Double = 0, longitudAcumulada As Double = 0, finBusqueda As Boolean = False
            Dim i As Integer = 1
            If xReal <= 0 Then
                Return 0
            ElseIf xReal >= longitudTrazadoPlanta Then
                Return Trazado.GetListaPuntos.Count - 1
            End If
            While (Not finBusqueda)
                longitudAnterior = longitudAcumulada
                longitudAcumulada += MFuncionesGenericas.CalcularLongitudSegmento(Trazado.GetListaPuntos(i - 1), Trazado.GetListaPuntos(i), True)
                If longitudAcumulada > xReal Then
                    finBusqueda = True
                Else
                    i += 1
                End If
            End While
            Return i
        End Function

        Friend Sub MoverBolaTrazaPlanta(ByRef distanciaGUIPuntoOrigen As Double)
            Static punto3 As New MClases_Genericas.CPunto

            If bolaPlanta IsNot Nothing Then
                ' A Nothing point from the search throws on GetX, and the Catch leaves the ball
                ' where it was.
                Try
                    'cogemos el punto real
                    punto3 = CalcularPuntoDistanciaOrigenENGUI(distanciaGUIPuntoOrigen)

                    'las movemos a su posicion corrigiendo el centro
                    GUI.EntityMove(bolaPlanta.GetID, punto3.GetX - bolaPlanta.GetCentro().GetX, punto3.GetY - bolaPlanta.GetCentro().GetY, 0)
                    GUI.Update()
                    GUI.Refresh()
                    'cambiamos las coordenadas del centro
                    bolaPlanta.GetCentro().SetX(punto3.GetX)
                    bolaPlanta.GetCentro().SetY(punto3.GetY)
                Catch ex As Exception
                    'suele saltar al recargar a meter textos despues de borrarlos??
                End Try
            End If
        End Sub

        ''' <param name="inmediato">Si se quiere realizar la actualización de la gui de inmediato</param>
        ''' <remarks>Solo para reposicionar cruzamientos</remarks>
        Friend Sub ReCargarEntidadesCruzamientos(Optional ByVal inmediato As Boolean = True)
            'eliminamos los entidades de cruzamientos y la creamos de nuevo
            EliminarEntidadesDeLosCruzamientos()
            CrearEntidadesCruzamientos(Nothing, False)
            ' Passing False lets a caller reload several times and update the GUI once.
            If inmediato Then
                GUI.Update()
            End If
        End Sub
        ''' <summary>
        ''' Recaga la entidad de un cruzamiento
        ''' </summary>
        ''' <param name="cruzamiento">Cruzamiento a recargar</param>
        ''' <remarks>Tener en cuenta que el cruzamiento no llega actualizado con los ids de los elementos graficos con lo que hay que
        ''' buscar en la tabla de lookup cuales son las lineas del cruzamiento.
        ''' Solo para reposicionar cruzamiento</remarks>
        Friend Sub ReCargarEntidadesCruzamiento(ByRef cruzamiento As MClases_Genericas.CCruzMadre)
            'eliminamos los entidades de cruzamientos y la creamos de nuevo
            EliminarEntidadesDelCruzamientoEnGUI(cruzamiento)
            ' The single crossing is wrapped in a list so that the list-based creation routine can
            ' be reused.
            Dim listaAux As New List(Of MClases_Genericas.CCruzMadre)
            listaAux.Add(cruzamiento)
            CrearEntidadesCruzamientos(listaAux, False)
        End Sub

        Friend Sub CambiarEscalaBolaPlanta(ByVal escala As Double)
            If bolaPlanta IsNot Nothing Then
                Try
                    If bolaPlanta.GetID <> -1 Then
                        ' Uses the same factor of 3 as CrearBolaPlanta, so the radius follows the
                        ' scale passed in. Only an AccessViolationException is ignored; other
                        ' errors reach the caller.
                        GUI.ArcPutRadius(bolaPlanta.GetID, escala * 3)
                        GUI.Update()
                    End If
                Catch ex As AccessViolationException
                End Try
            End If
        End Sub
        ''' <summary>
        ''' Does nothing when there is no plan, which leaves bolaPlanta as it was; the moving and
        ''' scaling methods skip a Nothing ball. The centre starts at the route origin converted to
        ''' GUI coordinates.
        ''' </summary>
        Private Sub CrearBolaPlanta()
            If ExistePlanta() Then
                bolaPlanta = New MClases_Genericas.CCirculo("[CIRCLE]")
                bolaPlanta.SetCentro(New MClases_Genericas.CPunto(CoordenadaXSegunEscala(puntoOrigen.GetX), CoordenadaYSegunEscala(puntoOrigen.GetY), 0))
                bolaPlanta.SetRadio(GUI.GetDistScale * 3)
                bolaPlanta.SetColor(2)
                bolaPlanta.SetRelleno(True)
            End If

        End Sub

#Region "Colisiones"
        ''' <summary>
        ''' Detecta la colision de los apoyos con los cruzamientos
        ''' </summary>
        ''' <returns>Lista de los apoyos que colisionan con algun cruzamiento</returns>
        Public Function DetectarColisionApoyoConCruzamientos() As List(Of MClases_Genericas.CApoyo)
            ' Both arrays have one slot. listaAuxAntes keeps the last support in list order at or
            ' before the crossing, because j always stays 0. listaAuxDespues keeps the first
            ' support after it, where the inner loop stops. These are the nearest supports only if
            ' the list is sorted by distance.
            Dim i, j As Integer, listaAuxAntes(0), listaAuxDespues(0) As MClases_Genericas.CApoyo, listaRet As List(Of MClases_Genericas.CApoyo) = New List(Of MClases_Genericas.CApoyo)
            For Each cruz As MClases_Genericas.CCruzMadre In MConfiguracionEjecutable.General.GetListadoCruzamientos
                'cogemos los apoyos antes del cruzamiento y despues
                j = 0
                i = 0
                For Each apoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                    If apoyo.GetDistanciaOrigen <= cruz.GetDistanciaPuntoOrigen Then
                        listaAuxAntes(j) = apoyo
                        j = (j + 1) Mod 1
                    Else
                        listaAuxDespues(i) = apoyo
                        i += 1
                        If i = 1 Then Exit For
                    End If
                Next
                'comprobamos los apoyos antes
                For Each apoyo As MClases_Genericas.CApoyo In listaAuxAntes
                    Try
                        If Not apoyo Is Nothing AndAlso (DetectarColisionApoyoConCruzamiento(apoyo, cruz) OrElse EstaApoyoComprendidoDentroDeCruzamiento(apoyo, cruz)) Then
                            listaRet.Add(apoyo)
                        End If
                    Catch ex As Exception
                        ' A support whose check fails is reported and kept in the result, so the
                        ' line checks show it instead of leaving it out.
                        MsgBox(String.Format("No se ha podido comprobar el apoyo {0} con el cruzamiento: {1}", apoyo.GetDenominacion, ex.Message), MsgBoxStyle.Critical, "Error en cruzamientos.")
                        listaRet.Add(apoyo)
                    End Try
                Next
                'comprobamos los de despues
                For Each apoyo As MClases_Genericas.CApoyo In listaAuxDespues
                    If Not apoyo Is Nothing AndAlso (DetectarColisionApoyoConCruzamiento(apoyo, cruz) OrElse EstaApoyoComprendidoDentroDeCruzamiento(apoyo, cruz)) Then
                        listaRet.Add(apoyo)
                    End If
                Next
            Next
            ' A support checked against several crossings is added once per collision, so the
            ' result can hold duplicates.
            Return listaRet
        End Function
        ''' <summary>
        ''' Detecta la colision entre un circulo con su centro en una distancia al origen y un radio dado contra una polilinea de nodos
        ''' </summary>
        ''' <param name="distanciaOrigen">Distancia al origen de la seccion real</param>
        ''' <param name="radio">Radio de la seccion en metros reales</param>
        ''' <param name="nodosPolilinea">Polilinea que se va a comprobar que tiene nodos</param>
        ''' <returns>True si existe colision, false si no existe</returns>
        ''' <remarks>Si las polilinea es nulla o tiene 1 o menos, no existe colision</remarks>
        Public Function DetectarColisionCircunferenciaConPolilinea(ByVal distanciaOrigen As Double, ByVal radio As Double, ByRef nodosPolilinea As List(Of MClases_Genericas.CPunto)) As Boolean
            Dim resultado As Boolean = False, i As Integer = 0, b, c, d, a, P, pendiente, ordenadaOrigen As Double, puntoA, puntoB, puntoAux, puntoCentro As MClases_Genericas.CPunto
            Dim puntoInterseccion1 As New MClases_Genericas.CPunto, puntoInterseccion2 As New MClases_Genericas.CPunto
            puntoCentro = CalcularPuntoDistanciaOrigen(distanciaOrigen, New MClases_Genericas.CPunto)
            If nodosPolilinea IsNot Nothing AndAlso nodosPolilinea.Count > 1 Then
                ' Stops at the first segment that reports a hit. Fewer than two nodes give False
                ' without any test.
                While Not resultado And i < nodosPolilinea.Count - 1
                    'cogemos los dos puntos
                    puntoA = nodosPolilinea(i)
                    puntoB = nodosPolilinea(i + 1)
                    'Calculamos la ordenada origen y la pendiente de la recta que representa el tramo
                    ordenadaOrigen = puntoA.GetX - puntoB.GetX
                    'Si el tramo es horizontal
                    If ordenadaOrigen = 0 Then
                        ' Equal X at both ends means the segment lies on x = puntoA.GetX. That
                        ' line meets the circle only when it lies within radio of the centre X.
                        If puntoA.GetX <= puntoCentro.GetX + radio And puntoA.GetX >= puntoCentro.GetX - radio Then
                            puntoInterseccion1.SetX(puntoA.GetX)
                            ' y = centre Y + or - sqrt(radio^2 - (x - centre X)^2). Example: radio
                            ' 5, centre (0,0) and x = 3 give y = 4 and -4.
                            puntoInterseccion1.SetY(Math.Sqrt(Math.Pow(radio, 2) - Math.Pow(puntoA.GetX - puntoCentro.GetX, 2)) + puntoCentro.GetY)
                            puntoInterseccion2.SetX(puntoA.GetX)
                            puntoInterseccion2.SetY(-Math.Sqrt(Math.Pow(radio, 2) - Math.Pow(puntoA.GetX - puntoCentro.GetX, 2)) + puntoCentro.GetY)

                            ' Only inner segments test the intersections against their own end
                            ' range. The first (i = 0) and the last (i = Count - 2) go to the end
                            ' helper, and with two nodes the only segment is handled as the first.
                            If (i <> 0) And (i <> nodosPolilinea.Count - 2) Then
                                ' The swap only changes the local references so that one range
                                ' test works; the list order is not changed.
                                If puntoA.GetY > puntoB.GetY Then
                                    puntoAux = puntoA
                                    puntoA = puntoB
                                    puntoB = puntoAux
                                End If
                                ' Cogemos el punto intersección que esta entre los puntos de GUI
                                If (puntoInterseccion1.GetY >= puntoA.GetY And puntoInterseccion1.GetY <= puntoB.GetY) OrElse _
                                (puntoInterseccion2.GetY >= puntoA.GetY And puntoInterseccion2.GetY <= puntoB.GetY) Then
                                    ' Both intersections lie on the circle, so one inside the segment
                                    ' means the segment reaches the circle.
                                    resultado = True
                                End If
                            Else
                                resultado = DetectarColisionCircunferenciaConInterseccionesExtremosPolilinea(puntoA, puntoB, puntoInterseccion1, puntoInterseccion2, i = 0)
                            End If


                        End If
                    Else
                        'Ecuación de la recta: y = pendiente * x + ordenadaOrigen
                        pendiente = (puntoA.GetY - puntoB.GetY) / ordenadaOrigen
                        ' The right side still reads ordenadaOrigen as the X difference, so the
                        ' slope must be computed first; after this line it holds the intercept.
                        ' Example: A(0,1) and B(2,5) give slope 2 and intercept (-1*2 + 5*0)/(0-2)
                        ' = 1.
                        ordenadaOrigen = (-puntoA.GetY * puntoB.GetX + puntoB.GetY * puntoA.GetX) / ordenadaOrigen

                        'Ecuación de segundo grado
                        d = ordenadaOrigen - puntoCentro.GetY
                        ' Substituting y = pendiente*x + ordenadaOrigen into the circle gives
                        ' c*x^2 + b*x + a = 0, with d = ordenadaOrigen - centre Y. Here a is the
                        ' constant term and c the x^2 term. Example: line y = 0, centre (0,0),
                        ' radio 5 give a = -25, b = 0, c = 1, P = 100 and roots x = 5 and -5.
                        a = puntoCentro.GetX ^ 2 + (d ^ 2) - (radio ^ 2)
                        b = 2 * pendiente * d - 2 * puntoCentro.GetX
                        c = pendiente ^ 2 + 1
                        'calculamos la determinante
                        P = (b ^ 2) - 4 * c * a

                        'Si la determinante es mayor que cero ha habido interseccion
                        If P >= 0 Then
                            ' P = 0 means the line is tangent, and both X values are equal.
                            puntoInterseccion1.SetX((-b + Math.Sqrt(P)) / (2 * c))
                            puntoInterseccion2.SetX((-b - Math.Sqrt(P)) / (2 * c))

                            'Pillamos las interseccion que está entre los puntos
                            If (i <> 0) And (i <> nodosPolilinea.Count - 2) Then
                                ' Orders the ends by X so that one range test works; the list
                                ' itself is untouched.
                                If puntoB.GetX < puntoA.GetX Then
                                    puntoAux = puntoA
                                    puntoA = puntoB
                                    puntoB = puntoAux
                                End If
                                If (puntoInterseccion1.GetX >= puntoA.GetX And puntoInterseccion1.GetX <= puntoB.GetX) OrElse _
                                (puntoInterseccion2.GetX >= puntoA.GetX And puntoInterseccion2.GetX <= puntoB.GetX) Then
                                    ' Both intersections lie on the circle, so one inside the segment
                                    ' means the segment reaches the circle.
                                    resultado = True
                                End If
                            Else
                                puntoInterseccion1.SetY(Math.Sqrt(Math.Pow(radio, 2) - Math.Pow(puntoInterseccion1.GetX - puntoCentro.GetX, 2)) + puntoCentro.GetY)
                                puntoInterseccion2.SetY(Math.Sqrt(Math.Pow(radio, 2) - Math.Pow(puntoInterseccion2.GetX - puntoCentro.GetX, 2)) + puntoCentro.GetY)
                                resultado = DetectarColisionCircunferenciaConInterseccionesExtremosPolilinea(puntoA, puntoB, puntoInterseccion1, puntoInterseccion2, i = 0)
                            End If

                        End If

                    End If

                    i += 1
                End While
            End If

            Return resultado
        End Function

        ''' <summary>
        ''' The first segment is treated as open beyond the polyline start, and the last as open
        ''' beyond its end. Only the inner node (nodoB for the first, nodoA for the last) bounds the
        ''' hit, and vertical segments compare Y instead of X. Example: first segment A(0,0),
        ''' B(10,0) with intersections at x = -3 and 12 is a hit because -3 &lt;= 10.
        ''' </summary>
        Private Function DetectarColisionCircunferenciaConInterseccionesExtremosPolilinea(ByRef nodoA As MClases_Genericas.CPunto, ByRef nodoB As MClases_Genericas.CPunto, ByRef punto1Interseccion As MClases_Genericas.CPunto, ByRef punto2Interseccion As MClases_Genericas.CPunto, ByVal esPrimerTramo As Boolean) As Boolean
            Dim resultado As Boolean = False
            If esPrimerTramo Then
                'Cogemos la interseccion que se encuentra despues del punto final de la polilinea
                If nodoA.GetX < nodoB.GetX Then
                    resultado = (punto1Interseccion.GetX <= nodoB.GetX OrElse punto2Interseccion.GetX <= nodoB.GetX)
                ElseIf nodoA.GetX > nodoB.GetX Then
                    resultado = (punto1Interseccion.GetX >= nodoB.GetX OrElse punto2Interseccion.GetX >= nodoB.GetX)
                ElseIf nodoA.GetY <= nodoB.GetY Then
                    resultado = (punto1Interseccion.GetY <= nodoB.GetY OrElse punto2Interseccion.GetY <= nodoB.GetY)
                Else
                    resultado = (punto1Interseccion.GetY >= nodoB.GetY OrElse punto2Interseccion.GetY >= nodoB.GetY)
                End If
            Else
                'Cogemos el que se encuentra antes del comienzo de la polilinea
                If nodoB.GetX < nodoA.GetX Then
                    resultado = (punto1Interseccion.GetX <= nodoA.GetX OrElse punto2Interseccion.GetX <= nodoA.GetX)
                ElseIf nodoB.GetX > nodoA.GetX Then
                    resultado = (punto1Interseccion.GetX >= nodoA.GetX OrElse punto2Interseccion.GetX >= nodoA.GetX)
                ElseIf nodoB.GetY >= nodoA.GetY Then
                    resultado = (punto1Interseccion.GetY >= nodoA.GetY OrElse punto2Interseccion.GetY >= nodoA.GetY)
                Else
                    resultado = (punto1Interseccion.GetY <= nodoA.GetY OrElse punto2Interseccion.GetY <= nodoA.GetY)
                End If
            End If
            Return resultado
        End Function

#End Region

    End Class

End Module
