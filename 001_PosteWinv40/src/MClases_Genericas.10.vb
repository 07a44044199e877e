' Computes the mechanical loads on the supports of an overhead line and the swing of suspension
' insulator strings. CalcularCargas takes each cable attachment point of one support through four
' load hypotheses. For each one it combines tension from CalcularTense, weight and wind on the
' adjacent half-spans and insulator weight into vertical, longitudinal and transversal forces,
' stored in the point's per-hypothesis slots. CalcularAngulosDesvioCadenaLinea visits every
' support in listadoApoyos and asks CalcularAnguloDesvioCadena for the swing of each point on
' suspension supports, setting zero elsewhere. It then has CalcularAnguloMaximoDesvioCadenaLinea
' store the allowed maximum per point. All three read shared state: listadoConductoresEnLinea,
' ListadoCantones, datosGenerales and parametrosDeCalculo.
Option Compare Text

Imports System.Math
Imports System.Xml.Serialization
Imports PosteWin_v4._0.MFuncionesGenericas
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MapWinGIS
Imports MapWinInterfaces

Partial Public Module MClases_Genericas
    Partial Public Class CGeneral

        ''' <summary>
        ''' Fills the force slots of every cable point of the support. Left-side values come from
        ''' the catenary before the support and the conductor at GetPosConductorAnterior. Right-side
        ''' values come from the catenary after it and the conductor at GetPosConductorPosterior.
        ''' </summary>
        Public Overridable Sub CalcularCargas(ByRef apoyo As CApoyo)
            Dim indexSist, Nfases As Integer
            Dim hipotesis As CCondicionHipotesis
            Dim ILk As Integer = 0
            Dim ConductorIZQ As CConductorEnLinea = Nothing
            Dim ConductorDER As CConductorEnLinea = Nothing
            Dim vanoIZQ, vanoDER, desnivelIZQ, desnivelDER, sobrecargaIZQ, sobrecargaDER, aisladorIZQ, aisladorDER As Double
            Dim Hizq, Hder As Double
            Dim Hizqsinviento, Hdersinviento As Double
            ' Spans start at 1, not 0, so a side without a catenary adds zero through the
            ' desnivel/vano terms of the vertical force instead of dividing by zero.
            vanoIZQ = 1 : vanoDER = 1
            desnivelIZQ = 0 : desnivelDER = 0
            sobrecargaIZQ = 0 : sobrecargaDER = 0
            Dim vientoizq, vientoder, contrapvizq, contrapvder As Double
            Hizq = 0 : Hder = 0 : Hizqsinviento = 0 : Hdersinviento = 0
            vientoizq = 0
            vientoder = 0
            contrapvizq = 0 : contrapvder = 0
            aisladorIZQ = 0 : aisladorDER = 0

            ' Zone index used for every hypothesis and tension: the zone of the one catenary
            ' present, or the larger of both zone indices when both exist. At least one catenary
            ' must exist, because with no left catenary the right one is dereferenced.
            indexSist = If(apoyo.GetCatenariaIZQ(-2) Is Nothing, apoyo.GetCatenariaDER(-2).GetIndexZona(),
                             If(apoyo.GetCatenariaDER(-2) Is Nothing, apoyo.GetCatenariaIZQ(-2).GetIndexZona(),
                                 MaxDouble(apoyo.GetCatenariaIZQ(-2).GetIndexZona(), apoyo.GetCatenariaDER(-2).GetIndexZona())))
            ' Each cable point is handled on its own; its two conductors are looked up by the
            ' positions it stores in listadoConductoresEnLinea.
            For Each Conexion As CPuntoCable In apoyo.GetVectorPuntosCable
                ' Nh 0 to 3 selects the hypothesis. Nh 3 also writes slot Nh + 1 = 4, so
                ' GetEsfuerzos must hold five entries.
                For Nh = 0 To 3
                    hipotesis = ObtenerCondicionHipotesis(indexSist, apoyo.GetIndexFuncion, Nh)
                    ' Only these sums are reset per hypothesis. Span, height difference and wind
                    ' are overwritten by each side's block below, or zeroed by the function 3
                    ' branch.
                    sobrecargaIZQ = 0
                    sobrecargaDER = 0
                    Hizq = 0 : Hder = 0
                    Hizqsinviento = 0 : Hdersinviento = 0
                    aisladorIZQ = 0 : aisladorDER = 0
                    ' An inactive hypothesis leaves that slot's stored forces unchanged.
                    If hipotesis.GetActivo Then
                        If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                            With apoyo.GetCatenariaIZQ(-2) 'IZQUIERDA
                                ConductorIZQ = listadoConductoresEnLinea(Conexion.GetPosConductorAnterior)
                                ' REDUCCION POR LOS AISLADOR ES
                                If ConductorIZQ.GetIndexFuncionCable = 0 Then
                                    ' Nfases multiplies the tension and weight terms: phase
                                    ' conductors (cable function 0) use the configured conductors
                                    ' per phase, and any other cable counts as one.
                                    Nfases = datosGenerales.GetNumConductoresFase
                                Else
                                    Nfases = 1
                                End If
                                vanoIZQ = .GetVano
                                desnivelIZQ = .GetDesnivel
                                ' Weight per metre of the conductor under this hypothesis's ice
                                ' factor, converted from kg/m to daN/m; the vertical force later
                                ' multiplies it by half the span.
                                sobrecargaIZQ = PasarKGPorMetrosADaNPorMetros(ConductorIZQ.CalcularSobreCarga(0, hipotesis.GetHielo, indexSist))
                                Hizq = CalcularTense(hipotesis.GetTemperatura, hipotesis.GetViento, hipotesis.GetHielo, indexSist, vanoIZQ, ListadoCantones.Item(.GetPosicionCanton).GetVanoRegulacion, desnivelIZQ, ConductorIZQ, ILk, ListadoCantones.Item(.GetPosicionCanton))
                                ' Suspension supports (function 0) take the suspension string
                                ' weight from this side; the right side adds no insulator weight
                                ' for them.
                                aisladorIZQ = If(apoyo.GetIndexFuncion = 0, ConductorIZQ.GetAisladorSuspension.GetPeso, ConductorIZQ.GetAisladorAmarre.GetPeso)
                                ' The wind term follows the sign of the line angle: for a negative
                                ' angle both the conductor part and the insulator part are
                                ' negated. The conductor part is cos(angle) times half the span
                                ' times wind per metre with ice times the hypothesis wind factor.
                                ' The insulator part grows with the square of the wind speed and
                                ' is divided by Nfases.
                                If Conexion.GetAnguloAnterior >= 0 Then
                                    vientoizq = Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)) * (vanoIZQ / 2) * ConductorIZQ.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorIZQ.CalcularHielo(indexSist) * hipotesis.GetHielo) * hipotesis.GetViento + parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * parametrosDeCalculo.GetVelocidadViento ^ 2 / 14400 * hipotesis.GetViento * If(apoyo.GetIndexFuncion = 0, ConductorIZQ.GetAisladorSuspension, ConductorIZQ.GetAisladorAmarre).GetSuperficieExpuesta / Nfases
                                Else
                                    vientoizq = -Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)) * (vanoIZQ / 2) * ConductorIZQ.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorIZQ.CalcularHielo(indexSist) * hipotesis.GetHielo) * hipotesis.GetViento - parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * parametrosDeCalculo.GetVelocidadViento ^ 2 / 14400 * hipotesis.GetViento * If(apoyo.GetIndexFuncion = 0, ConductorIZQ.GetAisladorSuspension, ConductorIZQ.GetAisladorAmarre).GetSuperficieExpuesta / Nfases
                                End If
                            End With
                        End If
                        If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                            With apoyo.GetCatenariaDER(-2) 'DERECHA
                                ConductorDER = listadoConductoresEnLinea(Conexion.GetPosConductorPosterior)
                                ' REDUCCION POR LOS AISLADORES
                                If ConductorDER.GetIndexFuncionCable = 0 Then
                                    Nfases = datosGenerales.GetNumConductoresFase
                                Else
                                    Nfases = 1
                                End If

                                vanoDER = .GetVano
                                desnivelDER = .GetDesnivel
                                sobrecargaDER = PasarKGPorMetrosADaNPorMetros(ConductorDER.CalcularSobreCarga(0, hipotesis.GetHielo, indexSist))

                                Hder = CalcularTense(hipotesis.GetTemperatura, hipotesis.GetViento, hipotesis.GetHielo, indexSist, vanoDER, ListadoCantones.Item(.GetPosicionCanton).GetVanoRegulacion, desnivelDER, ConductorDER, ILk, ListadoCantones.Item(.GetPosicionCanton))
                                ' Right-side insulator weight is zero on suspension supports and
                                ' the tension-string weight otherwise, matching the zero insulator
                                ' wind used below for suspension.
                                aisladorDER = If(apoyo.GetIndexFuncion = 0, 0, ConductorDER.GetAisladorAmarre.GetPeso)
                                If Conexion.GetAnguloPosterior >= 0 Then
                                    vientoder = Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) * (vanoDER / 2) * ConductorDER.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorDER.CalcularHielo(indexSist) * hipotesis.GetHielo) * hipotesis.GetViento + parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * parametrosDeCalculo.GetVelocidadViento ^ 2 / 14400 * hipotesis.GetViento * If(apoyo.GetIndexFuncion = 0, 0, ConductorDER.GetAisladorAmarre.GetSuperficieExpuesta) / Nfases
                                Else
                                    vientoder = -Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) * (vanoDER / 2) * ConductorDER.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorDER.CalcularHielo(indexSist) * hipotesis.GetHielo) * hipotesis.GetViento - parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * parametrosDeCalculo.GetVelocidadViento ^ 2 / 14400 * hipotesis.GetViento * If(apoyo.GetIndexFuncion = 0, 0, ConductorDER.GetAisladorAmarre.GetSuperficieExpuesta) / Nfases
                                End If
                            End With
                        End If

                        ' For function 3 with spans on both sides, the side with the lower tension
                        ' is neutralised: span 1, no height difference, weight, tension or wind.
                        ' Only the more tensioned side then loads the support, and on a tie the
                        ' left side is kept.
                        If apoyo.GetIndexFuncion = 3 And Not apoyo.GetCatenariaDER(-2) Is Nothing And Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                            If Hizq < Hder Then  ' Se calculara sin las componentes transversales nulas la vertical
                                vanoIZQ = 1
                                desnivelIZQ = 0
                                sobrecargaIZQ = 0
                                Hizq = 0
                                vientoizq = 0
                            Else
                                vanoDER = 1
                                desnivelDER = 0
                                sobrecargaDER = 0
                                Hder = 0
                                vientoder = 0
                            End If
                        End If
                        ' Vertical force is tension times slope (desnivel/vano, negated on the
                        ' left) plus weight over each half-span, all times Nfases, plus insulator
                        ' weights. Example with Nfases 1: Hizq 1000, desnivelIZQ 10, vanoIZQ 100
                        ' gives -100; Hder 1000, desnivelDER -5, vanoDER 100 gives -50; 1 daN/m on
                        ' both spans gives 100; a 5 daN string gives -45. It is set before the Nh
                        ' 2 reduction, so it uses unreduced tensions.
                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoVertical(Nfases * (Hizq * (-desnivelIZQ / vanoIZQ) + Hder * (desnivelDER / vanoDER) + sobrecargaIZQ * (vanoIZQ / 2) + sobrecargaDER * (vanoDER / 2)) + aisladorIZQ + aisladorDER)
                        Select Case Nh
                            Case 0, 1, 2 'NORMAL HIPOT NORMAL ROTURAS PROGRESIVAS
                                ' Hypothesis 2 reduces the side whose tension is not the larger by
                                ' hTense percent. That percentage is the hypothesis's GetCond for
                                ' phase conductors and GetHT otherwise, judged on the left
                                ' conductor when it exists. Example: hTense 50 with Hizq 800 and
                                ' Hder 1000 leaves Hizq 400. Wind is dropped and the longitudinal
                                ' force is taken as a magnitude.
                                If Nh = 2 Then
                                    Dim hTense As Double = 0
                                    If Not ConductorIZQ Is Nothing Then
                                        hTense = If(ConductorIZQ.GetIndexFuncionCable = 0, hipotesis.GetCond, hipotesis.GetHT)
                                    Else
                                        hTense = If(ConductorDER.GetIndexFuncionCable = 0, hipotesis.GetCond, hipotesis.GetHT)
                                    End If
                                    If Hizq < Hder Then
                                        Hizq *= (100 - hTense) / 100
                                    Else
                                        Hder *= (100 - hTense) / 100
                                    End If
                                    '  ESFUERZO TRANSVERSAL
                                    vientoizq = 0 : vientoder = 0
                                    ' ESFUERZO LONGITUDINAL MODIFICAR LAS DOS ESFUERZOS LONGITUDINALES ROTURAS PROG PARA SISTEMAS 3 Y 4
                                    Conexion.GetEsfuerzos(Nh).SetEsfuerzoLongitudinal(Nfases * Abs(Hder * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - Hizq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True))))
                                    Conexion.GetEsfuerzos(Nh).SetEsfuerzoTransversal(Nfases * (Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder))
                                Else ' 0,1
                                    ' Hypotheses 0 and 1 keep the signed longitudinal balance,
                                    ' Hder·cos of the after angle minus Hizq·cos of the before
                                    ' angle; the transversal adds both sine components and both
                                    ' winds.
                                    Conexion.GetEsfuerzos(Nh).SetEsfuerzoLongitudinal(Nfases * (Hder * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - Hizq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True))))
                                    Conexion.GetEsfuerzos(Nh).SetEsfuerzoTransversal(Nfases * (Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder))
                                End If
                            Case 3 'ROTURAS PROGRESIVAS
                                ' Hypothesis 3 fills two slots, 3 and 4, with every tension scaled
                                ' by hTense/100 and wind removed.
                                Dim hTense As Double = 0
                                Dim componenteIzq As Double
                                Dim componenteDer As Double
                                If Not ConductorIZQ Is Nothing Then
                                    hTense = If(ConductorIZQ.GetIndexFuncionCable = 0, hipotesis.GetCond, hipotesis.GetHT)
                                Else
                                    hTense = If(ConductorDER.GetIndexFuncionCable = 0, hipotesis.GetCond, hipotesis.GetHT)
                                End If
                                ' Whichever branch runs, componenteIzq ends up as Hder and
                                ' componenteDer as Hizq.
                                If Hizq >= Hder Then
                                    componenteIzq = Hder
                                    componenteDer = Hizq
                                Else
                                    componenteIzq = Hder
                                    componenteDer = Hizq
                                End If

                                vientoizq = 0 : vientoder = 0
                                Select Case apoyo.GetIndexFuncion
                                    ' For functions 0 and 1, slot 3 counts one conductor fewer
                                    ' (Nfases - 1) on the before side, while slot 4 counts Nfases
                                    ' on both sides. Example with Nfases 2, hTense 50, Hder = Hizq
                                    ' = 1000 and zero angles: slot 3 longitudinal is 1000 - 500 =
                                    ' 500, and slot 4 is 1000 - 1000 = 0.
                                    Case 0, 1
                                        ' Fase intacta 1
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoLongitudinal(Nfases * (hTense / 100) * componenteIzq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - (Nfases - 1) * (hTense / 100) * componenteDer * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)))
                                        ' AGUP, intacto, lleva longitudinales de las dos fases rotas se cancelan
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoLongitudinal(Nfases * (hTense / 100) * componenteIzq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - Nfases * (hTense / 100) * componenteDer * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)))
                                        ' fase intacta 1
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoTransversal(Nfases * (hTense / 100) * Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + (Nfases - 1) * (hTense / 100) * Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder)
                                        ' AGUP, intacto, lleva longitudinales de las dos fases rotas se cancelan
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoTransversal(Nfases * (hTense / 100) * Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + Nfases * (hTense / 100) * Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder)
                                        ' Slot 4 reuses the vertical force already stored in slot
                                        ' 3 by the common vertical step.
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoVertical(Conexion.GetEsfuerzos(Nh).GetEsfuerzoVertical)
                                    Case 2 'TRAC Doble
                                        Dim factorRotura As Double
                                        ' factorRotura is 1 for a single conductor and 2 for any
                                        ' bundle. Slot 3 keeps only the after-side component, and
                                        ' slot 4 multiplies the full two-sided balance by
                                        ' factorRotura, e.g. Nfases 3 scales it by 6.
                                        Select Case Nfases
                                            Case 1 : factorRotura = 1
                                            Case Else : factorRotura = 2
                                        End Select
                                        ' FASES INTACTAS
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoLongitudinal(Nfases * (hTense / 100) * componenteIzq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)))
                                        'FASES ROTAS
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoLongitudinal(Nfases * factorRotura * (hTense / 100) * componenteIzq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - Nfases * factorRotura * (hTense / 100) * componenteDer * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)))
                                        'FASES INTACTAS
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoTransversal(Nfases * (hTense / 100) * Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)))
                                        ' FASES ROTAS
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoTransversal(Nfases * factorRotura * (hTense / 100) * Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + Nfases * factorRotura * (hTense / 100) * Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder)
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoVertical(Conexion.GetEsfuerzos(Nh).GetEsfuerzoVertical)
                                    Case 3
                                        ' For function 3, slot 3 is cleared completely and slot 4
                                        ' carries the full scaled balance of both sides.
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoLongitudinal(0)
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoLongitudinal(Nfases * (hTense / 100) * Hder * System.Math.Cos(GradosARadianes(Conexion.GetAnguloPosterior, True)) - Nfases * (hTense / 100) * Hizq * System.Math.Cos(GradosARadianes(Conexion.GetAnguloAnterior, True)))
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoTransversal(0)
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoTransversal(Nfases * (hTense / 100) * Hder * System.Math.Sin(GradosARadianes(Conexion.GetAnguloPosterior, True)) + Nfases * (hTense / 100) * Hizq * System.Math.Sin(GradosARadianes(Conexion.GetAnguloAnterior, True)) + vientoizq + vientoder)
                                        ' The vertical force is copied to slot 4 before slot 3's
                                        ' vertical is zeroed; swapping these two lines would leave
                                        ' slot 4 with zero.
                                        Conexion.GetEsfuerzos(Nh + 1).SetEsfuerzoVertical(Conexion.GetEsfuerzos(Nh).GetEsfuerzoVertical)
                                        Conexion.GetEsfuerzos(Nh).SetEsfuerzoVertical(0)
                                End Select
                        End Select
                    End If
                Next
            Next

        End Sub

        ''' <summary>
        ''' Sets the string swing angle of every cable point on the line. Suspension supports get
        ''' the value from CalcularAnguloDesvioCadena under their zone's swing-check condition,
        ''' other supports get 0, and afterwards the maximum allowed angle is stored for every
        ''' point.
        ''' </summary>
        Public Overridable Sub CalcularAngulosDesvioCadenaLinea()
            Dim zona As Integer = 0
            Dim condiciontense As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
            Dim condicionviento As Double
            For Each apoyo As CApoyo In listadoApoyos
                If apoyo.GetIndexFuncion = 0 Then ' Si es de suspension posible desvio
                    ' Zone chosen as in CalcularCargas: the zone of the existing catenary, or the
                    ' larger index when both exist.
                    zona = If(apoyo.GetCatenariaIZQ(-2) Is Nothing, apoyo.GetCatenariaDER(-2).GetIndexZona(),
                                                       If(apoyo.GetCatenariaDER(-2) Is Nothing, apoyo.GetCatenariaIZQ(-2).GetIndexZona(),
                                                           MaxDouble(apoyo.GetCatenariaIZQ(-2).GetIndexZona(), apoyo.GetCatenariaDER(-2).GetIndexZona())))
                    ' Returns the wind factor for the zone. condiciontense starts as Nothing and
                    ' is passed in here before CalcularAnguloDesvioCadena reads temperature, wind
                    ' and ice from it.
                    condicionviento = ObtenerVientoyCondicionesTenseAnguloDesvio(zona, condiciontense)
                    For Each c As CPuntoCable In apoyo.GetVectorPuntosCable
                        CalcularAnguloDesvioCadena(apoyo, c, condiciontense, condicionviento, zona, True)
                    Next
                Else
                    For Each c As CPuntoCable In apoyo.GetVectorPuntosCable
                        c.SetAnguloDesvioCadena(0)
                    Next
                End If
            Next
            CalcularAnguloMaximoDesvioCadenaLinea()
        End Sub

        ''' <summary>
        ''' For each point on a suspension support, stores the smaller of the configured maximum
        ''' swing and the angle whose cosine is the CalcularDel clearance for the nominal voltage
        ''' divided by the suspension string length. Points on other supports get 0.
        ''' </summary>
        Private Sub CalcularAnguloMaximoDesvioCadenaLinea()
            Dim di, aislador, Tensfs, angMax As Double
            di = CalcularDel(datosGenerales.GetTensionNominal)
            angMax = parametrosDeCalculo.GetCondicionesAngDesvioCadena.GetAnguloMaximoDesvioCadena

            For Each apoyo In listadoApoyos
                If apoyo.GetIndexFuncion = 0 Then
                    For Each c As CPuntoCable In apoyo.GetVectorPuntosCable
                        aislador = listadoConductoresEnLinea(c.GetPosConductorAnterior).GetAisladorSuspension.GetLongitud
                        ' Example: clearance 0.5 and string length 1 give acos(0.5) = 60 degrees,
                        ' so a configured maximum of 45 is stored. If the clearance exceeds the
                        ' string length, Acos returns NaN, the comparison below is false and the
                        ' configured maximum is stored.
                        Tensfs = RadianesAGrados(Acos(di / aislador), True)
                        ' Se limita el angulo maximo segun condiciones de desvio
                        If Tensfs < angMax Then c.SetAnguloMaximoDesvioCadena(Tensfs) Else c.SetAnguloMaximoDesvioCadena(angMax)
                    Next
                Else
                    For Each c As CPuntoCable In apoyo.GetVectorPuntosCable
                        c.SetAnguloMaximoDesvioCadena(0)
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Swing angle in degrees of one suspension string: Atan of the horizontal loads over the
        ''' vertical loads at the point. The tension condition supplies temperature, wind and ice,
        ''' and CondicionViento scales the wind. The angle is always returned but written to the
        ''' point only when guardarEnPuntoCable is True, so a caller can evaluate a condition
        ''' without overwriting the stored value.
        ''' </summary>
        Public Function CalcularAnguloDesvioCadena(ByRef apoyo As CApoyo, ByRef puntocable As CPuntoCable, ByRef condiciontense As CCondicionTraccionOFlechasOTendidoOAngDesvCad,
                                                   CondicionViento As Double, zona As Integer, Optional guardarEnPuntoCable As Boolean = True) As Double
            Dim tiro, Wconductor, WContrap, WviAisla, Wcondheli, componentehorizontal, fhi, fh As Double
            Dim desnivelIZQ, desnivelDER As Double
            Dim ConductorIZQ As CConductorEnLinea = Nothing
            Dim ConductorDER As CConductorEnLinea = Nothing
            Dim ConductorFICTICIO As CConductorEnLinea = Nothing
            Dim Hizqfh, Hderfh As Double
            Dim Hizq, Hder, Hizqfhi, Hderfhi As Double
            Dim componenteIZQ, componenteDER, angulo As Double
            ' Spans start at 1 so a missing side adds zero to the slope terms of fh instead of
            ' dividing by zero.
            Dim vanoIZQ As Double = 1 : Dim vanoDER As Double = 1
            Dim vientoizq, vientoder As Double
            desnivelIZQ = 0 : desnivelDER = 0
            Hizqfh = 0 : Hderfh = 0
            Hizq = 0 : Hder = 0 : Hizqfhi = 0 : Hderfhi = 0
            ' calcular el angulo de desvio de la cadena
            ' con dos tracciones ________________________________________
            If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                With apoyo.GetCatenariaIZQ(-2) 'IZQUIERDA
                    ConductorIZQ = listadoConductoresEnLinea(puntocable.GetPosConductorAnterior)
                    vanoIZQ = .GetVano
                    desnivelIZQ = .GetDesnivel
                    ' Hizqfh holds the conductor weight per metre in daN/m under the condition's
                    ' ice; fh multiplies it by half the span.
                    Hizqfh = PasarKGPorMetrosADaNPorMetros(ConductorIZQ.CalcularSobreCarga(0, condiciontense.GetHielo, zona))

                    Hizq = CalcularTense(condiciontense.GetTemperatura, condiciontense.GetViento, condiciontense.GetHielo, zona, vanoIZQ,
                                         ListadoCantones.Item(.GetPosicionCanton).GetVanoRegulacion, desnivelIZQ, ConductorIZQ, tiro, ListadoCantones.Item(.GetPosicionCanton))

                    ' Wind on the before half-span: cos of the line angle times half the span
                    ' times wind per metre with ice, scaled by the zone factor and the conductors
                    ' per phase. There is no sign branch, and cos gives the same value for an
                    ' angle and its negative.
                    vientoizq = Cos(GradosARadianes(puntocable.GetAnguloAnterior, True)) * (vanoIZQ / 2) * ConductorIZQ.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorIZQ.CalcularHielo(zona) * condiciontense.GetHielo) * CondicionViento * datosGenerales.GetNumConductoresFase
                    ' Transversal pull caused by the line angle, taken as a magnitude so the two
                    ' sides add rather than cancel.
                    componenteIZQ = Abs(Hizq * Sin(GradosARadianes(puntocable.GetAnguloAnterior, True)))
                End With
            End If
            If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                With apoyo.GetCatenariaDER(-2) 'DERECHA
                    ConductorDER = listadoConductoresEnLinea(puntocable.GetPosConductorPosterior)
                    vanoDER = .GetVano
                    desnivelDER = .GetDesnivel
                    Hderfh = PasarKGPorMetrosADaNPorMetros(ConductorDER.CalcularSobreCarga(0, condiciontense.GetHielo, zona))
                    Hder = CalcularTense(condiciontense.GetTemperatura, condiciontense.GetViento, condiciontense.GetHielo, zona, vanoDER,
                                         ListadoCantones.Item(.GetPosicionCanton).GetVanoRegulacion, desnivelDER, ConductorDER, tiro, ListadoCantones.Item(.GetPosicionCanton))

                    vientoder = Cos(GradosARadianes(puntocable.GetAnguloPosterior, True)) * (vanoDER / 2) * ConductorDER.CalcularViento(parametrosDeCalculo.GetVelocidadViento, ConductorDER.CalcularHielo(zona) * condiciontense.GetHielo) * CondicionViento * datosGenerales.GetNumConductoresFase
                    componenteDER = Abs(Hder * Sin(GradosARadianes(puntocable.GetAnguloPosterior, True)))
                End With
            End If
            ' The angle pulls are multiplied by the conductors per phase here, as the wind terms
            ' and fh are.
            Wconductor = datosGenerales.GetNumConductoresFase * (componenteIZQ + componenteDER)
            ' The left conductor if present, else the right one, supplies the suspension string
            ' data, so at least one side must exist.
            ConductorFICTICIO = If(ConductorIZQ IsNot Nothing, ConductorIZQ, ConductorDER)
            ' Wind on the whole suspension string, growing with the square of the wind speed; only
            ' half of it enters the horizontal sum.
            WviAisla = parametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnAisladores * parametrosDeCalculo.GetVelocidadViento ^ 2 / 14400 * CondicionViento * ConductorFICTICIO.GetAisladorSuspension.GetSuperficieExpuesta

            ' vertical por metro 
            fh = datosGenerales.GetNumConductoresFase * (Hizq * (-desnivelIZQ / vanoIZQ) + Hder * (desnivelDER / vanoDER) +
                              Hizqfh * (vanoIZQ / 2) +
                              Hderfh * (vanoDER / 2))
            ' The horizontal sum adds both winds, the counterweight wind, half the string wind and
            ' the angle pull. The vertical sum adds fh, the counterweight weight and half the
            ' string weight, both weights passed through the kg-to-daN conversion. Atan yields
            ' between -90 and 90 degrees.
            angulo = Atan((vientoizq + vientoder + puntocable.GetContraPeso.CalcularViento + WviAisla / 2 + Wconductor) /
                       (fh + PasarKGPorMetrosADaNPorMetros(puntocable.GetContraPeso.GetPeso()) + PasarKGPorMetrosADaNPorMetros(ConductorFICTICIO.GetAisladorSuspension.GetPeso()) / 2))
            ' A negative ratio, as with a negative vertical load, is moved into the second
            ' quadrant. Example: horizontal 30 over vertical -30 gives -45 degrees, stored as 135.
            ' A zero vertical gives an infinite ratio and 90 degrees.
            If angulo < 0 Then angulo += PI
            If guardarEnPuntoCable Then puntocable.SetAnguloDesvioCadena(RadianesAGrados(angulo, True))
            Return RadianesAGrados(angulo, True)
        End Function
    End Class

End Module
