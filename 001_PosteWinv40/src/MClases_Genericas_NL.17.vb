' Computes the swing angle of an insulator string at a support from the two spans that meet there,
' and keeps the per-zone calculation parameters and a stress record tied to a load hypothesis.
' Both CalcularAnguloDesvioCadena overloads follow the same path: for each side that has a
' catenary they compute a tension with CalcularTense, a wind load on half the span and a per-metre
' weight. They then take the arctangent of the summed wind and transverse tension terms over the
' summed weight-like terms. CParametrosDeCalculoNL holds lists that are meant to carry one entry
' per zone. Resetear shrinks them to a single default zone, and AdaptarAVersion rebuilds any list
' that is Nothing to match the zone count.
Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas
Partial Public Module MClases_Genericas_NL
    Partial Public Class CGeneralNL
        Inherits MClases_Genericas.CGeneral

        ''' <summary>
        ''' Swing angle in degrees for the climate and cable condition stored in
        ''' condicionAngDesvioCadena. The calculation runs only when that condition is a tension
        ''' condition and has a climate; otherwise the angle stays at -1. The minimum-angle clamp at
        ''' the end still applies in that case. For example, with a minimum of 10 the function
        ''' returns 10 even when no calculation was made.
        ''' </summary>
        Public Overrides Function CalcularAnguloDesvioCadena(ByRef apoyo As MClases_Genericas.CApoyo,
                                                             ByRef puntocable As MClases_Genericas.CPuntoCable,
                                                             ByRef condicionAngDesvioCadena As MClases_Genericas_NL.CAnguloDesvioCadenaNL,
                                                             zona As Int32,
                                                             Optional ByVal guardarEnPuntoCable As Boolean = True) As Double
            'comprobar las relaciones de vano
            Dim angulo As Double = -1

            ' Spans default to 1 so that a missing side gives desnivel/vano = 0/1 = 0 in the force
            ' sums below, with no division by zero. The tension, wind and weight terms of a
            ' missing side stay at 0.
            If condicionAngDesvioCadena.EsCondicionDelTense() AndAlso condicionAngDesvioCadena.GetCondicionDeClima() IsNot Nothing Then
                'SE CONSIDERA LA CONDICICON DE AMBIENTE MAS DESFAVORABLE
                Dim vanoIzq As Double = 1
                Dim vanoDer As Double = 1
                Dim conductorIZQ As CConductorNL = Nothing
                Dim conductorDER As CConductorNL = Nothing
                Dim conductorCondCondMasDesf As CConductorNL = Nothing
                Dim condCondMasDesf As MClases_Genericas_NL.CondicionMasDesfavorable = Nothing

                Dim desnivelIZQ As Double
                Dim desnivelDER As Double
                Dim sobrecargaPesoBastIzq As Double
                Dim sobrecargaPesoBastDer As Double
                Dim tenseIzq As Double
                Dim tenseDer As Double
                Dim vientoConductoresIzq As Double
                Dim vientoConductoresDer As Double
                Dim fuerzaPesoBaseteIzq As Double
                Dim fuerzaPesoBaseteDer As Double
                Dim frenteExp As Double
                Dim frenteReduc As Double
                Dim fuerzaVertPOsterior As Double
                Dim fuerzaVertAnterior As Double
                Dim fuerzaVertHor As Double
                Dim fuerzaHor As Double

                ' Cut-off diameter from the shared climate settings, passed to every overload and
                ' wind calculation so both sides use the same threshold.
                Dim diametroACortar As Double = parametrosCalculoNL.GetCondicionesClimasNL().GetValorCorteDiametroCable()
                ' Left side: the conductor comes from the cable point's previous-conductor index,
                ' and the ruling span comes from the section (cantón) that this catenary belongs
                ' to.
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    Dim catenariaIZQ As CCatenaria = apoyo.GetCatenariaIZQ(-2)
                    conductorIZQ = ListadoConductoresEnLinea(puntocable.GetPosConductorAnterior())
                    vanoIzq = catenariaIZQ.GetVano()
                    desnivelIZQ = catenariaIZQ.GetDesnivel()
                    Dim sobrecargaCable As Double
                    ' The final True/False argument gives two different overloads: the True result
                    ' feeds the tension calculation, and the False result below becomes the
                    ' per-metre weight used in the vertical sum.
                    sobrecargaCable = conductorIZQ.CalcularSobreCarga(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima(), True)

                    tenseIzq = CalcularTense(condicionAngDesvioCadena.GetCondicionDeClima().GetTemperatura(),
                                             condicionAngDesvioCadena.GetCondicionCable(), zona, vanoIzq,
                                             listadoCantonesNL(catenariaIZQ.GetPosicionCanton()).GetVanoRegulacion(),
                                             desnivelIZQ, sobrecargaCable, conductorIZQ, condCondMasDesf, listadoCantonesNL(catenariaIZQ.GetPosicionCanton()))
                    'llevar a daN/m a kg/m
                    sobrecargaPesoBastIzq = PasarKGPorMetrosADaNPorMetros(conductorIZQ.CalcularSobreCarga(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima(), False))
                    ' Function index 0 takes the suspension insulator weight; any other index
                    ' takes the strain insulator weight.
                    If apoyo.GetIndexFuncion() = 0 Then
                        fuerzaPesoBaseteIzq = conductorIZQ.GetAisladorSuspension().GetPeso
                    Else
                        fuerzaPesoBaseteIzq = conductorIZQ.GetAisladorAmarre().GetPeso
                    End If
                    ' Wind on half the left span, projected by the cosine of the line angle. For
                    ' example, 20°, a 300 m span and 1.2 per metre give 0.9397 × 150 × 1.2 ≈ 169.1
                    ' before the wind coefficient.
                    frenteExp = Math.Cos(GradosARadianes(puntocable.GetAnguloAnterior(), True)) * (vanoIzq / 2) * conductorIZQ.CalcularViento(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima())
                    vientoConductoresIzq = frenteExp * condicionAngDesvioCadena.GetCoeficienteViento()
                    ' Transverse pull of the tension from the line angle: a tension of 1000 at 20°
                    ' adds 1000 × sin 20° ≈ 342 to the numerator.
                    fuerzaVertAnterior = tenseIzq * Math.Sin(GradosARadianes(puntocable.GetAnguloAnterior(), True))
                    catenariaIZQ = Nothing
                End If
                ' Right side, mirroring the left with the next-conductor index and the posterior
                ' line angle.
                If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                    Dim catenariaDER As CCatenaria = apoyo.GetCatenariaDER(-2)
                    conductorDER = ListadoConductoresEnLinea(puntocable.GetPosConductorPosterior())
                    vanoDer = catenariaDER.GetVano()
                    desnivelDER = catenariaDER.GetDesnivel()
                    Dim sobrecargaCable As Double
                    sobrecargaCable = conductorDER.CalcularSobreCarga(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima(), True)
                    tenseDer = CalcularTense(condicionAngDesvioCadena.GetCondicionDeClima().GetTemperatura(),
                                             condicionAngDesvioCadena.GetCondicionCable(), zona, vanoDer,
                                             listadoCantonesNL(catenariaDER.GetPosicionCanton()).GetVanoRegulacion(),
                        desnivelDER, sobrecargaCable, conductorDER, condCondMasDesf, listadoCantonesNL(catenariaDER.GetPosicionCanton()))
                    'llevar a daN/m a kg/m
                    sobrecargaPesoBastDer = PasarKGPorMetrosADaNPorMetros(conductorDER.CalcularSobreCarga(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima(), False))
                    If apoyo.GetIndexFuncion() = 0 Then
                        fuerzaPesoBaseteDer = conductorDER.GetAisladorSuspension().GetPeso
                    Else
                        fuerzaPesoBaseteDer = conductorDER.GetAisladorAmarre().GetPeso
                    End If
                    ' Same half-span wind projection as the left side, using the right span and
                    ' the posterior angle.
                    frenteReduc = Math.Cos(GradosARadianes(puntocable.GetAnguloPosterior(), True)) * (vanoDer / 2) * conductorDER.CalcularViento(diametroACortar, condicionAngDesvioCadena.GetCondicionDeClima())
                    vientoConductoresDer = frenteReduc * condicionAngDesvioCadena.GetCoeficienteViento()
                    fuerzaVertPOsterior = tenseDer * Math.Sin(GradosARadianes(puntocable.GetAnguloPosterior(), True))
                    catenariaDER = Nothing
                End If
                ' Sum of both sides' transverse tension components; a missing side contributes 0.
                fuerzaVertHor = fuerzaVertAnterior + fuerzaVertPOsterior
                ' The insulator and counterweight data below are read from the left conductor, or
                ' from the right one when there is no left span. At least one adjacent catenary
                ' must therefore exist.
                If conductorIZQ IsNot Nothing Then
                    conductorCondCondMasDesf = conductorIZQ
                Else
                    conductorCondCondMasDesf = conductorDER
                End If
                ' In this overload the insulator wind is also scaled by the condition's wind
                ' coefficient, unlike the overload that takes a bare climate.
                With condicionAngDesvioCadena.GetCondicionDeClima()
                    'se calcula en horizontal, se pone en vertical porque apoya sobre el base
                    Dim frenteBase As Double = .GetPresionVientoAisladores() * conductorCondCondMasDesf.GetAisladorSuspension().GetSuperficieExpuesta() * condicionAngDesvioCadena.GetCoeficienteViento()
                    'HORIZONTAL            2 conduc iguales        sobrec cable
                    fuerzaHor = tenseIzq * (-desnivelIZQ / vanoIzq) + tenseDer * (desnivelDER / vanoDer) + sobrecargaPesoBastIzq * (vanoIzq / 2) + sobrecargaPesoBastDer * (vanoDer / 2)

                    ' Conductor wind from both sides, already multiplied by the wind coefficient.
                    Dim frenteCables As Double = (vientoConductoresIzq + vientoConductoresDer)
                    'ecuacion para situacion  y coefic de vientoconductores y 
                    angulo = Math.Atan((frenteCables + puntocable.GetContraPeso().CalcularViento(condicionAngDesvioCadena.GetCondicionDeClima()) + frenteBase / 2 + fuerzaVertHor) /
                                       (fuerzaHor + PasarKGPorMetrosADaNPorMetros(puntocable.GetContraPeso().GetPeso()) + PasarKGPorMetrosADaNPorMetros(conductorCondCondMasDesf.GetAisladorSuspension().GetPeso()) / 2))
                End With
                ' Math.Atan returns values in (-π/2, π/2), so a negative result is moved into
                ' (π/2, π). For example, 100 / -50 gives atan(-2) = -1.107 rad, which becomes
                ' 2.034 rad or about 116.6°.
                If angulo < 0 Then
                    angulo += Math.PI
                End If
                ' The stored value and the returned value are both in degrees; storing can be
                ' turned off to evaluate without changing the cable point.
                If guardarEnPuntoCable Then
                    puntocable.SetAnguloDesvioCadena(RadianesAGrados(angulo, True))
                End If
                angulo = RadianesAGrados(angulo, True)
            End If
            ' Raises the result to the configured minimum when the condition enables it.
            If condicionAngDesvioCadena.EsCondicionAnguloMinimo() AndAlso angulo < condicionAngDesvioCadena.GetAnguloMinimo() Then
                angulo = condicionAngDesvioCadena.GetAnguloMinimo()
            End If
            Return angulo
        End Function

        ''' <summary>
        ''' Same swing-angle calculation driven by an explicit climate and cable condition rather
        ''' than a stored condition. There is no wind coefficient and no minimum-angle clamp, and it
        ''' returns -1 when condClima is Nothing.
        ''' </summary>
        Public Overrides Function CalcularAnguloDesvioCadena(ByRef apoyo As MClases_Genericas.CApoyo,
                                                             ByRef puntocable As MClases_Genericas.CPuntoCable,
                                                             ByRef condClima As MClases_Genericas_NL.CCondicionClimaNL,
                                                             condCable As ETipoCondicionesCable,
                                                             zona As Int32,
                                                             Optional ByVal guardarEnPuntoCable As Boolean = True) As Double
            'comprobar las relaciones de vano
            Dim angulo As Double = -1
            ' Every intermediate value is kept local, and the same condCondMasDesf variable is
            ' handed to both CalcularTense calls.
            If Not condClima Is Nothing Then
                'un poco cutre hacerlos local pero con demasiadas variables que pasar a la funcionn CalcularTense si estaban a nivel de clase.
                'una vez que se conozca que cable es el más desfavorable (pueden haber varios criterios de traccion distintos) que determine el valor de vano de regulacion , desnivel y sobrecarga
                Dim vanoIzq As Double = 1
                Dim vanoDer As Double = 1
                Dim conductorIZQ As CConductorNL = Nothing
                Dim conductorDER As CConductorNL = Nothing
                Dim conductorCondCondMasDesf As CConductorNL = Nothing
                Dim condCondMasDesf As MClases_Genericas_NL.CondicionMasDesfavorable = Nothing

                Dim desnivelIZQ As Double
                Dim desnivelDER As Double
                Dim sobrecargaIzq As Double
                Dim sobrecargaDer As Double
                Dim sobrecargaPesoBastIzq As Double
                Dim sobrecargaPesoBastDer As Double
                Dim tenseIzq As Double
                Dim tenseDer As Double
                Dim fuerzaPesoBaseteIzq As Double
                Dim fuerzaPesoBaseteDer As Double
                Dim frenteExpuesto As Double
                Dim frenteReducido As Double
                Dim fuerzaVertPOsterior As Double
                Dim fuerzaVertAnterior As Double
                Dim vientoAnterior As Double
                Dim vientoPosterior As Double
                Dim fuerzaVertHor As Double
                Dim fuerzaHor As Double

                Dim diametroACortar As Double = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    Dim catenariaIZQ As CCatenaria = apoyo.GetCatenariaIZQ(-2)
                    conductorIZQ = ListadoConductoresEnLinea(puntocable.GetPosConductorAnterior())
                    vanoIzq = catenariaIZQ.GetVano()
                    desnivelIZQ = catenariaIZQ.GetDesnivel()

                    ' The True overload feeds the tension; the False overload below gives the
                    ' weight used in the vertical sum.
                    sobrecargaIzq = conductorIZQ.CalcularSobreCarga(diametroACortar, condClima, True)
                    tenseIzq = CalcularTense(condClima.GetTemperatura, condCable, zona, vanoIzq, listadoCantonesNL(catenariaIZQ.GetPosicionCanton()).GetVanoRegulacion(),
                                                      desnivelIZQ, sobrecargaIzq, conductorIZQ, condCondMasDesf, listadoCantonesNL(catenariaIZQ.GetPosicionCanton()))
                    'llevar a daN/m a kg/m
                    sobrecargaPesoBastIzq = PasarKGPorMetrosADaNPorMetros(conductorIZQ.CalcularSobreCarga(diametroACortar, condClima, False))
                    ' Function index 0 takes the suspension insulator weight; any other index
                    ' takes the strain insulator weight.
                    If apoyo.GetIndexFuncion() = 0 Then
                        fuerzaPesoBaseteIzq = conductorIZQ.GetAisladorSuspension().GetPeso
                    Else
                        fuerzaPesoBaseteIzq = conductorIZQ.GetAisladorAmarre().GetPeso
                    End If
                    ' Unscaled wind on half the left span, projected by the cosine of the previous
                    ' line angle.
                    frenteExpuesto = Math.Cos(GradosARadianes(puntocable.GetAnguloAnterior(), True)) * (vanoIzq / 2) * conductorIZQ.CalcularViento(diametroACortar, condClima)
                    vientoAnterior = frenteExpuesto
                    fuerzaVertAnterior = tenseIzq * Math.Sin(GradosARadianes(puntocable.GetAnguloAnterior(), True))
                    catenariaIZQ = Nothing
                End If
                ' Right side, using the posterior conductor index, span and angle.
                If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                    Dim catenariaDER As CCatenaria = apoyo.GetCatenariaDER(-2)
                    conductorDER = ListadoConductoresEnLinea(puntocable.GetPosConductorPosterior())
                    vanoDer = catenariaDER.GetVano()
                    desnivelDER = catenariaDER.GetDesnivel()

                    sobrecargaDer = conductorDER.CalcularSobreCarga(diametroACortar, condClima, True)
                    tenseDer = CalcularTense(condClima.GetTemperatura, condCable, zona, vanoDer, listadoCantonesNL(catenariaDER.GetPosicionCanton()).GetVanoRegulacion(),
                        desnivelDER, sobrecargaDer, conductorDER, condCondMasDesf, listadoCantonesNL(catenariaDER.GetPosicionCanton()))
                    'llevar a daN/m a kg/m
                    sobrecargaPesoBastDer = PasarKGPorMetrosADaNPorMetros(conductorDER.CalcularSobreCarga(diametroACortar, condClima, False))
                    If apoyo.GetIndexFuncion() = 0 Then
                        fuerzaPesoBaseteDer = conductorDER.GetAisladorSuspension().GetPeso
                    Else
                        fuerzaPesoBaseteDer = conductorDER.GetAisladorAmarre().GetPeso
                    End If
                    ' Unscaled wind on half the right span, projected by the cosine of the
                    ' posterior line angle.
                    frenteReducido = Math.Cos(GradosARadianes(puntocable.GetAnguloPosterior(), True)) * (vanoDer / 2) * conductorDER.CalcularViento(diametroACortar, condClima)
                    vientoPosterior = frenteReducido
                    fuerzaVertPOsterior = tenseDer * Math.Sin(GradosARadianes(puntocable.GetAnguloPosterior(), True))
                    catenariaDER = Nothing
                End If
                fuerzaVertHor = fuerzaVertAnterior + fuerzaVertPOsterior
                ' The left conductor supplies the insulator data unless only the right span
                ' exists.
                If conductorIZQ IsNot Nothing Then
                    conductorCondCondMasDesf = conductorIZQ
                Else
                    conductorCondCondMasDesf = conductorDER
                End If
                With condClima
                    'se calcula en horizontal, se pone en vertical porque apoya sobre el base
                    Dim frenteBase As Double = .GetPresionVientoAisladores() * conductorCondCondMasDesf.GetAisladorSuspension().GetSuperficieExpuesta()
                    'HORIZONTAL            2 conduc iguales        sobrec cable
                    fuerzaHor = tenseIzq * (-desnivelIZQ / vanoIzq) + tenseDer * (desnivelDER / vanoDer) + sobrecargaPesoBastIzq * (vanoIzq / 2) + sobrecargaPesoBastDer * (vanoDer / 2)
                    'ecuacion para situacion
                    angulo = Math.Atan((vientoAnterior + vientoPosterior + puntocable.GetContraPeso().CalcularViento(condClima) + frenteBase / 2 + fuerzaVertHor) /
                                   (fuerzaHor + PasarKGPorMetrosADaNPorMetros(puntocable.GetContraPeso().GetPeso()) + PasarKGPorMetrosADaNPorMetros(conductorCondCondMasDesf.GetAisladorSuspension().GetPeso()) / 2))
                End With
                ' Moves a negative arctangent into (π/2, π) before the conversion to degrees.
                If angulo < 0 Then
                    angulo += Math.PI
                End If
                ' Saves the angle on the cable point only when requested; the return value is in
                ' degrees either way.
                If guardarEnPuntoCable Then
                    puntocable.SetAnguloDesvioCadena(RadianesAGrados(angulo, True))
                End If
                angulo = RadianesAGrados(angulo, True)
            End If
            Return angulo
        End Function
    End Class

    <Serializable()>
    Partial Public Class CParametrosDeCalculoNL

        ''' <summary>
        ''' Zones; AdaptarAVersion sizes the other per-zone lists to this count.
        ''' </summary>
        Private zonasNL As List(Of CZonaNL)
        Private tiposYFuncionesApoyosNL As List(Of CTipoFuncionApoyoNL)
        ''' <summary>
        ''' One inner list of structure loads per entry, so a zone can hold several loads.
        ''' </summary>
        Private cargasSobreEstructurasNL As List(Of List(Of CCargaEstructuraNL))
        Private condicionesClimasNL As CCondicionesClimaNL
        Private condicionesClimaFluenciaCargaNL As List(Of CCondicionClimaFluenciaCargaNL)
        ''' <summary>
        ''' Single counterweight shared by all zones.
        ''' </summary>
        Private contraPeso As MClases_Genericas.CContraPeso
        Private condicionesFlechaMaximaNL As List(Of CCondicionesFlechaNL)
        Private condicionesFlechaMinimaNL As List(Of CCondicionesFlechaNL)
        ''' <summary>
        ''' Set to 8 by the constructor; Resetear leaves it unchanged.
        ''' </summary>
        Private distMinCondTerreno As Double
        Private visualizacionFlechasCatenariasNL As List(Of CVisualizacionFlechasCatenariasNL)
        ''' <summary>
        ''' Swing-angle conditions, one per zone when built by AdaptarAVersion.
        ''' </summary>
        Private anguloDesvioCadenaNL As List(Of CAnguloDesvioCadenaNL)
        Private calculosDistanciasNL As CCalculoDistanciasNL
        Private anguloProteccionHiloTierra As Double
        Private condAngDesvioPlantaNL As List(Of CCondAnguloDesvioPlantaNL)
        Private condTablaTendidosPlanos As List(Of CCondicionesFlechaNL)

        ''' <summary>
        ''' Creates empty containers only. Passing True also runs Resetear, which seeds one default
        ''' zone and one default entry in each list.
        ''' </summary>
        Sub New(Optional hayQueResetear As Boolean = False)
            zonasNL = New List(Of CZonaNL)
            zonasNL = New List(Of CZonaNL)
            tiposYFuncionesApoyosNL = New List(Of CTipoFuncionApoyoNL)
            cargasSobreEstructurasNL = New List(Of List(Of CCargaEstructuraNL))
            condicionesClimasNL = New CCondicionesClimaNL
            condicionesClimaFluenciaCargaNL = New List(Of CCondicionClimaFluenciaCargaNL)
            condicionesFlechaMaximaNL = New List(Of CCondicionesFlechaNL)
            condicionesFlechaMinimaNL = New List(Of CCondicionesFlechaNL)
            visualizacionFlechasCatenariasNL = New List(Of CVisualizacionFlechasCatenariasNL)
            contraPeso = New MClases_Genericas.CContraPeso
            anguloDesvioCadenaNL = New List(Of CAnguloDesvioCadenaNL)
            calculosDistanciasNL = New CCalculoDistanciasNL
            condAngDesvioPlantaNL = New List(Of CCondAnguloDesvioPlantaNL)
            condTablaTendidosPlanos = New List(Of CCondicionesFlechaNL)
            distMinCondTerreno = 8
            If hayQueResetear Then
                Resetear()
            End If
        End Sub

        ''' <summary>
        ''' Order-sensitive comparison: lists of different length are unequal, and entries are
        ''' matched by index with SonIdenticos, so two empty lists are equal.
        ''' </summary>
        Public Function CompararTiposYFuncionesDeApoyos(ByRef otrosTiposAComparar As List(Of CTipoFuncionApoyoNL)) As Boolean
            If tiposYFuncionesApoyosNL.Count <> otrosTiposAComparar.Count Then
                Return False
            Else
                For i = 0 To tiposYFuncionesApoyosNL.Count - 1
                    If Not tiposYFuncionesApoyosNL(i).SonIdenticos(otrosTiposAComparar(i)) Then
                        Return False
                    End If
                Next
                Return True
            End If
        End Function

        ''' <summary>
        ''' Puts the parameters back to one zone, one support type and a single default entry per
        ''' list. Each fluencia entry and each inner load list is emptied before its outer list is
        ''' cleared.
        ''' </summary>
        Public Sub Resetear()
            zonasNL.Clear()
            zonasNL.Add(New CZonaNL("Zona 1", ""))

            tiposYFuncionesApoyosNL.Clear()
            tiposYFuncionesApoyosNL.Add(New CTipoFuncionApoyoNL("Tipo 1", 0, True, False))

            condicionesClimasNL.Resetear()
            For Each cf In condicionesClimaFluenciaCargaNL
                cf.Resetear()
            Next
            condicionesClimaFluenciaCargaNL.Clear()
            condicionesClimaFluenciaCargaNL.Add(New CCondicionClimaFluenciaCargaNL)

            For Each cargas In cargasSobreEstructurasNL
                cargas.Clear()
            Next
            cargasSobreEstructurasNL.Clear()
            cargasSobreEstructurasNL.Add(New List(Of CCargaEstructuraNL))

            condicionesFlechaMaximaNL.Clear()
            condicionesFlechaMaximaNL.Add(New CCondicionesFlechaNL(5, True))

            condicionesFlechaMinimaNL.Clear()
            condicionesFlechaMinimaNL.Add(New CCondicionesFlechaNL(5, True))

            anguloDesvioCadenaNL.Clear()
            anguloDesvioCadenaNL.Add(New CAnguloDesvioCadenaNL)

            ' The distance calculation defaults to the Spain configuration without the special
            ' category flag. The Chile and Peru settings are each reduced to one default condition
            ' so they match the single zone.
            calculosDistanciasNL.SetIdPais(EIdPais.Espania)
            calculosDistanciasNL.GetConfigEspania().SetEsLineaCatEspecial(False)

            With calculosDistanciasNL.GetConfigChile()
                .SetEsCondicionSegunReglamento(True)
                .GetOtrasCondiciones().Clear()
                .GetOtrasCondiciones().Add(New CConfigChile.COtrasCondicionesChile)
            End With

            With calculosDistanciasNL.GetConfigPeru()
                .GetCondiciones().Clear()
                .GetCondiciones().Add(New CConfigPeru.CCondicionesPeru)
            End With

            condAngDesvioPlantaNL.Clear()
            condAngDesvioPlantaNL.Add(New CCondAnguloDesvioPlantaNL)

            condTablaTendidosPlanos.Clear()
            ' The flat-stringing table starts with one entry built with 12 and False, matching
            ' what AdaptarAVersion creates per zone.
            condTablaTendidosPlanos.Add(New CCondicionesFlechaNL(12, False))

            anguloProteccionHiloTierra = 0

            visualizacionFlechasCatenariasNL.Clear()
            visualizacionFlechasCatenariasNL.Add(New CVisualizacionFlechasCatenariasNL)
        End Sub

        ''' <summary>
        ''' Repairs a deserialized object whose fields came back Nothing by creating one default
        ''' entry per zone. The Chile and Peru condition lists are cleared and rebuilt whenever
        ''' their count differs from the zone count, so existing entries are lost. For example, with
        ''' 3 zones and 2 Peru conditions, the Peru list ends with 3 new defaults.
        ''' </summary>
        Public Sub AdaptarAVersion()
            If visualizacionFlechasCatenariasNL Is Nothing Then
                visualizacionFlechasCatenariasNL = New List(Of CVisualizacionFlechasCatenariasNL)
                For i As Int32 = 0 To zonasNL.Count - 1
                    visualizacionFlechasCatenariasNL.Add(New CVisualizacionFlechasCatenariasNL)
                Next
            End If
            If anguloDesvioCadenaNL Is Nothing Then
                anguloDesvioCadenaNL = New List(Of CAnguloDesvioCadenaNL)
                For i As Int32 = 0 To zonasNL.Count - 1
                    anguloDesvioCadenaNL.Add(New CAnguloDesvioCadenaNL())
                Next
            End If
            If calculosDistanciasNL Is Nothing Then
                calculosDistanciasNL = New CCalculoDistanciasNL()
            End If
            ' The configuration objects are created before their lists are counted, since the
            ' count checks below read from them.
            If calculosDistanciasNL.GetConfigEspania Is Nothing Then
                calculosDistanciasNL.SetConfigEspania(New CConfigEspania)
            End If
            If calculosDistanciasNL.GetConfigChile Is Nothing Then
                calculosDistanciasNL.SetConfigChile(New CConfigChile)
            End If
            If calculosDistanciasNL.GetConfigChile().GetOtrasCondiciones().Count <> zonasNL.Count Then
                calculosDistanciasNL.GetConfigChile().GetOtrasCondiciones().Clear()
                For i As Int32 = 0 To zonasNL.Count - 1
                    calculosDistanciasNL.GetConfigChile().GetOtrasCondiciones().Add(New CConfigChile.COtrasCondicionesChile())
                Next
            End If
            If calculosDistanciasNL.GetConfigPeru() Is Nothing Then
                calculosDistanciasNL.SetConfigPeru(New CConfigPeru)
            End If
            If calculosDistanciasNL.GetConfigPeru().GetCondiciones().Count <> zonasNL.Count Then
                calculosDistanciasNL.GetConfigPeru().GetCondiciones().Clear()
                For i As Int32 = 0 To zonasNL.Count - 1
                    calculosDistanciasNL.GetConfigPeru().GetCondiciones().Add(New CConfigPeru.CCondicionesPeru())
                Next
            End If

            ' Per-zone lists that already exist are left untouched even if their length differs
            ' from the zone count.
            If condAngDesvioPlantaNL Is Nothing Then
                condAngDesvioPlantaNL = New List(Of CCondAnguloDesvioPlantaNL)
                For i As Int32 = 0 To zonasNL.Count - 1
                    condAngDesvioPlantaNL.Add(New CCondAnguloDesvioPlantaNL())
                Next
            End If
            If condTablaTendidosPlanos Is Nothing Then
                condTablaTendidosPlanos = New List(Of CCondicionesFlechaNL)
                For i As Int32 = 0 To zonasNL.Count - 1
                    condTablaTendidosPlanos.Add(New CCondicionesFlechaNL(12, False))
                Next
            End If
        End Sub

        ''' <summary>
        ''' For each zone index j, every traction criterion in set j is pointed at this object's
        ''' climate condition for zone j with the same description. This relies on the criteria sets
        ''' being ordered like the zones.
        ''' </summary>
        Public Sub SincronizarCondicionesClimaEnCriteriosTraccion()
            'ESTO SE DEBE HACER PARA CADA ZONA , EN CADA ZONA HAY UNA CONDICION DE CLIMA DIFERENTE.
            For j As Int32 = 0 To MConfiguracionEjecutable.General.GetCriteriosTraccionNL.Count - 1
                For Each criterio In MConfiguracionEjecutable.General.GetCriteriosTraccionNL()(j)
                    criterio.setCondicionClima(GetCondicionClimaNLSegunZona(j, criterio.GetCondicionClima.GetDescripcion()))
                Next
            Next
        End Sub
        Public Function GetAnguloProteccionHiloTierra() As Double
            Return anguloProteccionHiloTierra
        End Function
        ''' <summary>
        ''' Protection angle of the earth wire; Resetear sets it back to 0.
        ''' </summary>
        Public Sub SetAnguloProteccionHiloTierra(anguloProteccionHiloTierra As Double)
            Me.anguloProteccionHiloTierra = anguloProteccionHiloTierra
        End Sub
        ''' <summary>
        ''' Returns the held object itself, so changes made by the caller affect these parameters.
        ''' </summary>
        Public Function GetCalculosDistanciasNL() As CCalculoDistanciasNL
            Return calculosDistanciasNL
        End Function
    End Class

    ''' <summary>
    ''' Stress result that also records the name and index of the load hypothesis it came from.
    ''' </summary>
    <Serializable()>
    Public Class CEsfuerzosNL
        Inherits MClases_Genericas.CEsfuerzos


        ''' <summary>
        ''' Name of the hypothesis that produced these stresses.
        ''' </summary>
        Private nombreHipotesis As String
        ''' <summary>
        ''' Position of that hypothesis, copied by Clonar with the name.
        ''' </summary>
        Private posHipotesis As Int32

        Public Function GetNombreHipotesis() As String
            Return nombreHipotesis
        End Function

        Public Sub SetNombreHipotesis(ByRef nombreHipotesis As String)
            Me.nombreHipotesis = nombreHipotesis
        End Sub

        Public Function GetPosHipotesis() As Int32
            Return posHipotesis
        End Function

        Public Sub SetPosHipotesis(posHipotesis As Int32)
            Me.posHipotesis = posHipotesis
        End Sub

        ''' <summary>
        ''' Copies the base fields into clon through a variable of the base type. That variable is
        ''' then assigned back to clon, so the caller's reference points at the object held after
        ''' the base copy. The hypothesis name and position are set afterwards, and the same object
        ''' is returned.
        ''' </summary>
        Public Function Clonar(ByRef clon As CEsfuerzosNL) As CEsfuerzosNL
            Dim clon1 As CEsfuerzos = clon
            MyBase.Clonar(clon1)
            clon = clon1
            clon.nombreHipotesis = nombreHipotesis
            clon.posHipotesis = posHipotesis
            Return clon
        End Function

        ''' <summary>
        ''' Clones into a fresh instance and returns it.
        ''' </summary>
        Function Clonar() As CEsfuerzosNL
            Return Me.Clonar(New CEsfuerzosNL)
        End Function


    End Class


End Module
