Option Compare Text
Option Explicit On

Imports System.Math

Partial Public Module MClases_Genericas_NL

    Partial Class CGeneralNL : Inherits CGeneral


        ''' <summary>
        ''' Returns the tension from the safety-coefficient equation for a span of the strain
        ''' section, or 0 when no span yields a positive root below the condition's criterion
        ''' tension. Nothing is written back through the ByRef parameters.
        ''' </summary>
        Private Function CalcularSiCoeficienteSeguridadesDesfavorable(ByRef conductorNL As CConductorNL,
                                                                ByRef CantonNL As CCantonNL,
                                                                ByRef CondCableenCanton As CCondicionesCablesEnLineaNL) As Double

            '''''''''''''''''''Cálculo de las tensiones''''''''''''''''

            'Son tres posibles cálculos en el cálculo de la tensión, en función del coeficiente de seguridad, en:
            'En cambio de condiciones, en la constante de estado y en la tense nominal.

            'Según la norma 4764 
            '14.2 Calculo en cambio de estado: c= U/T, una forma de calcular las tensiones es por medio del cálculo del 
            'parámetro C de la fórmula 2, en que se resuelve un polinomio de segundo grado.

            'En el caso de coeficiente de seguridad desfavorable, hay que cambiar el parámetro.
            '14.3 Calculos Iniciales debe ser a la tense nominal 
            '14.5 La expresión de Ko con relación a U depende del coeficiente de seguridad.

            '''''''''''''' Cálculo mediante cambio de estado '''''''''''''''

            'Resolución de una ecuación de segundo grado: solución usada en el tangón.
            'Cálculo del parámetro C en el Cambio de Estado presentado en la página 12 de la norma 4764.

            'Calcular el Ko, se debe Resolver una ecuación de Segundo Grado

            Dim Coefseguridad As Double = CondCableenCanton.GetCoefSeguridad
            ' tense is set only when a span qualifies. Dim initialises it to 0, and 0 is what the
            ' function returns when no span qualifies.
            Dim tenseCalculado, tense, S, a, b, gs, desnivel, cargaRoturaCable, c, parAux1, parAux2 As Double
            Dim diametroCable As Double = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

            cargaRoturaCable = conductorNL.GetCargaDeRotura()

            ' Overload at the condition's own climate; the same value is used for every span of
            ' the section.
            gs = conductorNL.CalcularSobreCarga(diametroCable, CondCableenCanton.GetCondicionClima, True)

            Dim IndiceApoyoInicial As Integer = CantonNL.GetIndexApoyoInicial
            ' Span i is read from the right-hand catenary of support i, so the loop stops one
            ' support before the end of the section.
            Dim IndiceApoyoFinal As Integer = CantonNL.GetIndexApoyoFinal - 1

            For i = IndiceApoyoInicial To IndiceApoyoFinal
                a = General.GetListadoApoyos.Item(i).GetCatenariaDER(-2).GetB
                S = General.GetListadoApoyos.Item(i).GetCatenariaDER(-2).GetVano
                desnivel = General.GetListadoApoyos.Item(i).GetCatenariaDER(-2).GetDesnivel

                ' Abs makes this term independent of the sign of the slope, so an uphill span and
                ' a downhill span with equal |desnivel| give the same root.
                parAux1 = gs * Abs(desnivel * a / S)
                parAux2 = 4 * (1 + desnivel ^ 2 / S ^ 2) * (gs ^ 2 * a ^ 2 / 4 - (cargaRoturaCable / Coefseguridad) ^ 2)
                c = 2 * (1 + desnivel ^ 2 / S ^ 2)
                ' Positive root of (1 + h²/S²)·T² + gs·|h·a/S|·T + (gs·a/2)² − (R/Cs)² = 0, where
                ' h = desnivel, S = vano, a = GetB, R = breaking load and Cs = safety coefficient;
                ' c is twice the leading coefficient. Level span example: R = 10000, Cs = 2.5, gs
                ' = 1 and a = 300 give T = √(4000² − 150²) ≈ 3997.2. When the discriminant is
                ' negative, ^0.5 gives NaN, every comparison with it is False, and the span is
                ' skipped.
                tenseCalculado = (-parAux1 + (parAux1 ^ 2 - parAux2) ^ 0.5) / c
                'Hay que encontrar la menor tense posible y esa guardarla como la más desfavorable.
                If tenseCalculado > 0 AndAlso tenseCalculado < CondCableenCanton.CalcularTenseCriterio(conductorNL) AndAlso (tense = 0 OrElse tenseCalculado < tense) Then
                    ' Each span's root is tested against the criterion tension and against the
                    ' smallest value kept from an earlier qualifying span.
                    tense = tenseCalculado
                End If

            Next

            ' 0 means the reduced safety coefficient does not govern. Every caller uses the result
            ' only when it is greater than 0, so negative roots are folded into 0 as well.
            If tense > 0 Then
                Return tense
            Else
                Return 0
            End If

        End Function


        ''' <summary>
        ''' Calcula en cambio de las condiciones la tense a partir de los datos
        ''' </summary>
        ''' <param name="conductorNL">Conductor en el que se realiza el cambio</param>
        ''' <param name="posZona">Index 0-based de la zona en la que se realizará en el cálculo de la tense</param>
        ''' <param name="vano">Vano para el cual se realiza el cálculo de la tense</param>
        ''' <param name="vanoRegulacion">Vano de regulación a utilizar para el cálculo de la tense</param>
        ''' <param name="desnivel">Desnivel</param>
        ''' <param name="sobrecargaFinal">Valor de la sobrecarga final a considerar</param>
        ''' <param name="temperaturaFinal">valor de la temperatura final a considerar</param>
        ''' <param name="condicionMasDesfavorable">Parámetro de salida, devolverá el CCondicionesCablesEnLineaNL usado en el calculo de la tense como referencia , condicionMasDesfavorable.condiciones, y si es con coeficiente de seguridad, condicionMasDesfavorable.esConCoeficienteSeguridad</param>
        ''' <returns>El valor de la tense a las condiciones finales</returns>
        Overrides Function CalcularTense(ByVal temperaturaFinal As Double,
                                         ByVal condicionCable As ETipoCondicionesCable,
                                         ByVal posZona As Integer,
                                         ByVal vano As Double,
                                         ByVal vanoRegulacion As Double,
                                         ByVal desnivel As Double,
                                         ByVal sobrecargaFinal As Double,
                                         ByRef conductorNL As CConductorNL,
                                         ByRef condicionMasDesfavorable As CondicionMasDesfavorable,
                                         ByRef cantonNL As CCantonNL,
                                         Optional ByRef tenseInt2 As Double = 0,
                                         Optional ByRef tenseExt2 As Double = 0,
                                         Optional ByRef epsilonNOLinealInicial As Double = 0
                                         ) As Double
            ' Sentinel for "no candidate yet". Each branch keeps its smallest accepted tension
            ' here, and the end of the function turns an untouched MaxValue into -1. The early
            ' Return -1 statements use the same value, so callers must treat -1 as no result.
            Dim valorMinimoInicial As Double = Double.MaxValue
            Dim tense, icCTN, tenseInicialCalc As Double
            Dim tenseIntCalc, tenseExtCalc, epsilonCalc As Double
            Dim CondCable_cond As New CCondicionesCablesEnLineaNL
            Dim condicionesCableEnLinea As List(Of CCondicionesCablesEnLineaNL)
            Dim c2, sc1, diametroCable As Double


            ' cantonNL is ByRef. When the caller passes Nothing, the section built here from the
            ' zone's tensile criteria replaces the caller's variable and is reused by the
            ' recursive calls below. posZona must be a valid index into criteriosTraccionNL, or
            ' Item throws ArgumentOutOfRangeException.
            If cantonNL Is Nothing Then
                condicionesCableEnLinea = New List(Of CCondicionesCablesEnLineaNL)
                For Each criterio In criteriosTraccionNL.Item(posZona)
                    condicionesCableEnLinea.Add(criterio.ObtenerCondicionCable)
                Next
                cantonNL = New CCantonNL
                cantonNL.SetListadoCondicionesCablesEnLinea(condicionesCableEnLinea)
            End If


            ' Linear conductors follow one path whatever condicionCable is, apart from the
            ' validity filter. This path never writes tenseInt2, tenseExt2 or
            ' epsilonNOLinealInicial, so they keep the caller's values.
            If conductorNL.GetEsLineal Then

                'Tener en cuenta el CoefSeguridadFluenciaLenta,CoefSeguridadCarga, CoefSeguridadFatiga si cable LST
                'La tense es el resultado del menor valor obtenido al calcula
                'Todas las posibles tenses para los distintos criterios de tracción. Se guardará como menor valor la tense

                tense = Double.MaxValue

                'Ordenados por Indice
                'Calcular la tense a las condiciones iniciales de cada uno de los criterios de tracción.
                'El valor de la tense inicial depende del colgado y del criterio de tracción.


                'Para cada uno de los criterios de tracción : DS, CTN, FC, DC

                'Para cada condición inicial, se calcula el valor de la tense, aunque
                'no va a haber valores de tense de cables en las condiciones iniciales


                diametroCable = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

                ' Reset before the search, so that when no condition qualifies the caller sees
                ' Nothing alongside the -1 return, not a winner left from an earlier call.
                condicionMasDesfavorable.condiciones = Nothing
                condicionMasDesfavorable.esConCoeficienteSeguridad = False
                'Guarda que condición de cable tiene el menor valor.

                'Valor de la tense según una serie de coeficientes de seguridad
                For Each condCable In cantonNL.GetListadoCondicionesCablesEnLinea

                    ' Conditions that do not apply to this conductor and target state are skipped,
                    ' and the minimum is left untouched.
                    If EsConductorValidoEnCriterioTraccion(condCable, conductorNL, condicionCable) Then

                        ' Every tension override below goes to CondCable_cond and never to
                        ' condCable, so the conditions stored in the section keep their own
                        ' criterion. condCable is what gets recorded as the winner.
                        condCable.Clonar(CondCable_cond)


                        ' icCTN > 0 means a reduced safety coefficient governs this condition
                        ' somewhere in the section. That value then replaces the condition's own
                        ' criterion as the starting tension.
                        icCTN = CalcularSiCoeficienteSeguridadesDesfavorable(conductorNL,
                                                                                       cantonNL,
                                                                                     condCable)

                        'Al cambiar la tense, también varia las expresiones del mismo.

                        'If IC>0 -> Recalcular coeficientes del conductor.


                        If icCTN > 0 Then
                            ' The copy now carries icCTN as a maximum-tension criterion, and the
                            ' starting state below is read from the copy through
                            ' CalcularTenseCriterio.
                            CondCable_cond.SetTipoTense(ETiposDeTense.MAXIMA_TENSION)
                            CondCable_cond.SetTense(icCTN)

                        End If

                        sc1 = conductorNL.CalcularSobreCarga(diametroCable, CondCable_cond.GetCondicionClima, True)

                        tense = ResolverEcuacionCambioCondiciones(conductorNL,
                                                                            sc1,
                                                                            CondCable_cond.GetCondicionClima.GetTemperatura,
                                                                            CondCable_cond.CalcularTenseCriterio(conductorNL),
                                                                            sobrecargaFinal,
                                                                            temperaturaFinal,
                                                                            vanoRegulacion)

                        ' Only positive results compete. Strict < keeps the first condition in
                        ' list order when two give the same tension. Example: candidates 3100, -1
                        ' and 2950 leave 2950 and its condition.
                        If tense < valorMinimoInicial AndAlso tense > 0 Then
                            valorMinimoInicial = tense
                            condicionMasDesfavorable.condiciones = condCable
                            'Indicador de que es una condición con coeficiente de seguridad
                            If icCTN > 0 Then
                                condicionMasDesfavorable.esConCoeficienteSeguridad = True
                            Else
                                condicionMasDesfavorable.esConCoeficienteSeguridad = False
                            End If

                        End If

                    End If

                Next

            Else

                ' condicionCable is the target state for a non-linear conductor. Each case scans
                ' every valid condition of the section and starts from the state that condition is
                ' defined in, given by GetCondicionCable. Any other value leaves
                ' valorMinimoInicial at MaxValue, and the function returns -1.
                Select Case condicionCable

                    'Para los distintos criterios hay que calcular el coeficiente de seguridad
                    'La tense es el resultado del menor valor obtenido al calcula

                    Case ETipoCondicionesCable.INICIAL   'Cable unifilar

                        Dim sc2, sc1Clon As Double
                        Dim condicionesClimaFluenciaLenta As CCondicionClimaNL

                        'Situación Inicial: Hay que ver si hay varias tenses
                        tense = Double.MaxValue
                        'Todas las posibles tenses guardar cual es el condicion de cable más desfavorable.
                        ' Calcular si el coeficiente de seguridad es desfavorable 
                        'si el coeficiente de seguridad CTN<FC
                        'se calcula la tense a las condiciones finales para el coeficiente de seguridad Nominal.

                        'Ordenados por Indice
                        ' DS-CTN: Sólo hay una condición de cable en estado inicial
                        'FC tiene 2 condiciones de cable en estado inicial

                        'Para cada zona y criterio de tracción, se ha de ver cual es el más desfavorable. Lo guarda en el canton

                        'El valor de la tense depende del criterio de tracción: CTN, FC,FL,DC 
                        'Para el tipo de cable LST, se ha de calcular el efecto de carga.
                        'Tense inicial no está definida para los cables GA, ACSR,....
                        'Si el tipo de cable es LST, hay que ver cual es la situación más desfavorable,
                        'cambio de estado a partir d las condiciones finales para cada uno de los criterio de tracción.

                        diametroCable = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

                        condicionMasDesfavorable.condiciones = Nothing
                        condicionMasDesfavorable.esConCoeficienteSeguridad = False
                        'Guarda que condición de cable tiene el menor valor.

                        'Valor de la tense según una serie de coeficientes de seguridad
                        For Each condCable In cantonNL.GetListadoCondicionesCablesEnLinea

                            If EsConductorValidoEnCriterioTraccion(condCable, conductorNL, condicionCable) Then

                                condCable.Clonar(CondCable_cond)


                                icCTN = CalcularSiCoeficienteSeguridadesDesfavorable(conductorNL,
                                                                                               cantonNL,
                                                                                             condCable)

                                'Al cambiar la tense, también varia las expresiones del mismo.

                                'If IC>0 -> Recalcular coeficientes del conductor.


                                If icCTN > 0 Then
                                    CondCable_cond.SetTipoTense(ETiposDeTense.MAXIMA_TENSION)
                                    CondCable_cond.SetTense(icCTN)

                                End If

                                sc1 = conductorNL.CalcularSobreCarga(diametroCable, condCable.GetCondicionClima, True)

                                'Segun el criterio de tracción, el valor de la tense va a ser estado
                                Select Case condCable.GetCondicionCable


                                    ' Starts from the condition's own climate and criterion
                                    ' tension. epsilonCalc, passed here, is what the minimum
                                    ' search reports as epsilonNOLinealInicial.
                                    Case ETipoCondicionesCable.INICIAL

                                        'Solo puede haber una en las condiciones iniciales

                                        'Hay que calcular el valor de la Sobrecarga y de la tense inicial antes de calcular la tense a las
                                        'condiciones finales.

                                        tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                        sc1,
                                                                                        CondCable_cond.GetCondicionClima().GetTemperatura(),
                                                                                        CondCable_cond.CalcularTenseCriterio(conductorNL),
                                                                                        sobrecargaFinal,
                                                                                        temperaturaFinal,
                                                                                        vanoRegulacion,
                                                                                        epsilonCalc,
                                                                                        tenseIntCalc,
                                                                                        tenseExtCalc)

                                    ' Two steps. First the criterion tension at the condition's
                                    ' climate is carried to the zone's creep climate (c2). Then it
                                    ' goes from the creep climate to the final state.
                                    Case ETipoCondicionesCable.FLUENCIA_LENTA

                                        'Hay que calcular cual es la situación de las condiciones iniciales. Sin efecto de carga
                                        condicionesClimaFluenciaLenta = General.GetParametrosDeCalculo.GetCondicionesClimaFluenciaCargaNL(posZona).GetClimaParaFluenciaLenta
                                        ' This path expects the zone to define a creep climate,
                                        ' because its temperature is read below without a Nothing
                                        ' check.
                                        sc2 = conductorNL.CalcularSobreCarga(diametroCable, condicionesClimaFluenciaLenta, True)
                                        sc1Clon = conductorNL.CalcularSobreCarga(diametroCable, CondCable_cond.GetCondicionClima, True)
                                        c2 = CalcularTenseapartirdeFluencia(condicionesClimaFluenciaLenta,
                                                                            CondCable_cond,
                                                                            conductorNL,
                                                                            vanoRegulacion,
                                                                            sc2,
                                                                            sc1Clon,
                                                                            condCable.GetCondicionClima().GetTemperatura(),
                                                                            tenseIntCalc,
                                                                            tenseExtCalc)

                                        tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                        sc2,
                                                                                        condicionesClimaFluenciaLenta.GetTemperatura(),
                                                                                        c2,
                                                                                        sobrecargaFinal,
                                                                                        temperaturaFinal,
                                                                                        vanoRegulacion,
                                                                                        tenseInicialCalc,
                                                                                        tenseIntCalc,
                                                                                        tenseExtCalc)

                                    Case ETipoCondicionesCable.FIN_DE_CARGA 'TIPO 1

                                        ' A condition defined after load goes straight from its
                                        ' after-load tension to the final state, with no creep
                                        ' step.
                                        tense = CalcularTenseapartirdeDespuesdeCarga(condCable,
                                                                                  conductorNL,
                                                                                  posZona,
                                                                                  vanoRegulacion,
                                                                                  temperaturaFinal,
                                                                                  sobrecargaFinal,
                                                                                  tenseIntCalc,
                                                                                  tenseExtCalc)

                                End Select


                                ' Same selection rule as the linear branch. The interior and
                                ' exterior tensions and the strain are copied out together with
                                ' the winner, so the optional outputs describe the same condition
                                ' as the return value.
                                If tense < valorMinimoInicial AndAlso tense > 0 Then
                                    valorMinimoInicial = tense
                                    tenseInt2 = tenseIntCalc
                                    tenseExt2 = tenseExtCalc
                                    epsilonNOLinealInicial = epsilonCalc
                                    condicionMasDesfavorable.condiciones = condCable
                                    'Indicador de que es una condición con coeficiente de seguridad
                                    If icCTN > 0 Then
                                        condicionMasDesfavorable.esConCoeficienteSeguridad = True
                                    Else
                                        condicionMasDesfavorable.esConCoeficienteSeguridad = False
                                    End If

                                End If

                            End If

                        Next

                    ' Target is the creep state. Returns -1 at once when the zone has no creep
                    ' climate.
                    Case ETipoCondicionesCable.FLUENCIA_LENTA

                        'Calcular el valor de los distintos criterios de tracción a las condiciones de fluencia lenta.

                        'Ver si condición inicial
                        'El coeficiente de seguridad es distinto de 1 en las condiciones iniciales.
                        'Calcular primero el valor de la tense para las condiciones iniciales y a partir de ellas calcular el resto de tenses.
                        'Si depende del criterio también puede ser el DC un cambio a partir de las condiciones finales.
                        'Si la condición no es inicial hay que ver si cambio a partir de las condiciones finales o de cambios de estado.
                        'Buscar el menor calor.
                        'Condiciones Iniciales puede ser un cambio a partir de las condiciones Iniciales o de Fluencia Lenta si el criterio lo indica
                        tense = Double.MaxValue

                        diametroCable = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

                        'Condiciones Fluencia lenta
                        Dim sc2 As Double
                        Dim epsilonFluencia, tenseCalculadaEstadoNominalFL, tenseInteriorCalc, tenseExteriorCalc As Double

                        condicionMasDesfavorable.condiciones = Nothing
                        condicionMasDesfavorable.esConCoeficienteSeguridad = False
                        'Guarda que condición de cable tiene el menor valor.

                        Dim condicionesClimaFluenciaCarga As CCondicionClimaNL
                        Dim tenseFluenciaLentaCriterio As Double
                        'Ver los valores de Tense para las distintas Condicines de Fluencia Lenta

                        condicionesClimaFluenciaCarga = General.GetParametrosDeCalculo.GetCondicionesClimaFluenciaCargaNL(posZona).GetClimaParaFluenciaLenta
                        If condicionesClimaFluenciaCarga IsNot Nothing Then
                            sc2 = conductorNL.CalcularSobreCarga(diametroCable, condicionesClimaFluenciaCarga, True)

                            For Each condCable In cantonNL.GetListadoCondicionesCablesEnLinea

                                If EsConductorValidoEnCriterioTraccion(condCable, conductorNL, condicionCable) Then

                                    condCable.Clonar(CondCable_cond)


                                    icCTN = CalcularSiCoeficienteSeguridadesDesfavorable(conductorNL,
                                                                                                   cantonNL,
                                                                                                 condCable)

                                    'Al cambiar la tense, también varia las expresiones del mismo.

                                    'If IC>0 -> Recalcular coeficientes del conductor.


                                    If icCTN > 0 Then
                                        CondCable_cond.SetTipoTense(ETiposDeTense.MAXIMA_TENSION)
                                        CondCable_cond.SetTense(icCTN)

                                    End If

                                    sc1 = conductorNL.CalcularSobreCarga(diametroCable, condCable.GetCondicionClima, True)

                                    'El valor de la tense depende del criterio de tracción
                                    Select Case condCable.GetCondicionCable
                                        Case ETipoCondicionesCable.INICIAL

                                            'Calcular la tense a las condiciones de fluencia lenta a partir de las condiciones iniciales
                                            Dim condicionesAux = condicionMasDesfavorable.condiciones
                                            Dim esConCoefAux = condicionMasDesfavorable.esConCoeficienteSeguridad
                                            tenseFluenciaLentaCriterio = CalcularTense(condicionesClimaFluenciaCarga.GetTemperatura, ETipoCondicionesCable.INICIAL, posZona, vano, vanoRegulacion, desnivel, sc2, conductorNL, condicionMasDesfavorable, cantonNL, tenseIntCalc, tenseExtCalc, epsilonFluencia)
                                            condicionMasDesfavorable.condiciones = condicionesAux
                                            condicionMasDesfavorable.esConCoeficienteSeguridad = esConCoefAux

                                            ' Carries the creep-state tension and strain from the
                                            ' recursion to the final temperature and overload.
                                            tense = ResolverEcuacionCambioCondicionesFluencia(tenseFluenciaLentaCriterio,
                                                                                              epsilonFluencia,
                                                                                              condicionesClimaFluenciaCarga,
                                                                                              conductorNL,
                                                                                              sc1,
                                                                                              CondCable_cond.GetCondicionClima().GetTemperatura(),
                                                                                              sobrecargaFinal,
                                                                                              temperaturaFinal,
                                                                                              vanoRegulacion,
                                                                                              tenseIntCalc,
                                                                                              tenseExtCalc)

                                        Case ETipoCondicionesCable.FLUENCIA_LENTA

                                            'Fluencia Lenta, a las Condiciones Fluencia lenta
                                            'Calcular la tense a la temperatura de fluencia lenta a las condiciones de fluencia lenta, en este caso no hay que
                                            'calcular el coeficiente de seguridad.

                                            sc2 = conductorNL.CalcularSobreCarga(diametroCable, condicionesClimaFluenciaCarga, True)
                                            sc1 = conductorNL.CalcularSobreCarga(diametroCable, CondCable_cond.GetCondicionClima, True)
                                            ' Three steps, each consuming the previous result.
                                            ' First the criterion tension is moved to the creep
                                            ' climate. Next comes an initial-type change from
                                            ' there, whose strain goes to
                                            ' tenseCalculadaEstadoNominalFL. Last comes the creep
                                            ' change of state, which takes that strain as its
                                            ' second argument.
                                            tenseFluenciaLentaCriterio = CalcularTenseapartirdeFluencia(condicionesClimaFluenciaCarga,
                                                                                                        CondCable_cond,
                                                                                                        conductorNL,
                                                                                                        vanoRegulacion,
                                                                                                        sc2,
                                                                                                        sc1,
                                                                                                        CondCable_cond.GetCondicionClima.GetTemperatura(),
                                                                                                        tenseIntCalc,
                                                                                                        tenseExtCalc)

                                            'Hay 2 columas de tense que modifican el coeficiente de seguridad, en el caso en que
                                            'sea la tense inicial la que modifique el valor del coeficiente de seguridad
                                            tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                             sc2,
                                                                                             condicionesClimaFluenciaCarga.GetTemperatura,
                                                                                             tenseFluenciaLentaCriterio,
                                                                                             sobrecargaFinal,
                                                                                             temperaturaFinal,
                                                                                             vanoRegulacion,
                                                                                             tenseCalculadaEstadoNominalFL,
                                                                                             tenseIntCalc,
                                                                                             tenseExtCalc)

                                            'Resolver ecuaciones tense de Fluencia en cabios de Estado Inicial
                                            tense = ResolverEcuacionCambioCondicionesFluencia(tense,
                                                                                             tenseCalculadaEstadoNominalFL,
                                                                                             condicionesClimaFluenciaCarga,
                                                                                             conductorNL,
                                                                                             sobrecargaFinal,
                                                                                             temperaturaFinal,
                                                                                             sobrecargaFinal,
                                                                                             temperaturaFinal,
                                                                                             vanoRegulacion,
                                                                                             tenseIntCalc,
                                                                                             tenseExtCalc)

                                        Case ETipoCondicionesCable.FIN_DE_CARGA 'Tipo 1

                                            'Calcular la tense a las condiciones finales a partir de la tense a las condiciones de Después de carga
                                            tense = CalcularTenseapartirdeDespuesdeCarga(CondCable_cond,
                                                                                       conductorNL,
                                                                                       posZona,
                                                                                       vanoRegulacion,
                                                                                       temperaturaFinal,
                                                                                       sobrecargaFinal,
                                                                                       tenseIntCalc,
                                                                                       tenseExtCalc)

                                            ' The after-load tension is split into interior and
                                            ' exterior wire tensions at temperaturaFinal, and
                                            ' epsilonFluencia is overwritten with the strain
                                            ' found. If the Newton solve does not converge, the
                                            ' whole calculation returns -1 and any minimum found
                                            ' so far is discarded.
                                            If CalcularTenseInternosExternos(tense,
                                                                           temperaturaFinal,
                                                                           conductorNL,
                                                                           epsilonFluencia,
                                                                           tenseInteriorCalc,
                                                                           tenseExteriorCalc) Then


                                                tense = ResolverEcuacionCambioCondicionesFluencia(tense,
                                                                                                 epsilonFluencia,
                                                                                                 condicionesClimaFluenciaCarga,
                                                                                                 conductorNL,
                                                                                                 sobrecargaFinal,
                                                                                                 temperaturaFinal,
                                                                                                 sobrecargaFinal,
                                                                                                 temperaturaFinal,
                                                                                                 vanoRegulacion,
                                                                                                 tenseIntCalc,
                                                                                                 tenseExtCalc)
                                            Else
                                                Return -1
                                            End If

                                    End Select

                                    'Valores iguales y menores solo puede haber una condicion de cable menor
                                    If tense < valorMinimoInicial Then
                                        valorMinimoInicial = tense
                                        tenseInt2 = tenseIntCalc
                                        tenseExt2 = tenseExtCalc
                                        condicionMasDesfavorable.condiciones = condCable
                                        'Indicador de que es una condición con coeficiente de seguridad
                                        If icCTN > 0 Then
                                            condicionMasDesfavorable.esConCoeficienteSeguridad = True
                                        Else
                                            condicionMasDesfavorable.esConCoeficienteSeguridad = False
                                        End If

                                    End If

                                End If

                            Next

                        Else
                            'Si no hay condiciones de Fluencia lenta se devuelve -1
                            Return -1
                        End If


                    ' Target is the after-load state, handled in two passes. The first pass finds
                    ' which of the zone's after-load climates gives the highest initial-state
                    ' tension. The second pass carries each valid condition to the final state
                    ' through that climate.
                    Case ETipoCondicionesCable.FIN_DE_CARGA

                        'Todas las posibles tenses
                        'Guardar el menor valor y la Condicion de Cable que produce el menor valor

                        Dim tenseMaxDespuesCarga As Double
                        Dim tenseCalculadonominal As Double
                        Dim c3_min As Double
                        Dim sc2, sc3 As Double
                        Dim epsilonCarga, epsilonMax, tenseIntMax, tenseExtMax, epsilonInicialFL As Double
                        Dim tenseIntAux1, tenseExtAux1, tenseIntAux2, tenseExtAux2 As Double
                        Dim condClimaCargaMaxima As CCondicionClimaNL
                        Dim condicionesClimaFluenciaCarga As CCondicionClimaNL
                        Dim tenseFluenciaLentaCriterio As Double

                        tense = Double.MaxValue
                        tenseMaxDespuesCarga = 0

                        diametroCable = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

                        condicionMasDesfavorable.condiciones = Nothing
                        condicionMasDesfavorable.esConCoeficienteSeguridad = False
                        'Guarda que condición de cable tiene el menor valor

                        condClimaCargaMaxima = Nothing

                        'Valor máximo de la tense después de carga
                        For Each condCableCarga In parametrosCalculoNL.GetCondicionesClimaFluenciaCargaNL()(posZona).GetClimasParaDespuesDeCarga()

                            If Not condCableCarga Is Nothing Then

                                sc3 = conductorNL.CalcularSobreCarga(diametroCable, condCableCarga, True)

                                For Each condCable In cantonNL.GetListadoCondicionesCablesEnLinea

                                    If EsConductorValidoEnCriterioTraccion(condCable, conductorNL, condicionCable) Then

                                        ' Recursive call with target INICIAL at this after-load
                                        ' climate; none of its arguments involve condCable. It
                                        ' rewrites condicionMasDesfavorable, tenseIntCalc,
                                        ' tenseExtCalc and epsilonCarga.
                                        tense = CalcularTense(condCableCarga.GetTemperatura,
                                                               ETipoCondicionesCable.INICIAL,
                                                               posZona,
                                                               vano,
                                                               vanoRegulacion,
                                                               desnivel,
                                                               sc3,
                                                               conductorNL,
                                                               condicionMasDesfavorable,
                                                               cantonNL,
                                                               tenseIntCalc,
                                                               tenseExtCalc,
                                                               epsilonCarga)

                                        ' In this pass valorMinimoInicial only tracks the smallest
                                        ' after-load tension. It is reset before the second pass.
                                        If tense < valorMinimoInicial Then
                                            valorMinimoInicial = tense
                                            condicionMasDesfavorable.condiciones = condCable
                                            condicionMasDesfavorable.esConCoeficienteSeguridad = False
                                        End If

                                    End If

                                Next

                            End If

                            ' The value compared is the last tension the inner loop left for this
                            ' climate. When the climate entry is Nothing, the inner loop is
                            ' skipped and tense still holds the previous climate's value. Example:
                            ' climates giving 2800 and 3300 leave tenseMaxDespuesCarga = 3300,
                            ' with that climate in condClimaCargaMaxima.
                            If tense > tenseMaxDespuesCarga Then
                                'Es la Tense Max de las tenses calculadas después de carga
                                tenseMaxDespuesCarga = tense
                                condClimaCargaMaxima = condCableCarga
                            End If

                        Next

                        'Sobrecarga de la condición de clima que da la tense máxima después de carga
                        sc3 = conductorNL.CalcularSobreCarga(diametroCable, condClimaCargaMaxima, True)

                        ' Restarts the minimum for the second pass. condClimaCargaMaxima must have
                        ' been set above. The INICIAL case below skips when it is Nothing, but the
                        ' FLUENCIA_LENTA and FIN_DE_CARGA cases read its temperature directly.
                        valorMinimoInicial = Double.MaxValue

                        ' The highest after-load tension is the reference state. Every case below
                        ' computes an initial-type change from it to the final conditions and uses
                        ' that result as an upper bound.
                        tenseCalculadonominal = tenseMaxDespuesCarga

                        For Each condCable In cantonNL.GetListadoCondicionesCablesEnLinea 'Las que tienen posibles variaciones en los coeficientes de seguridad

                            'Valores de las tense de los criterios de tracción en la condición de "Después de carga"

                            If EsConductorValidoEnCriterioTraccion(condCable, conductorNL, condicionCable) Then

                                condCable.Clonar(CondCable_cond)


                                icCTN = CalcularSiCoeficienteSeguridadesDesfavorable(conductorNL, cantonNL, condCable)

                                'Al cambiar la tense, también varia las expresiones del mismo.

                                'If IC>0 -> Recalcular coeficientes del conductor.


                                If icCTN > 0 Then
                                    CondCable_cond.SetTipoTense(ETiposDeTense.MAXIMA_TENSION)
                                    CondCable_cond.SetTense(icCTN)

                                End If


                                Select Case condCable.GetCondicionCable


                                    Case ETipoCondicionesCable.INICIAL

                                        'Segun los coeficientes de seguridad hay que calcular el valor de la tense.
                                        If Not condClimaCargaMaxima Is Nothing Then
                                            ' Same value as sc3: both come from
                                            ' condClimaCargaMaxima with the same diameter.
                                            c3_min = conductorNL.CalcularSobreCarga(diametroCable, condClimaCargaMaxima, True)

                                            ' Splits the maximum after-load tension into wire
                                            ' tensions to get its strain, epsilonMax. If the split
                                            ' fails, tense keeps its previous value for this
                                            ' condition.
                                            If CalcularTenseInternosExternos(tenseMaxDespuesCarga,
                                                                             condClimaCargaMaxima.GetTemperatura(),
                                                                             conductorNL,
                                                                             epsilonMax,
                                                                             tenseIntMax,
                                                                             tenseExtMax) Then

                                                'Cambio de Estado Después de Carga a las condiciones finales
                                                tense = ResolverEcuacionCambioCondicionesDespuesCarga(tenseCalculadonominal,
                                                                                                      epsilonMax,
                                                                                                      condClimaCargaMaxima.GetTemperatura(),
                                                                                                      conductorNL,
                                                                                                      temperaturaFinal,
                                                                                                      c3_min,
                                                                                                      sobrecargaFinal,
                                                                                                      vanoRegulacion,
                                                                                                      tenseIntCalc,
                                                                                                      tenseExtCalc)

                                                ' Keeps the smaller of two results: the after-load
                                                ' change of state and the initial-type change from
                                                ' the reference tension. The comparison call sends
                                                ' its side outputs to tenseIntMax and tenseExtMax,
                                                ' so tenseIntCalc and tenseExtCalc are overwritten
                                                ' only when the initial-type result is kept.
                                                ' Example: 3200 after load against 3000 from the
                                                ' reference leaves 3000.
                                                If tense > ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                                   sc3,
                                                                                                   condClimaCargaMaxima.GetTemperatura(),
                                                                                                   tenseCalculadonominal,
                                                                                                   sobrecargaFinal,
                                                                                                   temperaturaFinal,
                                                                                                   vanoRegulacion,
                                                                                                   epsilonCarga,
                                                                                                   tenseIntMax,
                                                                                                   tenseExtMax) Then
                                                    'Se recalcula el valor de la tense si procede
                                                    tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                                     sc3,
                                                                                                     condClimaCargaMaxima.GetTemperatura(),
                                                                                                     tenseCalculadonominal,
                                                                                                     sobrecargaFinal,
                                                                                                     temperaturaFinal,
                                                                                                     vanoRegulacion,
                                                                                                     epsilonCarga,
                                                                                                     tenseIntCalc,
                                                                                                     tenseExtCalc)
                                                End If

                                            End If

                                        End If


                                    Case ETipoCondicionesCable.FLUENCIA_LENTA

                                        'Calcular la tense nominal
                                        condicionesClimaFluenciaCarga = General.GetParametrosDeCalculo.GetCondicionesClimaFluenciaCargaNL(posZona).GetClimaParaFluenciaLenta
                                        sc2 = conductorNL.CalcularSobreCarga(diametroCable, condicionesClimaFluenciaCarga, True)
                                        sc1 = conductorNL.CalcularSobreCarga(diametroCable, CondCable_cond.GetCondicionClima, True)

                                        tenseFluenciaLentaCriterio = CalcularTenseapartirdeFluencia(condicionesClimaFluenciaCarga,
                                                                                                    CondCable_cond,
                                                                                                    conductorNL,
                                                                                                    vanoRegulacion,
                                                                                                    sc2,
                                                                                                    sc1,
                                                                                                    CondCable_cond.GetCondicionClima().GetTemperatura(),
                                                                                                    tenseIntCalc,
                                                                                                    tenseExtCalc)

                                        ' Order matters, because each call consumes the previous
                                        ' result. First the criterion tension is moved to the
                                        ' creep climate. Then it goes from the creep climate to
                                        ' the maximum after-load climate, with sc3 and that
                                        ' climate's temperature as the end state. Then it goes on
                                        ' to the final state.
                                        tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                         sc2,
                                                                                         condicionesClimaFluenciaCarga.GetTemperatura(),
                                                                                         tenseFluenciaLentaCriterio,
                                                                                         sc3,
                                                                                         condClimaCargaMaxima.GetTemperatura(),
                                                                                         vanoRegulacion,
                                                                                         epsilonInicialFL,
                                                                                         tenseIntCalc,
                                                                                         tenseExtCalc)

                                        'Cambios de condiciones: de Después de Carga a las condiciones finales.
                                        tense = ResolverEcuacionCambioCondicionesDespuesCarga(tense,
                                                                                              epsilonInicialFL,
                                                                                              condClimaCargaMaxima.GetTemperatura(),
                                                                                              conductorNL,
                                                                                              temperaturaFinal,
                                                                                              sc3,
                                                                                              sobrecargaFinal,
                                                                                              vanoRegulacion,
                                                                                              tenseIntCalc,
                                                                                              tenseExtCalc)

                                        'Modificar la tense segun el coeficiente de seguridad
                                        If tense > ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                            sc3,
                                                                                            condClimaCargaMaxima.GetTemperatura(),
                                                                                            tenseCalculadonominal,
                                                                                            sobrecargaFinal,
                                                                                            temperaturaFinal,
                                                                                            vanoRegulacion,
                                                                                            epsilonCarga,
                                                                                            tenseIntAux1,
                                                                                            tenseExtAux1) Then

                                            ' Reached only when the creep path comes out higher
                                            ' than the reference bound. tenseIntAux1 and
                                            ' tenseExtAux1 only hold the comparison call's
                                            ' outputs.
                                            tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                             sc3,
                                                                                             condClimaCargaMaxima.GetTemperatura(),
                                                                                             tenseCalculadonominal,
                                                                                             sobrecargaFinal,
                                                                                             temperaturaFinal,
                                                                                             vanoRegulacion,
                                                                                             epsilonCarga,
                                                                                             tenseIntCalc,
                                                                                             tenseExtCalc)
                                        End If


                                    ' The after-load tension at the maximum after-load climate is
                                    ' split into wire tensions at that climate's temperature to get
                                    ' its strain. It is then carried to the final state and bounded by
                                    ' the reference tension, as in the other cases. A failed split
                                    ' returns -1 for the whole calculation.
                                    Case ETipoCondicionesCable.FIN_DE_CARGA

                                        'Calcular la tense después de Carga
                                        'Hacer el cambio de tense con el cambio si procede.

                                        tense = CalcularTenseapartirdeDespuesdeCarga(CondCable_cond,
                                                                                    conductorNL,
                                                                                  posZona,
                                                                                  vanoRegulacion,
                                                                                  condClimaCargaMaxima.GetTemperatura(),
                                                                                  sc3,
                                                                                  tenseIntCalc,
                                                                                  tenseExtCalc)


                                        If CalcularTenseInternosExternos(tense,
                                                                           condClimaCargaMaxima.GetTemperatura(),
                                                                           conductorNL,
                                                                           epsilonCarga,
                                                                           tenseIntCalc,
                                                                           tenseExtCalc) Then

                                            'Cambio de las condiciones de Después de Carga a las finales
                                            tense = ResolverEcuacionCambioCondicionesDespuesCarga(tense,
                                                                                                  epsilonCarga,
                                                                                                  condClimaCargaMaxima.GetTemperatura(),
                                                                                                  conductorNL,
                                                                                                  temperaturaFinal,
                                                                                                  sc3,
                                                                                                  sobrecargaFinal,
                                                                                                  vanoRegulacion,
                                                                                                  tenseIntCalc,
                                                                                                  tenseExtCalc)

                                            'Valor de la tense en las Estado Final en función de los coeficientes de seguridad
                                            If tense > ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                      sc3,
                                                                                      condClimaCargaMaxima.GetTemperatura(),
                                                                                      tenseCalculadonominal,
                                                                                      sobrecargaFinal,
                                                                                      temperaturaFinal,
                                                                                      vanoRegulacion,
                                                                                      epsilonCarga,
                                                                                      tenseIntAux2,
                                                                                      tenseExtAux2) Then
                                                'Se recalcula el valor de la tense si procede
                                                tense = ResolverEcuacionCambioCondicionesInicial(conductorNL,
                                                                                    sc3,
                                                                                    condClimaCargaMaxima.GetTemperatura(),
                                                                                    tenseCalculadonominal,
                                                                                    sobrecargaFinal,
                                                                                    temperaturaFinal,
                                                                                    vanoRegulacion,
                                                                                    epsilonCarga,
                                                                                    tenseIntCalc,
                                                                                    tenseExtCalc)
                                            End If

                                        Else
                                            Return -1
                                        End If

                                End Select

                                'el valor minimo de IC=1, valor de tense minimo tomado con una sobrecarga máxima
                                If tense < valorMinimoInicial Then
                                    valorMinimoInicial = tense
                                    tenseInt2 = tenseIntCalc
                                    tenseExt2 = tenseExtCalc
                                    condicionMasDesfavorable.condiciones = condCable
                                    'Indicador de que es una condición con coeficiente de seguridad
                                    If icCTN > 0 Then
                                        condicionMasDesfavorable.esConCoeficienteSeguridad = True
                                    Else
                                        condicionMasDesfavorable.esConCoeficienteSeguridad = False
                                    End If

                                End If


                            End If

                        Next


                End Select

            End If

            ' -1 means no condition of the section produced a result for this target.
            If valorMinimoInicial <> Double.MaxValue Then
                Return valorMinimoInicial
            Else
                Return -1
            End If

        End Function


        ''' <summary>
        ''' Finds, by Newton's method, the strain epsilon at which the exterior and interior
        ''' polynomials, each taken at its own thermally shifted strain and multiplied by the
        ''' section, add up to tense. On convergence it returns True and fills epsilon,
        ''' tenseInterior and tenseExterior. Otherwise it sets all three to -1 and returns False.
        ''' Both coefficient arrays must hold at least five terms, indices 0 to 4, or indexing
        ''' throws.
        ''' </summary>
        Private Function CalcularTenseInternosExternos(tense As Double,
                                     temperaturaCable As Double,
                                     ByRef conductorNL As CConductorNL,
                                     ByRef epsilon As Double,
                                     ByRef tenseInterior As Double,
                                     ByRef tenseExterior As Double) As Boolean

            Dim a() As Double
            Dim b() As Double
            Dim c, d As Double


            Dim encuentraEpsilon As Boolean = False
            Dim fi, der, x0 As Double
            Dim Iteraciones As Integer = 0
            Dim error_PrecisionDeseada As Double

            ' Absolute tolerance on the change in epsilon between iterations. The residual fi
            ' itself is not tested.
            error_PrecisionDeseada = 0.00000001
            c = conductorNL.GetHilosExt_CoefDilTerm * 100
            d = conductorNL.GetHilosInt_CoefDilTerm * 100
            a = conductorNL.GetHilosExt_EsfDef_A
            ' Newton step epsilon − fi/der, written over a common denominator. If der is 0 the
            ' result is infinite or NaN. Every comparison with NaN is False, so the loop runs all
            ' 100 iterations and reports failure.
            b = conductorNL.GetHilosInt_EsfDef_B
            epsilon = 0
            ' x0 holds the previous iterate. Seeding it with 10 while epsilon starts at 0 stops
            ' the first step from passing the convergence test, unless that step lands within 1e-8
            ' of 10.
            x0 = 10

            Dim epsilonExt, epsilonInt As Double

            'Hay que encontrar los valores que ponga a cero la expresión f(x,tense) 
            'En el caso del programa la incognita que se va a calcular es x0, la dilatación de los hilos a la tense en cuestión.

            With conductorNL
                Do While encuentraEpsilon = False And Iteraciones < 100
                    ' Both wire groups share the total strain epsilon, and each subtracts its own
                    ' thermal term coef · (temperature − reference). With different coefficients,
                    ' the two polynomials are evaluated at different strains.
                    epsilonExt = epsilon - c * (temperaturaCable - .GetTemperaturaReferencia)
                    epsilonInt = epsilon - d * (temperaturaCable - .GetTemperaturaReferencia)

                    ' Residual: the requested tension minus the tension the section carries at
                    ' epsilon. Linear example: section 100, a = {0, 50, 0, 0, 0}, b = {0, 30, 0,
                    ' 0, 0}, temperature equal to the reference and tense = 4000 give epsilon =
                    ' 4000 / (100 · 80) = 0.5.
                    fi = tense - .GetSeccion * (a(0) + a(1) * epsilonExt + a(2) * epsilonExt ^ 2 + a(3) * epsilonExt ^ 3 + a(4) * epsilonExt ^ 4 + b(0) + b(1) _
                                                * epsilonInt + b(2) * epsilonInt ^ 2 + b(3) * epsilonInt ^ 3 + b(4) * epsilonInt ^ 4)

                    ' Derivative of fi with respect to epsilon. The thermal offsets do not depend
                    ' on epsilon, so both shifted strains have derivative 1.
                    der = -(.GetSeccion * (a(1) + 2 * a(2) * epsilonExt + 3 * a(3) * epsilonExt ^ 2 + 4 * a(4) * epsilonExt ^ 3 + b(1) + 2 * b(2) _
                                            * epsilonInt + 3 * b(3) * epsilonInt ^ 2 + 4 * b(4) * epsilonInt ^ 3))

                    epsilon = (der * epsilon - fi) / der

                    ' In the linear example the first step gives 0.5, far from the seed 10. The
                    ' second step gives 0.5 again, so the loop stops after two passes.
                    If Abs(epsilon - x0) < error_PrecisionDeseada Then
                        encuentraEpsilon = True
                    Else
                        x0 = epsilon
                        Iteraciones = Iteraciones + 1
                    End If

                Loop

                If encuentraEpsilon Then

                    ' Recomputed from the converged epsilon. The sum of tenseExterior and
                    ' tenseInterior matches tense only to within the residual left at convergence;
                    ' the example gives 2500 exterior and 1500 interior.
                    epsilonExt = epsilon - c * (temperaturaCable - .GetTemperaturaReferencia)

                    tenseExterior = (.GetSeccion * (a(0) + a(1) * epsilonExt + a(2) * epsilonExt ^ 2 + a(3) * epsilonExt ^ 3 + a(4) * epsilonExt ^ 4))

                    epsilonInt = epsilon - d * (temperaturaCable - .GetTemperaturaReferencia)
                    tenseInterior = (.GetSeccion * (b(0) + b(1) * epsilonInt + b(2) * epsilonInt ^ 2 + b(3) * epsilonInt ^ 3 + b(4) * epsilonInt ^ 4))

                Else
                    ' -1 in all three outputs marks failure. Every caller here branches on the
                    ' Boolean result.
                    tenseInterior = -1
                    tenseExterior = -1
                    epsilon = -1
                End If

            End With

            Return encuentraEpsilon

        End Function

    End Class

End Module
