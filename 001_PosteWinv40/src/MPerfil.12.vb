Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas
Partial Module MPerfil

    '*************MÉDODOS DE LA CLASE****************
    Partial Class CPerfil

        ''' <summary>
        ''' The left span of support k is completed before n of support k - 1 is computed. The last
        ''' support's n is computed after the loop because it has no following span. With a single
        ''' support the loop is skipped.
        ''' </summary>
        Friend Sub CompletarDatosEnVanosYNEnTodosApoyos()
            'Completar el resto de vanos, si los hay
            If (MConfiguracionEjecutable.General.GetListadoApoyos().Count > 0) Then
                'Primer apoyo no tiene vano anterior
                For k As Integer = 1 To MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1
                    CompletarDatosVanoIZQDelApoyo(k)
                    CalcularNEnApoyo(k - 1)
                Next
                CalcularNEnApoyo(MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1)
            End If
        End Sub

        ''' <summary>
        ''' Completa el valor del Vano de un apoyo segun sus valores de Vano.X y el Vano.X de 
        ''' sus apoyos adyacentes
        ''' </summary>
        ''' <history>15-06-2014 Creado</history>
        Friend Sub CompletarDatosVanoDelApoyo(posApoyo As Integer)
            Dim apoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo)

            Dim objCatena As CCatenaria = apoyoTmp.GetCatenariaIZQ(-2)
            Dim apoyoTmp2 As CApoyo
            If (objCatena IsNot Nothing) Then
                ' posApoyo - 1 must exist whenever a left catenary is returned, and posApoyo + 1
                ' whenever a right one is; otherwise Item throws ArgumentOutOfRangeException.
                apoyoTmp2 = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1)
                ' Vano is the X distance between the supports' first nodes. Desnivel is left minus
                ' right, taken on the second nodes. For example, first-node X of 100 and 250 with
                ' second-node Z of 520 and 505 give vano 150 and desnivel 15.
                objCatena.SetVano(apoyoTmp.GetPrimerNodo.GetX() - apoyoTmp2.GetPrimerNodo.GetX())
                objCatena.SetDesnivel(apoyoTmp2.GetSegundoNodo.GetZ() - apoyoTmp.GetSegundoNodo.GetZ())
                ' Outside NL mode the zone index can only grow: it becomes the maximum of its
                ' current value and the zone indices of both supports' first-node Z. In NL mode it
                ' is left as it is.
                objCatena.CalcularB()
                'Calcular el index zona de la catenaria según cotas de apoyos extremos
                objCatena.SetIndexZona(If(MConfiguracionEjecutable.General.EsModoNL(), objCatena.GetIndexZona, MFuncionesGenericas.MaxDouble(objCatena.GetIndexZona, _
                                          MFuncionesGenericas.MaxDouble(MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp2.GetPrimerNodo.GetZ()), _
                                                                        MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp.GetPrimerNodo.GetZ)))))
            End If

            objCatena = apoyoTmp.GetCatenariaDER(-2)
            If (objCatena IsNot Nothing) Then
                apoyoTmp2 = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo + 1)
                ' Same convention for the right span: vano is next minus this, and desnivel is
                ' this minus next. Both spans therefore measure left minus right.
                objCatena.SetVano(apoyoTmp2.GetPrimerNodo.GetX() - apoyoTmp.GetPrimerNodo.GetX())
                objCatena.SetDesnivel(apoyoTmp.GetSegundoNodo.GetZ() - apoyoTmp2.GetSegundoNodo.GetZ())
                objCatena.CalcularB()
                'Calcular el index zona de la catenaria según cotas de apoyos extremos
                objCatena.SetIndexZona(If(MConfiguracionEjecutable.General.EsModoNL(), objCatena.GetIndexZona, MFuncionesGenericas.MaxDouble(objCatena.GetIndexZona, _
                                          MFuncionesGenericas.MaxDouble(MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp.GetPrimerNodo.GetZ()), _
                                                                        MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp2.GetPrimerNodo.GetZ)))))
            End If
        End Sub

        ''' <summary>
        ''' Dado un posApoyo dentro del rango completará en el apoyo pasado y en el anterior lo
        ''' siguiente: <br/><br/>         
        ''' APOYO -> VANO A ANTERIOR<br/>
        ''' APOYO - 1 -> VANO SIGUIENTE<br/>
        ''' </summary>
        ''' <param name="posApoyo">Posición del apoyo pasado. Debe estar comprendido entre las posiciones 1 y la última</param>
        Friend Sub CompletarDatosVanoIZQDelApoyo(posApoyo As Integer)
            Dim apoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo)

            Dim apoyoTmp2 As CApoyo
            ' Only the catenary returned by this support is written; the previous support is only
            ' read. posApoyo must be at least 1 whenever a left catenary exists.
            Dim objCatena As CCatenaria = apoyoTmp.GetCatenariaIZQ(-2)
            'Completar el VANO del apoyo actual y el anterior
            If (objCatena IsNot Nothing) Then
                apoyoTmp2 = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1)
                objCatena.SetVano(apoyoTmp.GetPrimerNodo.GetX() - apoyoTmp2.GetPrimerNodo.GetX())
                objCatena.SetDesnivel(apoyoTmp2.GetSegundoNodo.GetZ() - apoyoTmp.GetSegundoNodo.GetZ())
                'Calcular la b de la catenaria
                objCatena.CalcularB()
                'Calcular el index zona de la catenaria según cotas de apoyos extremos
                objCatena.SetIndexZona(If(MConfiguracionEjecutable.General.EsModoNL(), objCatena.GetIndexZona, MFuncionesGenericas.MaxDouble(objCatena.GetIndexZona, _
                                          MFuncionesGenericas.MaxDouble(MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp2.GetPrimerNodo.GetZ()), _
                                                                        MFuncionesGenericas.CalcularIndexZonaSegunCota(apoyoTmp.GetPrimerNodo.GetZ)))))
            End If
        End Sub

        ''' <summary>
        ''' Calcula los nodos de un tramo de apoyo, incluyendo los cruzamientos
        ''' </summary>
        ''' <param name="posApoyo">Índice del apoyo que delimita el tramo</param>
        ''' <param name="ListaNodosTramoApoyo">Lista acumuladora de los nodos del tramo</param>
        Private Function CalcularNodosTramoApoyo(posapoyo As Integer, ByRef ListaNodosTramoApoyo As List(Of CPunto), incrementoAltura As Double, insertarNodosCruzamientos As Boolean) As List(Of CPunto)
            ' The section runs from the previous support's first-node X (its own X for the first
            ' support) to the next support's first-node X (its own X for the last support).
            Dim apoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo)
            Dim posMaxXNTerrApoyoSigActual As Double = 0 'X máxima de la lista de los nodos del perfil del terreno que cumplen la condición de X<(X del siguiente apoyo)
            'Posición máxima de los nodos del terreno que cumplen la condición de X<(X del apoyo con el que forma el tramo)
            Dim posMaxNTerrApoyoActual As Double = 0
            Dim finEachNodosTerreno As Boolean = False

            Dim nodoPerfil As CPunto = Nothing
            ' Nothing for an Integer is 0, so the scan starts at the first terrain node.
            Dim i As Integer = Nothing

            If posapoyo > 0 Then
                posMaxNTerrApoyoActual = MConfiguracionEjecutable.
                General.GetListadoApoyos.Item(posapoyo - 1).GetPrimerNodo.
                GetX
            Else
                posMaxNTerrApoyoActual = MConfiguracionEjecutable.
                General.GetListadoApoyos.Item(posapoyo).GetPrimerNodo.
                GetX
            End If
            If posapoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then
                posMaxXNTerrApoyoSigActual = MConfiguracionEjecutable.
                    General.GetListadoApoyos.Item(posapoyo + 1).GetPrimerNodo.
                    GetX
            Else
                posMaxXNTerrApoyoSigActual = MConfiguracionEjecutable.
                    General.GetListadoApoyos.Item(posapoyo).GetPrimerNodo.
                    GetX
            End If

            'Recorrer todos los nodos hasta encontrar uno con posición X> X del siguiente apoyo
            ListaNodosTramoApoyo.Clear()

            ' Terrain nodes must be in ascending X. Nodes before the lower bound are skipped.
            ' Nodes up to the upper bound are copied with Y set to 0 and Z raised by
            ' incrementoAltura. The loop ends only on a node at or past the upper bound, so the
            ' profile must reach that X.
            Do Until finEachNodosTerreno

                nodoPerfil = MConfiguracionEjecutable.General.GetTrazadoPerfil().Item(i).GetCoordenadas
                Select Case nodoPerfil.GetX()
                    Case Is < posMaxNTerrApoyoActual
                        'No se mete en la lista

                        i = i + 1
                    Case Is <= posMaxXNTerrApoyoSigActual
                        'Se añade nuevo nodo
                        ListaNodosTramoApoyo.Add(New CPunto(nodoPerfil.GetX, 0, nodoPerfil.GetZ + incrementoAltura))
                        i = i + 1
                        'Si es el último punto del terreno
                        If nodoPerfil.GetX() = posMaxXNTerrApoyoSigActual Then
                            finEachNodosTerreno = True
                        End If

                    Case Else
                        finEachNodosTerreno = True
                End Select
            Loop
            'posApoyo>0  ->add apoyo anterior
            If posapoyo > 0 Then
                ' The neighbouring support's first node becomes a section end, raised like the
                ' terrain, unless it is an angle support.
                If Not MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo - 1).EsDeAngulo() Then
                    ListaNodosTramoApoyo.Insert(0, New CPunto(MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo - 1).GetPrimerNodo().GetX,
                                                              0, MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo - 1).GetPrimerNodo().GetZ + incrementoAltura))
                End If
            End If
            'P<N-1 add el siguiente apoyo
            If posapoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then
                If Not MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo + 1).EsDeAngulo() Then
                    ListaNodosTramoApoyo.Add(New CPunto(MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo + 1).GetPrimerNodo().GetX,
                                                        0, MConfiguracionEjecutable.General.GetListadoApoyos.Item(posapoyo + 1).GetPrimerNodo().GetZ + incrementoAltura))
                End If
            End If

            'Comprobar los cruzamientos
            If insertarNodosCruzamientos Then
                Dim copunto As Integer = Nothing
                Dim listaNodosCruz As List(Of CPunto) = Nothing
                Dim puntoTerrenoADmin As CPunto = Nothing
                Dim puntoTerrenoAH As CPunto = Nothing
                Dim nodoColisionCruzTmp As CPunto = Nothing
                Dim i2 As Integer = Nothing
                Dim desplazH As Integer = Nothing
                Dim desplazInsert As Integer = Nothing
                Dim hmcl As Double 'Altura máxima de conductores de línea
                Dim listaNodosColisionCruz As New List(Of CPuntosColisionCruzTmp) 'Lista auxiliar para guardar la parte del terreno que entra
                'en contacto con el cruzamiento. Solamente es necesario memorizar estas dos coordenadas x: la izquierda y la derecha.
                'La parte de la izquierda será el punto i-ésimo del conjunto y la de la derecha la i+1
                'Si hay alguna corrupción tanto en el perfil del terreno, como en el cruzamiento real no funcionará

                For Each elemCruzTrazActualIt As Object In MConfiguracionEjecutable.General.GetListadoCruzamientos()
                    'Asegurarse que se trata de línea, carretera o camino
                    Dim tipoCruz As Object = elemCruzTrazActualIt.GetTipoCruzamiento()
                    ' Only these crossing types are handled. Of them, a crossing counts when its
                    ' start X is at most the upper bound and its start plus width is at least the
                    ' lower bound. Touching a bound counts: with bounds 100 to 250, a crossing at
                    ' 240 with width 20 is included.
                    If tipoCruz = TipoEnt.Linea OrElse _
                       tipoCruz = TipoEnt.LineaABT OrElse _
                       tipoCruz = TipoEnt.LineaAT OrElse _
                       tipoCruz = TipoEnt.LineaAT_MT OrElse _
                       tipoCruz = TipoEnt.CarreteraConLinea OrElse _
                       tipoCruz = TipoEnt.CaminoPrincipal OrElse _
                       tipoCruz = TipoEnt.CaminoSecundario Then

                        'Esta primera comparación debe ser SIEMPRE y:
                        '1 - La parte izquierda del cruzamiento está dentro del rango de los dos apoyos
                        '2 - La parte derecha del cruzamiento está dentro del rango de los dos apoyos
                        If elemCruzTrazActualIt.GetDistanciaPuntoOrigen <= posMaxXNTerrApoyoSigActual AndAlso elemCruzTrazActualIt.GetDistanciaPuntoOrigen + elemCruzTrazActualIt.GetAnchuraCruzEnTrazado >= posMaxNTerrApoyoActual Then
                            'Se comprueba siempre que la altura de los conductores del cruzamiento sea más baja que cualquier apoyo
                            hmcl = elemCruzTrazActualIt.GetDistMinVert
                            If elemCruzTrazActualIt.GetTipoCruzamiento() = TipoEnt.LineaAT_MT Then hmcl += elemCruzTrazActualIt.GetAlturaMaximaConductorLinea
                            ' Only crossings whose required height exceeds the height increment
                            ' reshape the section. For LineaAT_MT, the maximum conductor height is
                            ' added to the minimum vertical distance.
                            If hmcl > incrementoAltura Then
                                'Hay que modificar el perfil del terreno también para que quede coherente con el trazado del apoyo.
                                listaNodosCruz = elemCruzTrazActualIt.GetEntidadPolilineaPerfil.GetListaPuntos
                                'Movemos el índice al primer punto del tramo que no queda antes del cruzamiento
                                copunto = 0
                                ' Leaves copunto at the first node whose X is at or past the
                                ' crossing start, or at Count when every node lies before it.
                                Do While ListaNodosTramoApoyo(copunto).GetX() < elemCruzTrazActualIt.GetDistanciaPuntoOrigen()
                                    copunto += 1
                                    If copunto = ListaNodosTramoApoyo.Count Then Exit Do
                                Loop

                                Dim posColision As Integer
                                Dim desplazTotInsert As Integer

                                ' With copunto = 0 there is no section node before the crossing
                                ' start, so no terrain segment can be intersected. Instead,
                                ' leading nodes inside the crossing width are dropped and the
                                ' crossing points are spliced in at the front.
                                If copunto = 0 Then
                                    'Se va borrando hasta encontrar un nodo exterior al cruzamiento y se añaden los nodos del cruzamiento.
                                    Do While ListaNodosTramoApoyo(0).GetX() < elemCruzTrazActualIt.GetDistanciaPuntoOrigen + elemCruzTrazActualIt.GetAnchuraCruzEnTrazado
                                        ListaNodosTramoApoyo.RemoveAt(0)
                                        If ListaNodosTramoApoyo.Count = 0 Then Exit Do
                                    Loop

                                    ' Half the crossing points plus one, rounded by CInt to even.
                                    ' For example, 6 points give 4 (indices 0 to 4), and 7 points
                                    ' give 3.5 + 1 = 4.5, which CInt rounds to 4. LineaAT_MT uses
                                    ' every point, with Count - 1 as the last index.
                                    desplazH = CInt(If(elemCruzTrazActualIt.GetTipoCruzamiento() <> TipoEnt.LineaAT_MT, listaNodosCruz.Count / 2 + 1, listaNodosCruz.Count - 1))
                                    For posNodoCruz As Integer = 0 To desplazH
                                        puntoTerrenoADmin = listaNodosCruz(posNodoCruz).Clonar()
                                        ' Only the two end points of the inserted crossing are
                                        ' raised by incrementoAltura. The points between them keep
                                        ' the crossing's own Z.
                                        If posNodoCruz = 0 OrElse posNodoCruz = desplazH Then puntoTerrenoADmin.SetZ(puntoTerrenoADmin.GetZ() + incrementoAltura)
                                        ListaNodosTramoApoyo.Insert(copunto, puntoTerrenoADmin)
                                        copunto += 1
                                    Next
                                Else
                                    'PROCESO: Concatenar los puntos de la izquierda del cruz con el punto de intersección y después
                                    'concatenar con los puntos de la derecha del cruzamiento. Esto debe hacerse cuando no hay más cruzamientos
                                    'con intersección con el perfil del terreno.
                                    desplazInsert = CInt(If(elemCruzTrazActualIt.GetTipoCruzamiento() = TipoEnt.LineaAT_MT, _
                                                            elemCruzTrazActualIt.GetEntidadPolilineaPerfil.GetListaPuntos.Count - 1, _
                                                            elemCruzTrazActualIt.GetEntidadPolilineaPerfil.GetListaPuntos.Count / 2 + 1))

                                    'Buscar las intersecciones entre los tramos del terreno y los del cruzamiento
                                    For i2 = copunto To ListaNodosTramoApoyo.Count - 1
                                        For posTramoCruz As Integer = 1 To desplazInsert
                                            ' i2 starts at copunto, which is at least 1 here, so
                                            ' i2 - 1 is a valid index. Each hit stores the end
                                            ' index of the crossing segment and of the terrain
                                            ' segment. Hits come ordered by terrain segment, then
                                            ' by crossing segment.
                                            nodoColisionCruzTmp = CalcularInterseccionEntre2Rectas(ListaNodosTramoApoyo(i2 - 1), ListaNodosTramoApoyo(i2), _
                                                                                                   listaNodosCruz(posTramoCruz - 1), listaNodosCruz(posTramoCruz), True)
                                            If Not nodoColisionCruzTmp Is Nothing Then
                                                listaNodosColisionCruz.Add(New CPuntosColisionCruzTmp(nodoColisionCruzTmp.Clonar(), posTramoCruz, i2))
                                            End If
                                        Next
                                    Next

                                    If listaNodosColisionCruz.Count > 0 Then
                                        'Eliminar los puntos de intersección repetidos
                                        posColision = 0
                                        ' Only adjacent duplicates are removed, such as a shared
                                        ' vertex reported by two consecutive segments. The pairing
                                        ' below takes consecutive entries as the entry and exit of
                                        ' the crossing.
                                        Do While posColision < listaNodosColisionCruz.Count - 1
                                            If listaNodosColisionCruz(posColision).puntoInterseccion.SonIguales(listaNodosColisionCruz(posColision + 1).puntoInterseccion) Then
                                                listaNodosColisionCruz.RemoveAt(posColision)
                                            Else
                                                posColision += 1
                                            End If
                                        Loop

                                        '1- Concatenar los puntos de la izquierda con el punto de intersección:
                                        For iColision As Integer = 0 To listaNodosColisionCruz.Count - 1
                                            ' An odd count leaves the last hit without an exit.
                                            ' The rest of the section is then replaced by that hit
                                            ' followed by crossing vertices up to desplazInsert.
                                            If listaNodosColisionCruz.Count Mod 2 <> 0 AndAlso iColision = listaNodosColisionCruz.Count - 1 Then
                                                'Última intersección sin pareja: se sustituye el resto del tramo por el cruzamiento
                                                For i2 = listaNodosColisionCruz(iColision).posTramoInterseccion To ListaNodosTramoApoyo.Count - 1
                                                    If listaNodosColisionCruz(iColision).posTramoInterseccion < ListaNodosTramoApoyo.Count Then ListaNodosTramoApoyo.RemoveAt(listaNodosColisionCruz(iColision).posTramoInterseccion)
                                                Next
                                                ListaNodosTramoApoyo.Add(listaNodosColisionCruz(iColision).puntoInterseccion.Clonar())
                                                For posNodoCruzFin As Integer = listaNodosColisionCruz(iColision).posCruzInterseccion To desplazInsert
                                                    ListaNodosTramoApoyo.Add(listaNodosCruz(posNodoCruzFin).Clonar())
                                                Next
                                            Else
                                                'Pareja de intersecciones: se sustituye el terreno entre ambas por el cruzamiento
                                                desplazTotInsert = 1
                                                ' Removes the terrain nodes between the two hits. It
                                                ' then inserts the first hit, the crossing vertices
                                                ' between the two hits, and the second hit.
                                                For i2 = listaNodosColisionCruz(iColision).posTramoInterseccion To listaNodosColisionCruz(iColision + 1).posTramoInterseccion - 1
                                                    If listaNodosColisionCruz(iColision).posTramoInterseccion < ListaNodosTramoApoyo.Count Then ListaNodosTramoApoyo.RemoveAt(listaNodosColisionCruz(iColision).posTramoInterseccion)
                                                Next
                                                ListaNodosTramoApoyo.Insert(listaNodosColisionCruz(iColision).posTramoInterseccion, listaNodosColisionCruz(iColision).puntoInterseccion.Clonar())
                                                For posNodoCruzInt As Integer = listaNodosColisionCruz(iColision).posCruzInterseccion To listaNodosColisionCruz(iColision + 1).posCruzInterseccion - 1
                                                    ListaNodosTramoApoyo.Insert(listaNodosColisionCruz(iColision).posTramoInterseccion + desplazTotInsert, listaNodosCruz(posNodoCruzInt).Clonar())
                                                    desplazTotInsert += 1
                                                Next
                                                ListaNodosTramoApoyo.Insert(listaNodosColisionCruz(iColision).posTramoInterseccion + desplazTotInsert, listaNodosColisionCruz(iColision + 1).puntoInterseccion.Clonar())
                                                ' Later hits were indexed against the list before
                                                ' this splice, so their terrain positions are moved
                                                ' by desplazTotInsert.
                                                For iColisionSig As Integer = iColision + 1 To listaNodosColisionCruz.Count - 1
                                                    listaNodosColisionCruz(iColisionSig).posTramoInterseccion += desplazTotInsert
                                                Next
                                                ' VB re-reads the For counter, so advancing it here
                                                ' skips the partner hit already used by this pair,
                                                ' and the next pass starts at the following pair.
                                                iColision += 1
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End If

                        ' Hits are cleared for each crossing, so each crossing is intersected with
                        ' the section as already reshaped by the crossings before it. The order of
                        ' GetListadoCruzamientos therefore affects the result.
                        listaNodosColisionCruz.Clear()
                    End If
                Next
            End If

            ' The caller's list is cleared, refilled and returned, so the return value is the same
            ' list object that was passed in.
            Return ListaNodosTramoApoyo

        End Function

        Private Sub DibujarLineaPrueba(ByRef ListaNodosTramoApoyo As List(Of CPunto))
            Dim cadenaAuxiliar As New CPolilinea("[LWPOLYLINE]")
            'Borrar línea auxiliar de prueba de tramos modificados del terreno
            If cadenaAuxiliar.GetID <> -1 Then
                GUI.EntityErase(cadenaAuxiliar.GetID, -1)
                GUI.Update()
            End If
            cadenaAuxiliar.VaciaEntidad()
            For Each punto In ListaNodosTramoApoyo
                cadenaAuxiliar.InsertarPunto(punto.Clonar)
            Next
            cadenaAuxiliar.SetColor(2)
            DibujarEntidad(cadenaAuxiliar, False)
        End Sub

        Private Function CalcularInterseccionEntre2Rectas(ByRef nodo1Recta1 As CPunto, _
                                                          ByRef nodo2Recta1 As CPunto, _
                                                          ByRef nodo1Recta2 As CPunto, _
                                                          ByRef nodo2Recta2 As CPunto, Optional enRango As Boolean = True) As CPunto
            Dim pend1, pend2, desplaz1, desplaz2 As Double
            Dim rtdo As CPunto = Nothing

            'Si alguna de las dos rectas son verticales, no se pueden tratar con la fórmula anterior y, además, 
            'no están intersecando
            If nodo1Recta1.GetX = nodo2Recta1.GetX And nodo1Recta2.GetX = nodo2Recta2.GetX Then Return Nothing

            '1 Caso: Recta 1 InterseccionVertical: X=Cte
            If nodo1Recta1.GetX = nodo2Recta1.GetX Then
                rtdo = New CPunto
                MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta2, nodo2Recta2, pend2, desplaz2, False)
                rtdo.SetX(nodo1Recta1.GetX)
                rtdo.SetZ(pend2 * rtdo.GetX + desplaz2)

            Else
                '2 Caso: Recta 2 vertical
                If nodo1Recta2.GetX = nodo2Recta2.GetX Then
                    rtdo = New CPunto
                    MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta1, nodo2Recta1, pend1, desplaz1, False)
                    rtdo.SetX(nodo1Recta2.GetX)
                    rtdo.SetZ(pend1 * rtdo.GetX + desplaz1)
                Else
                    'Recta 1
                    'y=pend1*x + desplaz1
                    'Recta 2
                    'y = pend2*x + desplaz2
                    'Igualando las ys y despejando la x de la intersección
                    'x=(desplaz2-desplaz1)/(pend1-pend2)
                    MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta1, nodo2Recta1, pend1, desplaz1, False)
                    MFuncionesGenericas.CalcularFormulaRecta(nodo1Recta2, nodo2Recta2, pend2, desplaz2, False)

                    ' Two horizontal segments never meet at a single point, so Nothing is returned
                    ' even when they share the same Z.
                    If pend1 = 0 And pend2 = 0 Then Return Nothing

                    rtdo = New CPunto
                    'CASO EXTRAÑO: pend1 ó pend2 - Desplazamiento .Z
                    If pend1 = 0 And Not pend2 = 0 Then
                        rtdo.SetX((desplaz1 - desplaz2) / pend2)
                        rtdo.SetZ(pend2 * rtdo.GetX + desplaz2)
                    Else
                        If Not pend1 = 0 And pend2 = 0 Then
                            rtdo.SetX((desplaz2 - desplaz1) / pend1)
                            rtdo.SetZ(pend1 * rtdo.GetX + desplaz1)
                        Else
                            'CASO HABITUAL 
                            rtdo.SetX((desplaz2 - desplaz1) / (pend1 - pend2))
                            ' For example, z = 2x + 1 and z = -x + 7 meet at x = (7 - 1) / (2 + 1)
                            ' = 2, z = 5.
                            rtdo.SetZ(pend1 * rtdo.GetX + desplaz1)
                        End If
                    End If
                End If
            End If

            'Se devuelve el punto rtdo si se indica que no importa que esté en el rango, 
            'o que lo que importa es que esté en el rango; en caso contrario se devuelve 
            'Nothing
            If enRango AndAlso (Not PuntoInterseccionEstaDentroSegmento(nodo1Recta1, nodo2Recta1, rtdo) OrElse _
                Not PuntoInterseccionEstaDentroSegmento(nodo1Recta2, nodo2Recta2, rtdo)) Then
                ' With enRango, the point must lie on both segments as judged by
                ' PuntoInterseccionEstaDentroSegmento. Without it, the intersection of the
                ' infinite lines is returned.
                Return Nothing
            Else
                Return rtdo
            End If
        End Function

        ''' <summary>
        ''' Recoloca todas las catenarias primarias (críticas) con los valores que almacena el apoyo; se llama
        ''' una vez que el perfil se ha creado y se ha llamado a insertar diámetros
        ''' </summary>
        Public Sub ReposicionarTodasCatenariasPrimarias()
            ' Each support's stored useful height is re-applied in order from 0 to the last
            ' support, repositioning its catenaries from the values the support holds.
            If (MConfiguracionEjecutable.General.GetListadoApoyos().Count() > 0) Then
                For k As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos().Count() - 1
                    ModificarAlturaApoyoSIMODCatenarias(k, MConfiguracionEjecutable.General.GetListadoApoyos().Item(k).GetAlturaUtil(), True, True)
                Next
            End If

        End Sub

        ''' <summary>
        ''' Calcula la n de un apoyo a partir del desnivel y el vano de sus catenarias izquierda y derecha.
        ''' El primer apoyo solamente tiene catenaria derecha y el último solamente izquierda.
        ''' </summary>
        ''' <param name="posApoyo">Posición del apoyo a tratar</param>
        ''' <param name="listadoApoyos">Listado de apoyos; si no se indica se usa el listado general</param>
        ''' <returns>True - Si se ha modificado la n del apoyo; false en otro caso</returns>
        Friend Function CalcularNEnApoyo(posApoyo As Integer, Optional ByRef listadoApoyos As List(Of CApoyo) = Nothing) As Boolean
            Dim apoyoActual As CApoyo
            Dim catenariaIZQ, catenariaDER As CCatenaria
            Dim seHaModificado As Boolean = False

            'Se trabajará sobre el apoyo actual y el, o los, apoyos extremos
            If listadoApoyos Is Nothing Then listadoApoyos = MConfiguracionEjecutable.General.GetListadoApoyos()
            ' listadoApoyos is ByRef, so a caller that passes a variable holding Nothing gets it
            ' set to the general list.
            apoyoActual = listadoApoyos.Item(posApoyo)

            catenariaIZQ = apoyoActual.GetCatenariaIZQ(-2)
            catenariaDER = apoyoActual.GetCatenariaDER(-2)

            Select Case posApoyo
                Case 0
                    ' Si sólo hay la derecha
                    If catenariaDER IsNot Nothing Then
                        ' Desnivel / vano is the drop per unit of X going right, because desnivel
                        ' is left minus right. A middle support gets dDER/vDER - dIZQ/vIZQ. For
                        ' example, a left span with vano 100 and desnivel -10 gives 0.1, a right
                        ' span with vano 200 and desnivel 20 gives 0.1, and n = 0.2.
                        apoyoActual.SetN(catenariaDER.GetDesnivel() / catenariaDER.GetVano())
                        seHaModificado = True
                    End If
                ' Case order matters: with only one support, position 0 matches Case 0 before this
                ' one, so only a right catenary is used.
                Case listadoApoyos.Count - 1
                    'Si sólo hay izquierda
                    If catenariaIZQ IsNot Nothing Then
                        apoyoActual.SetN(-catenariaIZQ.GetDesnivel() / catenariaIZQ.GetVano())
                        seHaModificado = True
                    End If
                Case Else
                    ' If either catenary is missing, n is left unchanged and False is returned. A
                    ' zero vano is a Double division, giving Infinity or NaN rather than an
                    ' exception.
                    If catenariaIZQ IsNot Nothing AndAlso catenariaDER IsNot Nothing Then
                        apoyoActual.SetN(-catenariaIZQ.GetDesnivel() / catenariaIZQ.GetVano() + catenariaDER.GetDesnivel() / catenariaDER.GetVano())
                        seHaModificado = True
                    End If
            End Select


            Return seHaModificado

        End Function

    End Class
    ''FIN CLASE PERFIL

End Module
