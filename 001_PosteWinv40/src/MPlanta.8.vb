Option Compare Text
Option Explicit On

Imports AxVECAD_OCXLib
Imports VECAD_OCXLib

Partial Module MPlanta

    Partial Public Class CPlanta

        Private Sub CrearEntidadesCruzamientos(Optional ByVal listadoCruzamientos As List(Of MClases_Genericas.CCruzMadre) = Nothing, Optional ByVal inmediato As Boolean = False)

            Dim listaCruzamientosUModificados As New List(Of Integer)
            Dim idGui As Integer

            If listadoCruzamientos Is Nothing Then listadoCruzamientos = MConfiguracionEjecutable.General.GetListadoCruzamientos

            ' Items are late-bound as Object, so their members are resolved at run time.
            For Each itemCruzamiento As Object In listadoCruzamientos
                If itemCruzamiento.GetTipoCruzamiento <> MConfiguracion.CRUZAMIENTOTIPO.PAR_CABLES Then
                    ' The layer keyed by the crossing type's name is added on first use, so later
                    ' lookups by layer name find a list.
                    If Not MConfiguracionEjecutable.General.GetListadoCapasPlanta.Contains(MConfiguracion.TIPOS_CRUZAMIENTOS(itemCruzamiento.GetTipoCruzamiento)) Then
                        MConfiguracionEjecutable.General.GetListadoCapasPlanta.Add(MConfiguracion.TIPOS_CRUZAMIENTOS(itemCruzamiento.GetTipoCruzamiento), New List(Of MClases_Genericas.CEntidadBase))
                    End If
                    'La primera entidad siempre existe
                    itemCruzamiento.SetEntidadBorder1(CrearYDibujarEntidadCruzamientoModificado(itemCruzamiento, itemCruzamiento.GetEntidadBorder1, itemCruzamiento.GetBorder1Tmp))
                    ' The IDs are collected so that every new border can be rotated and moved
                    ' together in one selection afterwards.
                    listaCruzamientosUModificados.Add(itemCruzamiento.GetEntidadBorder1.GetID)
                    Select Case itemCruzamiento.GetTipoCruzamiento
                        ' These types have a second border, the rest have only one.
                        Case MConfiguracion.CRUZAMIENTOTIPO.CT_BT, MConfiguracion.CRUZAMIENTOTIPO.SERVICIO, MConfiguracion.CRUZAMIENTOTIPO.VIA_ACCESO_COMUNICACION, MConfiguracion.CRUZAMIENTOTIPO.ELECTRICOS_SECCIONADORES, MConfiguracion.CRUZAMIENTOTIPO.ELECTRICOS_PROTECCIONES
                            'Si será doble, crearemos también el segundo borde
                            itemCruzamiento.SetEntidadBorder2(CrearYDibujarEntidadCruzamientoModificado(itemCruzamiento, itemCruzamiento.GetEntidadBorder2, itemCruzamiento.GetBorder2Tmp))
                            listaCruzamientosUModificados.Add(itemCruzamiento.GetEntidadBorder2.GetID)
                        Case MConfiguracion.CRUZAMIENTOTIPO.PUNTO_SINGULAR
                        Case MConfiguracion.CRUZAMIENTOTIPO.PAR_CABLES
                    End Select

                    'Vaciamos las estructuras temporales para liberar recursos en memoria
                    itemCruzamiento.VaciaEstructurasTemporales()
                End If
            Next

            ' With an empty list, or only PAR_CABLES crossings, nothing is selected, rotated or
            ' moved.
            If listaCruzamientosUModificados.Count > 0 Then

                'Una vez creadas las entidades de los cruzamientos procedemos a seleccionarlas para girarlas acorde con el ángulo de giro de la planta
                For Each idGui In listaCruzamientosUModificados
                    GUI.SelectEntity(idGui, -1)
                Next

                ' New crossing entities are drawn unrotated. GirarPlanta leaves the plan at a net
                ' rotation of minus ultimoAnguloRotacionEnGrados, so the same negative angle lines
                ' them up with the plan. Example: after GirarPlanta(30) from 0, the plan sits at
                ' -30°, and so do the crossings.
                GUI.SelRotate(MFuncionesGenericas.CoordenadaXSegunEscala(puntoOrigen.GetX), MFuncionesGenericas.CoordenadaYSegunEscala(puntoOrigen.GetY), puntoOrigen.GetZ, MFuncionesGenericas.GradosARadianes(ultimoAnguloRotacionEnGrados * -1, True))
                'Rotamos los cruzamientos y los movemos para recolocarlos alineados con su 'posición original en planta
                For Each idGui In listaCruzamientosUModificados
                    GUI.SelectEntity(idGui, -1)
                Next
                GUI.SelMove(MFuncionesGenericas.CoordenadaXSegunEscala(desplazamientoXPlanta), MFuncionesGenericas.CoordenadaYSegunEscala(desplazamientoYPlanta), 0.0)
                GUI.SelClear()
                listaCruzamientosUModificados.Clear()
                ' Redraws only when asked, otherwise the caller refreshes the control.
                If inmediato = True Then GUI.Update()

            End If

        End Sub

        ''' <summary>
        ''' Returns the two route vertices around distOrigen and, in longitudHastaPrimerNodo, the
        ''' route length up to the first of them. Example: segments of 30 and 40 with distOrigen 45
        ''' return vertices 1 and 2, and the length is 30.
        ''' </summary>
        Private Function CalcularNodosLaterales(ByVal distOrigen As Double, Optional ByRef longitudHastaPrimerNodo As Double = 0) As List(Of MClases_Genericas.CPunto)

            Dim nodos As List(Of MClases_Genericas.CPunto) = MConfiguracionEjecutable.General.GetListadoCapasPlanta()(MConfiguracionEjecutable.General.GetNombreCapaTrazado)(0).GetListaPuntos 'Renombramos para facilitar el entendimiento del código
            Dim nodos2Ptos As New List(Of MClases_Genericas.CPunto) 'Los nodos que devolveremos como resultado
            Dim contador As Integer = 1 'Index para seleccionar el nodo siguiente en la polilinea con el que comparar la distancia claculada
            Dim encontrado As Boolean = False
            Dim longTmp As Double = 0 'Utilizada para almacenar los neros que se irán sumando con la longitud respecto al punto origen de la polilinea
            longitudHastaPrimerNodo = 0 'Inicializamos a cero y ahora buscaremos el último nodo que sumado es menor a la distancia pasada; la siguietne posición nos determina el  nodo +1 posterior

            Do While Not (encontrado) AndAlso (contador < nodos.Count)
                longTmp += MFuncionesGenericas.CalcularLongitudSegmento(nodos(contador - 1), nodos(contador), True)
                ' The comparison is strict, so a distance exactly at a vertex picks the segment
                ' that starts there.
                If longTmp > distOrigen Then 'Si la distancia en la polilinea es superior a la del cruzamiento a uno de sus loados entonces lo tenemos encontrado
                    encontrado = True
                Else
                    longitudHastaPrimerNodo = longTmp
                    contador = contador + 1
                End If
            Loop

            If encontrado Then
                nodos2Ptos.Add(nodos(contador - 1)) : nodos2Ptos.Add(nodos(contador))
            Else
                ' If the distance reaches or passes the route's total length, or the route has
                ' fewer than two vertices, both entries are Nothing. Callers get two items either
                ' way.
                nodos2Ptos.Add(Nothing) : nodos2Ptos.Add(Nothing)
            End If

            Return nodos2Ptos

        End Function

        ''' <summary>
        ''' Builds a 200-unit segment centred on the route point at distPuntoOrigen, turned alfa
        ''' degrees from that route segment. Example: a route along X, point (50, 0) and alfa 90
        ''' give (50, 100) and (50, -100).
        ''' </summary>
        Friend Function CalcularNodosLineaCruz(ByVal distPuntoOrigen As Double, ByVal alfa As Double) As List(Of MClases_Genericas.CPunto)

            Dim nodos As New List(Of MClases_Genericas.CPunto) 'Nodos que definen la recta indicada a paritr de coordenadas en planta cuyir valor en espejo aparecen en la tabla general de cruzamientos
            Dim nodosBorde As List(Of MClases_Genericas.CPunto) = Nothing 'Los nodos de la polilinea del trazado que encuadran al cruzamiento que se está formando
            Dim angulo1, angulo2 As Double

            Dim nodoTmp As New MClases_Genericas.CPunto : nodoTmp.ReseteaValores()
            Dim longitud As Double = 0

            nodosBorde = CalcularNodosLaterales(distPuntoOrigen, longitud)

            angulo2 = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(nodosBorde(0), nodosBorde(1), True)
            ' This is the distance measured from the first bounding vertex. Example: 45 - 30 = 15.
            Dim distanciaTmp As Double = distPuntoOrigen - longitud

            MFuncionesGenericas.InterpolarEntre2NodosEnPlanta(nodosBorde(0), distanciaTmp, angulo2, nodoTmp, True)

            angulo1 = angulo2 + MFuncionesGenericas.GradosARadianes(alfa, True)

            Dim x1 = (+100) * Math.Cos(angulo1) + nodoTmp.GetX : Dim y1 = (+100) * Math.Sin(angulo1) + nodoTmp.GetY
            Dim x2 = (-100) * Math.Cos(angulo1) + nodoTmp.GetX : Dim y2 = (-100) * Math.Sin(angulo1) + nodoTmp.GetY
            nodos.Add(New MClases_Genericas.CPunto(x1, y1, 0.0)) : nodos.Add(New MClases_Genericas.CPunto(x2, y2, 0.0))

            Return nodos

        End Function

        ''' <summary>
        ''' Busca y devuelve la entidad de planta cuyo ID de GUI coincide con el suministrado.
        ''' </summary>
        ''' <param name="IDEntidadGUI">Identificador del GUI de la entidad que queremos buscar y devolver</param>
        Friend Function BuscarEntidadAPartirDeSuIDGUI(ByVal IDEntidadGUI As Integer) As MClases_Genericas.CEntidadBase

            'Nos buscará de todas las entidades aquella cuyo ID de GUI coincida pasado por parámetro
            Dim esEntidadEncontrada As Boolean = False
            Dim indexEntidad As Integer = 0

            ' This is a two-pass search. The layer is found first, then its list is scanned again
            ' for the entity's index.
            Dim nombreCapa As String = ObtenerNombreCapaSegunIDEntidad(IDEntidadGUI) 'Nombre de la capa en la que se encuetra la entidad indicada
            Dim tmpListadoEntidades As List(Of MClases_Genericas.CEntidadBase)

            If Not String.IsNullOrEmpty(nombreCapa) Then
                tmpListadoEntidades = CType((MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(nombreCapa)), List(Of MClases_Genericas.CEntidadBase))
                Do While Not (esEntidadEncontrada) AndAlso (indexEntidad < tmpListadoEntidades.Count)
                    'Comparamos si el ID de la entiadad es el que buscamos
                    If (tmpListadoEntidades(indexEntidad).GetID = IDEntidadGUI) Then
                        esEntidadEncontrada = True
                    Else
                        indexEntidad += 1
                    End If
                Loop
            End If

            If esEntidadEncontrada Then
                Return CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(nombreCapa), List(Of MClases_Genericas.CEntidadBase)).Item(indexEntidad)
            Else
                ' Returns Nothing for an ID that isn't in any plan layer.
                Return Nothing
            End If

        End Function

        Private Function ObtenerNombreCapaSegunIDEntidad(ByVal IDEntidadGUI As Integer) As String

            'buscará de todas las entidades aquella cuyo ID de GUI coincida pasado por parámetro
            Dim indexCapa As Integer = 0, indexEntidad As Integer = 0
            Dim esEntidadEncontrada As Boolean = False
            Dim listadoEntidades As List(Of MClases_Genericas.CEntidadBase)

            ' Layers are scanned in key order, so if an ID is duplicated the first layer holding
            ' it wins.
            Do While Not (esEntidadEncontrada) AndAlso (indexCapa < MConfiguracionEjecutable.General.GetListadoCapasPlanta.Count)
                listadoEntidades = CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Keys(indexCapa)), List(Of MClases_Genericas.CEntidadBase))
                indexEntidad = 0
                Do While Not (esEntidadEncontrada) AndAlso (indexEntidad < listadoEntidades.Count)
                    'Comparamos si el ID de la entiadad es el que buscamos
                    If (listadoEntidades.Item(indexEntidad).GetID = IDEntidadGUI) Then
                        esEntidadEncontrada = True
                    Else
                        indexEntidad += 1
                    End If
                Loop
                If Not (esEntidadEncontrada) Then indexCapa += 1
            Loop

            If esEntidadEncontrada Then
                Return CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Keys(indexCapa), String)
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Returns 0 for unknown IDs and for entities on the route layer or the two fixed support
        ''' layers, and 255 for anything else.
        ''' </summary>
        Friend Function EsEntidadSeleccionableParaCruzamiento(ByVal IDEntidadGUI As Integer) As Byte

            Dim nombreCapaEntidadSeleccionada As String = ObtenerNombreCapaSegunIDEntidad(IDEntidadGUI)
            Dim codVariableRet As Byte

            If String.IsNullOrEmpty(nombreCapaEntidadSeleccionada) OrElse nombreCapaEntidadSeleccionada = MConfiguracionEjecutable.General.GetNombreCapaTrazado OrElse nombreCapaEntidadSeleccionada = "Denominación apoyos__ptw_" OrElse nombreCapaEntidadSeleccionada = "Apoyos__ptw_" Then
                codVariableRet = 0
            Else
                codVariableRet = 1
            End If

            If codVariableRet = 1 Then
                Return 255 'Blanco sobre negro con todos los bits activos
            Else
                Return 0 'Color negro
            End If

        End Function

        Friend Sub GirarPlanta(ByVal anguloGrados As Double)

            ' Every entity on the page is rotated, including the ball and crossings.
            GUI.SelectByPage(-1)
            ' Rotates by the difference from the previous angle, so repeated calls don't add up.
            ' Example: last angle 30 and new angle 45 give a rotation of -15°.
            GUI.SelRotate(MFuncionesGenericas.CoordenadaXSegunEscala(puntoOrigen.GetX), MFuncionesGenericas.CoordenadaYSegunEscala(puntoOrigen.GetY), 0.0, MFuncionesGenericas.GradosARadianes(ultimoAnguloRotacionEnGrados - anguloGrados, True))
            GUI.SelClear()
            ' Stores the absolute angle, not the step just applied.
            ultimoAnguloRotacionEnGrados = anguloGrados

            If bolaPlanta IsNot Nothing Then
                ' The ball's centre is read back from the control because the rotation moved the
                ' drawn arc, not this object.
                bolaPlanta.GetCentro.SetX(GUI.ArcGetCenterX(bolaPlanta.GetID))
                bolaPlanta.GetCentro.SetY(GUI.ArcGetCenterY(bolaPlanta.GetID))
            End If

        End Sub

        Private Function PosicionNodoAPartirDeDistanciaPerfil(ByVal distanciaPerfil As Double) As Double

            'Buscará el siguiente nodo a aquel que sea mayor al suministrado comprendido entre el nodo inicio y fin de la primera entidad dibujada en PLANTA
            Dim contador As Integer = 0, encontrado As Boolean = False
            Dim longitudAcumulada As Double = 0
            Dim nodos As List(Of MClases_Genericas.CPunto) = CType(CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado), List(Of MClases_Genericas.CEntidadBase)).Item(0), MClases_Genericas.CPolilinea).GetListaPuntos
            Dim nodoEncontrado As MClases_Genericas.CPunto = Nothing

            ' The bound Count - 2 means the last segment is never summed. A distance beyond the
            ' penultimate vertex returns Count - 2, the start of the last segment. With fewer than
            ' three vertices the result is 0.
            Do While Not (encontrado) AndAlso (contador < nodos.Count - 2)
                longitudAcumulada += MFuncionesGenericas.CalcularLongitudSegmento(nodos(contador), nodos(contador + 1), True)
                ' The 0.1 tolerance snaps distances just below a vertex to that vertex. Example:
                ' segments of 10 and 20 with a distance of 9.95 give 9.9 > 9.95 false, so index 1
                ' is returned.
                If longitudAcumulada - 0.1 > distanciaPerfil Then
                    encontrado = True
                Else
                    contador += 1
                End If
            Loop

            ' Returned as Double but used as a vertex index, so the caller converts it with CInt.
            Return contador

        End Function

        Friend Sub DesplazarPlanta(ByRef nodoPerfil As MClases_Genericas.CPunto)

            Dim xTmp As Double, yTmp As Double
            desplazamientoXPlanta = MFuncionesGenericas.CoordenadaXReal(desplazamientoXPlanta)
            desplazamientoYPlanta = MFuncionesGenericas.CoordenadaXReal(desplazamientoYPlanta)
            GUI.EntityGetVer(Me.GetTrazadoPlanta(0).GetID, CInt(PosicionNodoAPartirDeDistanciaPerfil(nodoPerfil.GetX)), xTmp, yTmp)

            desplazamientoXPlanta = MFuncionesGenericas.CoordenadaXSegunEscala(nodoPerfil.GetX - xTmp)
            ' Plan Y is aligned with the profile Z, so the route vertex at the profile distance
            ' lands on the profile node (X, Z).
            desplazamientoYPlanta = MFuncionesGenericas.CoordenadaYSegunEscala(nodoPerfil.GetZ - yTmp)
            GUI.SelectByPage(-1)
            GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0.0)
            GUI.SelClear()


            'Ecivalente a lo anterior con menos procesos
            GUI.EntityGetVer(Me.GetTrazadoPlanta(0).GetID, 0, desplazamientoXPlanta, desplazamientoYPlanta)

            ' Unlike GirarPlanta, this doesn't test bolaPlanta for Nothing, so it must be set
            ' before calling.
            bolaPlanta.GetCentro.SetX(GUI.ArcGetCenterX(bolaPlanta.GetID))
            bolaPlanta.GetCentro.SetY(GUI.ArcGetCenterY(bolaPlanta.GetID))

        End Sub

        ''' <summary>
        ''' Invertirá el angulo de cada texto de PLANTA, también invierte la configuracion de justificacion del texto.
        ''' </summary>
        Friend Sub InvertirTexto()

            Dim angulo As Double, alineacion As CADTEXTALIGN

            For Each nombreCapa As String In MConfiguracionEjecutable.General.GetListadoCapasPlanta.Keys
                ' Texts on this layer are left as they are.
                If Not nombreCapa = "Denominación apoyos__ptw_" Then
                    For Each itemBase As MClases_Genericas.CEntidadBase In MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(nombreCapa)
                        If itemBase.GetTipo.Equals("[TEXT]") OrElse itemBase.GetTipo.Equals("[MTEXT]") Then
                            'Buscamos la entidad en la creada en el GUI
                            Dim IDGUI As Integer = itemBase.GetID
                            If itemBase.GetTipo().Equals("[TEXT]") Then
                                angulo = GUI.TextGetAngle(IDGUI)
                                ' Adding π turns the text 180°, and the alignment is flipped so it
                                ' stays anchored to the same side.
                                GUI.TextPutAngle(IDGUI, angulo + Math.PI)
                                GUI.TextPutAlign(IDGUI, CInt(MFuncionesGenericas.ObtenerAlineacionInversa(CType(GUI.TextGetAlign(IDGUI), CADTEXTALIGN))))
                            ElseIf itemBase.GetTipo().Equals("[MTEXT]") Then
                                angulo = GUI.MTextGetAngle(IDGUI)
                                alineacion = CType(GUI.MTextGetAlign(IDGUI), CADTEXTALIGN)
                                ' The original alignment was read into alineacion before it is
                                ' overwritten here, so the inverse is taken from the real value.
                                GUI.MTextPutAlign(IDGUI, 4)
                                GUI.MTextPutAngle(IDGUI, angulo + Math.PI)
                                GUI.MTextPutAlign(IDGUI, CInt(MFuncionesGenericas.ObtenerAlineacionInversa(alineacion)))
                            End If
                        End If
                    Next
                End If
            Next
            GUI.Update()

        End Sub

        Private Function PuntoInterseccionEstaDentroSegmento(ByRef nodo1 As MClases_Genericas.CPunto, ByRef nodo2 As MClases_Genericas.CPunto, ByRef puntoInterseccion As MClases_Genericas.CPunto) As Boolean

            Dim xMin As Double, xMax As Double
            Dim yMin As Double, yMax As Double
            Dim decimales As Integer = 4

            ' Rounds the caller's intersection point in place to 4 decimals. This absorbs floating
            ' error, so a point on a vertical or horizontal segment isn't rejected. Example:
            ' 2.00000001 becomes 2.0.
            puntoInterseccion.SetX(Math.Round(puntoInterseccion.GetX, decimales))
            puntoInterseccion.SetY(Math.Round(puntoInterseccion.GetY, decimales))

            If nodo1.GetX < nodo2.GetX Then
                xMin = nodo1.GetX : xMax = nodo2.GetX
            Else
                xMin = nodo2.GetX : xMax = nodo1.GetX
            End If

            ' The bounds test is inclusive, so a point exactly on a segment end counts as inside.
            If (puntoInterseccion.GetX >= Math.Round(xMin, decimales)) And (puntoInterseccion.GetX <= Math.Round(xMax, decimales)) Then

                If nodo1.GetY < nodo2.GetY Then
                    yMin = nodo1.GetY : yMax = nodo2.GetY
                Else
                    yMin = nodo2.GetY : yMax = nodo1.GetY
                End If

                If (puntoInterseccion.GetY >= Math.Round(yMin, decimales)) And (puntoInterseccion.GetY <= Math.Round(yMax, decimales)) Then
                    Return True
                End If
            End If

            Return False

        End Function

        Friend Function CalcularInterseccionEntre2Rectas(ByRef nodo1Recta1 As MClases_Genericas.CPunto, ByRef nodo2Recta1 As MClases_Genericas.CPunto, ByRef nodo1Recta2 As MClases_Genericas.CPunto, ByRef nodo2Recta2 As MClases_Genericas.CPunto, Optional ByVal enRango As Boolean = True) As MClases_Genericas.CPunto

            Dim a1, c1 As Double, a2, c2 As Double 'Formula de la recta y=ax+c siendo "a" la pendiente de la recta y "c" el desface eje Y
            Dim nodoIntersec As MClases_Genericas.CPunto = Nothing

            ' Two vertical lines return Nothing even when they coincide.
            If (nodo1Recta1.GetX = nodo2Recta1.GetX) And (nodo1Recta2.GetX = nodo2Recta2.GetX) Then
                Return Nothing 'Son paralelas, nunca se cortan
            End If

            'Controlamos si alguna de las rectas es vertical, hemos demostrado que no son paralelas por le tema de las verticales(Pendiente infinita) con la anterior sentencia
            If nodo1Recta1.GetX = nodo2Recta1.GetX Then
                'X de la intersección es X de la Entidad 1
                nodoIntersec = New MClases_Genericas.CPunto 'Para que entre en las siguientes sentencias
                MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta2, nodo2Recta2, a2, c2, True)
                nodoIntersec.SetX(nodo1Recta1.GetX)
                nodoIntersec.SetY(a2 * nodoIntersec.GetX + c2)

            ElseIf nodo1Recta2.GetX = nodo2Recta2.GetX Then
                'X de la intersección es X de la Entidad 2
                nodoIntersec = New MClases_Genericas.CPunto 'Para que entre en las siguientes sentencias
                MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta1, nodo2Recta1, a1, c1, True)
                nodoIntersec.SetX(nodo1Recta2.GetX)
                nodoIntersec.SetY(a1 * nodoIntersec.GetX + c1)

            Else

                MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta1, nodo2Recta1, a1, c1, True)
                MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta2, nodo2Recta2, a2, c2, True)

                ' Two horizontal lines return Nothing even when they coincide.
                If (a1 = 0) And (a2 = 0) Then Return Nothing 'Quiere decir que las pendientes son iguales y no  hay intersección

                nodoIntersec = New MClases_Genericas.CPunto
                'Para evitar que"x = (c2 - c1) / (a1 - a2)" sea infinita damos un tratado especial al caso de pendientes horizontales
                If a1 = 0 And a2 <> 0 Then
                    nodoIntersec.SetX((c1 - c2) / a2)
                    nodoIntersec.SetY(a2 * nodoIntersec.GetX + c2)
                ElseIf a1 <> 0 And a2 = 0 Then
                    nodoIntersec.SetX((c2 - c1) / a1)
                    nodoIntersec.SetY(a1 * nodoIntersec.GetX + c1)
                Else
                    nodoIntersec.SetX((c2 - c1) / (a1 - a2))
                    nodoIntersec.SetY(a1 * nodoIntersec.GetX + c1)
                End If

            End If

            ' With enRango True, the point must lie on both segments and is returned rounded. With
            ' False, the lines are treated as infinite and the point is not rounded.
            If (enRango = True) AndAlso (Not PuntoInterseccionEstaDentroSegmento(nodo1Recta1, nodo2Recta1, nodoIntersec) OrElse Not PuntoInterseccionEstaDentroSegmento(nodo1Recta2, nodo2Recta2, nodoIntersec)) Then Return Nothing
            Return nodoIntersec

        End Function

        ''' <summary>
        ''' Indica a partir del ID del GUI si la entidad suminsytrada se encuentra en la capa del TRAZADO
        ''' </summary>
        ''' <param name="idGUI">El identificador de la entidad a buscar</param>
        ''' <returns>True si encuentra en le TRAZADO False en caso contrario</returns>
        Private Function EntidadPerteneceATrazadoPlanta(ByVal idGUI As Integer) As Boolean

            ' A linear search over the route layer only, returning True on the first match.
            Dim capa As List(Of MClases_Genericas.CEntidadBase) = CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado), List(Of MClases_Genericas.CEntidadBase))
            Dim encontrado As Boolean = False : Dim contador As Integer = 0
            Do While Not (encontrado) AndAlso (contador < capa.Count)
                If idGUI = capa.Item(contador).GetID Then
                    encontrado = True
                Else
                    contador += 1
                End If
            Loop
            Return encontrado

        End Function

        ''' <summary>
        ''' Devuelve en listaNodos los nodos de la entidad suministrada si se trata de una polilínea o de una línea.
        ''' </summary>
        ''' <returns>Retornará TRUE si la entidad es una polilínea o una línea, FALSE en caso contrario</returns>
        Friend Function ObtenerNodosPolilineaOLinea(ByRef entityBase As MClases_Genericas.CEntidadBase, ByRef listaNodos As List(Of MClases_Genericas.CPunto)) As Boolean

            Dim retorno As Boolean = False, entidadPerfil As Object
            ' The list is cleared first, so it stays empty when False is returned. It must not be
            ' Nothing.
            listaNodos.Clear()

            If entityBase IsNot Nothing Then

                Select Case entityBase.GetTipo()
                    ' GetListaPuntos is late-bound through entidadPerfil, which is declared As
                    ' Object.
                    Case "[POLYLINE]", "[LWPOLYLINE]", "[LINE]" 'Si se trata de una polilinea procedemos a guardar los nodos
                        entidadPerfil = entityBase
                        For i As Integer = 0 To entidadPerfil.GetListaPuntos.Count - 1
                            listaNodos.Add(entidadPerfil.GetListaPuntos(i))
                        Next
                        retorno = True
                End Select
            End If

            Return retorno

        End Function

    End Class

End Module
