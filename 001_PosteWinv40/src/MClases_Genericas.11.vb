' Sizes the counterweight for a cable point on a support and, in the other direction, how much a
' support would have to rise for the counterweight already on that point, so that the insulator
' chain stays within its maximum deviation angle. Both calculations follow the same path. They
' take the zone's condition set and wind factor, then the conductor, span, level difference,
' overload and tension of each side that has a catenary. Next they combine wind loads, the
' sine-based "vertical" components and the weights through the tangent of the maximum chain angle.
' A negative result comes back as PositiveInfinity. A helper maps a zone index to its condition
' set, and a routine fills in default head widths from the nominal voltage.
Option Compare Text

Imports PosteWin_v4._0.MConstantes
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Web


Partial Public Module MClases_Genericas

    Partial Public Class CGeneral


        ''' <summary>
        ''' Needs at least one catenary on the support, because the zone lookup reads a member of
        ''' whichever of the two is not Nothing. The left side reads the point's previous conductor
        ''' and angle, and the right side reads the next ones. A side with no catenary keeps zero
        ''' tension, overload and components, so it adds nothing to the sums.
        ''' </summary>
        Public Overridable Function CalcularContrapeso(ByRef apoyo As CApoyo, ByRef puntocable As CPuntoCable, ByVal zona As Integer) As Double
            ' Spans start at 1 so that the level-difference/span ratios and the half-span terms
            ' stay finite when a side is missing; their multipliers are then 0.
            Dim vano1 As Double = 1
            Dim vano2 As Double = 1
            Dim condicionViento As Double
            Dim condicion As CCondicionTraccionOFlechasOTendidoOAngDesvCad

            ' The zone comes from the left catenary, or from the right one when there is no left
            ' catenary, not from the zona argument. Indices 0, 1 and
            ' 2 select zones A, B and C, and any other value selects U. The zona argument is used
            ' only for the ice and overload calculations.
            Select Case If(apoyo.GetCatenariaIZQ(-2), apoyo.GetCatenariaDER(-2)).GetIndexZona
                Case 0
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaA
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaA
                Case 1
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaB
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaB
                Case 2
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaC
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaC
                Case Else
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaU
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaU
            End Select

            ' The same contador variable is handed to CalcularTense for both sides.
            Dim contador As Double

            Dim componentehorizontalDerecha As Double
            Dim componentehorizontalIzquierda As Double
            Dim TENSION_DER As Double
            Dim TENSION_IZQ As Double
            Dim P As Double
            Dim HTOTAL As Double
            Dim W_Aisladores As Double
            Dim conductorde_referencia As CConductorEnLinea = Nothing
            Dim conductorIzquierda As CConductorEnLinea = Nothing
            Dim conductorDerecha As CConductorEnLinea = Nothing

            Dim vanoDer As Double
            Dim vanoIzq As Double
            Dim sobrecargaDerecha As Double
            Dim sobrecargaIzquierda As Double
            Dim componenteverticalDerecha As Double
            Dim componenteverticalIzquierda As Double
            Dim pesoaislador As Double
            Dim RCALCULO As Double

            If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                With apoyo.GetCatenariaIZQ(-2)
                    conductorIzquierda = listadoConductoresEnLinea(puntocable.GetPosConductorAnterior())

                    vano1 = .GetVano
                    vanoIzq = .GetDesnivel
                    ' Overload in kg/m, taken with the condition's ice factor and this zona, then
                    ' converted to daN/m so it can be added to the tension terms.
                    sobrecargaIzquierda = PasarKGPorMetrosADaNPorMetros(conductorIzquierda.CalcularSobreCarga(0, condicion.GetHielo, zona))
                    ' The tension uses the condition's temperature, wind and ice, together with
                    ' this span, its level difference and the regulating span of the canton the
                    ' catenary belongs to.
                    TENSION_IZQ = CalcularTense(condicion.GetTemperatura, condicion.GetViento, condicion.GetHielo, zona, vano1, ListadoCantones(.GetPosicionCanton).GetVanoRegulacion, vanoIzq, conductorIzquierda, contador, ListadoCantones(.GetPosicionCanton))
                    pesoaislador = If(apoyo.GetIndexFuncion() = 0, conductorIzquierda.GetAisladorSuspension.GetPeso, conductorIzquierda.GetAisladorAmarre.GetPeso)
                    ' Wind on the half span this side loads onto the support, projected by the
                    ' cosine of the cable angle. The wind per metre includes the ice from
                    ' CalcularHielo scaled by the condition's ice factor, and the result is then
                    ' scaled by the zone's wind factor.
                    componentehorizontalIzquierda = Math.Cos(GradosARadianes(puntocable.GetAnguloAnterior, True)) * (vano1 / 2) * conductorIzquierda.CalcularViento(parametrosDeCalculo.GetVelocidadViento(), conductorIzquierda.CalcularHielo(zona) * condicion.GetHielo) * condicionViento
                    ' Tension times the sine of the cable angle. This is the component summed as
                    ' P.
                    componenteverticalIzquierda = TENSION_IZQ * Math.Sin(GradosARadianes(puntocable.GetAnguloAnterior, True))
                End With
            End If

            If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                With apoyo.GetCatenariaDER(-2)
                    conductorDerecha = listadoConductoresEnLinea(puntocable.GetPosConductorPosterior())

                    vano2 = .GetVano
                    vanoDer = .GetDesnivel
                    sobrecargaDerecha = PasarKGPorMetrosADaNPorMetros(conductorDerecha.CalcularSobreCarga(0, condicion.GetHielo, zona))
                    TENSION_DER = CalcularTense(condicion.GetTemperatura, condicion.GetViento, condicion.GetHielo, zona, vano2, ListadoCantones(.GetPosicionCanton).GetVanoRegulacion, vanoDer, conductorDerecha, contador, ListadoCantones(.GetPosicionCanton))
                    componentehorizontalDerecha = Math.Cos(GradosARadianes(puntocable.GetAnguloPosterior, True)) * (vano2 / 2) * conductorDerecha.CalcularViento(parametrosDeCalculo.GetVelocidadViento(), conductorDerecha.CalcularHielo(zona) * condicion.GetHielo) * condicionViento
                    pesoaislador = If(apoyo.GetIndexFuncion() = 0, conductorDerecha.GetAisladorSuspension.GetPeso, conductorDerecha.GetAisladorAmarre.GetPeso)
                    componenteverticalDerecha = TENSION_DER * Math.Sin(GradosARadianes(puntocable.GetAnguloPosterior, True))
                End With
            End If

            'Componente vertical de los cables (por ternas) P3
            P = datosGenerales.GetNumConductoresFase * (componenteverticalIzquierda + componenteverticalDerecha)

            ' The left conductor is preferred, and it supplies the insulator used for the
            ' insulator wind and weight terms.
            conductorde_referencia = If(Not conductorIzquierda Is Nothing, conductorIzquierda, conductorDerecha)

            ' Wind on the suspension insulator. At a wind speed of 120 the factor v²/14400 is 1,
            ' and at 140 it is about 1.36. Only half of this value enters the balance.
            W_Aisladores = parametrosDeCalculo.GetCondicionesViento().GetSobreCargaEnAisladores * Math.Pow(parametrosDeCalculo.GetVelocidadViento, 2) / 14400 * condicionViento * conductorde_referencia.GetAisladorSuspension.GetSuperficieExpuesta()

            'Componente horizontal del momento A
            HTOTAL = datosGenerales.GetNumConductoresFase * (TENSION_IZQ * (-vanoIzq / vano1) + TENSION_DER * (vanoDer / vano2) + sobrecargaIzquierda * (vano1 / 2) +
               sobrecargaDerecha * (vano2 / 2))
            ' HTOTAL adds the level-difference/span-weighted tensions (the left side negated) and
            ' the half-span overloads, multiplied by the number of conductors per phase. The
            ' numerator is the load the chain can carry at the maximum angle, (HTOTAL + half the
            ' insulator weight)·tan, minus both horizontal winds, half the insulator wind and P.
            ' The denominator is what one counterweight unit contributes: its wind minus its
            ' weight times tan.
            RCALCULO = ((HTOTAL + PasarKGPorMetrosADaNPorMetros(conductorde_referencia.GetAisladorSuspension.GetPeso) / 2) * Math.Tan(GradosARadianes(puntocable.GetAnguloMaximoDesvioCadena, True)) - componentehorizontalIzquierda - componentehorizontalDerecha - W_Aisladores / 2 - P) / (parametrosDeCalculo.GetCondicionesContraPeso.CalcularViento() - PasarKGPorMetrosADaNPorMetros(parametrosDeCalculo.GetCondicionesContraPeso.GetPeso()) * Math.Tan(GradosARadianes(puntocable.GetAnguloMaximoDesvioCadena, True)))
            ' The value is rounded up to whole units by truncating toward zero and adding one,
            ' then multiplied by the unit weight. For example, 2.3 gives 3 units and -0.5 gives 1
            ' unit. -1.5 gives 0, which is returned as 0. -2.5 gives -1, which becomes
            ' PositiveInfinity below.
            RCALCULO = (Math.Truncate(RCALCULO) + 1) * parametrosDeCalculo.GetCondicionesContraPeso.GetPeso()

            Return If(RCALCULO >= 0, RCALCULO, Double.PositiveInfinity)
        End Function

        ''' <summary>
        ''' The side setup matches CalcularContrapeso, but the counterweight is the one already on
        ''' the point. It computes the vertical load the chain would need at the maximum angle,
        ''' subtracts the load already present and converts the shortfall into a height through the
        ''' left tension. With no left catenary, TENSION_IZQ is 0 and the division yields an
        ''' infinity or NaN, which the final check always returns as PositiveInfinity.
        ''' </summary>
        Public Overridable Function CalcularIncrementoAltura(ByRef apoyo As CApoyo, ByRef puntocable As CPuntoCable, ByVal zona As Integer) As Double
            Dim vano1 As Double = 1
            Dim vano2 As Double = 1
            Dim condicionViento As Double
            Dim condicion As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            ' The same zone rule as in CalcularContrapeso: the index comes from the left catenary,
            ' otherwise the right one, and any value other than 0 to 2 selects U.
            Select Case If(apoyo.GetCatenariaIZQ(-2), apoyo.GetCatenariaDER(-2)).GetIndexZona
                Case 0
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaA
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaA
                Case 1
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaB
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaB
                Case 2
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaC
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaC
                Case Else
                    condicion = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaU
                    condicionViento = General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaU
            End Select

            Dim contador As Integer = 0
            Dim conductor As CConductorEnLinea
            Dim conductorIzquierda As CConductorEnLinea = Nothing
            Dim conductorDerecha As CConductorEnLinea = Nothing
            Dim vanoDer As Double
            Dim vanoIzq As Double
            Dim sobrecargaDerecha As Double
            Dim sobrecargaIzquierda As Double
            Dim TENSION_DER As Double
            Dim TENSION_IZQ As Double
            Dim componenteverticalDerecha As Double
            Dim componenteverticalIzquierda As Double
            Dim pesoaislador As Double
            Dim aux1 As Double
            Dim componentehorizontalDerecha As Double
            Dim componentehorizontalIzquierda As Double
            Dim HT_Contrapeso As Double
            Dim HT_IZ As Double
            Dim aux2 As Double
            Dim aux3 As Double
            Dim incremento As Double

            If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                With apoyo.GetCatenariaIZQ(-2)
                    conductorIzquierda = listadoConductoresEnLinea(puntocable.GetPosConductorAnterior())

                    vano1 = .GetVano
                    vanoIzq = .GetDesnivel
                    sobrecargaIzquierda = PasarKGPorMetrosADaNPorMetros(conductorIzquierda.CalcularSobreCarga(0, condicion.GetHielo, zona))
                    TENSION_IZQ = CalcularTense(condicion.GetTemperatura, condicion.GetViento, condicion.GetHielo, zona, vano1, ListadoCantones(.GetPosicionCanton).GetVanoRegulacion, vanoIzq, conductorIzquierda, contador, ListadoCantones(.GetPosicionCanton))

                    pesoaislador = If(apoyo.GetIndexFuncion() = 0, conductorIzquierda.GetAisladorSuspension.GetPeso, conductorIzquierda.GetAisladorAmarre.GetPeso)

                    componentehorizontalIzquierda = Math.Cos(GradosARadianes(puntocable.GetAnguloAnterior, True)) * (vano1 / 2) * conductorIzquierda.CalcularViento(parametrosDeCalculo.GetVelocidadViento(), conductorIzquierda.CalcularHielo(zona) * condicion.GetHielo) * condicionViento
                    componenteverticalIzquierda = TENSION_IZQ * Math.Sin(GradosARadianes(puntocable.GetAnguloAnterior, True))
                End With
            End If

            If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                With apoyo.GetCatenariaDER(-2)
                    conductorDerecha = listadoConductoresEnLinea(puntocable.GetPosConductorPosterior())

                    vano2 = .GetVano
                    vanoDer = .GetDesnivel
                    sobrecargaDerecha = PasarKGPorMetrosADaNPorMetros(conductorDerecha.CalcularSobreCarga(0, condicion.GetHielo, zona))
                    TENSION_DER = CalcularTense(condicion.GetTemperatura, condicion.GetViento, condicion.GetHielo, zona, vano2, ListadoCantones(.GetPosicionCanton).GetVanoRegulacion, vanoDer, conductorDerecha, contador, ListadoCantones(.GetPosicionCanton))
                    componentehorizontalDerecha = Math.Cos(GradosARadianes(puntocable.GetAnguloPosterior, True)) * (vano2 / 2) * conductorDerecha.CalcularViento(parametrosDeCalculo.GetVelocidadViento(), conductorDerecha.CalcularHielo(zona) * condicion.GetHielo) * condicionViento
                    pesoaislador = If(apoyo.GetIndexFuncion() = 0, conductorDerecha.GetAisladorSuspension.GetPeso, conductorDerecha.GetAisladorAmarre.GetPeso)
                    componenteverticalDerecha = TENSION_DER * Math.Sin(GradosARadianes(puntocable.GetAnguloPosterior, True))
                End With
            End If

            'Componente vertical de los cables (por ternas) P3
            aux1 = componenteverticalIzquierda + componenteverticalDerecha

            conductor = If(Not conductorIzquierda Is Nothing, conductorIzquierda, conductorDerecha)

            ' Uses the same formula as the insulator wind in CalcularContrapeso, and only half of
            ' it enters aux2.
            HT_Contrapeso = parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * Math.Pow(parametrosDeCalculo.GetVelocidadViento, 2) / 14400 * condicionViento * conductor.GetAisladorSuspension.GetSuperficieExpuesta

            'Componente horizontal del momento A
            HT_IZ = TENSION_IZQ * (-vanoIzq / vano1) + TENSION_DER * (vanoDer / vano2) + sobrecargaIzquierda * (vano1 / 2) +
               sobrecargaDerecha * (vano2 / 2)
            ' The horizontal loads are divided by tan of the maximum angle. These are both winds,
            ' the counterweight's wind, half the insulator wind and the summed sine components,
            ' here without the per-phase factor. The counterweight weight and half the insulator
            ' weight are then subtracted, which leaves the vertical load still required.
            aux2 = (componentehorizontalIzquierda + componentehorizontalDerecha + puntocable.GetContraPeso.CalcularViento() + HT_Contrapeso / 2 + aux1) / Math.Tan(GradosARadianes(puntocable.GetAnguloMaximoDesvioCadena, True)) - (PasarKGPorMetrosADaNPorMetros(puntocable.GetContraPeso.GetPeso()) + PasarKGPorMetrosADaNPorMetros(conductor.GetAisladorSuspension.GetPeso()) / 2)
            ' HT_IZ is the same load sum as HTOTAL in CalcularContrapeso, without the per-phase
            ' multiplier.
            aux3 = aux2 - HT_IZ
            ' The shortfall is divided by the left tension and scaled by the combined span
            ' v1·v2/(v1+v2). For v1=300 and v2=200 that factor is 120, so a shortfall of 50 with a
            ' tension of 1000 gives 0.05·120 = 6.
            incremento = aux3 / TENSION_IZQ * (vano2 * vano1 / (vano2 + vano1))
            Return If(incremento >= 0, incremento, Double.PositiveInfinity)
        End Function

        ''' <summary>
        ''' Zones 0 to 3 set condicion ByRef and return that zone's wind factor. Any other value
        ''' leaves the caller's condicion as it was and returns 0, since Cviento is never assigned.
        ''' This differs from the two methods above, which send every other index to U.
        ''' </summary>
        Public Function ObtenerVientoyCondicionesTenseAnguloDesvio(ByVal zona As Integer, ByRef condicion As CCondicionTraccionOFlechasOTendidoOAngDesvCad) As Double
            Dim Cviento As Double
            Select Case zona
                Case 0
                    condicion = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaA
                    Cviento = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaA
                Case 1
                    condicion = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaB
                    Cviento = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaB
                Case 2
                    condicion = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaC
                    Cviento = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaC
                Case 3
                    condicion = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetListaCondTenseAngDesvZonaU
                    Cviento = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetCondicionVientoZonaU
            End Select
            Return Cviento
        End Function

        ''' <summary>
        ''' The nominal voltage is read once, and the cases are tested in order with inclusive upper
        ''' bounds. For example, 45 gives 0.51, 66 gives 1.0, 110 gives 1.2 and 220 gives 1.5.
        ''' </summary>
        Sub InicializarAnchoCabezaTodosApoyos()
            Dim tensionNominal As Double = GetDatosGenerales.GetTensionNominal
            For Each apoyo In GetListadoApoyos()
                ' Only supports whose head width is exactly 0 receive a default. Non-zero widths
                ' are left unchanged, so repeated calls affect only supports still at 0.
                If apoyo.GetAnchoCabeza = 0 Then
                    Select Case tensionNominal
                        Case Is <= 45
                            apoyo.SetAnchoCabeza(0.51)
                        Case Is <= 66
                            apoyo.SetAnchoCabeza(1.0)
                        Case Is <= 132
                            apoyo.SetAnchoCabeza(1.2)
                        Case Else
                            apoyo.SetAnchoCabeza(1.5)
                    End Select
                End If
            Next
        End Sub
    End Class

End Module
