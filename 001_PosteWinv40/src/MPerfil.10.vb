Option Compare Text

Partial Module MPerfil
    Partial Class CPerfil
#Region "Metodos"
#Region "Privados"
#Region "Dibujo"
#Region "Entidades Auxiliares"

        ''' <summary>
        ''' Builds one closed clearance outline and one label per crossing, then records both. With
        ''' no list passed, it loads every crossing and clears the recorded entities first. With a
        ''' list passed, the new entities are appended to the existing ones.
        ''' </summary>
        Private Sub CrearEntidadesCruzamientos(Optional ByVal listaCruz As List(Of CCruzMadre) = Nothing, Optional inmediato As Boolean = False)
            If listaCruz Is Nothing Then
                'Primero se obtiene el listado de cruzamientos para dibujarlos
                listaCruz = MConfiguracionEjecutable.General.GetListadoCruzamientos
                ' The clear happens only on a full redraw, so a partial call leaves earlier
                ' crossings' entities in place.
                listadoEntidadesCruzamientos.Clear()
            End If
            Dim pol As CPolilinea
            For Each cruz As Object In listaCruz
                ' Any type not matched below leaves this polyline empty, but it is still recorded
                ' and drawn.
                pol = New CPolilinea("[LWPOLYLINE]")
                'Se dibuja el cruzamiento dependiendo del tipo de cruzamiento
                Select Case cruz.GetTipoCruzamiento
                    Case 0
                        'Si se cruzan, se insertan los dos puntos iniciales del cruzamiento
                        If cruz.GetDistAnchuraPerfilConductor > 50 Then
                            cruz.SetDistAnchuraPerfilConductor(50)
                        End If
                        Dim pint As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen, New CPunto)
                        cruz.VaciarListadoEntidadesCirculoPerfil()
                        InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pint.GetX - cruz.GetDistAnchuraPerfilConductor, 0, pint.GetZ + cruz.GetAlturaMinima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pint.GetX + cruz.GetDistAnchuraPerfilConductor, 0, pint.GetZ + cruz.GetAlturaMinima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        'Se insertan el resto de puntos del lado izquierdo del apoyo en el que empieza el cruzamiento
                        ObtenerNNodosElipse(cruz.GetDistMinVert, cruz.GetDistMinVert, MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pint.GetX + cruz.GetDistAnchuraPerfilConductor, 0, pint.GetZ + cruz.GetAlturaMinima), 4)
                        ' Both conditions are always evaluated, because And does not
                        ' short-circuit.
                        If cruz.GetTipoCableMasAltoLineaExistente = 0 And cruz.GetNumeroCableTierra = 1 Then
                            'Se insertan los dos puntos iniciales del hilo de tierra si estuviera instalado
                            InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pint.GetX, 0, pint.GetZ + cruz.GetAlturaMaxima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CABLETIERRA_LINEAS_ELECT_PERFIL, True)
                            'Se inserta el resto del hilo de tierra, del lado izquierdo del apoyo
                            ObtenerNNodosElipse(cruz.GetDistMinVertHiloTierra, cruz.GetDistMinVertHiloTierra, 2 * MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pint.GetX, 0, pint.GetZ + cruz.GetAlturaMaxima), 12)
                        Else
                            Dim distAnchura As Double = 0
                            Dim distVert As Double = 0
                            Dim color As Double = 0
                            'Se obtiene el punto de partida para el primer conductor del cruzamiento
                            If cruz.GetTipoCableMasAltoLineaExistente = 0 Then
                                distAnchura = cruz.GetDistAnchuraPerfilCableTierra
                                distVert = cruz.GetDistMinVertHiloTierra
                                color = MConfiguracion.COLOR_CABLETIERRA_LINEAS_ELECT_PERFIL
                            Else
                                distAnchura = cruz.GetDistAnchuraPerfilConductor
                                distVert = cruz.GetDistMinVert
                                color = MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL
                            End If
                            'Se insertan los dos puntos iniciales del primer conductor
                            InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pint.GetX + distAnchura, 0, pint.GetZ + cruz.GetAlturaMaxima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, color, True)
                            'Se insertan los dos puntos iniciales del segundo conductor
                            InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pint.GetX - distAnchura, 0, pint.GetZ + cruz.GetAlturaMaxima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, color, True)
                            'Se insertan los dos segmentos del primer conductor del cruzamiento en la polilinea
                            ObtenerNNodosElipse(distVert, distVert, MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pint.GetX + distAnchura, 0, pint.GetZ + cruz.GetAlturaMaxima), 1)
                            'Se insertan los dos segmentos del segundo conductor del cruzamiento en la polilinea
                            ObtenerNNodosElipse(distVert, distVert, MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pint.GetX - distAnchura, 0, pint.GetZ + cruz.GetAlturaMaxima), 2)

                        End If
                        'Se añaden los puntos del lado derecho del apoyo en el conjunto de puntos del apoyo
                        ObtenerNNodosElipse(cruz.GetDistMinVert, cruz.GetDistMinVert, MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pint.GetX - cruz.GetDistAnchuraPerfilConductor, 0, pint.GetZ + cruz.GetAlturaMinima), 3)

                        pol.SetCerrado(True)
                        pol.SetColor(1)
                        pol.SetGrosorLinea(0.4)


                    ' Two circles at the same X, one at minimum and one at maximum height, are
                    ' joined by arcs to form one vertical clearance shape.
                    Case 1, 6
                        'Si no se cruzan las lineas, se dibuja un rectangulo que lo representa
                        'Se calcula el punto dentro de la damilla en el que se cruzan renovando el punto exacto del soporte
                        Dim pto2 As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen, New CPunto)
                        'Se vacia el listado anterior
                        cruz.VaciarListadoEntidadesCirculoPerfil()
                        InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pto2.GetX, 0, pto2.GetZ + cruz.GetAlturaMinima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(pto2.GetX, 0, pto2.GetZ + cruz.GetAlturaMaxima), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL, True)

                        ObtenerNNodosElipse(cruz.GetDistMinVert, cruz.GetDistMinVert, 2 * MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pto2.GetX, 0, pto2.GetZ + cruz.GetAlturaMinima), 34)
                        ObtenerNNodosElipse(cruz.GetDistMinVert, cruz.GetDistMinVert, 2 * MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(pto2.GetX, 0, pto2.GetZ + cruz.GetAlturaMaxima), 12)

                        pol.SetCerrado(True)
                        pol.SetColor(1)
                        pol.SetGrosorLinea(0.4)
                    Case 5
                        Dim punto2 As CPunto
                        'Se dibuja el cruzamiento dibujando solo el segmento correspondiente
                        Dim cont As Integer = 0
                        ' punto2 is the midpoint of the crossing width along the route.
                        punto2 = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen + cruz.GetAnchuraCruzEnTrazado / 2, New CPunto)
                        'El punto intermedio del cruzamiento debe estar tambien fuera del ferrocarril
                        cruz.VaciarListadoEntidadesCirculoPerfil()
                        InsertarYDibujarEntidadCirculoEnCruzamientos(cruz, New CCirculo("[CIRCLE]"), New CPunto(punto2.GetX, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea), MConfiguracion.RADIO_PUNTO_LINEAS_PERFIL, MConfiguracion.COLOR_CONDUCTORES_LINEAS_PERFIL, True)
                        pol.InsertarPunto(CalcularPuntoDistanciaOrigen(punto2.GetX + cruz.GetAnchuraCruzEnTrazado / 2, New CPunto))
                        pol.InsertarPunto(New CPunto(punto2.GetX + cruz.GetAnchuraCruzEnTrazado / 2, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea))
                        pol.InsertarPunto(New CPunto(punto2.GetX + cruz.GetDistMinVert, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea))
                        ObtenerNNodosElipse(cruz.GetDistMinVert, cruz.GetDistMinVert, 2 * MConfiguracion.NUM_NODOS_ELLIPSE_LINEAS_PERFIL, pol.GetListaPuntos, New CPunto(punto2.GetX, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea), 12)
                        pol.InsertarPunto(New CPunto(punto2.GetX - cruz.GetDistMinVert, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea))
                        pol.InsertarPunto(New CPunto(punto2.GetX - cruz.GetAnchuraCruzEnTrazado / 2, 0, punto2.GetZ + cruz.GetAlturaMaximaConductorLinea))
                        Dim ptosum As CPunto = CalcularPuntoDistanciaOrigen(punto2.GetX - cruz.GetAnchuraCruzEnTrazado / 2, New CPunto)
                        pol.InsertarPunto(ptosum)

                        'Ahora se insertan el resto de puntos inferiores
                        cont = 0
                        Dim ptoinf As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen, New CPunto)
                        Dim ptosup As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen + cruz.GetAnchuraCruzEnTrazado, New CPunto)

                        ' cont has no upper bound, so the profile must contain a point whose X
                        ' reaches ptosup. Otherwise the index runs past the end of the list.
                        Do While MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX < ptosup.GetX
                            ' The strict comparisons skip profile points at the ends, since those
                            ' ends are already inserted as explicit vertices.
                            If MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX > ptoinf.GetX Then
                                pol.InsertarPunto(New CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetZ))
                            End If
                            cont += 1
                        Loop

                        ' The outline is closed, so reversing the list changes only the direction
                        ' in which its vertices run.
                        pol.SetListaPuntos(InvertirListaPuntos(pol.GetListaPuntos))
                        pol.SetColor(1)
                        pol.SetGrosorLinea(0.4)
                        pol.SetCerrado(True)

                    Case 2, 3, 4, 7, 8, 9
                        'Si se cruzan, se insertan los dos puntos iniciales del cruzamiento
                        Dim cont As Integer = 0
                        Dim listadologear As New List(Of CPunto)
                        ' The upper edge of the band follows the terrain, offset by this vertical
                        ' distance.
                        Dim distVertLineaInferior As Double = cruz.GetDistMinVert
                        ' Type 7 raises the band by the height allowed under the line. For
                        ' example, DistMinVert 7 plus 4.5 puts the upper edge 11.5 above the
                        ' ground.
                        If cruz.GetTipoCruzamiento = 7 Then
                            distVertLineaInferior += cruz.GetAlturaMaximaBajoLaLinea
                        End If
                        Dim Pto1 As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen, New CPunto)
                        Dim Pto2 As CPunto = CalcularPuntoDistanciaOrigen(cruz.GetDistanciaPuntoOrigen + cruz.GetAnchuraCruzEnTrazado, New CPunto)
                        ' The outline starts on the ground at the crossing start and rises to the
                        ' offset band.
                        pol.InsertarPunto(Pto1)
                        pol.InsertarPunto(New CPunto(Pto1.GetX, 0, Pto1.GetZ + distVertLineaInferior))

                        cont = 0
                        'Ahora se insertan el resto de puntos inferiores
                        Do While MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX < Pto2.GetX
                            If MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX > Pto1.GetX Then
                                pol.InsertarPunto(New CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetZ + distVertLineaInferior))
                                ' Inserting at index 0 stores the ground points in falling X, so
                                ' after the offset edge runs left to right the outline comes back
                                ' along the ground right to left and closes without crossing
                                ' itself.
                                listadologear.Insert(0, New CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil()(cont).GetCoordenadas.GetZ))
                            End If
                            cont += 1
                        Loop
                        'Ahora se insertan el resto de puntos hasta pasar el obstaculo
                        pol.InsertarPunto(New CPunto(Pto2.GetX, 0, Pto2.GetZ + distVertLineaInferior))


                        ' The outline drops back to the ground at the crossing end before
                        ' returning along the stored ground points.
                        pol.InsertarPunto(Pto2)
                        'Se finaliza de insertar los puntos correspondientes al cruce
                        For Each pto In listadologear
                            pol.InsertarPunto(pto)
                        Next
                        pol.SetCerrado(True)
                        pol.SetColor(1)
                        pol.SetGrosorLinea(0.4)
                End Select
                ' Each crossing adds two entries to this list, the outline first and then its
                ' label.
                listadoEntidadesCruzamientos.Add(pol)

                cruz.SetEntidadPolilineaPerfil(pol)
                ' The second argument is True only when the crossing has a positive vertical
                ' distance.
                DibujarEntidad(pol, If(cruz.GetDistMinVert > 0, True, False))
                DibujarEntidad(CrearPosicionarDenominacionCruzamiento(CType(cruz, CCruzMadre)), False)
                listadoEntidadesCruzamientos.Add(cruz.GetDenominacionGUI)

            Next
            ' The control is repainted here only on request, so callers batching several redraws
            ' can defer it.
            If inmediato Then GUI.Update()
        End Sub

#End Region
#End Region
#End Region
#End Region
    End Class
End Module
