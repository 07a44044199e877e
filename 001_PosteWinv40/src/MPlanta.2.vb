' Builds plan-view drawings of the conductor catenaries between consecutive supports, and helps
' rebuild supports and catenaries in the GUI. For each conductor span it locates both cable
' attachment points in plan, shapes the vertical catenary from tension and load, and turns its sag
' into a sideways wind blowout. It draws the result as one or two polylines, then rotates and
' moves them by the plan's current rotation and offset fields. ReDibujarTodasLasCatenarias runs
' the drawing for every support but the last. CalcularAnguloSexDesvioSegunDistancia walks the
' first polyline of the trace layer to find the route direction at a given distance along it.
Option Compare Text

Partial Module MPlanta

    Partial Class CPlanta

        ''' <summary>
        ''' Draws the plan blowout of every right-hand conductor catenary of support posApoyo toward
        ''' support posApoyo + 1. Returns False only when the plan deviation-angle condition for the
        ''' span's zone has no climate condition. Otherwise it returns True, including when nothing
        ''' is drawn because the support lacks a catenary per cable or there are no cantons.
        ''' </summary>
        Friend Function DibujarCatenariasDerechasDelApoyoNL(posApoyo As Integer) As Boolean
            Dim apoyo As CApoyo = General.GetListadoApoyos()(posApoyo)
            Dim i, indexCond As Integer
            Dim anguloTotalNodo1, anguloTotalNodo2, angulo1, angulo2, diametroCable, tense As Double
            Dim catenaria As CCatenaria
            Dim puntoCable1, puntoCable2 As CPuntoCable
            Dim anguloTotalLineaNodos, anguloTotalLineaRed, distancia1Nodo1, distancia1Nodo2, distancia2Nodo1, _
                distancia2Nodo2, distanciaEntreApoyos, concentradoAux, cargaVerticalDeCableConDiametro, parametroCatenaria, FlechaMaxima, catenariaX, catenariaY As Double
            Dim puntoNodo1Inicial, puntoNodo2Inicial, puntoNodo1Final, puntoNodo2Final, puntoMasCercano, puntoApoyo, puntoCate, puntoCatenariaMasBajo As CPunto
            Dim conductor As CConductorNL
            Dim condicionMasDesfavorable As CondicionMasDesfavorable
            Dim condicionClima As CCondicionClimaNL
            Dim apoyoAdy As CApoyo
            Dim cantonDerecho As CCantonNL
            Dim DesplazamientoPuntos As Double
            Dim tNV As CCondAnguloDesvioPlantaNL
            Dim j, n As Integer

            ' Drawing needs a right catenary for every cable and at least one canton, since the
            ' canton and zone are read from the catenary selected by GetCatenariaDER(-2).
            If apoyo.CantidadDeCatenariasDER = General.GetDatosGenerales.GetTotalCables() AndAlso General.GetListadoCantonesNL().Count > 0 Then
                ' The zone index picks the plan deviation-angle condition, and so the climate and
                ' cable condition used for every conductor of this support.
                indexCond = apoyo.GetCatenariaDER(-2).GetIndexZona()
                tNV = General.GetParametrosDeCalculo().GetCondAnguloDesvioPlantaNL(indexCond)
                If tNV.GetCondicionDeClima() Is Nothing Then
                    'Siempre se dibujan las catenarias en planta por lo tanto hace falta elegir una condición de cálculo para dibujar la catenaria en planta).
                    Return False
                End If
                If apoyo.CantidadDeCatenariasDER = General.GetDatosGenerales.GetTotalCables() AndAlso General.GetListadoCantonesNL().Count > 0 Then

                    'Pasar las catenarias derechas del apoyo al Elemento Gráfico Vectorial:
                    condicionClima = tNV.GetCondicionDeClima()
                    ' Reads the next support, so posApoyo must not be the last index.
                    ' ReDibujarTodasLasCatenarias keeps to this by stopping at Count - 2.
                    apoyoAdy = General.GetListadoApoyos()(posApoyo + 1)
                    catenaria = Nothing
                    puntoCable2 = Nothing
                    puntoCable1 = Nothing
                    conductor = Nothing
                    condicionMasDesfavorable = Nothing
                    cantonDerecho = General.GetListadoCantonesNL()(apoyo.GetCatenariaDER(-2).GetPosicionCanton())
                    angulo1 = 0.0
                    angulo2 = 0.0
                    tense = 0.0
                    distancia1Nodo1 = 0.0
                    distancia1Nodo2 = 0.0
                    cargaVerticalDeCableConDiametro = 0.0
                    parametroCatenaria = 0.0
                    puntoNodo1Inicial = New CPunto
                    puntoNodo2Inicial = New CPunto
                    puntoNodo1Final = New CPunto
                    puntoNodo2Final = New CPunto
                    anguloTotalNodo1 = 0.0
                    anguloTotalNodo2 = 0.0
                    distancia2Nodo1 = 0.0
                    anguloTotalLineaRed = 0.0
                    anguloTotalLineaNodos = 0.0
                    puntoMasCercano = New CPunto
                    concentradoAux = 0.0
                    catenariaX = 0.0
                    catenariaY = 0.0
                    DesplazamientoPuntos = 0.0
                    puntoApoyo = New CPunto
                    puntoCate = New CPunto
                    puntoCatenariaMasBajo = New CPunto
                    FlechaMaxima = 0.0
                    ' The same cut-off diameter is used for load, wind and tension of every
                    ' conductor, whatever its own size.
                    diametroCable = General.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable()
                    ' The last GetNumPredCablesTierra entries of the cable point vector are left
                    ' out, so only those before them get plan catenaries.
                    For i = 0 To apoyo.GetVectorPuntosCable().Count() - 1 - General.GetDatosGenerales.GetNumPredCablesTierra()
                        catenaria = apoyo.GetCatenariasDER()(i)
                        If catenaria IsNot Nothing Then
                            puntoCable2 = apoyo.GetVectorPuntosCable()(i)
                            ' The fan-out vector maps cable index i on this support to the
                            ' matching cable index on the next support.
                            puntoCable1 = apoyoAdy.GetVectorPuntosCable()(apoyo.GetVectorAbaniqueo()(i))
                            conductor = General.GetListadoConductoresEnLinea()(puntoCable2.GetPosConductorPosterior)

                            '04/08/2016 NUEVO CODE
                            If apoyo.GetIndexFuncion() = ETipoFuncionApoyoNL.Amarre Then
                                ' Only tension (Amarre) supports get a horizontal insulator
                                ' offset: |length * sin(angle)|. For example, a 1.2 m string swung
                                ' 30° moves the attachment 0.6 m sideways.
                                angulo1 = General.CalcularAnguloDesvioCadena(apoyo, puntoCable2, condicionClima, tNV.GetCondicionCable(), indexCond, False)
                                distancia1Nodo1 = Math.Abs(conductor.GetAisladorSuspension().GetLongitud() * Math.Sin(MFuncionesGenericas.GradosARadianes(angulo1, True)))
                            Else
                                distancia1Nodo1 = 0
                            End If

                            '04/08/2016 NUEVO CODE
                            If apoyoAdy.GetIndexFuncion() = ETipoFuncionApoyoNL.Amarre Then
                                angulo2 = General.CalcularAnguloDesvioCadena(apoyoAdy, puntoCable1, condicionClima, tNV.GetCondicionCable(), indexCond, False)
                                distancia1Nodo2 = Math.Abs(conductor.GetAisladorSuspension().GetLongitud() * Math.Sin(MFuncionesGenericas.GradosARadianes(angulo2, True)))
                            Else
                                distancia1Nodo2 = 0
                            End If

                            ' Both supports' first-node X positions are turned into plan points
                            ' along the route. These are the bases for the perpendicular offsets
                            ' below.
                            CalcularPuntoDistanciaOrigen(apoyo.GetPrimerNodo().GetX(), puntoNodo1Inicial)
                            CalcularPuntoDistanciaOrigen(apoyoAdy.GetPrimerNodo().GetX(), puntoNodo2Inicial)

                            ' The route direction between the two nodes is corrected by the
                            ' cable's posterior angle here and by its anterior angle at the other
                            ' end, so each offset follows the cable's own bisector.
                            anguloTotalNodo1 = (MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoNodo1Inicial, puntoNodo2Inicial, True) - MFuncionesGenericas.GradosARadianes(puntoCable2.GetAnguloPosterior, True))
                            anguloTotalNodo2 = (MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoNodo1Inicial, puntoNodo2Inicial, True) + MFuncionesGenericas.GradosARadianes(puntoCable1.GetAnguloAnterior, True))

                            'Calculo de la vertical de carga del cable:
                            cargaVerticalDeCableConDiametro = conductor.CalcularSobreCarga(diametroCable, condicionClima, True)
                            ' Tension in daN for the climate temperature, using the canton's
                            ' ruling span and the catenary's span, level difference and load.
                            tense = General.CalcularTense(condicionClima.GetTemperatura, tNV.GetCondicionCable(), catenaria.GetIndexZona, catenaria.GetVano, General.GetListadoCantonesNL()(catenaria.GetPosicionCanton).GetVanoRegulacion(), catenaria.GetDesnivel(), cargaVerticalDeCableConDiametro, conductor, condicionMasDesfavorable, General.GetListadoCantonesNL()(catenaria.GetPosicionCanton)) 'En daN
                            ' The catenary parameter is the tension converted to kg units divided
                            ' by the vertical load per metre. A larger tension gives a flatter
                            ' curve and less sag.
                            parametroCatenaria = MFuncionesGenericas.PasarDaNPorMetrosAKGPorMetros(tense) / cargaVerticalDeCableConDiametro

                            ' Signed distances from each cable point to its support axis. Their
                            ' signs decide which of the two blocks below runs.
                            distanciaEntreApoyos = apoyo.CalcularDistanciaEntrePuntoCableYApoyo(i, -1)
                            distancia2Nodo2 = apoyoAdy.CalcularDistanciaEntrePuntoCableYApoyo(apoyo.GetVectorAbaniqueo()(i), -1)
                            ' AndAlso binds tighter than OrElse. The signs are taken from the
                            ' unrounded distances. When the
                            ' signs differ, or both distances are 0, this block and the lower one
                            ' both run.
                            If distanciaEntreApoyos >= 0 AndAlso distancia2Nodo2 >= 0 OrElse Math.Sign(distanciaEntreApoyos) <> Math.Sign(distancia2Nodo2) Then
                                ' Each end point is pushed perpendicular (+π/2) to its corrected
                                ' direction by the cable distance plus the insulator offset, so
                                ' the offset adds to the cable's distance from the axis.
                                puntoNodo1Final.SetX(puntoNodo1Inicial.GetX() + (distanciaEntreApoyos + distancia1Nodo1) * Math.Cos(anguloTotalNodo1 + (Math.PI / 2)))
                                puntoNodo1Final.SetY(puntoNodo1Inicial.GetY() + (distanciaEntreApoyos + distancia1Nodo1) * Math.Sin(anguloTotalNodo1 + (Math.PI / 2)))
                                puntoNodo2Final.SetX(puntoNodo2Inicial.GetX() + (distancia2Nodo2 + distancia1Nodo2) * Math.Cos(anguloTotalNodo2 + (Math.PI / 2)))
                                puntoNodo2Final.SetY(puntoNodo2Inicial.GetY() + (distancia2Nodo2 + distancia1Nodo2) * Math.Sin(anguloTotalNodo2 + (Math.PI / 2)))
                                ' Straight plan distance between the two shifted attachment
                                ' points. It is used as the span length of the 2D profile.
                                distancia2Nodo1 = Math.Sqrt(Math.Pow(puntoNodo1Final.GetX() - puntoNodo2Final.GetX, 2) + Math.Pow(puntoNodo1Final.GetY() - puntoNodo2Final.GetY, 2))

                                'Calculo de los valores de la catenaria: alturas de los apoyos, flecha máxima, angulo para girar la catenaria:
                                anguloTotalLineaRed = Math.Atan(conductor.CalcularViento(diametroCable, condicionClima) / MFuncionesGenericas.PasarKGPorMetrosADaNPorMetros(conductor.CalcularSobreCarga(diametroCable, condicionClima, False)))
                                ' The line direction between the shifted points orients the drawn
                                ' polyline. anguloTotalLineaRed, atan(wind / vertical load), is
                                ' the swing angle of the cable under wind.
                                anguloTotalLineaNodos = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoNodo1Final, puntoNodo2Final, True)
                                puntoApoyo.SetX(0.0)
                                puntoApoyo.SetY(apoyo.GetAlturaUtil)
                                puntoCate.SetX(distancia2Nodo1)
                                puntoCate.SetY(apoyo.GetAlturaUtil - apoyo.GetCatenariaDER(-2).GetDesnivel())
                                ' Despite its name, this is the argument whose inverse sinh
                                ' locates the lowest point: (y1 - y2)/(2c) / sinh((x1 - x2)/(2c)).
                                ' For level supports it is 0.
                                FlechaMaxima = (puntoApoyo.GetY() - puntoCate.GetY()) / (2 * parametroCatenaria) * (1 / Math.Sinh((puntoApoyo.GetX() - puntoCate.GetX()) / (2 * parametroCatenaria)))
                                ' Log(F + Sqrt(F² + 1)) is asinh(F), so with F = 0 the lowest
                                ' point sits at mid-span, for example x = 50 on a 100 m span.
                                puntoCatenariaMasBajo.SetX((puntoApoyo.GetX() + puntoCate.GetX() - 2 * parametroCatenaria * Math.Log(FlechaMaxima + Math.Sqrt(Math.Pow(FlechaMaxima, 2) + 1))) / 2)
                                ' The vertex height comes from hanging the cosh curve through the
                                ' far support. With c = 1000 and a 100 m level span this is y2 -
                                ' (cosh(0.05) - 1)*1000, about y2 - 1.25.
                                puntoCatenariaMasBajo.SetY(puntoCate.GetY() - (Math.Cosh((puntoCate.GetX() - puntoCatenariaMasBajo.GetX()) / parametroCatenaria) - 1) * parametroCatenaria)

                                ' An existing polyline is reused and emptied, so redrawing keeps
                                ' the same entity object and does not pile up points.
                                If catenaria.GetEntidadCatSuperiorEnPlanta() Is Nothing Then
                                    catenaria.SetEntidadCatSuperiorEnPlanta(New CPolilinea("[POLYLINE]"))
                                Else
                                    catenaria.GetEntidadCatSuperiorEnPlanta.GetListaPuntos.Clear()
                                End If

                                'Creamos todos los puntos de la catenaria y los giramos:
                                concentradoAux = 0.0
                                ' 102 points (j = 0..101) with step span/101, so the last point
                                ' lands exactly on the far support.
                                DesplazamientoPuntos = distancia2Nodo1 / 101
                                For j = 0 To 101
                                    ' The sag at x is the chord height minus the curve height,
                                    ' scaled by sin(swing angle) into horizontal blowout and laid
                                    ' perpendicular to the line. In the example above, 1.25 m at
                                    ' mid-span with sin = 0.6 gives 0.75 m of offset.
                                    catenariaX = concentradoAux * Math.Cos(anguloTotalLineaNodos) - ((puntoApoyo.GetY() + ((puntoCate.GetY() - puntoApoyo.GetY()) / distancia2Nodo1) * concentradoAux - parametroCatenaria * Math.Cosh(((concentradoAux - puntoCatenariaMasBajo.GetX()) / parametroCatenaria)) - puntoCatenariaMasBajo.GetY() + parametroCatenaria) * Math.Sin(anguloTotalLineaRed) * Math.Sin(anguloTotalLineaNodos)) + puntoNodo1Final.GetX()
                                    catenariaY = concentradoAux * Math.Sin(anguloTotalLineaNodos) + ((puntoApoyo.GetY() + ((puntoCate.GetY() - puntoApoyo.GetY()) / distancia2Nodo1) * concentradoAux - parametroCatenaria * Math.Cosh(((concentradoAux - puntoCatenariaMasBajo.GetX()) / parametroCatenaria)) - puntoCatenariaMasBajo.GetY() + parametroCatenaria) * Math.Sin(anguloTotalLineaRed) * Math.Cos(anguloTotalLineaNodos)) + puntoNodo1Final.GetY()
                                    catenaria.GetEntidadCatSuperiorEnPlanta.GetListaPuntos.Add(New CPunto(catenariaX, catenariaY, 0))
                                    concentradoAux += DesplazamientoPuntos
                                Next

                                ' The polyline is built in local plan coordinates. After drawing
                                ' it is rotated about puntoOrigen by minus
                                ' ultimoAnguloRotacionEnGrados and then moved by the plan offsets,
                                ' in that order, to match the current plan view.
                                catenaria.GetEntidadCatSuperiorEnPlanta().SetColor(6)
                                DibujarEntidad(catenaria.GetEntidadCatSuperiorEnPlanta(), "Catenarias__ptw_")
                                GUI.SelectEntity(catenaria.GetEntidadCatSuperiorEnPlanta().GetID(), -1)
                                GUI.SelRotate(puntoOrigen.GetX, puntoOrigen.GetY, puntoOrigen.GetZ, MFuncionesGenericas.GradosARadianes(ultimoAnguloRotacionEnGrados * -1, True))
                                GUI.SelClear()
                                GUI.SelectEntity(catenaria.GetEntidadCatSuperiorEnPlanta().GetID(), -1)
                                GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0.0)
                                GUI.SelClear()

                            End If

                            ' With both distances negative, for example -1.5 and -1.5, only this
                            ' block runs. Subtracting the insulator offset pushes the point
                            ' further onto the negative side.
                            If distanciaEntreApoyos <= 0 AndAlso distancia2Nodo2 <= 0 OrElse Math.Sign(distanciaEntreApoyos) <> Math.Sign(distancia2Nodo2) Then
                                puntoNodo1Final.SetX(puntoNodo1Inicial.GetX() + (distanciaEntreApoyos - distancia1Nodo1) * Math.Cos(anguloTotalNodo1 + (Math.PI / 2)))
                                puntoNodo1Final.SetY(puntoNodo1Inicial.GetY() + (distanciaEntreApoyos - distancia1Nodo1) * Math.Sin(anguloTotalNodo1 + (Math.PI / 2)))
                                puntoNodo2Final.SetX(puntoNodo2Inicial.GetX() + (distancia2Nodo2 - distancia1Nodo2) * Math.Cos(anguloTotalNodo2 + (Math.PI / 2)))
                                puntoNodo2Final.SetY(puntoNodo2Inicial.GetY() + (distancia2Nodo2 - distancia1Nodo2) * Math.Sin(anguloTotalNodo2 + (Math.PI / 2)))
                                distancia2Nodo1 = Math.Sqrt(Math.Pow(puntoNodo1Final.GetX() - puntoNodo2Final.GetX, 2) + Math.Pow(puntoNodo1Final.GetY() - puntoNodo2Final.GetY, 2))

                                'Calculo de los valores de la catenaria: alturas de los apoyos, flecha máxima, angulo para girar la catenaria:
                                anguloTotalLineaRed = Math.Atan(conductor.CalcularViento(diametroCable, condicionClima) / MFuncionesGenericas.PasarKGPorMetrosADaNPorMetros(conductor.CalcularSobreCarga(diametroCable, condicionClima, False)))
                                ' The profile and vertex are computed exactly as in the upper
                                ' block, but from the end points shifted to this side.
                                anguloTotalLineaNodos = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(puntoNodo1Final, puntoNodo2Final, True)
                                puntoApoyo.SetX(0.0)
                                puntoApoyo.SetY(apoyo.GetAlturaUtil)
                                puntoCate.SetX(distancia2Nodo1)
                                puntoCate.SetY(apoyo.GetAlturaUtil - apoyo.GetCatenariaDER(-2).GetDesnivel())
                                FlechaMaxima = (puntoApoyo.GetY() - puntoCate.GetY()) / (2 * parametroCatenaria) * (1 / Math.Sinh((puntoApoyo.GetX() - puntoCate.GetX()) / (2 * parametroCatenaria)))
                                puntoCatenariaMasBajo.SetX((puntoApoyo.GetX() + puntoCate.GetX() - 2 * parametroCatenaria * Math.Log(FlechaMaxima + Math.Sqrt(Math.Pow(FlechaMaxima, 2) + 1))) / 2)
                                puntoCatenariaMasBajo.SetY(puntoCate.GetY() - (Math.Cosh((puntoCate.GetX() - puntoCatenariaMasBajo.GetX()) / parametroCatenaria) - 1) * parametroCatenaria)

                                ' The lower entity is kept separate from the upper one, so when
                                ' both blocks run, a catenary carries two polylines.
                                If catenaria.GetEntidadCatInferiorEnPlanta() Is Nothing Then
                                    catenaria.SetEntidadCatInferiorEnPlanta(New CPolilinea("[POLYLINE]"))

                                Else
                                    catenaria.GetEntidadCatInferiorEnPlanta.GetListaPuntos.Clear()

                                End If
                                'Creamos todos los puntos de la catenaria y los giramos:
                                concentradoAux = 0.0
                                DesplazamientoPuntos = distancia2Nodo1 / 101
                                For n = 0 To 101
                                    ' The signs are the reverse of the upper block's, so the
                                    ' blowout is laid on the opposite side of the line.
                                    catenariaX = concentradoAux * Math.Cos(anguloTotalLineaNodos) + ((puntoApoyo.GetY() + ((puntoCate.GetY() - puntoApoyo.GetY()) / distancia2Nodo1) * concentradoAux - parametroCatenaria * Math.Cosh(((concentradoAux - puntoCatenariaMasBajo.GetX()) / parametroCatenaria)) - puntoCatenariaMasBajo.GetY() + parametroCatenaria) * Math.Sin(anguloTotalLineaRed) * Math.Sin(anguloTotalLineaNodos)) + puntoNodo1Final.GetX()
                                    catenariaY = concentradoAux * Math.Sin(anguloTotalLineaNodos) - ((puntoApoyo.GetY() + ((puntoCate.GetY() - puntoApoyo.GetY()) / distancia2Nodo1) * concentradoAux - parametroCatenaria * Math.Cosh(((concentradoAux - puntoCatenariaMasBajo.GetX()) / parametroCatenaria)) - puntoCatenariaMasBajo.GetY() + parametroCatenaria) * Math.Sin(anguloTotalLineaRed) * Math.Cos(anguloTotalLineaNodos)) + puntoNodo1Final.GetY()
                                    catenaria.GetEntidadCatInferiorEnPlanta.GetListaPuntos.Add(New CPunto(catenariaX, catenariaY, 0))
                                    concentradoAux += DesplazamientoPuntos
                                Next

                                ' Colour 5 tells this polyline apart from the upper one's colour 6
                                ' in the same layer.
                                catenaria.GetEntidadCatInferiorEnPlanta().SetColor(5)
                                DibujarEntidad(catenaria.GetEntidadCatInferiorEnPlanta(), "Catenarias__ptw_")
                                GUI.SelectEntity(catenaria.GetEntidadCatInferiorEnPlanta().GetID(), -1)
                                GUI.SelRotate(puntoOrigen.GetX, puntoOrigen.GetY, puntoOrigen.GetZ, MFuncionesGenericas.GradosARadianes(ultimoAnguloRotacionEnGrados * -1, True))
                                GUI.SelClear()
                                GUI.SelectEntity(catenaria.GetEntidadCatInferiorEnPlanta().GetID(), -1)
                                GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0.0)
                                GUI.SelClear()

                            End If
                        End If
                    Next

                End If
            End If
            ' Reached also when the entry test fails, so True does not by itself mean anything was
            ' drawn.
            Return True
        End Function

        ''' <summary>
        ''' Rebuilds every support in list order by removing and reinserting each one.
        ''' </summary>
        Friend Sub RedibujarTodosLosApoyoGUI()
            Dim i As Integer
            For i = 0 To General.GetListadoApoyos().Count - 1
                RedibujarApoyoGUI(i)
            Next
        End Sub

        ''' <summary>
        ''' Optionally clears all catenaries first, then draws the right catenaries of each support
        ''' up to the second-to-last, because each span needs a following support.
        ''' </summary>
        Friend Sub ReDibujarTodasLasCatenarias(Optional eliminarPrevio As Boolean = True)
            Dim resultado As Boolean = True
            Dim i As Integer
            If eliminarPrevio Then
                EliminarTodasLasCatenarias()
            End If
            For i = 0 To General.GetListadoApoyos.Count - 2
                ' Uses And rather than AndAlso, so every support is still drawn after one fails.
                ' resultado only records whether any failed.
                resultado = resultado And DibujarCatenariasDerechasDelApoyo(i)
            Next
            ' The missing-climate warning is shown only in NL mode and only once, however many
            ' supports failed.
            If General.EsModoNL AndAlso resultado = False Then
                MessageBox.Show("Se requieren condiciones de clima en las ""Condiciones de ángulo de desvío de la planta"" (Parámetros de cálculo).", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
            End If
            GUI.Update()
        End Sub

        ''' <summary>
        ''' Removes the catenaries of every support, including the last, and refreshes the GUI once
        ''' at the end.
        ''' </summary>
        Friend Sub EliminarTodasLasCatenarias()
            Dim i As Integer
            For i = 0 To General.GetListadoApoyos.Count - 1
                EliminarCatenariasApoyo(i, True, True, False)
            Next
            GUI.Update()
        End Sub

        ''' <summary>
        ''' Removal must come before reinsertion at the same index, so the support is replaced
        ''' rather than duplicated.
        ''' </summary>
        Friend Sub RedibujarApoyoGUI(posApoyo As Integer)

            EliminarApoyo(posApoyo, True, True)
            InsertarApoyo(posApoyo, True)
        End Sub

        ''' <summary>
        ''' Returns by reference the direction of the trace segment that contains distance posX
        ''' (anguloEnTramo) and a deflection angle (anguloTotal). Beyond the first segment,
        ''' anguloTotal becomes the bisector between the previous and current segment directions.
        ''' </summary>
        Friend Sub CalcularAnguloSexDesvioSegunDistancia(posX As Double, ByRef anguloTotal As Double, ByRef anguloEnTramo As Double)
            Dim listaNormalesAux As List(Of CPunto)
            Dim posMenorNormal As Integer
            Dim sumaDistanciasPuntos, normalAnterior As Double

            'Calculamos los valores de angulo acumulado en cada ángulo, para obtener el valor el triángulo apoyado en el ángulo correspondiente.
            normalAnterior = 0.0
            sumaDistanciasPuntos = 0.0
            posMenorNormal = 1
            Dim continuar As Boolean = False
            Dim linea As Boolean = True
            ' Only the first entity of the trace layer is walked. Its point list needs at least
            ' two points, since the walk starts from segment 0-1.
            listaNormalesAux = General.GetListadoCapasPlanta()(General.GetNombreCapaTrazado())(0).GetListaPuntos()
            While continuar = False
                ' The cumulative length reaches the end of segment posMenorNormal before the test,
                ' so the test asks whether posX lies inside that segment.
                sumaDistanciasPuntos += MFuncionesGenericas.CalcularLongitudSegmento(listaNormalesAux(posMenorNormal - 1), listaNormalesAux(posMenorNormal), True)
                ' Both values are rounded to two decimals and the comparison is strict, so a posX
                ' that falls exactly on a vertex belongs to the next segment. The last segment
                ' also ends the search, so a posX past the end takes the last segment.
                If Math.Round(sumaDistanciasPuntos, 2) > Math.Round(posX, 2) Or posMenorNormal = listaNormalesAux.Count - 1 Then
                    anguloEnTramo = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(listaNormalesAux(posMenorNormal - 1), listaNormalesAux(posMenorNormal), True)
                    anguloTotal = anguloEnTramo - normalAnterior
                    ' The difference between the two directions is wrapped into the range -π to π,
                    ' so a turn is never read as nearly a full circle.
                    If anguloTotal < -Math.PI Then
                        anguloTotal = anguloTotal + 2 * Math.PI
                    ElseIf anguloTotal > Math.PI Then
                        anguloTotal = anguloTotal - 2 * Math.PI
                    End If
                    continuar = True
                Else
                    ' The direction of the segment being passed is kept as the reference for the
                    ' next deflection.
                    normalAnterior = MFuncionesGenericas.CalcularAnguloEntre2NodoRadDesvio(listaNormalesAux(posMenorNormal - 1), listaNormalesAux(posMenorNormal), True)
                    posMenorNormal += 1
                    linea = False
                End If
            End While
            ' For example, segments at 0 and π/2 with posX inside the second give anguloTotal =
            ' π/2, then π/2 / 2 + 0 = π/4. Within the first segment, the wrapped segment direction
            ' is left unchanged.
            If linea = False Then anguloTotal = ((anguloTotal) / 2) + normalAnterior
        End Sub

    End Class

End Module
