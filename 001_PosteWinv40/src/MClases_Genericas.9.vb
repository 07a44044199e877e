' Computes, for one support, the longitudinal, transverse and vertical loads at each of its cable
' points under four hypothesis cases, plus a set of conductor-break load combinations. A single
' method drives the work. It picks a zone index from the support's catenaries, then loops over the
' four cases and, inside each, over the support's cable points. For each point it reads the span,
' angle and level-difference fields and the conductors they reference in
' listadoConductoresEnLinea. Tension comes from CalcularTense and wind and weight per length from
' the conductor's CalcularViento and CalcularSobreCarga; each case combines them differently
' before storing the point's effort entry for that case, and the break case also fills a per-point
' break-effort array whose slots continue across points through a shared counter. Option Compare
' Text makes string comparisons in the file case-insensitive.
Option Compare Text

Imports System.Math

Partial Public Module MClases_Genericas

        Partial Public Class CGeneral

#Region "Variables"



#End Region

#Region "Métodos de Calculo"
            ''' <summary>
            ''' Results are written through apoyo and its cable points, not returned; apoyo itself
            ''' is never reassigned. Case indices 0 and 1 share one formula and differ only through
            ''' the temperature, wind and ice that ObtenerCondicionHipotesis supplies. Index 2
            ''' applies percentage factors to unbalanced pulls. Index 3 builds break combinations.
            ''' Being Overridable, a derived class can replace the whole procedure.
            ''' </summary>
            Overridable Sub CalcularCargasApoyoEspecial(ByRef apoyo As CApoyo)
                ' Locals without initialisers start at zero. This matters for posConductor (first
                ' break slot of the current point, advanced only in case 3), for i (cable function
                ' index reused at the Beta choice) and for NumConductores, which keeps its last
                ' value from one point to the next.
                Dim i As Integer,
                    j As Integer,
                    TenseAux As Double,
                    Angulo As Double,
                    posConductor As Integer,
                    s As Integer,
                    NumConductores As Integer,
                    editable As CCamposPuntoCableApoyoEspecial,
                    catenaria As CCatenaria,
                    Hipotesis As CCondicionHipotesis,
                    hipotesisAux As CCondicionHipotesis,
                    auxHipotesis As Integer = 0,
                    conductor As CConductorEnLinea,
                    EsfuerzoL As Double,
                    EsfuerzoT As Double,
                    EsfuerzoV As Double,
                    Spv As Double,
                    vc As Double,
                    Spc As Double,
                    vaa As Double,
                    AutoRotura As Integer,
                    SobreCargaIzq As Double,
                    SobreCargaDer As Double,
                    SobreCargaDer1 As Double,
                    Beta As Double,
                    Noroca As Double,
                    Rotura() As Boolean,
                    FuerzaTrabajoTransversalDer As Double,
                    FuerzaTrabajoTransversalIzq1 As Double, FuerzaTrabajoVerticalDer As Double, FuerzaTrabajoVerticalIzq1 As Double, FuerzaLongitudinalDer As Double, FuerzaLongitudinalIzq As Double, FuerzaLongitudinalDer1 As Double, FuerzaTransversalIzq As Double, FuerzaTransversalDer As Double, FuerzaTransversalDer1 As Double, cantidadRotura As Integer, indiceRotura As Integer, esfuerzoRoturaAux As CEsfuerzos
                ' IndexCanton is passed to every hypothesis lookup and to every tension, ice and
                ' weight call, so one zone governs the whole support.
                Dim IndexCanton As Integer

                ' At least one of the two catenaries returned for index -2 must exist, since this
                ' branch reads the right one without checking it.
                If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                    IndexCanton = apoyo.GetCatenariaDER(-2).GetIndexZona
                ElseIf apoyo.GetCatenariaDER(-2) Is Nothing Then
                    IndexCanton = apoyo.GetCatenariaIZQ(-2).GetIndexZona
                Else
                    ' With catenaries on both sides, the zone index is whatever MaxDouble returns
                    ' for the two zone indices.
                    IndexCanton = MaxDouble(apoyo.GetCatenariaIZQ(-2).GetIndexZona, apoyo.GetCatenariaDER(-2).GetIndexZona())
                End If
                ' The case index runs outermost and the cable points innermost. Case 3 is
                ' therefore the final pass, and posConductor accumulates over the points only
                ' during that pass.
                For auxHipotesis = 0 To 3
                    For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                        ' All outputs are cleared per point. An inactive case, or a point with no
                        ' conductor positions, stores zeros at the end of the loop; case 3 also
                        ' leaves these three at zero, because it writes only break efforts.
                        EsfuerzoL = 0
                        EsfuerzoT = 0
                        EsfuerzoV = 0
                        Spv = 0
                        Spc = 0
                        ' Sizing happens for every point in every pass, before the active check,
                        ' from the support's break count; the case 3 loop later writes indices 0
                        ' up to the resulting upper bound.
                        punto.GetCamposApoyoEspecial().RedimensionarEsfuerzosRotura(apoyo.CantidadDeRoturas)
                        ' The arguments do not depend on the point, so within one pass every point
                        ' is looked up with the same zone, support function and case index.
                        Hipotesis = ObtenerCondicionHipotesis(IndexCanton, apoyo.GetIndexFuncion, auxHipotesis)
                        If Hipotesis.GetActivo Then
                            editable = punto.GetCamposApoyoEspecial
                            ' Cases 0 and 1 add wind to the resolved tensions. Case 2 reduces
                            ' balanced and excess pulls by percentages. Case 3 computes break
                            ' combinations.
                            Select Case auxHipotesis

                                ' Each present side contributes three things: its tension resolved
                                ' into longitudinal and transverse parts, a wind term over half
                                ' its span, and a vertical load. The totals are then scaled by the
                                ' conductor count.
                                Case 0, 1  ' HIPOTESIS 1 POSTEWIN

                                    ' The back side counts only if the point has a conductor there
                                    ' and the support has a left catenary, which supplies the
                                    ' canton for the ruling span.
                                    If editable.GetPosConductorAnterior <> -1 AndAlso Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorAnterior)
                                        ' Function index 0 takes GetNumConductoresFase as the
                                        ' conductor count; any other cable counts once.
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            NumConductores = datosGenerales.GetNumConductoresFase
                                        Else
                                            NumConductores = 1
                                        End If
                                        ' Cos and Sin work in radians, so the stored angle is
                                        ' converted first.
                                        Angulo = GradosARadianes(editable.GetAnguloAnteriorSex, True)
                                        catenaria = apoyo.GetCatenariaIZQ(-2)
                                        vaa = editable.GetVanoAnterior

                                        ' Tension for this span under the case's temperature, wind
                                        ' and ice factors, using the ruling span of the canton the
                                        ' catenary points at; the same call shape repeats for
                                        ' every side and case.
                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoAnterior,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelAnterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))

                                        ' Wind load per unit length, with the conductor's ice
                                        ' scaled by the case's ice factor and the result scaled by
                                        ' its wind factor.
                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton) * Hipotesis.GetHielo) * Hipotesis.GetViento
                                        ' This side assigns rather than adds, which gives the same
                                        ' result here because the totals were cleared at the start
                                        ' of the point.
                                        EsfuerzoL = TenseAux * Cos(Angulo)
                                        EsfuerzoT = TenseAux * Sin(Angulo)
                                        ' Since cos(a+π/2) = -sin(a) and sin(a+π/2) = cos(a), Spv
                                        ' is the half-span wind load times |sin a| and Spc the
                                        ' same times |cos a|. At a = 0 with a span of 100 and wind
                                        ' 2, Spv = 0 and Spc = 100.
                                        Spv = Abs((vaa / 2) * vc * Cos(Angulo + PI / 2))
                                        Spc = Abs((vaa / 2) * vc * Sin(Angulo + PI / 2))
                                        ' Vertical load is weight per length over half the span,
                                        ' plus the tension times the slope. A zero span makes the
                                        ' Double division give Infinity or NaN rather than throw.
                                        EsfuerzoV = conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoAnterior / 2) + TenseAux * (editable.GetDesnivelAnterior / editable.GetVanoAnterior)


                                    End If

                                    ' Front side: same formulas, added onto the back side's
                                    ' values.
                                    If editable.GetposConductorPosterior <> -1 AndAlso Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetposConductorPosterior)
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            NumConductores = datosGenerales.GetNumConductoresFase
                                        Else
                                            NumConductores = 1
                                        End If
                                        Angulo = GradosARadianes(editable.GetAnguloPosteriorSex, True)
                                        catenaria = apoyo.GetCatenariaDER(-2)
                                        vaa = editable.GetVanoPosterior

                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoPosterior,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelPosterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))

                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton) * Hipotesis.GetHielo) * Hipotesis.GetViento
                                        EsfuerzoL += TenseAux * Cos(Angulo)
                                        EsfuerzoT += TenseAux * Sin(Angulo)
                                        Spv += Abs((vaa / 2) * vc * Cos(Angulo + PI / 2))
                                        Spc += Abs(vaa / 2 * vc * Sin(Angulo + PI / 2))
                                        EsfuerzoV += conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoPosterior / 2) + TenseAux * (editable.GetDesnivelPosterior / editable.GetVanoPosterior)


                                    End If

                                    ' The branch conductor has no catenary check of its own; its
                                    ' ruling span comes from the left catenary's canton when one
                                    ' exists, otherwise from the right one.
                                    If editable.GetPosConductorDerivacion <> -1 Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorDerivacion)
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            NumConductores = datosGenerales.GetNumConductoresFase
                                        Else
                                            NumConductores = 1
                                        End If
                                        Angulo = GradosARadianes(editable.GetAnguloDerivacionSex, True)
                                        vaa = editable.GetVanoDerivacion
                                        If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                            catenaria = apoyo.GetCatenariaIZQ(-2)
                                        Else
                                            catenaria = apoyo.GetCatenariaDER(-2)
                                        End If
                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoDerivacion,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelDerivacion, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))


                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton) * Hipotesis.GetHielo) * Hipotesis.GetViento
                                        EsfuerzoL += TenseAux * Cos(Angulo)
                                        EsfuerzoT += TenseAux * Sin(Angulo)
                                        Spv += Abs((vaa / 2) * vc * Cos(Angulo + PI / 2))
                                        Spc += Abs((vaa / 2) * vc * Sin(Angulo + PI / 2))
                                        EsfuerzoV += conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoDerivacion / 2) + TenseAux * (editable.GetDesnivelDerivacion / editable.GetVanoDerivacion)

                                    End If

                                    ' Wind terms are added away from zero so they grow the
                                    ' magnitude: L = -300 with Spv = 20 gives -320, and L = 300
                                    ' gives 320.
                                    If EsfuerzoL >= 0 Then
                                        EsfuerzoL += Spv
                                    Else
                                        EsfuerzoL -= Spv
                                    End If
                                    If EsfuerzoT >= 0 Then
                                        EsfuerzoT += Spc
                                    Else
                                        EsfuerzoT -= Spc
                                    End If

                                    ' NumConductores holds the value from the last side that ran
                                    ' (branch, else front, else back), and that single factor
                                    ' scales all three totals; with no side present the totals are
                                    ' zero regardless.
                                    EsfuerzoL = NumConductores * EsfuerzoL
                                    EsfuerzoT = NumConductores * EsfuerzoT
                                    EsfuerzoV = NumConductores * EsfuerzoV

                                ' Unbalanced pull: the sides' tension components are summed
                                ' separately by sign, then the balanced part and the excess get
                                ' different percentage factors. Wind does not enter this case.
                                Case 2  ' HIPOTESIS 3 POSTEWIN
                                    FuerzaTrabajoTransversalIzq1 = 0
                                    FuerzaTrabajoTransversalDer = 0
                                    FuerzaTrabajoVerticalIzq1 = 0
                                    FuerzaTrabajoVerticalDer = 0
                                    ' The second set of factors is looked up with function index 3
                                    ' fixed, independent of the support's own function; its
                                    ' percentages become Noroca below.
                                    hipotesisAux = ObtenerCondicionHipotesis(IndexCanton, 3, auxHipotesis)

                                    If editable.GetPosConductorAnterior <> -1 AndAlso Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorAnterior)
                                        Angulo = GradosARadianes(editable.GetAnguloAnteriorSex, True)
                                        catenaria = apoyo.GetCatenariaIZQ(-2)
                                        ' i keeps the cable function of the last processed side
                                        ' and later chooses between the conductor and HT
                                        ' percentages.
                                        i = conductor.GetIndexFuncionCable
                                        If i = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1

                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoAnterior,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelAnterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))

                                        ' Positive longitudinal components go to the Izq1
                                        ' accumulator and zero or negative ones to the Der
                                        ' accumulator, whatever side they came from. Despite the
                                        ' Transversal names, these hold the cosine parts.
                                        EsfuerzoL = TenseAux * Cos(Angulo)
                                        If EsfuerzoL > 0 Then
                                            FuerzaTrabajoTransversalIzq1 = EsfuerzoL
                                        Else
                                            FuerzaTrabajoTransversalDer = EsfuerzoL
                                        End If
                                        ' Transverse (sine) components are split by sign the same
                                        ' way into the two Vertical accumulators.
                                        EsfuerzoT = TenseAux * Sin(Angulo)
                                        If EsfuerzoT > 0 Then
                                            FuerzaTrabajoVerticalIzq1 = EsfuerzoT
                                        Else
                                            FuerzaTrabajoVerticalDer = EsfuerzoT
                                        End If
                                        ' Vertical load has the same form as in cases 0 and 1 and
                                        ' is summed over the sides with no sign split.
                                        EsfuerzoV = conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoAnterior / 2) + TenseAux * (editable.GetDesnivelAnterior / editable.GetVanoAnterior)

                                    End If

                                    ' Front side repeats the sign split, adding to whatever the
                                    ' back side left in the accumulators.
                                    If editable.GetposConductorPosterior <> -1 AndAlso Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetposConductorPosterior)
                                        Angulo = GradosARadianes(editable.GetAnguloPosteriorSex, True)
                                        catenaria = apoyo.GetCatenariaDER(-2)
                                        i = conductor.GetIndexFuncionCable
                                        If i = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1

                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoPosterior,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelPosterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))

                                        EsfuerzoL = TenseAux * Cos(Angulo)
                                        If EsfuerzoL > 0 Then
                                            FuerzaTrabajoTransversalIzq1 += EsfuerzoL
                                        Else
                                            FuerzaTrabajoTransversalDer += EsfuerzoL
                                        End If
                                        EsfuerzoT = TenseAux * Sin(Angulo)
                                        If EsfuerzoT > 0 Then
                                            FuerzaTrabajoVerticalIzq1 += EsfuerzoT
                                        Else
                                            FuerzaTrabajoVerticalDer += EsfuerzoT
                                        End If
                                        EsfuerzoV += conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoPosterior / 2) + TenseAux * (editable.GetDesnivelPosterior / editable.GetVanoPosterior)


                                    End If

                                    ' Branch side repeats the sign split; its canton comes from
                                    ' the left catenary when one is present.
                                    If editable.GetPosConductorDerivacion <> -1 Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorDerivacion)
                                        Angulo = GradosARadianes(editable.GetAnguloDerivacionSex, True)
                                        i = conductor.GetIndexFuncionCable
                                        If i = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1
                                        If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                            catenaria = apoyo.GetCatenariaIZQ(-2)
                                        Else
                                            catenaria = apoyo.GetCatenariaDER(-2)
                                        End If

                                        TenseAux = CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                 Hipotesis.GetHielo, IndexCanton, editable.GetVanoDerivacion,
                                                                 ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                 editable.GetDesnivelDerivacion, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))

                                        EsfuerzoL = TenseAux * Cos(Angulo)
                                        If EsfuerzoL > 0 Then
                                            FuerzaTrabajoTransversalIzq1 += EsfuerzoL
                                        Else
                                            FuerzaTrabajoTransversalDer += EsfuerzoL
                                        End If
                                        EsfuerzoT = TenseAux * Sin(Angulo)
                                        If EsfuerzoT > 0 Then
                                            FuerzaTrabajoVerticalIzq1 += EsfuerzoT
                                        Else
                                            FuerzaTrabajoVerticalDer += EsfuerzoT
                                        End If
                                        EsfuerzoV += conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoDerivacion / 2) + TenseAux * (editable.GetDesnivelDerivacion / editable.GetVanoDerivacion)

                                    End If
                                    ' Taking magnitudes makes both accumulators non-negative, so
                                    ' the smaller one and their difference can be compared
                                    ' directly.
                                    FuerzaTrabajoTransversalIzq1 = Abs(FuerzaTrabajoTransversalIzq1)
                                    FuerzaTrabajoTransversalDer = Abs(FuerzaTrabajoTransversalDer)
                                    FuerzaTrabajoVerticalIzq1 = Abs(FuerzaTrabajoVerticalIzq1)
                                    FuerzaTrabajoVerticalDer = Abs(FuerzaTrabajoVerticalDer)

                                    ' Percentages are stored as whole numbers and divided by 100.
                                    ' When i = 0, GetCond is read from both hypotheses; for any
                                    ' other cable, GetHT is read.
                                    If i = 0 Then
                                        Beta = Hipotesis.GetCond / 100
                                        Noroca = hipotesisAux.GetCond / 100
                                    Else
                                        Beta = Hipotesis.GetHT / 100
                                        Noroca = hipotesisAux.GetHT / 100
                                    End If

                                    ' The smaller of the two opposing pulls is scaled by Beta, and
                                    ' the excess by Noroca. Pulls of 1000 and 800 with Beta 0.15
                                    ' and Noroca 0.5 give 800×0.15 + 200×0.5 = 220.
                                    If FuerzaTrabajoTransversalIzq1 < FuerzaTrabajoTransversalDer Then
                                        EsfuerzoL = FuerzaTrabajoTransversalIzq1 * Beta
                                    Else
                                        EsfuerzoL = FuerzaTrabajoTransversalDer * Beta
                                    End If
                                    EsfuerzoL += Abs(FuerzaTrabajoTransversalDer - FuerzaTrabajoTransversalIzq1) * Noroca
                                    ' Same smaller-plus-excess rule for the transverse
                                    ' accumulators.
                                    If FuerzaTrabajoVerticalIzq1 < FuerzaTrabajoVerticalDer Then
                                        EsfuerzoT = FuerzaTrabajoVerticalIzq1 * Beta
                                    Else
                                        EsfuerzoT = FuerzaTrabajoVerticalDer * Beta
                                    End If
                                    EsfuerzoT = EsfuerzoT + Abs(FuerzaTrabajoVerticalDer - FuerzaTrabajoVerticalIzq1) * Noroca
                                    ' All three totals are scaled by the conductor count of the
                                    ' last side that ran, as in cases 0 and 1.
                                    EsfuerzoL = NumConductores * EsfuerzoL
                                    EsfuerzoT = NumConductores * EsfuerzoT
                                    EsfuerzoV = NumConductores * EsfuerzoV

                                ' Break case: per-side loads are computed with tension reduced by
                                ' a percentage. Each break slot then gets either the full sum or
                                ' the sum without one side.
                                Case 3    ' HIPOTESIS 4 POSTEWIN
                                    ' ReDim without Preserve gives a fresh three-flag array, all
                                    ' False, for each point: index 0 for back, 1 for front, 2 for
                                    ' branch.
                                    ReDim Rotura(2)
                                    ' Called with the same arguments as the lookup just before the
                                    ' Select.
                                    Hipotesis = ObtenerCondicionHipotesis(IndexCanton, apoyo.GetIndexFuncion, auxHipotesis)

                                    NumConductores = datosGenerales.GetNumConductoresFase
                                    ' Tension reduction percentages: one for function index 0, one
                                    ' for any other cable, chosen per side below.
                                    Dim BetaFactorCond As Double = Hipotesis.GetCond / 100
                                    Dim BetaFactorHt As Double = Hipotesis.GetHT / 100
                                    s = 0

                                    FuerzaLongitudinalIzq = 0
                                    FuerzaLongitudinalDer = 0
                                    FuerzaLongitudinalDer1 = 0
                                    FuerzaTransversalIzq = 0
                                    FuerzaTransversalDer = 0
                                    FuerzaTransversalDer1 = 0
                                    SobreCargaIzq = 0
                                    SobreCargaDer = 0
                                    SobreCargaDer1 = 0
                                    ' cantidadRotura is the last valid index, so the loop below
                                    ' visits every slot; an empty array gives -1 and no slot is
                                    ' written.
                                    cantidadRotura = UBound(punto.GetCamposApoyoEspecial.GetEsfuerzosRotura)

                                    ' s counts the point's conductor positions and equals the
                                    ' number of True flags. The flags ignore catenary presence, so
                                    ' a side flagged here but skipped below for lack of a catenary
                                    ' contributes zero, and its break slot equals the full sum.
                                    If editable.GetPosConductorAnterior <> -1 Then
                                        Rotura(0) = True
                                        s += 1
                                    End If

                                    If editable.GetposConductorPosterior <> -1 Then
                                        Rotura(1) = True
                                        s += 1
                                    End If

                                    If editable.GetPosConductorDerivacion <> -1 Then
                                        Rotura(2) = True
                                        s += 1
                                    End If

                                    If editable.GetPosConductorAnterior <> -1 AndAlso Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorAnterior)
                                        Angulo = GradosARadianes(editable.GetAnguloAnteriorSex, True)
                                        catenaria = apoyo.GetCatenariaIZQ(-2)
                                        vaa = editable.GetVanoAnterior
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            ' The tension is multiplied by the percentage for this
                                            ' cable type, and the scaled tension also feeds the
                                            ' slope term of the vertical load.
                                            TenseAux = BetaFactorCond * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                                      Hipotesis.GetHielo, IndexCanton, editable.GetVanoAnterior,
                                                                                      ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                                      editable.GetDesnivelAnterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        Else
                                            TenseAux = BetaFactorHt * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                                    Hipotesis.GetHielo, IndexCanton, editable.GetVanoAnterior,
                                                                                    ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                                    editable.GetDesnivelAnterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        End If

                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton))
                                        ' Longitudinal and transverse loads include the conductor
                                        ' count, unlike the vertical load two lines below.
                                        If conductor.GetIndexFuncionCable = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1
                                        FuerzaLongitudinalIzq = NumConductores * TenseAux * Cos(Angulo)
                                        FuerzaTransversalIzq = NumConductores * TenseAux * Sin(Angulo)
                                        ' Vertical load for the back side: weight over half the
                                        ' span plus scaled tension times slope, not multiplied by
                                        ' NumConductores.
                                        SobreCargaIzq = conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoAnterior / 2) + TenseAux * (editable.GetDesnivelAnterior / editable.GetVanoAnterior)

                                    End If
                                    ' Front side: same computation into the Der fields.
                                    If editable.GetposConductorPosterior <> -1 AndAlso Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                                        conductor = listadoConductoresEnLinea(editable.GetposConductorPosterior)
                                        Angulo = GradosARadianes(editable.GetAnguloPosteriorSex, True)
                                        catenaria = apoyo.GetCatenariaDER(-2)
                                        vaa = editable.GetVanoPosterior
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            TenseAux = BetaFactorCond * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                                      Hipotesis.GetHielo, IndexCanton, editable.GetVanoPosterior,
                                                                                      ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                                      editable.GetDesnivelPosterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        Else
                                            TenseAux = BetaFactorHt * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento,
                                                                                    Hipotesis.GetHielo, IndexCanton, editable.GetVanoPosterior,
                                                                                    ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion,
                                                                                    editable.GetDesnivelPosterior, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        End If

                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton))
                                        If conductor.GetIndexFuncionCable = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1
                                        FuerzaLongitudinalDer = NumConductores * TenseAux * Cos(Angulo)
                                        FuerzaTransversalDer = NumConductores * TenseAux * Sin(Angulo)
                                        SobreCargaDer = conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoPosterior / 2) + TenseAux * (editable.GetDesnivelPosterior / editable.GetVanoPosterior)

                                    End If

                                    ' Branch side: same computation into the Der1 fields, with the
                                    ' canton taken from the left catenary when it exists.
                                    If editable.GetPosConductorDerivacion <> -1 Then
                                        conductor = listadoConductoresEnLinea(editable.GetPosConductorDerivacion)
                                        Angulo = GradosARadianes(editable.GetAnguloDerivacionSex, True)
                                        vaa = editable.GetVanoDerivacion
                                        If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                            catenaria = apoyo.GetCatenariaIZQ(-2)
                                        Else
                                            catenaria = apoyo.GetCatenariaDER(-2)
                                        End If
                                        If conductor.GetIndexFuncionCable = 0 Then NumConductores = datosGenerales.GetNumConductoresFase Else NumConductores = 1
                                        If conductor.GetIndexFuncionCable = 0 Then
                                            TenseAux = BetaFactorCond * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento, Hipotesis.GetHielo, IndexCanton, editable.GetVanoDerivacion, ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion, editable.GetDesnivelDerivacion, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        Else
                                            TenseAux = BetaFactorHt * CalcularTense(Hipotesis.GetTemperatura, Hipotesis.GetViento, Hipotesis.GetHielo, IndexCanton, editable.GetVanoDerivacion, ListadoCantones.Item(catenaria.GetPosicionCanton).GetVanoRegulacion, editable.GetDesnivelDerivacion, conductor, AutoRotura, ListadoCantones.Item(catenaria.GetPosicionCanton))
                                        End If


                                        vc = conductor.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento, conductor.CalcularHielo(IndexCanton))
                                        FuerzaLongitudinalDer1 = NumConductores * TenseAux * Cos(Angulo)
                                        FuerzaTransversalDer1 = NumConductores * TenseAux * Sin(Angulo)
                                        SobreCargaDer1 = conductor.CalcularSobreCarga(0, conductor.CalcularHielo(IndexCanton), IndexCanton) * (editable.GetVanoDerivacion / 2) + TenseAux * (editable.GetDesnivelDerivacion / editable.GetVanoDerivacion)
                                    End If

                                    ' indiceRotura restarts for each point and walks the three
                                    ' flags as this point's break slots are filled.
                                    indiceRotura = 0
                                    ' Example: take a point with back and front conductors (s =
                                    ' 2), posConductor = 4 and slots 0–5. Slots 0–3 get the full
                                    ' sum. Slot 4 drops the back side (front + branch), and slot 5
                                    ' drops the front side (back + branch).
                                    For j = 0 To cantidadRotura
                                        esfuerzoRoturaAux = New CEsfuerzos
                                        ' Slots outside this point's window, from posConductor to
                                        ' posConductor + s - 1, carry the total of all three sides
                                        ' with nothing removed.
                                        If j < posConductor Or j > posConductor + s - 1 Then

                                            esfuerzoRoturaAux.SetEsfuerzoLongitudinal(FuerzaLongitudinalIzq + FuerzaLongitudinalDer + FuerzaLongitudinalDer1)
                                            esfuerzoRoturaAux.SetEsfuerzoTransversal(FuerzaTransversalIzq + FuerzaTransversalDer + FuerzaTransversalDer1)
                                            esfuerzoRoturaAux.SetEsfuerzoVertical(SobreCargaIzq + SobreCargaDer + SobreCargaDer1)

                                        Else

                                            ' Skips sides with no conductor. The window has
                                            ' exactly s slots and s flags are True, so each
                                            ' in-window slot lands on a flagged index between 0
                                            ' and 2.
                                            While Not (Rotura(indiceRotura))
                                                indiceRotura += 1
                                            End While

                                            ' The broken side's terms are left out of the sum.
                                            If indiceRotura = 0 Then
                                                esfuerzoRoturaAux.SetEsfuerzoLongitudinal(FuerzaLongitudinalDer + FuerzaLongitudinalDer1)
                                                esfuerzoRoturaAux.SetEsfuerzoTransversal(FuerzaTransversalDer + FuerzaTransversalDer1)
                                                esfuerzoRoturaAux.SetEsfuerzoVertical(SobreCargaDer + SobreCargaDer1)
                                            ElseIf indiceRotura = 1 Then
                                                esfuerzoRoturaAux.SetEsfuerzoLongitudinal(FuerzaLongitudinalIzq + FuerzaLongitudinalDer1)
                                                esfuerzoRoturaAux.SetEsfuerzoTransversal(FuerzaTransversalIzq + FuerzaTransversalDer1)
                                                esfuerzoRoturaAux.SetEsfuerzoVertical(SobreCargaIzq + SobreCargaDer1)
                                            ElseIf indiceRotura = 2 Then
                                                esfuerzoRoturaAux.SetEsfuerzoLongitudinal(FuerzaLongitudinalIzq + FuerzaLongitudinalDer)
                                                esfuerzoRoturaAux.SetEsfuerzoTransversal(FuerzaTransversalIzq + FuerzaTransversalDer)
                                                esfuerzoRoturaAux.SetEsfuerzoVertical(SobreCargaIzq + SobreCargaDer)
                                            End If
                                            indiceRotura += 1

                                        End If
                                        ' A new CEsfuerzos is placed in slot j every time, so no
                                        ' two slots share an object.
                                        punto.GetCamposApoyoEspecial().GetEsfuerzosRotura()(j) = esfuerzoRoturaAux
                                    Next

                                    ' The next point's window starts right after this one's, so
                                    ' each conductor of the support gets its own break slot across
                                    ' points.
                                    posConductor += s

                            End Select
                        End If
                        ' Stores the totals in the point's effort entry for the current case
                        ' index; this runs whether or not the case is active.
                        punto.GetEsfuerzos()(auxHipotesis).SetEsfuerzoLongitudinal(EsfuerzoL)
                        punto.GetEsfuerzos()(auxHipotesis).SetEsfuerzoTransversal(EsfuerzoT)
                        punto.GetEsfuerzos()(auxHipotesis).SetEsfuerzoVertical(EsfuerzoV)

                    Next
                Next
            End Sub

#End Region

        End Class

End Module
