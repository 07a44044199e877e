' Builds and redraws the plan view of the route in the GUI from per-layer entity lists in
' General.GetListadoCapasPlanta, and loads layer definitions from a text stream. DibujarPlanta
' drives a full draw. It resets the stored rotation and offset, empties the two support layers,
' recolours crossing layers and creates blocks. It then draws every stored entity through
' DibujarEntidad, rebuilds each support symbol and label with InsertarApoyo, and finally draws
' bolaPlanta. Redibujar purges the GUI before doing this. The methods share
' ultimoAnguloRotacionEnGrados, desplazamientoXPlanta/YPlanta, puntoOrigen, bolaPlanta and
' datosCapaTmp.
Option Compare Text
Imports System.IO

Partial Module MPlanta
#Region "CLASES"
    Partial Public Class CPlanta

#Region "ATRIBUTOS"

        'VARIABLES PARA EL DIBUJO VISUAL DEL TRAZADO

#End Region
#Region "METODOS"
        ''' <summary>
        ''' Builds the cross-shaped symbol and name label for the support at posicionApoyo, stores
        ''' both at that same index in their layers, and optionally draws them. Drawing rotates them
        ''' toward the support's direction, undoes the view's last stored rotation about
        ''' puntoOrigen, and reapplies the stored user offset, so they match entities already on
        ''' screen. distanciaOrigen is the X of the support's first node, its distance along the
        ''' profile.
        ''' </summary>
        Friend Sub InsertarApoyo(ByVal posicionApoyo As Integer, Optional ByVal representar As Boolean = True)

            Dim apoyo As CApoyo
            Dim forma As CPolilinea
            Dim cruz As CMTexto
            Dim puntoApoyo As CPunto
            Dim distanciaOrigen = General.GetListadoApoyos.Item(posicionApoyo).GetPrimerNodo.GetX
            Dim angDes As Double
            Dim angVer As Double
            Dim ang As Double
            Dim maxAng As Double
            Dim maxHip As Double
            forma = New CPolilinea("[LWPOLYLINE]")
            apoyo = (General.GetListadoApoyos.Item(posicionApoyo))
            ' The label text is the support name cut to 20 characters.
            cruz = New CMTexto("[MTEXT]", CortaCadena(apoyo.GetDenominacion(), 20, False))

            'SE INICIALIZAN VARIABLES
            angDes = 0 : angVer = 0 : maxAng = 0 : maxHip = 0

            'Si las coordenadas no estan calculadas, calculamos las coordenadas en planta del apoyo
            If apoyo.GetCoordenadasPlanta IsNot Nothing Then
                puntoApoyo = CalcularPuntoDistanciaOrigen(distanciaOrigen, apoyo.GetCoordenadasPlanta)
            Else
                ' A support with no plan coordinates gets a fresh CPunto, so the next call always
                ' receives a non-null point object.
                apoyo.SetCoordenadasPlanta(New CPunto)
                puntoApoyo = CalcularPuntoDistanciaOrigen(distanciaOrigen, apoyo.GetCoordenadasPlanta)
            End If

            ' angVer and angDes are filled by reference. Which one is used later depends on
            ' whether the support is an angle support.
            CalcularAnguloSexDesvioSegunDistancia(distanciaOrigen, angVer, angDes)

            'Calculamos las longitudes maximas con las que dibujaremos el simbolo del apoyo
            CalcularMaximasDistanciasEnPuntosCables(posicionApoyo, maxAng, maxHip)

            'Representamos los apoyos de la siguente forma
            If maxHip <> -1 Then forma.InsertarPunto(New CPunto(puntoApoyo.GetX, puntoApoyo.GetY + maxHip, 0))

            ' Vertex order draws a Z: top edge, one diagonal, bottom edge. The second group adds
            ' left edge, the other diagonal and right edge, giving a boxed X. Example: support at
            ' (100,50) with maxHip 4 starts at (100,54), then (99,51), (101,51), (99,49),
            ' (101,49).
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX - 1, puntoApoyo.GetY + 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX + 1, puntoApoyo.GetY + 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX - 1, puntoApoyo.GetY - 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX + 1, puntoApoyo.GetY - 1, 0))

            ' An optional tail of length maxAng hangs below the box. It is added between the two
            ' groups so the line passes through it, unlike the upper tail, which is only the first
            ' vertex.
            If maxAng <> 0 Then forma.InsertarPunto(New CPunto(puntoApoyo.GetX, puntoApoyo.GetY - maxAng, 0))

            forma.InsertarPunto(New CPunto(puntoApoyo.GetX - 1, puntoApoyo.GetY - 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX - 1, puntoApoyo.GetY + 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX + 1, puntoApoyo.GetY - 1, 0))
            forma.InsertarPunto(New CPunto(puntoApoyo.GetX + 1, puntoApoyo.GetY + 1, 0))

            'Si el apoyo tiene cruzamientos, se cerrará la polilinea
            If maxHip <> 0 Then forma.SetCerrado(True)

            'AÑADIMOS CAPAS SI NO LO ESTAN
            If Not General.GetListadoCapasPlanta.ContainsKey("Apoyos__ptw_") Then
                ' The support layers are created on demand so the Insert calls below always find a
                ' list.
                General.GetListadoCapasPlanta.Add("Apoyos__ptw_", New List(Of CEntidadBase))
            End If
            If Not General.GetListadoCapasPlanta.ContainsKey("Denominación apoyos__ptw_") Then
                General.GetListadoCapasPlanta.Add("Denominación apoyos__ptw_", New List(Of CEntidadBase))
            End If

            forma.SetColor(248)
            forma.SetTipoLinea("Continuous")
            ' Insert at posicionApoyo keeps list index equal to support index. It needs the list
            ' to hold at least posicionApoyo items. DibujarPlanta empties it and then inserts 0,
            ' 1, 2… in order, so each insert appends.
            General.GetListadoCapasPlanta.Item("Apoyos__ptw_").Insert(posicionApoyo, forma)
            cruz.SetColor(2)
            cruz.SetTipoLinea("Continuous")
            ' The label sits 3 units above the symbol's upper tail, using the absolute value so a
            ' negative maxHip still lifts it. Example: Y=50, maxHip 4 places it at Y=57.
            cruz.SetPosicion(New CPunto(puntoApoyo.GetX, puntoApoyo.GetY + Math.Abs(maxHip) + 3, 0))
            General.GetListadoCapasPlanta.Item("Denominación apoyos__ptw_").Insert(posicionApoyo, cruz)
            cruz.SetAlineacion(1)

            If representar Then
                DibujarEntidad(forma, "Apoyos__ptw_")
                DibujarEntidad(cruz, "Denominación apoyos__ptw_")

                'Debemos seleccionar las entidades anteriores gráficamente si queremos poder operar con ellas
                GUI.SelectEntity(forma.GetID, True)
                GUI.SelectEntity(cruz.GetID, True)

                ' This equals (posterior − anterior)/2 of the first cable point, converted to
                ' radians. Example: anterior 10°, posterior 30° gives 10°, about 0.1745 rad.
                Dim desv As Double = -1 * (apoyo.GetVectorPuntosCable(0).GetAnguloAnterior - ((apoyo.GetVectorPuntosCable(0).GetAnguloAnterior + apoyo.GetVectorPuntosCable(0).GetAnguloPosterior) / 2)) * Math.PI / 180
                ' Angle supports other than the last point of the profile face the bisector using
                ' angVer, and all others use angDes. When angle plus desv is exactly zero, the
                ' angle becomes 2π, so the rotation applied is 2π − desv.
                If (apoyo.EsDeAngulo AndAlso apoyo.GetPuntoTopograficoTrazado IsNot General.GetTrazadoPerfil.Last) Then
                    'Mirara hacia la bisectriz de deflexión del apoyo
                    If (angVer + desv) = 0 Then angVer = 2 * Math.PI
                    GUI.SelRotate(puntoApoyo.GetX, puntoApoyo.GetY, puntoApoyo.GetZ, angVer - desv)
                Else
                    If (angDes + desv) = 0 Then angDes = 2 * Math.PI
                    GUI.SelRotate(puntoApoyo.GetX, puntoApoyo.GetY, puntoApoyo.GetZ, angDes - desv)
                End If

                'Giramos las entidades seleccionadas respecto del punto origen del trazado la magnitud del trazado
                GUI.SelectEntity(forma.GetID, True)
                GUI.SelectEntity(cruz.GetID, True)
                'Necesitamos volver a girar las entidades seleccionadas para que estén alienados con el trazado del perfil
                GUI.SelRotate(puntoOrigen.GetX, puntoOrigen.GetY, puntoOrigen.GetZ, GradosARadianes(ultimoAnguloRotacionEnGrados * -1, True))
                'Eliminamos selección
                GUI.SelClear()

                'Necesitamos volver a realizar la traslación que el usuario ha realizado
                GUI.SelectEntity(forma.GetID, True)
                GUI.SelectEntity(cruz.GetID, True)
                GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0)
                GUI.SelClear()
            End If

        End Sub
        ''' <summary>
        ''' Rebuilds every support in index order, then redraws all catenaries once after the loop
        ''' rather than per support.
        ''' </summary>
        Private Sub ReCalcularYDibujarApoyos(Optional ByVal representar As Boolean = True)
            For t As Integer = 0 To General.GetListadoApoyos.Count - 1
                InsertarApoyo(t, representar)
            Next
            'Cada vez que insertamos un apoyo hay que recalcularlo
            ReDibujarTodasLasCatenarias(False)
        End Sub
        ''' <summary>
        ''' Clears the stored view rotation and plan offset, so supports drawn afterwards get no
        ''' extra rotate-back or move, then recomputes the plan route length.
        ''' </summary>
        Friend Sub RecalcularVar()
            ultimoAnguloRotacionEnGrados = 0
            desplazamientoXPlanta = 0
            desplazamientoYPlanta = 0
            CalcularLongitudTrazadoPlanta()
        End Sub
        Private Sub EliminarTodoEnGUI()
            GUI.Purge(0)
        End Sub
        ''' <summary>
        ''' Order matters: the GUI is purged first, bolaPlanta is recreated, and then the whole plan
        ''' is drawn again, including that ball.
        ''' </summary>
        Friend Sub Redibujar()
            EliminarTodoEnGUI()
            CrearBolaPlanta()
            DibujarPlanta()
        End Sub
        ''' <summary>
        ''' Empties every layer list before dropping the dictionary, then clears crossings, blocks,
        ''' route layer name, rotation and route length. bolaPlanta is erased from the GUI only when
        ''' its ID is not -1, then emptied and released.
        ''' </summary>
        Friend Sub VaciarPlanta()
            For Each capaId As String In General.GetListadoCapasPlanta.Keys
                General.GetListadoCapasPlanta.Item(capaId).clear()
            Next
            General.GetListadoCapasPlanta.Clear()
            General.GetListadoCruzamientos.Clear()
            If General.GetListadoBloques() IsNot Nothing Then General.GetListadoBloques.Clear()
            General.SetNombreCapaTrazado("")
            ultimoAnguloRotacionEnGrados = 0
            If bolaPlanta IsNot Nothing Then
                If bolaPlanta.GetID <> -1 Then
                    GUI.EntityErase(bolaPlanta.GetID, True)
                End If
                bolaPlanta.VaciaEntidad()
                bolaPlanta = Nothing
            End If
            longitudTrazadoPlanta = 0
        End Sub
        ''' <summary>
        ''' Sends one entity to the GUI according to its type tag and stores the returned GUI ID on
        ''' it, then applies the colour rule. It returns False only for polylines or lines with
        ''' fewer than two points; every other case returns True. This includes an INSERT whose
        ''' block name is not found, which then gets no ID.
        ''' </summary>
        Private Function DibujarEntidad(ByRef entidadPlanta As CEntidadBase, ByVal nombreCapa As String) As Boolean
            GUI.SetCurLinetypeByName(entidadPlanta.GetTipoLinea())
            ' The vertex buffer is cleared first because an earlier call that returned False skips
            ' the final ClearVertices.
            GUI.ClearVertices()
            Dim polilinea As CPolilinea, punto As CPunto
            Dim linea As CLinea
            Dim arco As CArco
            Dim circulo As CCirculo
            Dim texto As CTexto
            Dim mTexto As CMTexto
            Dim insert As CReferenciaBloque

            'Dibujamos según el tipo de objeto obtenido
            Select Case entidadPlanta.GetTipo()
                Case "[LWPOLYLINE]", "[POLYLINE]"
                    If CType(entidadPlanta, CPolilinea).GetListaPuntos.Count > 1 Then
                        polilinea = entidadPlanta
                        For Each punto In CType(entidadPlanta, CPolilinea).GetListaPuntos
                            GUI.AddVertex(CoordenadaXSegunEscala(punto.GetX), CoordenadaYSegunEscala(punto.GetY), 0)
                        Next

                        'Dibujamos la polilinea en el GUI y guardamos su ID
                        polilinea.SetID(GUI.AddPolyline(0, polilinea.GetCerrado()))
                        ' The width call uses the ID just assigned on the line above, so the order
                        ' of these two lines must stay.
                        GUI.PlinePutWidth(entidadPlanta.GetID(), entidadPlanta.GetGrosorLinea())
                    Else
                        Return False
                    End If
                Case "[LINE]"
                    If CType(entidadPlanta, CLinea).GetListaPuntos.Count > 1 Then
                        linea = entidadPlanta
                        linea.SetID(GUI.AddLine(CoordenadaXSegunEscala(linea.GetPuntoInicial.GetX), CoordenadaYSegunEscala(linea.GetPuntoInicial.GetY), 0, CoordenadaXSegunEscala(linea.GetPuntoFinal.GetX), CoordenadaYSegunEscala(linea.GetPuntoFinal.GetY), 0))
                    Else
                        Return False
                    End If
                Case "[ARC]"
                    arco = entidadPlanta
                    'Debemos dibujar el arco en sentido contrario a las agujas del reloj
                    arco.SetID(GUI.AddArcCSE(CoordenadaXSegunEscala(arco.GetCentro.GetX), CoordenadaYSegunEscala(arco.GetCentro.GetY), 0, CoordenadaXSegunEscala(arco.GetPuntoInicio.GetX), CoordenadaYSegunEscala(arco.GetPuntoInicio.GetY), CoordenadaXSegunEscala(arco.GetPuntoFinal.GetX), CoordenadaYSegunEscala(arco.GetPuntoFinal.GetY), True))

                Case "[CIRCLE]"
                    circulo = entidadPlanta
                    circulo.SetID(GUI.AddCircle(CoordenadaXSegunEscala(circulo.GetCentro.GetX), CoordenadaYSegunEscala(circulo.GetCentro.GetY), 0, circulo.GetRadio))
                    GUI.EntityPutFilled(circulo.GetID(), circulo.GetRelleno())
                Case "[TEXT]"
                    texto = entidadPlanta
                    ' Text height is converted with the Y scale and width with the X scale,
                    ' matching the axis each measures.
                    texto.SetID(GUI.AddText2(texto.GetTexto, CoordenadaXSegunEscala(texto.GetPosicion.GetX), CoordenadaYSegunEscala(texto.GetPosicion.GetY), 0, 0, CoordenadaYSegunEscala(texto.GetAltoTexto), CoordenadaXSegunEscala(texto.GetAnchoTexto), texto.GetAnguloRotacion, texto.GetAnguloObliquo))
                    GUI.TextPutAlign(texto.GetID(), texto.GetAlineacion)
                Case "[MTEXT]"
                    mTexto = entidadPlanta
                    mTexto.SetID(GUI.AddMText(mTexto.GetTexto, CoordenadaXSegunEscala(mTexto.GetAnchoRectangulo), CoordenadaXSegunEscala(mTexto.GetPosicion.GetX), CoordenadaYSegunEscala(mTexto.GetPosicion.GetY), 0, mTexto.GetAlineacion, mTexto.GetAnguloRotacion))
                Case "[INSERT]"
                    insert = entidadPlanta
                    ' The block is looked up by name in General.GetListadoBloques. Its insertion
                    ' point and X/Y/Z scales are passed as stored, without the X/Y scale
                    ' conversion the other types use.
                    Dim bloque As Object = ObtenerBloqueSegunNombre(insert.GetNombreBloque())
                    If bloque IsNot Nothing Then
                        insert.SetID(GUI.AddInsBlock(GUI.BlockGetID(bloque.getId), insert.GetPuntoInserccion.GetX, insert.GetPuntoInserccion.GetY, insert.GetPuntoInserccion.GetZ, 1, insert.GetAnguloRotacion))
                        GUI.InsBlockPutScaleX(insert.GetID(), insert.GetEscala.GetX)
                        GUI.InsBlockPutScaleY(insert.GetID(), insert.GetEscala.GetY)
                        GUI.InsBlockPutScaleZ(insert.GetID(), insert.GetEscala.GetZ)
                    End If
            End Select

            EstablecerColorEntidad(entidadPlanta, nombreCapa)
            GUI.ClearVertices()
            Return True
        End Function
        ''' <summary>
        ''' Linear search that returns the first CBloque whose name matches with String.Equals, or
        ''' Nothing when none does. The result is typed Object, so the caller reaches getId
        ''' late-bound.
        ''' </summary>
        Private Function ObtenerBloqueSegunNombre(ByVal nombreBloque As String)
            For Each bloque As CBloque In General.GetListadoBloques()
                If bloque.GetNombre.ToString.Equals(nombreBloque) Then
                    Return bloque
                End If
            Next
            Return Nothing
        End Function
        Private Sub EstablecerColorEntidad(ByRef entityPlanta As CEntidadBase, ByVal nombreCapa As String)
            ' Original colour is kept when the global flag is set, when the layer name contains
            ' "__ptw_", or when it is the route layer; every other entity gets 254. Example:
            ' "Apoyos__ptw_" keeps 248.
            If colorOriginalEntidades OrElse nombreCapa.IndexOf("__ptw_") <> -1 OrElse nombreCapa.Equals(General.GetNombreCapaTrazado) Then
                GUI.EntityPutColor(entityPlanta.GetID, entityPlanta.GetColor())
            Else
                GUI.EntityPutColor(entityPlanta.GetID, 254) 'base
            End If
        End Sub
        Friend Sub DibujarPlanta()
            RecalcularVar()
            If General.GetListadoCapasPlanta.Item("Apoyos__ptw_") IsNot Nothing Then General.GetListadoCapasPlanta.Item("Apoyos__ptw_").Clear()
            If General.GetListadoCapasPlanta.Item("Denominación apoyos__ptw_") IsNot Nothing Then General.GetListadoCapasPlanta.Item("Denominación apoyos__ptw_").Clear()

            ' With no layers, nothing is drawn, but GUI.Update still runs.
            If General.GetListadoCapasPlanta.Count > 0 Then
                'Modificamos el color y grosor de los cruzamientos
                CambiarColorYGrosorACruzamientos()

                Dim contador As Integer = 0
                Dim listaEntidades As IList(Of CEntidadBase) = Nothing

                'Creamos los bloques en GUI
                CrearBloquesEnGUI()

                ' The support layers were emptied above, so this loop draws nothing for them.
                ' Supports come back only through ReCalcularYDibujarApoyos afterwards.
                For Each listadoPlanta As String In General.GetListadoCapasPlanta.Keys
                    contador = 0
                    listaEntidades = General.GetListadoCapasPlanta.Item(listadoPlanta)

                    ' A While loop is used because failed entities are removed during iteration.
                    ' After a removal the counter stays put, since the next item has shifted into
                    ' that index.
                    While contador < listaEntidades.Count
                        If DibujarEntidad(listaEntidades.Item(contador), listadoPlanta) Then
                            contador += 1
                        Else
                            'Eliminamos la entidad si no se ha podido dibujar
                            CType(General.GetListadoCapasPlanta.Item(listadoPlanta), IList(Of CEntidadBase)).Remove(listaEntidades.Item(contador))
                        End If
                    End While
                Next

                ReCalcularYDibujarApoyos()
                ' "Bola __ptw_" contains "__ptw_", so the ball always keeps its own colour.
                DibujarEntidad(bolaPlanta, "Bola __ptw_")
            End If
            GUI.Update()
        End Sub
        ''' <summary>
        ''' Shifts every entity in every layer by puntoOrigen's X and Y. The origin is reset only
        ''' after all entities are processed, since each call reads its current values.
        ''' </summary>
        Private Sub AdaptarACoordenadasReales()
            If General.GetListadoCapasPlanta.Count > 0 Then
                Dim listadoCapasKeys As ICollection = General.GetListadoCapasPlanta.Keys
                For Each listadoPlanta As String In listadoCapasKeys
                    For Each entidadBase As CEntidadBase In CType(General.GetListadoCapasPlanta.Item(listadoPlanta.ToString), IList(Of CEntidadBase))
                        'Adaptamos las coordenadas del objeto al dibujo en el GUI
                        entidadBase.AdaptaACoordenadasRealesPlanta(puntoOrigen.GetX, puntoOrigen.GetY)
                    Next
                Next
                'Calculamos de nuevo el punto de origen
                puntoOrigen.ReseteaValores()
            End If
        End Sub
        Private Function CargarCapas(ByRef archivo As StreamReader) As Boolean
            'Insertamos las capas en el sistema
            datosCapaTmp.Clear()
            ' Option Compare Text makes StrComp compare case-insensitively here. A non-matching
            ' first line returns False with that line already consumed.
            If StrComp(archivo.ReadLine(), "[CAPAS]") = 0 Then
                ' The expected format is a count line followed by one line per layer:
                ' name|colour|linetype|integer. Example: "L1|7|Continuous|2" creates layer L1 with
                ' colour 248, the Continuous linetype ID and value 2.
                Dim numeroCapas As Object = Int(archivo.ReadLine)
                Dim datosCapa() As String
                Dim colorActual As Integer
                Dim lineaPorDefecto As String = ""
                For i As Integer = 1 To numeroCapas
                    datosCapa = Split(archivo.ReadLine, "|")
                    General.GetListadoCapasPlanta.Add(datosCapa(0), New List(Of CEntidadBase))
                    ' Colour 7 is compared as a Double, so "7" and "7.0" both become 248. Any
                    ' other value is converted to Integer.
                    If CType(datosCapa(1), Double) = 7 Then colorActual = 248 Else colorActual = CType(datosCapa(1), Integer)
                    ' A linetype the GUI does not know (ID 0) falls back to "Continuous".
                    If GUI.GetLinetypeByName(datosCapa(2)) <> 0 Then

                        lineaPorDefecto = datosCapa(2)
                    Else
                        lineaPorDefecto = "Continuous"
                    End If

                    datosCapaTmp.Add(datosCapa(0), New CDatosCapaTmp(colorActual, GUI.GetLinetypeByName(lineaPorDefecto), CType(datosCapa(3), Integer)))
                Next
                ' When no layer "0" was listed, a default entry with colour 248 is added. It
                ' reuses the linetype resolved for the last layer read.
                If Not General.GetListadoCapasPlanta.ContainsKey("0") Then datosCapaTmp.Add("0", New CDatosCapaTmp(248, GUI.GetLinetypeByName(lineaPorDefecto), 0))
                Return True
            Else
                Return False
            End If


        End Function
        ''' <summary>
        ''' TIPOS_CRUZAMIENTOS and COLORES_CRUZAMIENTOS are paired by index. Every entity of
        ''' crossing layer i gets colour i and line width 2. Layers whose lookup gives Nothing are
        ''' skipped.
        ''' </summary>
        Private Sub CambiarColorYGrosorACruzamientos()
            Dim colorCruzamiento As Integer = 248
            Dim listaCruzamiento As List(Of CEntidadBase) = Nothing

            For i As Integer = 0 To MConfiguracion.TIPOS_CRUZAMIENTOS.Count - 1
                listaCruzamiento = General.GetListadoCapasPlanta.Item(MConfiguracion.TIPOS_CRUZAMIENTOS(i))
                If listaCruzamiento IsNot Nothing Then
                    For Each entidadInsertada As CEntidadBase In listaCruzamiento
                        entidadInsertada.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(i))
                        entidadInsertada.SetGrosorLinea(2)
                    Next
                End If
            Next

        End Sub
        ''' <summary>
        ''' Compares every pair's GetDistPuntoOrigen for exact equality and stops at the first
        ''' match. Lists with two or fewer items always return False. Example: distances 5, 8, 5
        ''' match at i=0, k=2 and return True.
        ''' </summary>
        Private Function ExistenColisionesDuplicadasEnCAD(ByRef lista As List(Of CColision))
            Dim duplicado As Boolean = False
            If lista.Count > 2 Then
                Dim i As Integer = 0
                Dim k As Integer = 0
                While Not duplicado And i < lista.Count - 1
                    k = i + 1
                    While (k < lista.Count AndAlso Not duplicado)
                        If lista.Item(i).GetDistPuntoOrigen = lista.Item(k).GetDistPuntoOrigen Then
                            duplicado = True
                        End If
                        k += 1
                    End While
                    i += 1
                End While
            End If
            Return duplicado
        End Function

#End Region
    End Class
#End Region
End Module
