' Draws the right-hand catenaries between one support and the next in plan view, as wind-swung
' polylines in a CAD control. For each cable point that has a catenary, it sizes the insulator
' swing at both ends and places each end's attachment point in plan. It then builds the catenary
' parameter from the tension and load of the deviation condition, samples the sag along the span
' and turns it into a sideways plan offset using the wind angle. Upper and lower curves are built
' the same way but offset to opposite sides, and each one reuses the polyline already stored on
' the catenary. Every finished polyline is drawn, rotated about puntoOrigen and then moved by the
' plan displacement through the GUI selection, in that order.
Option Compare Text

Partial Module MPlanta
    Partial Public Class CPlanta

        ''' <summary>
        ''' ActiveX CAD control whose selection calls rotate and move each drawn polyline into its
        ''' final plan position.
        ''' </summary>
        Private GUI As AxVECAD_OCXLib.AxVecad

#Region "Catenarias"
        ''' <summary>
        ''' In NL mode the NL variant's result is returned as is. posApoyo must have a following
        ''' support, because posApoyo + 1 is read.
        ''' </summary>
        Friend Function DibujarCatenariasDerechasDelApoyo(ByVal posApoyo As Integer) As Boolean

            If General.EsModoNL() Then
                Return DibujarCatenariasDerechasDelApoyoNL(posApoyo)
            Else
                Dim Apoyo As CApoyo = General.GetListadoApoyos(posApoyo)
                ' Nothing is drawn unless this support has one right-hand catenary per cable and
                ' at least one canton exists. And does not short-circuit, so both sides are always
                ' evaluated.
                If Apoyo.CantidadDeCatenariasDER = General.GetDatosGenerales.GetTotalCables And General.GetListadoCantones.Count > 0 Then
                    'La cantidad de conductores de la catenaria es igual a la cantidad de conductores del cable.
                    'Debo obtener la condición de desvio de planta.
                    Dim CondicionAngDesvioCadena As CCondicionTraccionOFlechasOTendidoOAngDesvCad = General.GetParametrosDeCalculo.GetCondicionesAngDesvioPlanta()
                    ' The next support supplies the far end of every span drawn here.
                    Dim ApoyoSiguiente As CApoyo = General.GetListadoApoyos(posApoyo + 1)
                    Dim HipoCatenariaUtil As CCatenaria = Nothing
                    Dim PuntoCableEnApoyoActual As CPuntoCable = Nothing 'Punto cable valido en el apoyo actual.
                    Dim PuntoCableEnApoyoSiguiente As CPuntoCable = Nothing 'Punto cable valido en el apoyo siguiente.
                    Dim Conductor As CConductorEnLinea = Nothing 'Conductor ubicado en el punto cable n-esimo.
                    ' Zone and canton come once from GetCatenariaDER(-2) and are used for every
                    ' cable point, so all spans of this support share the same zone and ruling
                    ' span.
                    Dim PosZonaEnCatenariaUtil As Integer = Apoyo.GetCatenariaDER(-2).GetIndexZona()
                    ' Passed to CalcularTense for each cable and never updated here.
                    Dim CantidadDeCantonEnCatenariaUtil As Integer = -1
                    Dim TenseCatenariaUtil As Double = 0 'Tense de la catenaria superior. 
                    Dim Canton As CCanton = General.GetListadoCantones(Apoyo.GetCatenariaDER(-2).GetPosicionCanton)
                    Dim AnguloDesvioPlantaCadenaActual As Double
                    Dim AnguloDesvioPlantaCadenaSiguiente As Double
                    Dim LongMenor As Double
                    Dim LongMenorSiguiente As Double
                    Dim ReaccionVerticalCatenaria As Double 'R
                    ' These point objects are created once and overwritten for each cable and each
                    ' branch before they are read.
                    Dim PuntoDispAnguloCatAct As New CPunto
                    Dim PuntoDispAnguloCatSig As New CPunto
                    Dim PuntoSobreCatAct As New CPunto
                    Dim PuntoSobreCatSig As New CPunto
                    Dim AnguloVientoEnCadena As Double
                    Dim AnguloPlantaCadenaActual As Double
                    Dim AnguloPlantaCadenaSiguiente As Double
                    Dim AnguloDesvioCat As Double
                    Dim PuntoPPCatActual As New CPunto
                    Dim PuntoPPCatSiguiente As New CPunto
                    Dim PuntoVertice As New CPunto
                    Dim LadoBD As Double
                    Dim TermCte As Double
                    Dim PuntoInicialDelTerminoVariableCatinf As New CPunto
                    Dim AnguloTerminoVariable As Double
                    Dim SeparacionXTerminoVariable As Double

                    Dim Param As Double 'Param de la homocatenaria. 
                    Dim TermVariableX As Double = 0 'Coordenada X del termino variable
                    Dim TermVariableY As Double = 0 'Coordenada Y del termino variable

                    Dim i As Integer = 0
                    For i = 0 To Apoyo.GetVectorPuntosCable().Count - 1

                        ' Index i selects both the catenary and the cable point of this support;
                        ' cable points without a catenary are skipped.
                        HipoCatenariaUtil = Apoyo.GetCatenariasDER(i)
                        If HipoCatenariaUtil IsNot Nothing Then
                            PuntoCableEnApoyoActual = Apoyo.GetVectorPuntosCable(i)
                            ' The fan vector maps cable point i on this support to the index of
                            ' its matching cable point on the next support.
                            PuntoCableEnApoyoSiguiente = ApoyoSiguiente.GetVectorPuntosCable(Apoyo.GetVectorAbaniqueo()(i))
                            ' The conductor recorded as leaving this cable point forward is used
                            ' for both ends of the span.
                            Conductor = General.GetListadoConductoresEnLinea()(PuntoCableEnApoyoActual.GetPosConductorPosterior)

                            'Desvio de la cadena de suspension en el apoyo actual.
                            If Apoyo.GetIndexFuncion = 0 Then
                                ' The suspension string is swung only when the support's function
                                ' index is 0; any other function leaves no horizontal offset.
                                AnguloDesvioPlantaCadenaActual = General.CalcularAnguloDesvioCadena(Apoyo, PuntoCableEnApoyoActual, CondicionAngDesvioCadena, CondicionAngDesvioCadena.GetViento, PosZonaEnCatenariaUtil, False)
                                ' Horizontal projection of the swung string: a length of 1.2 at 30
                                ' degrees gives 1.2 × 0.5 = 0.6. Abs keeps it non-negative, so the
                                ' branch below decides its side.
                                LongMenor = Math.Abs(Conductor.GetAisladorSuspension().GetLongitud() * Math.Sin(GradosARadianes(AnguloDesvioPlantaCadenaActual, True)))
                            Else
                                LongMenor = 0
                            End If

                            'Desvio de la cadena de suspension en el apoyo siguiente.
                            If ApoyoSiguiente.GetIndexFuncion = 0 Then
                                ' Same swing calculation at the far support, using that support's
                                ' function index but this span's conductor and zone.
                                AnguloDesvioPlantaCadenaSiguiente = General.CalcularAnguloDesvioCadena(ApoyoSiguiente, PuntoCableEnApoyoSiguiente, CondicionAngDesvioCadena, CondicionAngDesvioCadena.GetViento, PosZonaEnCatenariaUtil, False)
                                LongMenorSiguiente = Math.Abs(Conductor.GetAisladorSuspension().GetLongitud() * Math.Sin(GradosARadianes(AnguloDesvioPlantaCadenaSiguiente, True)))
                            Else
                                LongMenorSiguiente = 0
                            End If

                            'Las coordenadas de los puntos son relativas al apoyo (Ptoorigen).
                            CalcularPuntoDistanciaOrigen(Apoyo.GetPrimerNodo.GetX, PuntoDispAnguloCatAct)
                            ' Both supports are placed from the X of their first node, giving the
                            ' plan points from which the span direction is measured.
                            CalcularPuntoDistanciaOrigen(ApoyoSiguiente.GetPrimerNodo.GetX, PuntoDispAnguloCatSig)

                            'Angulos de planta de las cadenas en cada apoyo.
                            AnguloPlantaCadenaActual = CalcularAnguloEntre2NodoRadDesvio(PuntoDispAnguloCatAct, PuntoDispAnguloCatSig, True) - GradosARadianes(PuntoCableEnApoyoActual.GetAnguloPosterior, True)
                            AnguloPlantaCadenaSiguiente = CalcularAnguloEntre2NodoRadDesvio(PuntoDispAnguloCatAct, PuntoDispAnguloCatSig, True) + GradosARadianes(PuntoCableEnApoyoSiguiente.GetAnguloAnterior, True)

                            ' Tension for the deviation condition's temperature, wind and ice,
                            ' over this catenary's span and level difference, using the canton's
                            ' ruling span.
                            TenseCatenariaUtil = General.CalcularTense(CondicionAngDesvioCadena.GetTemperatura, _
                                                                       CondicionAngDesvioCadena.GetViento, _
                                                                       CondicionAngDesvioCadena.GetHielo, _
                                                                       PosZonaEnCatenariaUtil, _
                                                       HipoCatenariaUtil.GetVano, _
                                                       Canton.GetVanoRegulacion, _
                                                       HipoCatenariaUtil.GetDesnivel, _
                                                       Conductor, CantidadDeCantonEnCatenariaUtil, Canton)

                            'Reaccion vertical y param de la catenaria

                            ReaccionVerticalCatenaria = Conductor.CalcularSobreCarga(CondicionAngDesvioCadena.GetViento, CondicionAngDesvioCadena.GetHielo, PosZonaEnCatenariaUtil)
                            ' Catenary parameter is the converted tension divided by the loaded
                            ' weight per metre; a converted tension of 1500 with a load of 1.5
                            ' gives Param = 1000.
                            Param = PasarDaNPorMetrosAKGPorMetros(TenseCatenariaUtil) / ReaccionVerticalCatenaria

                            'Distancia del apoyo al punto cable.
                            Dim Dist_Nodo_PC_Act As Double = Apoyo.CalcularDistanciaEntrePuntoCableYApoyo(i, -1)
                            ' The signs of the two distances choose the curves: both non-negative
                            ' draws the upper one, both non-positive the lower one, and differing
                            ' signs draw both. And binds tighter than Or, and Math.Sign(0) is 0,
                            ' so distances of 0 and 2 count as differing and draw both curves; 0
                            ' at both ends also draws both.
                            Dim Dist_Nodo_PC_Sig As Double = ApoyoSiguiente.CalcularDistanciaEntrePuntoCableYApoyo(Apoyo.GetVectorAbaniqueo(i), -1)

                            'Catenaria superior.
                            If Dist_Nodo_PC_Act >= 0 And Dist_Nodo_PC_Sig >= 0 Or (Not Math.Sign(Dist_Nodo_PC_Act) = Math.Sign(Dist_Nodo_PC_Sig)) Then

                                'Punto de esfuerzo nulo o punto de aplicación del viento.
                                PuntoPPCatActual.SetX(PuntoDispAnguloCatAct.GetX + (Dist_Nodo_PC_Act + LongMenor) * Math.Cos(AnguloPlantaCadenaActual + Math.PI / 2))
                                ' Each attachment point is the support point moved along the
                                ' perpendicular to its string direction (angle plus π/2) by the
                                ' signed distance plus the swing projection.
                                PuntoPPCatActual.SetY(PuntoDispAnguloCatAct.GetY + (Dist_Nodo_PC_Act + LongMenor) * Math.Sin(AnguloPlantaCadenaActual + Math.PI / 2))

                                PuntoPPCatSiguiente.SetX(PuntoDispAnguloCatSig.GetX + (Dist_Nodo_PC_Sig + LongMenorSiguiente) * Math.Cos(AnguloPlantaCadenaSiguiente + Math.PI / 2))
                                PuntoPPCatSiguiente.SetY(PuntoDispAnguloCatSig.GetY + (Dist_Nodo_PC_Sig + LongMenorSiguiente) * Math.Sin(AnguloPlantaCadenaSiguiente + Math.PI / 2))

                                'No es BD porque estoy en planta y la componente vertical se pierde por el posicionamiento relativo.
                                LadoBD = Math.Sqrt(Math.Pow(PuntoPPCatActual.GetX - PuntoPPCatSiguiente.GetX, 2) + Math.Pow(PuntoPPCatActual.GetY - PuntoPPCatSiguiente.GetY, 2))

                                ' Wind angle is the arctangent of the wind load, scaled by the
                                ' condition's wind factor and ice, over the no-wind weight
                                ' converted to daN per metre. Equal loads give 45 degrees.
                                AnguloVientoEnCadena = Math.Atan(CondicionAngDesvioCadena.GetViento() * Conductor.CalcularViento(CDbl(General.GetParametrosDeCalculo.GetVelocidadViento), CondicionAngDesvioCadena.GetHielo * Conductor.CalcularHielo(PosZonaEnCatenariaUtil)) / PasarKGPorMetrosADaNPorMetros(Conductor.CalcularSobreCarga(0, CondicionAngDesvioCadena.GetHielo, PosZonaEnCatenariaUtil)))

                                ' Plan direction from the near to the far attachment point; the
                                ' sampled swing is laid out along it.
                                AnguloDesvioCat = CalcularAnguloEntre2NodoRadDesvio(PuntoPPCatActual, PuntoPPCatSiguiente, True)

                                'Se calcula la altura maxima

                                PuntoSobreCatAct.SetX(0)
                                ' Vertical profile in a local frame: the near end sits at x 0 and
                                ' the useful height, the far end at the plan length LadoBD.
                                PuntoSobreCatAct.SetY(Apoyo.GetAlturaUtil)

                                PuntoSobreCatSig.SetX(LadoBD)
                                ' The level difference comes from GetCatenariaDER(-2) for every
                                ' cable, not from HipoCatenariaUtil.
                                PuntoSobreCatSig.SetY(Apoyo.GetAlturaUtil - Apoyo.GetCatenariaDER(-2).GetDesnivel)

                                'Calculo del termino constante y del vertice de la catenaria.
                                'y = TermCte + Param Cosh((x-x1)/Param)

                                TermCte = (PuntoSobreCatAct.GetY - PuntoSobreCatSig.GetY) / (2 * Param) * (1 / Math.Sinh((PuntoSobreCatAct.GetX - PuntoSobreCatSig.GetX) / (2 * Param)))
                                ' The Log expression is the inverse hyperbolic sine of TermCte,
                                ' and it shifts the vertex away from midspan. On a level span
                                ' TermCte is 0, so the vertex sits at LadoBD / 2; with LadoBD 200
                                ' and Param 1000, its height is the end height minus 1000 × (cosh
                                ' 0.1 − 1) ≈ 5.00.
                                PuntoVertice.SetX((PuntoSobreCatAct.GetX + PuntoSobreCatSig.GetX - (2 * Param) * Math.Log(TermCte + Math.Sqrt(Math.Pow(TermCte, 2) + 1))) / 2)
                                ' Vertex height is the far end height minus Param ×
                                ' (cosh(horizontal distance / Param) − 1).
                                PuntoVertice.SetY(PuntoSobreCatSig.GetY - (Math.Cosh((PuntoSobreCatSig.GetX - PuntoVertice.GetX()) / Param) - 1) * Param)

                                If HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta Is Nothing Then
                                    ' A polyline already stored on the catenary is reused with its
                                    ' points cleared, so redrawing replaces the curve instead of
                                    ' appending to it.
                                    HipoCatenariaUtil.SetEntidadCatSuperiorEnPlanta(New CPolilinea("[POLYLINE]"))
                                Else
                                    HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta.GetListaPuntos().Clear()
                                End If

                                'Separación uniforme.

                                SeparacionXTerminoVariable = 0
                                ' Despite its name, this holds the step along the span: 101 steps
                                ' of LadoBD / 101 give 102 samples from 0 to LadoBD.
                                AnguloTerminoVariable = LadoBD / 101

                                For i1 = 0 To 101

                                    ' The bracket is the chord height minus the catenary height at
                                    ' distance s, i.e. the vertical sag. It is 0 at both ends, so
                                    ' the curve starts at the near attachment point and, up to
                                    ' rounding, ends at the far one. The sag times the sine of the
                                    ' wind angle is the sideways swing, laid along (−sin, cos) of
                                    ' the span direction; a midspan sag of 5 at 30 degrees moves
                                    ' the point by 2.5.
                                    TermVariableX = SeparacionXTerminoVariable * Math.Cos(AnguloDesvioCat) - ((PuntoSobreCatSig.GetY - PuntoSobreCatAct.GetY) / LadoBD * SeparacionXTerminoVariable + (PuntoSobreCatAct.GetY) _
                                                - Param * Math.Cosh((SeparacionXTerminoVariable - PuntoVertice.GetX()) / Param) - PuntoVertice.GetY() + Param) _
                                              * Math.Sin(AnguloVientoEnCadena) * Math.Sin(AnguloDesvioCat) + PuntoPPCatActual.GetX

                                    TermVariableY = SeparacionXTerminoVariable * Math.Sin(AnguloDesvioCat) + ((PuntoSobreCatSig.GetY - PuntoSobreCatAct.GetY) / LadoBD * SeparacionXTerminoVariable + (PuntoSobreCatAct.GetY) _
                                                - Param * Math.Cosh((SeparacionXTerminoVariable - PuntoVertice.GetX()) / Param) - PuntoVertice.GetY() + Param) _
                                              * Math.Sin(AnguloVientoEnCadena) * Math.Cos(AnguloDesvioCat) + PuntoPPCatActual.GetY

                                    ' Points are stored at z 0 because the curve is drawn in plan.
                                    HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta.GetListaPuntos.Add(New CPunto(TermVariableX, TermVariableY, 0))

                                    SeparacionXTerminoVariable += AnguloTerminoVariable

                                Next

                                ' Colour 6 marks upper curves; lower curves use 5.
                                HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta.SetColor(6)

                                ' Drawn in local coordinates first; the selection steps that
                                ' follow put it in place.
                                Me.DibujarEntidad(HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta(), "Catenarias__ptw_")
                                ' Rotation by the negative of the last rotation angle about
                                ' puntoOrigen comes before the move, so the pivot lies in the same
                                ' frame the points were computed in.
                                GUI.SelectEntity(HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta.GetID, -1)

                                'OJO Si los apoyos están rotados en grados sexagesimales.!!
                                GUI.SelRotate(puntoOrigen.GetX, puntoOrigen.GetY, puntoOrigen.GetZ, GradosARadianes(ultimoAnguloRotacionEnGrados * (-1), True))
                                ' Clearing between steps keeps each operation from acting on other
                                ' selected entities.
                                GUI.SelClear()

                                GUI.SelectEntity(HipoCatenariaUtil.GetEntidadCatSuperiorEnPlanta.GetID, -1)

                                ' Translation by the plan displacement completes the placement.
                                GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0)
                                GUI.SelClear()

                            End If

                            'Catenaria inferior.
                            If Dist_Nodo_PC_Act <= 0 And Dist_Nodo_PC_Sig <= 0 Or (Not Math.Sign(Dist_Nodo_PC_Act) = Math.Sign(Dist_Nodo_PC_Sig)) Then

                                'Punto de esfuerzo nulo o punto de aplicación del viento.
                                PuntoPPCatActual.SetX(PuntoDispAnguloCatAct.GetX + (Dist_Nodo_PC_Act - LongMenor) * Math.Cos(AnguloPlantaCadenaActual + Math.PI / 2))
                                ' The lower curve mirrors the upper one: attachment points move by
                                ' the distance minus the swing projection.
                                PuntoPPCatActual.SetY(PuntoDispAnguloCatAct.GetY + (Dist_Nodo_PC_Act - LongMenor) * Math.Sin(AnguloPlantaCadenaActual + Math.PI / 2))

                                PuntoPPCatSiguiente.SetX(PuntoDispAnguloCatSig.GetX + (Dist_Nodo_PC_Sig - LongMenorSiguiente) * Math.Cos(AnguloPlantaCadenaSiguiente + Math.PI / 2))
                                PuntoPPCatSiguiente.SetY(PuntoDispAnguloCatSig.GetY + (Dist_Nodo_PC_Sig - LongMenorSiguiente) * Math.Sin(AnguloPlantaCadenaSiguiente + Math.PI / 2))

                                'No es BD porque estoy en planta y la componente vertical se pierde por el posicionamiento relativo.
                                LadoBD = Math.Sqrt(Math.Pow(PuntoPPCatActual.GetX - PuntoPPCatSiguiente.GetX, 2) + Math.Pow(PuntoPPCatActual.GetY - PuntoPPCatSiguiente.GetY, 2))

                                AnguloVientoEnCadena = Math.Atan(CondicionAngDesvioCadena.GetViento() * Conductor.CalcularViento(CDbl(General.GetParametrosDeCalculo.GetVelocidadViento), CondicionAngDesvioCadena.GetHielo * Conductor.CalcularHielo(PosZonaEnCatenariaUtil)) / PasarKGPorMetrosADaNPorMetros(Conductor.CalcularSobreCarga(0, CondicionAngDesvioCadena.GetHielo, PosZonaEnCatenariaUtil)))

                                AnguloDesvioCat = CalcularAnguloEntre2NodoRadDesvio(PuntoPPCatActual, PuntoPPCatSiguiente, True)

                                'Se calcula la altura maxima

                                PuntoSobreCatAct.SetX(0)
                                PuntoSobreCatAct.SetY(Apoyo.GetAlturaUtil)

                                PuntoSobreCatSig.SetX(LadoBD)
                                ' Same vertical profile and vertex as the upper curve; only the
                                ' plan offset differs.
                                PuntoSobreCatSig.SetY(Apoyo.GetAlturaUtil - Apoyo.GetCatenariaDER(-2).GetDesnivel)

                                'Calculo del termino constante y del vertice de la catenaria.
                                'y = TermCte + Param Cosh((x-x1)/Param)

                                TermCte = (PuntoSobreCatAct.GetY - PuntoSobreCatSig.GetY) / (2 * Param) * (1 / Math.Sinh((PuntoSobreCatAct.GetX - PuntoSobreCatSig.GetX) / (2 * Param)))
                                PuntoVertice.SetX((PuntoSobreCatAct.GetX + PuntoSobreCatSig.GetX - (2 * Param) * Math.Log(TermCte + Math.Sqrt(Math.Pow(TermCte, 2) + 1))) / 2)
                                PuntoVertice.SetY(PuntoSobreCatSig.GetY - (Math.Cosh((PuntoSobreCatSig.GetX - PuntoVertice.GetX()) / Param) - 1) * Param)

                                If HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta Is Nothing Then
                                    ' The lower curve has its own stored polyline, reused and
                                    ' cleared in the same way as the upper one.
                                    HipoCatenariaUtil.SetEntidadCatInferiorEnPlanta(New CPolilinea("[POLYLINE]"))
                                Else
                                    HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta.GetListaPuntos.Clear()
                                End If

                                'Separación uniforme.

                                SeparacionXTerminoVariable = 0
                                AnguloTerminoVariable = LadoBD / 101

                                For i1 = 0 To 101

                                    ' Signs are swapped from the upper curve, so the swing is laid
                                    ' along (sin, −cos), on the other side of the span direction.
                                    TermVariableX = SeparacionXTerminoVariable * Math.Cos(AnguloDesvioCat) + ((PuntoSobreCatSig.GetY - PuntoSobreCatAct.GetY) / LadoBD * SeparacionXTerminoVariable + (PuntoSobreCatAct.GetY) _
                                                - Param * Math.Cosh((SeparacionXTerminoVariable - PuntoVertice.GetX()) / Param) - PuntoVertice.GetY() + Param) _
                                              * Math.Sin(AnguloVientoEnCadena) * Math.Sin(AnguloDesvioCat) + PuntoPPCatActual.GetX

                                    TermVariableY = SeparacionXTerminoVariable * Math.Sin(AnguloDesvioCat) - ((PuntoSobreCatSig.GetY - PuntoSobreCatAct.GetY) / LadoBD * SeparacionXTerminoVariable + (PuntoSobreCatAct.GetY) _
                                                - Param * Math.Cosh((SeparacionXTerminoVariable - PuntoVertice.GetX()) / Param) - PuntoVertice.GetY() + Param) _
                                              * Math.Sin(AnguloVientoEnCadena) * Math.Cos(AnguloDesvioCat) + PuntoPPCatActual.GetY

                                    HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta.GetListaPuntos.Add(New CPunto(TermVariableX, TermVariableY, 0))

                                    SeparacionXTerminoVariable += AnguloTerminoVariable

                                Next

                                HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta.SetColor(5)

                                Me.DibujarEntidad(HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta(), "Catenarias__ptw_")
                                ' Same rotate-then-move placement as the upper curve.
                                GUI.SelectEntity(HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta.GetID, -1)

                                'OJO Si los apoyos están rotados en grados sexagesimales.!!
                                GUI.SelRotate(puntoOrigen.GetX, puntoOrigen.GetY, puntoOrigen.GetZ, GradosARadianes(ultimoAnguloRotacionEnGrados * (-1), True))
                                GUI.SelClear()

                                GUI.SelectEntity(HipoCatenariaUtil.GetEntidadCatInferiorEnPlanta.GetID, -1)

                                GUI.SelMove(desplazamientoXPlanta, desplazamientoYPlanta, 0)
                                GUI.SelClear()

                            End If

                        End If
                    Next

                End If

                ' Also reached when the catenary count check fails, so True does not mean anything
                ' was drawn.
                Return True

            End If

        End Function


#End Region

#Region "Cadena de aisladores"
#End Region

    End Class

End Module
