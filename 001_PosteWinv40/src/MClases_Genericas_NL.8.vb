Imports System.Math
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas

Partial Public Module MClases_Genericas_NL
    Partial Public Class CGeneralNL
        Inherits CGeneral

        ''' <summary>
        ''' Gets the total tension T2 under the final load and temperature once the conductor has
        ''' crept at the creep climate state: creep strain from state (T1, epsilon1), then the
        ''' crossing of the elastic line with the stress-strain curve, then the final strain on that
        ''' line. Returns T2, or -1 when T1 is -1 or a solve fails to converge; T3int and T3ext
        ''' receive the inner and outer shares.
        ''' </summary>
        Private Function ResolverEcuacionCambioCondicionesFluencia(ByVal T1 As Double, ByVal epsilon1 As Double, ByRef condClimaCreep As CCondicionClimaNL, ByRef conductorNL As CConductorNL, ByVal sobreCargaInicial As Double, ByVal temperaturaInicial As Double, ByVal sobreCargaFinal As Double, ByVal temperaturaFinal As Double, ByVal vanoRegulacion As Double, ByRef T3int As Double, ByRef T3ext As Double) As Double
            ' Decides the return value at the end; each stage resets it before its own secant run,
            ' so it reflects only the last solve that ran.
            Dim encontradoValor As Boolean = False
            Dim T2 As Double = -1
            Dim coefEsfExt As Double()
            Dim coefEsfInt As Double()
            Dim coefFluExt As Double()
            Dim coefFluInt As Double()
            Dim pendiente As Double
            Dim ordenada As Double
            Dim raiz As Double
            Dim coefDilExt As Double
            Dim coefDilInt As Double
            Dim moduloExt As Double
            Dim moduloInt As Double
            Dim epsilonFluenciaAnt As Double
            Dim epsilonFluencia As Double
            Dim epsilonCurvaAnt As Double
            Dim epsilonCurva As Double
            Dim epsilon2Ant As Double
            Dim epsilon2 As Double
            Dim DeltaAuxZero As Double
            Dim DeltaFluenciaParcial As Double
            Dim EncontradoValorEcuacionCambioCondicionesHC As Boolean
            Dim tolerancia As Double
            Dim ContadorNewton As Integer
            Dim sobrecargaMax As Double
            Dim fvc As Double
            Dim tensionFinal As Double
            Dim tensionCurva As Double
            Dim temperaturaCreep As Double
            Dim Aux As Double
            Dim Aux2 As Double
            Dim tensionFluenciaExt As Double
            Dim tensionFluenciaInt As Double
            Dim conductor As CConductorNL
            ' -1 is the failure value these solvers return, so a T1 of -1 skips every stage and
            ' comes back out as -1.
            If T1 <> -1 Then
                ' The loads are ByVal, so turning them into daN/m here does not change the
                ' caller's values.
                sobreCargaInicial = PasarKGPorMetrosADaNPorMetros(sobreCargaInicial)
                sobreCargaFinal = PasarKGPorMetrosADaNPorMetros(sobreCargaFinal)
                conductor = conductorNL
                ContadorNewton = 0
                ' Compared against the change between successive secant roots, which are strains
                ' in percent.
                tolerancia = 0.00000001
                ' Strains are in percent, so expansion is scaled up and moduli down: an expansion
                ' coefficient of 23e-6 per degree becomes 0.0023 % per degree, and a modulus of
                ' 7000 becomes 70 per percent of strain.
                coefDilExt = conductor.GetHilosExt_CoefDilTerm() * 100
                coefDilInt = conductor.GetHilosInt_CoefDilTerm() * 100
                moduloExt = conductor.GetHilosExt_ModuloElast() / 100
                moduloInt = conductor.GetHilosInt_ModuloElast() / 100
                ' Load acting in the creep state, worked out by the conductor from the creep
                ' climate and the configured cut-off diameter; every later length taken at the
                ' creep state uses this load with the creep tension fvc.
                sobrecargaMax = PasarKGPorMetrosADaNPorMetros(conductor.CalcularSobreCarga(CDbl(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable()), condClimaCreep, True))
                temperaturaCreep = condClimaCreep.GetTemperatura()
                ' Each array is read at indices 0 to 4 as a fourth-degree polynomial in mechanical
                ' strain, so each needs at least five entries; the ext arrays belong to the outer
                ' wires and the int arrays to the inner ones.
                coefEsfExt = conductor.GetHilosExt_EsfDef_A()
                coefEsfInt = conductor.GetHilosInt_EsfDef_B()
                coefFluExt = conductor.GetHilosExt_Fluencia_C()
                coefFluInt = conductor.GetHilosInt_Fluencia_D()

                ' fluencia en las condiciones de creep
                EncontradoValorEcuacionCambioCondicionesHC = False
                ' Upward search for a strain where the residual is negative, starting at 1 % and
                ' climbing by whole percent.
                epsilonFluenciaAnt = 1
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    ' Kept 0.01 below the current trial, so when the climb ends it already holds
                    ' the first point of the downward walk.
                    epsilonFluencia = epsilonFluenciaAnt - 0.01
                    ' Removes the thermal strain between the creep temperature and the curves'
                    ' reference temperature: strain 0.3, coefficient 0.0023 and a creep
                    ' temperature 5 degrees under the reference give 0.3 + 0.0115 = 0.3115.
                    Aux = epsilonFluenciaAnt - coefDilExt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    Aux2 = epsilonFluenciaAnt - coefDilInt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    ' Tension the crept conductor carries at this strain: the cross-section times
                    ' the sum of both layers' creep polynomials.
                    fvc = conductor.GetSeccion() * (coefFluExt(0) + coefFluExt(1) * Aux + coefFluExt(2) * Aux ^ 2 + coefFluExt(3) * Aux ^ 3 + coefFluExt(4) * Aux ^ 4 + coefFluInt(0) + coefFluInt(1) * Aux2 + coefFluInt(2) * Aux2 ^ 2 + coefFluInt(3) * Aux2 ^ 3 + coefFluInt(4) * Aux2 ^ 4)
                    ' Residual = span length at the creep state minus span length at state 1
                    ' stretched by (strain − epsilon1)/100; with w 1, span 300 and T 1000 the
                    ' length term is 2000·sinh(0.15) ≈ 301.13.
                    DeltaAuxZero = 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) _
                                   - 2 * T1 / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * T1)) * (1 + (epsilonFluenciaAnt - epsilon1) / 100)
                    ' The first negative residual marks the upper end of the bracket.
                    If DeltaAuxZero < 0 Then
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    Else
                        epsilonFluenciaAnt += 1
                    End If
                Loop
                ' Walks down 0.01 at a time from just under the upper end until the residual's
                ' sign changes.
                EncontradoValorEcuacionCambioCondicionesHC = False
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    Aux = epsilonFluencia - coefDilExt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    Aux2 = epsilonFluencia - coefDilInt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    fvc = conductor.GetSeccion() * (coefFluExt(0) + coefFluExt(1) * Aux + coefFluExt(2) * Aux ^ 2 + coefFluExt(3) * Aux ^ 3 + coefFluExt(4) * Aux ^ 4 + coefFluInt(0) + coefFluInt(1) * Aux2 + coefFluInt(2) * Aux2 ^ 2 + coefFluInt(3) * Aux2 ^ 3 + coefFluInt(4) * Aux2 ^ 4)
                    DeltaFluenciaParcial = 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) _
                                           - 2 * T1 / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * T1)) * (1 + (epsilonFluencia - epsilon1) / 100)
                    ' Sign returns 0 for an exact zero, which also counts as a change and ends the
                    ' walk; the last matching point then stays in epsilonFluenciaAnt and the first
                    ' differing one in epsilonFluencia.
                    If Sign(DeltaAuxZero) = Sign(DeltaFluenciaParcial) Then
                        epsilonFluenciaAnt = epsilonFluencia
                        DeltaAuxZero = DeltaFluenciaParcial
                        epsilonFluencia -= 0.01
                    Else
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    End If
                Loop
                ' Re-evaluates the residual at the upper end of the bracket so that DeltaAuxZero
                ' and epsilonFluenciaAnt describe the same point before the secant starts.
                Aux = epsilonFluenciaAnt - coefDilExt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                Aux2 = epsilonFluenciaAnt - coefDilInt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                fvc = conductor.GetSeccion() * (coefFluExt(0) + coefFluExt(1) * Aux + coefFluExt(2) * Aux ^ 2 + coefFluExt(3) * Aux ^ 3 + coefFluExt(4) * Aux ^ 4 + coefFluInt(0) + coefFluInt(1) * Aux2 + coefFluInt(2) * Aux2 ^ 2 + coefFluInt(3) * Aux2 ^ 3 + coefFluInt(4) * Aux2 ^ 4)
                DeltaAuxZero = 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) _
                               - 2 * T1 / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * T1)) * (1 + (epsilonFluenciaAnt - epsilon1) / 100)
                ' Método de la Secante
                ContadorNewton = 0
                ' Secant iterations capped at 100; if the cap is reached without convergence
                ' encontradoValor stays False and the method returns -1.
                Do Until encontradoValor OrElse ContadorNewton >= 100
                    Aux = epsilonFluencia - coefDilExt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    Aux2 = epsilonFluencia - coefDilInt * (temperaturaCreep - conductor.GetTemperaturaReferencia())
                    fvc = conductor.GetSeccion() * (coefFluExt(0) + coefFluExt(1) * Aux + coefFluExt(2) * Aux ^ 2 + coefFluExt(3) * Aux ^ 3 + coefFluExt(4) * Aux ^ 4 + coefFluInt(0) + coefFluInt(1) * Aux2 + coefFluInt(2) * Aux2 ^ 2 + coefFluInt(3) * Aux2 ^ 3 + coefFluInt(4) * Aux2 ^ 4)
                    DeltaFluenciaParcial = 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) _
                                           - 2 * T1 / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * T1)) * (1 + (epsilonFluencia - epsilon1) / 100)
                    ' Line through the two last points, then its zero: points (1.38, −0.2) and
                    ' (1.37, 0.3) give slope −50, intercept 68.8 and root 1.376.
                    pendiente = (DeltaAuxZero - DeltaFluenciaParcial) / (epsilonFluenciaAnt - epsilonFluencia)
                    ordenada = DeltaFluenciaParcial - pendiente * epsilonFluencia
                    raiz = -ordenada / pendiente
                    ' If the slope comes out zero the root is infinite or NaN, this test fails,
                    ' and the loop runs out its 100 steps.
                    If Abs(epsilonFluencia - raiz) < tolerancia Then
                        encontradoValor = True
                        ' Splits the creep tension between layers using each layer's own
                        ' polynomial at the last evaluated strain; the two shares add up to fvc
                        ' and later anchor the per-layer final tensions.
                        tensionFluenciaInt = conductor.GetSeccion() * (coefFluInt(0) + coefFluInt(1) * Aux2 + coefFluInt(2) * Aux2 ^ 2 + coefFluInt(3) * Aux2 ^ 3 + coefFluInt(4) * Aux2 ^ 4)
                        tensionFluenciaExt = conductor.GetSeccion() * (coefFluExt(0) + coefFluExt(1) * Aux + coefFluExt(2) * Aux ^ 2 + coefFluExt(3) * Aux ^ 3 + coefFluExt(4) * Aux ^ 4)
                    Else
                        ' The newest point replaces the older one, so each step uses the two most
                        ' recent evaluations.
                        epsilonFluenciaAnt = epsilonFluencia
                        epsilonFluencia = raiz
                        DeltaAuxZero = DeltaFluenciaParcial
                        ContadorNewton += 1
                    End If
                Loop
                ' Stage 2: strain at which the elastic line from the creep point meets the
                ' stress-strain curve at the final temperature.
                If encontradoValor Then
                    ' deformación según la curva esfuerzo-deformación a la temperatura final
                    EncontradoValorEcuacionCambioCondicionesHC = False
                    epsilonCurvaAnt = 1
                    Do Until EncontradoValorEcuacionCambioCondicionesHC
                        epsilonCurva = epsilonCurvaAnt - 0.01
                        ' The stress-strain curves are read at the final temperature relative to
                        ' the reference temperature, not at the creep temperature.
                        Aux = epsilonCurvaAnt - coefDilExt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        Aux2 = epsilonCurvaAnt - coefDilInt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        ' Residual = curve tension minus elastic-line tension; the line goes
                        ' through (epsilonFluencia, fvc) with slope section·(moduloExt +
                        ' moduloInt) and shifts with the thermal strain between creep and final
                        ' temperatures, so at epsilonFluencia with equal temperatures it gives
                        ' exactly fvc.
                        DeltaAuxZero = conductor.GetSeccion() * (coefEsfExt(0) + coefEsfExt(1) * Aux + coefEsfExt(2) * Aux ^ 2 + coefEsfExt(3) * Aux ^ 3 + coefEsfExt(4) * Aux ^ 4 + coefEsfInt(0) + coefEsfInt(1) * Aux2 + coefEsfInt(2) * Aux2 ^ 2 + coefEsfInt(3) * Aux2 ^ 3 + coefEsfInt(4) * Aux2 ^ 4) _
                                       - conductor.GetSeccion() * (moduloExt * (epsilonCurvaAnt - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilonCurvaAnt - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                        ' Same upward bracket search as the creep stage, starting again at 1 %.
                        If DeltaAuxZero < 0 Then
                            EncontradoValorEcuacionCambioCondicionesHC = True
                        Else
                            epsilonCurvaAnt += 1
                        End If
                    Loop
                    EncontradoValorEcuacionCambioCondicionesHC = False
                    Do Until EncontradoValorEcuacionCambioCondicionesHC
                        Aux = epsilonCurva - coefDilExt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        Aux2 = epsilonCurva - coefDilInt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        DeltaFluenciaParcial = conductor.GetSeccion() * (coefEsfExt(0) + coefEsfExt(1) * Aux + coefEsfExt(2) * Aux ^ 2 + coefEsfExt(3) * Aux ^ 3 + coefEsfExt(4) * Aux ^ 4 + coefEsfInt(0) + coefEsfInt(1) * Aux2 + coefEsfInt(2) * Aux2 ^ 2 + coefEsfInt(3) * Aux2 ^ 3 + coefEsfInt(4) * Aux2 ^ 4) _
                                               - conductor.GetSeccion() * (moduloExt * (epsilonCurva - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilonCurva - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                        ' Stops at the first change of sign, leaving the bracket in
                        ' epsilonCurvaAnt and epsilonCurva.
                        If Sign(DeltaAuxZero) = Sign(DeltaFluenciaParcial) Then
                            epsilonCurvaAnt = epsilonCurva
                            DeltaAuxZero = DeltaFluenciaParcial
                            epsilonCurva -= 0.01
                        Else
                            EncontradoValorEcuacionCambioCondicionesHC = True
                        End If
                    Loop
                    Aux = epsilonCurvaAnt - coefDilExt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                    Aux2 = epsilonCurvaAnt - coefDilInt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                    ' Re-evaluates the residual at the upper bracket end before the secant uses
                    ' it.
                    DeltaAuxZero = conductor.GetSeccion() * (coefEsfExt(0) + coefEsfExt(1) * Aux + coefEsfExt(2) * Aux ^ 2 + coefEsfExt(3) * Aux ^ 3 + coefEsfExt(4) * Aux ^ 4 + coefEsfInt(0) + coefEsfInt(1) * Aux2 + coefEsfInt(2) * Aux2 ^ 2 + coefEsfInt(3) * Aux2 ^ 3 + coefEsfInt(4) * Aux2 ^ 4) _
                                   - conductor.GetSeccion() * (moduloExt * (epsilonCurvaAnt - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilonCurvaAnt - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                    ' Cleared because the creep stage left it True; from here it reports only this
                    ' stage.
                    encontradoValor = False
                    ContadorNewton = 0
                    Do Until encontradoValor OrElse ContadorNewton >= 100
                        Aux = epsilonCurva - coefDilExt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        Aux2 = epsilonCurva - coefDilInt * (temperaturaFinal - conductor.GetTemperaturaReferencia())
                        DeltaFluenciaParcial = conductor.GetSeccion() * (coefEsfExt(0) + coefEsfExt(1) * Aux + coefEsfExt(2) * Aux ^ 2 + coefEsfExt(3) * Aux ^ 3 + coefEsfExt(4) * Aux ^ 4 + coefEsfInt(0) + coefEsfInt(1) * Aux2 + coefEsfInt(2) * Aux2 ^ 2 + coefEsfInt(3) * Aux2 ^ 3 + coefEsfInt(4) * Aux2 ^ 4) _
                                               - conductor.GetSeccion() * (moduloExt * (epsilonCurva - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilonCurva - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                        ' Same secant update as the creep stage.
                        pendiente = (DeltaAuxZero - DeltaFluenciaParcial) / (epsilonCurvaAnt - epsilonCurva)
                        ordenada = DeltaFluenciaParcial - pendiente * epsilonCurva
                        raiz = -ordenada / pendiente
                        If Abs(epsilonCurva - raiz) < tolerancia Then
                            encontradoValor = True
                        Else
                            epsilonCurvaAnt = epsilonCurva
                            epsilonCurva = raiz
                            DeltaAuxZero = DeltaFluenciaParcial
                            ContadorNewton += 1
                        End If
                    Loop
                    ' Elastic-line tension at the crossing, used only in the final comparison; it
                    ' is computed even when this stage did not converge, but it is not used in
                    ' that case.
                    tensionCurva = conductor.GetSeccion() * (moduloExt * (epsilonCurva - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilonCurva - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                    If encontradoValor Then
                        ' Calculo de T3
                        EncontradoValorEcuacionCambioCondicionesHC = False
                        ' Stage 3: the final strain epsilon2 on the elastic line under the final
                        ' load.
                        epsilon2Ant = 1
                        Do Until EncontradoValorEcuacionCambioCondicionesHC
                            epsilon2 = epsilon2Ant - 0.01
                            ' Elastic-line tension at the trial strain, anchored at the creep
                            ' point (epsilonFluencia, fvc).
                            tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2Ant - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilon2Ant - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                            ' Residual = span length under the final load at that tension minus
                            ' the creep-state length stretched by (epsilon2 −
                            ' epsilonFluencia)/100.
                            DeltaAuxZero = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                           - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2Ant - epsilonFluencia) / 100)
                            If DeltaAuxZero < 0 Then
                                EncontradoValorEcuacionCambioCondicionesHC = True
                            Else
                                epsilon2Ant += 1
                            End If
                        Loop
                        EncontradoValorEcuacionCambioCondicionesHC = False
                        Do Until EncontradoValorEcuacionCambioCondicionesHC
                            tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2 - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilon2 - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                            DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                   - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                            ' Ends the downward walk at the first sign change, as in the earlier
                            ' stages.
                            If Sign(DeltaAuxZero) = Sign(DeltaFluenciaParcial) Then
                                epsilon2Ant = epsilon2
                                DeltaAuxZero = DeltaFluenciaParcial
                                epsilon2 -= 0.01
                            Else
                                EncontradoValorEcuacionCambioCondicionesHC = True
                            End If
                        Loop
                        ' Recomputes the tension and residual at the upper bracket end so the
                        ' secant starts from a matched pair.
                        tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2Ant - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilon2Ant - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                        DeltaAuxZero = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                       - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2Ant - epsilonFluencia) / 100)
                        ' Cleared because stage 2 left it True.
                        encontradoValor = False
                        ContadorNewton = 0
                        Do Until encontradoValor OrElse ContadorNewton >= 100
                            tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2 - coefDilExt * (temperaturaFinal - temperaturaCreep)) + moduloInt * (epsilon2 - coefDilInt * (temperaturaFinal - temperaturaCreep)) + fvc / conductor.GetSeccion() - moduloExt * epsilonFluencia - moduloInt * epsilonFluencia)
                            DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                   - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                            pendiente = (DeltaAuxZero - DeltaFluenciaParcial) / (epsilon2Ant - epsilon2)
                            ordenada = DeltaFluenciaParcial - pendiente * epsilon2
                            raiz = -ordenada / pendiente
                            If Abs(epsilon2 - raiz) < tolerancia Then
                                ' Each share is the layer's modulus times its own thermally
                                ' shifted strain change from epsilonFluencia, added to that
                                ' layer's creep share; since the creep shares add up to fvc, T3int
                                ' + T3ext equals tensionFinal.
                                T3int = conductor.GetSeccion() * (moduloInt * (epsilon2 - coefDilInt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaInt / conductor.GetSeccion() - moduloInt * epsilonFluencia)
                                T3ext = conductor.GetSeccion() * (moduloExt * (epsilon2 - coefDilExt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaExt / conductor.GetSeccion() - moduloExt * epsilonFluencia)
                                encontradoValor = True
                            Else
                                epsilon2Ant = epsilon2
                                epsilon2 = raiz
                                DeltaAuxZero = DeltaFluenciaParcial
                                ContadorNewton += 1
                            End If
                        Loop
                        ' el aluminio no trabaja a compresión: solo los hilos interiores
                        If T3ext < 0 And conductorNL.GetAluminioNOEnCompresion() Then
                            ' The outer share came out negative and the conductor flags that these
                            ' wires take no compression, so the strain is solved again with only
                            ' the inner wires on the line and the outer share set to zero.
                            EncontradoValorEcuacionCambioCondicionesHC = False
                            epsilon2Ant = 1
                            Do Until EncontradoValorEcuacionCambioCondicionesHC
                                epsilon2 = epsilon2Ant - 0.01
                                ' Inner-only line: inner modulus times its strain change plus the
                                ' inner creep share; the creep-state length it is matched against
                                ' still uses the full fvc.
                                tensionFinal = conductor.GetSeccion() * (moduloInt * (epsilon2Ant - coefDilInt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaInt / conductor.GetSeccion() - moduloInt * epsilonFluencia)
                                DeltaAuxZero = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                               - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2Ant - epsilonFluencia) / 100)
                                If DeltaAuxZero < 0 Then
                                    EncontradoValorEcuacionCambioCondicionesHC = True
                                Else
                                    epsilon2Ant += 1
                                End If
                            Loop
                            EncontradoValorEcuacionCambioCondicionesHC = False
                            Do Until EncontradoValorEcuacionCambioCondicionesHC
                                tensionFinal = conductor.GetSeccion() * (moduloInt * (epsilon2 - coefDilInt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaInt / conductor.GetSeccion() - moduloInt * epsilonFluencia)
                                DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                       - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                                If Sign(DeltaAuxZero) = Sign(DeltaFluenciaParcial) Then
                                    epsilon2Ant = epsilon2
                                    DeltaAuxZero = DeltaFluenciaParcial
                                    epsilon2 -= 0.01
                                Else
                                    EncontradoValorEcuacionCambioCondicionesHC = True
                                End If
                            Loop
                            ' Cleared because the two-layer solve left it True.
                            encontradoValor = False
                            ContadorNewton = 0
                            Do Until encontradoValor OrElse ContadorNewton >= 100
                                tensionFinal = conductor.GetSeccion() * (moduloInt * (epsilon2 - coefDilInt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaInt / conductor.GetSeccion() - moduloInt * epsilonFluencia)
                                DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                       - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                                pendiente = (DeltaAuxZero - DeltaFluenciaParcial) / (epsilon2Ant - epsilon2)
                                ordenada = DeltaFluenciaParcial - pendiente * epsilon2
                                raiz = -ordenada / pendiente
                                If Abs(epsilon2 - raiz) < tolerancia Then
                                    ' On convergence the whole tension goes to the inner wires.
                                    T3int = tensionFinal
                                    T3ext = 0
                                    encontradoValor = True
                                Else
                                    epsilon2Ant = epsilon2
                                    epsilon2 = raiz
                                    DeltaAuxZero = DeltaFluenciaParcial
                                    ContadorNewton += 1
                                End If
                            Loop
                        End If
                        ' los hilos interiores quedan sin tensión: solo los hilos exteriores
                        If T3int < 0 Then
                            ' Also catches a negative inner share left by the inner-only solve
                            ' just above; the strain is then solved with only the outer wires on
                            ' the line and the inner share set to zero.
                            EncontradoValorEcuacionCambioCondicionesHC = False
                            epsilon2Ant = 1
                            Do Until EncontradoValorEcuacionCambioCondicionesHC
                                epsilon2 = epsilon2Ant - 0.01
                                ' Outer-only line: outer modulus times its strain change plus the
                                ' outer creep share.
                                tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2Ant - coefDilExt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaExt / conductor.GetSeccion() - moduloExt * epsilonFluencia)
                                DeltaAuxZero = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                               - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2Ant - epsilonFluencia) / 100)
                                If DeltaAuxZero < 0 Then
                                    EncontradoValorEcuacionCambioCondicionesHC = True
                                Else
                                    epsilon2Ant += 1
                                End If
                            Loop
                            EncontradoValorEcuacionCambioCondicionesHC = False
                            Do Until EncontradoValorEcuacionCambioCondicionesHC
                                tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2 - coefDilExt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaExt / conductor.GetSeccion() - moduloExt * epsilonFluencia)
                                DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                       - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                                If Sign(DeltaAuxZero) = Sign(DeltaFluenciaParcial) Then
                                    epsilon2Ant = epsilon2
                                    DeltaAuxZero = DeltaFluenciaParcial
                                    epsilon2 -= 0.01
                                Else
                                    EncontradoValorEcuacionCambioCondicionesHC = True
                                End If
                            Loop
                            ' Cleared because the earlier solve left it True.
                            encontradoValor = False
                            ContadorNewton = 0
                            Do Until encontradoValor OrElse ContadorNewton >= 100
                                tensionFinal = conductor.GetSeccion() * (moduloExt * (epsilon2 - coefDilExt * (temperaturaFinal - temperaturaCreep)) + tensionFluenciaExt / conductor.GetSeccion() - moduloExt * epsilonFluencia)
                                DeltaFluenciaParcial = 2 * tensionFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tensionFinal)) _
                                                       - 2 * fvc / sobrecargaMax * Sinh(sobrecargaMax * vanoRegulacion / (2 * fvc)) * (1 + (epsilon2 - epsilonFluencia) / 100)
                                pendiente = (DeltaAuxZero - DeltaFluenciaParcial) / (epsilon2Ant - epsilon2)
                                ordenada = DeltaFluenciaParcial - pendiente * epsilon2
                                raiz = -ordenada / pendiente
                                If Abs(epsilon2 - raiz) < tolerancia Then
                                    ' On convergence the whole tension goes to the outer wires.
                                    T3int = 0
                                    T3ext = tensionFinal
                                    encontradoValor = True
                                Else
                                    epsilon2Ant = epsilon2
                                    epsilon2 = raiz
                                    DeltaAuxZero = DeltaFluenciaParcial
                                    ContadorNewton += 1
                                End If
                            Loop
                        End If
                        ' Reflects only the last solve that ran, so a failed one-layer re-solve
                        ' makes the method return -1 even if the two-layer solve had converged.
                        If encontradoValor Then
                            ' Above tensionCurva the final state lies past the crossing with the
                            ' stress-strain curve, so the tension is solved again on the initial
                            ' curve from T1 at the creep temperature and strain epsilon2;
                            ' otherwise the elastic-line tension stands.
                            If tensionFinal > tensionCurva Then
                                ' Placeholder; overwritten on success, and ignored on failure
                                ' because encontradoValor becomes False.
                                T2 = T1
                                ' CalcularTenseInternosExternos returns False on failure; T3int
                                ' and T3ext are passed to it and then to the solver below,
                                ' replacing the shares found above.
                                If CalcularTenseInternosExternos(T1, temperaturaCreep, conductorNL, epsilon2, T3int, T3ext) Then
                                    ' The loads are in daN/m here and are divided by 0.981 (1 kgf
                                    ' ≈ 0.981 daN) to hand them over in kg/m.
                                    tensionFinal = ResolverEcuacionCambioCondicionesInicial(conductorNL, sobrecargaMax / 0.981, temperaturaCreep, T1, sobreCargaFinal / 0.981, temperaturaFinal, vanoRegulacion, epsilon2, T3int, T3ext)
                                    T2 = tensionFinal
                                Else
                                    encontradoValor = False
                                End If
                            Else
                                T2 = tensionFinal
                            End If
                        End If
                    End If
                End If
                ' Clears only the local reference; the caller's conductor object is untouched.
                conductor = Nothing
            End If

            ' T2 is returned only when the last solve converged; every other path ends in -1.
            If encontradoValor Then
                Return T2
            End If
            Return -1
        End Function

        ''' <summary>
        ''' Carries a known state (T1, epsilon1, temp1) to temp2 and a new load along the linear
        ''' elastic line of both layers, with no creep curve. Returns the total tension, or -1 if
        ''' the layer split of T1 fails or the last solve run does not converge. T2EXT and T2INT receive the outer and inner
        ''' shares. Strains are in percent.
        ''' </summary>
        Private Function ResolverEcuacionCambioCondicionesDespuesCarga(ByVal T1 As Double, ByVal epsilon1 As Double, ByVal temp1 As Double, ByVal conductornl As CConductorNL, ByVal temp2 As Double, ByVal sobrecargainicial As Double, ByVal sobrecargafinal As Double, ByVal vanoRegulacion As Double, ByRef T2EXT As Double, ByRef T2INT As Double) As Double
            Dim DeltaAuxZero As Double, Q3EXT As Double, Q3INT As Double, Fvc As Double
            Dim ProductoCoefDilTermHC As Double, ProductoCoefDilTermETS As Double
            Dim encontradoValor As Boolean
            Dim JParcial As Double, JMaxima As Double, DeltaFluenciaParcial As Double
            Dim EncontradoValorEcuacionCambioCondicionesHC As Boolean
            Dim JZERO As Double
            ' Same percent-strain scaling as the creep solver: moduli divided by 100, expansion
            ' coefficients multiplied by 100.
            Dim ProductoModuloDilatacionHC As Double = conductornl.GetHilosExt_ModuloElast() / 100
            Dim ProductoModuloDilatacionETS As Double = conductornl.GetHilosInt_ModuloElast() / 100
            ProductoCoefDilTermHC = conductornl.GetHilosExt_CoefDilTerm() * 100
            ProductoCoefDilTermETS = conductornl.GetHilosInt_CoefDilTerm() * 100
            ' Tolerance on the change between successive secant roots, in percent strain.
            JZERO = 0.00000001
            encontradoValor = False
            EncontradoValorEcuacionCambioCondicionesHC = False
            ' JMaxima holds the upper end of the bracket and JParcial the lower end; both start at
            ' 1 %.
            JMaxima = 1
            JParcial = 1
            sobrecargainicial = PasarKGPorMetrosADaNPorMetros(sobrecargainicial)
            sobrecargafinal = PasarKGPorMetrosADaNPorMetros(sobrecargafinal)
            Dim DefHCEXT As Double, DefHCINT As Double, Aux2 As Double, fAux2 As Double, Aux As Double
            Dim NT1 As Integer
            Dim conductor As CConductorNL
            ' Splits T1 into inner and outer shares at temp1 and epsilon1; these anchor each
            ' layer's tension in the results and in the one-layer re-solves, and a failed split
            ' ends the method with -1.
            If Not CalcularTenseInternosExternos(T1, temp1, conductornl, epsilon1, Q3INT, Q3EXT) Then
                Return -1
            End If
            conductor = conductornl
            ' Climbs in whole-percent steps until the residual turns negative; the trial strain is
            ' JMaxima, while the stretch factor reads JParcial, which this loop leaves at 1.
            Do Until EncontradoValorEcuacionCambioCondicionesHC
                DefHCEXT = JMaxima - ProductoCoefDilTermHC * (temp2 - temp1)
                DefHCINT = JMaxima - ProductoCoefDilTermETS * (temp2 - temp1)
                ' Elastic-line tension: T1 plus each layer's modulus times (strain change from
                ' epsilon1 minus its thermal strain); at JMaxima = epsilon1 and temp2 = temp1 it
                ' gives exactly T1.
                Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + T1 / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionHC * epsilon1 - ProductoModuloDilatacionETS * epsilon1)
                ' Residual = span length under the new load at Fvc minus the state-1 length
                ' stretched by the strain change.
                DeltaAuxZero = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                               - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                If DeltaAuxZero < 0 Then
                    EncontradoValorEcuacionCambioCondicionesHC = True
                Else
                    JMaxima += 1
                End If
            Loop
            EncontradoValorEcuacionCambioCondicionesHC = False
            ' Walks down 0.01 at a time from just under the upper end.
            JParcial = JMaxima - 0.01
            Do Until EncontradoValorEcuacionCambioCondicionesHC
                DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + T1 / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionHC * epsilon1 - ProductoModuloDilatacionETS * epsilon1)
                DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                       - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                ' Stops at the first non-negative residual, so JMaxima keeps the last negative
                ' point and JParcial the first non-negative one.
                If DeltaFluenciaParcial < 0 Then
                    JMaxima = JParcial
                    DeltaAuxZero = DeltaFluenciaParcial
                    JParcial -= 0.01
                Else
                    EncontradoValorEcuacionCambioCondicionesHC = True
                End If
            Loop
            ' Método de la Secante
            NT1 = 0
            ' Secant iterations capped at 100; without convergence encontradoValor stays False.
            Do Until encontradoValor OrElse NT1 >= 100
                DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + T1 / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionHC * epsilon1 - ProductoModuloDilatacionETS * epsilon1)
                DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                       - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                ' Same line-through-two-points update as the creep solver, with the points taken
                ' in the opposite order, which gives the same slope.
                Aux2 = (DeltaFluenciaParcial - DeltaAuxZero) / (JParcial - JMaxima)
                fAux2 = DeltaFluenciaParcial - Aux2 * JParcial
                Aux = -fAux2 / Aux2
                If Abs(JParcial - Aux) < JZERO Then
                    encontradoValor = True
                    ' Each layer's share starts from its part of T1 and adds its own modulus times
                    ' its thermally shifted strain change.
                    T2EXT = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + Q3EXT / conductor.GetSeccion() - ProductoModuloDilatacionHC * epsilon1)
                    T2INT = conductor.GetSeccion() * (ProductoModuloDilatacionETS * DefHCINT + Q3INT / conductor.GetSeccion() - ProductoModuloDilatacionETS * epsilon1)
                Else
                    JMaxima = JParcial
                    DeltaAuxZero = DeltaFluenciaParcial
                    JParcial = Aux
                    NT1 += 1
                End If
            Loop
            ' el aluminio no trabaja a compresión: solo los hilos interiores
            If T2EXT < 0 And conductornl.GetAluminioNOEnCompresion() Then
                ' Outer share negative while its wires are flagged as taking no compression:
                ' solved again with only the inner wires, starting from the JMaxima and JParcial
                ' left by the previous secant instead of from 1.
                encontradoValor = False
                EncontradoValorEcuacionCambioCondicionesHC = False
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    DefHCEXT = JMaxima - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JMaxima - ProductoCoefDilTermETS * (temp2 - temp1)
                    ' Inner-only line: the inner share of T1 plus the inner modulus times its
                    ' strain change.
                    Fvc = conductor.GetSeccion() * (Q3INT / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionETS * epsilon1)
                    DeltaAuxZero = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                   - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    If DeltaAuxZero < 0 Then
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    Else
                        JMaxima += 1
                    End If
                Loop
                EncontradoValorEcuacionCambioCondicionesHC = False
                JParcial = JMaxima - 0.01
                ' Same downward walk as before, stopping at the first non-negative residual.
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                    Fvc = conductor.GetSeccion() * (Q3INT / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionETS * epsilon1)
                    DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                           - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    If DeltaFluenciaParcial < 0 Then
                        JMaxima = JParcial
                        DeltaAuxZero = DeltaFluenciaParcial
                        JParcial -= 0.01
                    Else
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    End If
                Loop
                NT1 = 0
                ' Cleared above, so only this solve decides the result from here on.
                Do Until encontradoValor OrElse NT1 >= 100
                    DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                    Fvc = conductor.GetSeccion() * (Q3INT / conductor.GetSeccion() + ProductoModuloDilatacionETS * DefHCINT - ProductoModuloDilatacionETS * epsilon1)
                    DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                           - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    Aux2 = (DeltaFluenciaParcial - DeltaAuxZero) / (JParcial - JMaxima)
                    fAux2 = DeltaFluenciaParcial - Aux2 * JParcial
                    Aux = -fAux2 / Aux2
                    If Abs(JParcial - Aux) < JZERO Then
                        encontradoValor = True
                        ' On convergence the inner wires carry the whole tension.
                        T2EXT = 0
                        T2INT = Fvc
                    Else
                        JMaxima = JParcial
                        DeltaAuxZero = DeltaFluenciaParcial
                        JParcial = Aux
                        NT1 += 1
                    End If
                Loop
            End If
            ' los hilos interiores quedan sin tensión: solo los hilos exteriores
            If T2INT < 0 Then
                ' Also runs when the inner-only solve above left a negative inner share; this
                ' re-solve resets the bracket to 1 % and uses only the outer wires.
                EncontradoValorEcuacionCambioCondicionesHC = False
                encontradoValor = False
                JMaxima = 1
                JParcial = 1
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    DefHCEXT = JMaxima - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JMaxima - ProductoCoefDilTermETS * (temp2 - temp1)
                    ' Outer-only line: the outer share of T1 plus the outer modulus times its
                    ' strain change.
                    Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + Q3EXT / conductor.GetSeccion() - ProductoModuloDilatacionHC * epsilon1)
                    DeltaAuxZero = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                   - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    If DeltaAuxZero < 0 Then
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    Else
                        JMaxima += 1
                    End If
                Loop
                EncontradoValorEcuacionCambioCondicionesHC = False
                JParcial = JMaxima - 0.01
                ' Same downward walk, stopping at the first non-negative residual.
                Do Until EncontradoValorEcuacionCambioCondicionesHC
                    DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                    Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + Q3EXT / conductor.GetSeccion() - ProductoModuloDilatacionHC * epsilon1)
                    DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                           - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    If DeltaFluenciaParcial < 0 Then
                        JMaxima = JParcial
                        DeltaAuxZero = DeltaFluenciaParcial
                        JParcial -= 0.01
                    Else
                        EncontradoValorEcuacionCambioCondicionesHC = True
                    End If
                Loop
                NT1 = 0
                Do Until encontradoValor OrElse NT1 >= 100
                    DefHCEXT = JParcial - ProductoCoefDilTermHC * (temp2 - temp1)
                    DefHCINT = JParcial - ProductoCoefDilTermETS * (temp2 - temp1)
                    Fvc = conductor.GetSeccion() * (ProductoModuloDilatacionHC * DefHCEXT + Q3EXT / conductor.GetSeccion() - ProductoModuloDilatacionHC * epsilon1)
                    DeltaFluenciaParcial = 2 * Fvc / sobrecargafinal * Sinh(sobrecargafinal * vanoRegulacion / (2 * Fvc)) _
                                           - 2 * T1 / sobrecargainicial * Sinh(sobrecargainicial * vanoRegulacion / (2 * T1)) * (1 + (JParcial - epsilon1) / 100)
                    Aux2 = (DeltaFluenciaParcial - DeltaAuxZero) / (JParcial - JMaxima)
                    fAux2 = DeltaFluenciaParcial - Aux2 * JParcial
                    Aux = -fAux2 / Aux2
                    If Abs(JParcial - Aux) < JZERO Then
                        encontradoValor = True
                        ' On convergence the outer wires carry the whole tension.
                        T2EXT = Fvc
                        T2INT = 0
                    Else
                        JMaxima = JParcial
                        DeltaAuxZero = DeltaFluenciaParcial
                        JParcial = Aux
                        NT1 += 1
                    End If
                Loop
            End If
            ' Clears only the local reference, not the caller's conductor.
            conductor = Nothing
            ' Fvc belongs to whichever solve ran last; if that solve did not converge the method
            ' returns -1.
            If encontradoValor Then
                Return Fvc
            End If
            Return -1
        End Function

    End Class
End Module
