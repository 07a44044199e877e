' Computes, for one support, the longitudinal, transversal and vertical loads on each of its cable
' points under every load hypothesis of the zone or zones its spans belong to. It first works out
' the neighbouring spans, their zones and their cantons, then clears each cable point's per-zone
' load dictionary and seeds an empty list per zone. For each hypothesis that applies to the
' support's tower type, each cable point gets side tensions from CalcularTense, percentage tension
' adjustments, wind, insulator and tension components, and weighted vertical loads. A second
' adjustment pass then adds increments, and one CEsfuerzosNL per hypothesis is stored;
' CalcularAjusteCargaRoturaHipotesis runs once each hypothesis has covered every cable point.
Imports System.Math
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas_NL.CAjusteCargaEstructuraNL
Imports PosteWin_v4._0.MClases_Genericas.CEstructura
Imports PosteWin_v4._0.MClases_Genericas.CCantonBASE
Imports PosteWin_v4._0.MClases_Genericas.CCargasLTV_NL
Imports PosteWin_v4._0.MClases_Genericas_NL.CCantonNL


Partial Public Module MClases_Genericas_NL


    Partial Public Class CGeneralNL
        Inherits CGeneral

        ''' <summary>
        ''' Results are written into the support's cable points and are not returned. Each cable
        ''' point's calculation objects are created once and then reset and reused for every
        ''' hypothesis. The code expects at least the posterior span to exist whenever the anterior
        ''' one is missing.
        ''' </summary>
        Public Overrides Sub CalcularCargas(ByRef apoyo As CApoyo)
            ' Wind components per side: ZIQ is the anterior (left) half-span and ZDER is the
            ' posterior (right) half-span. Each one is split into a transversal part and a
            ' longitudinal part.
            Dim esfuerzoViento_ZIQ_Trans As Double
            Dim esfuerzoViento_ZIQ_Long As Double
            Dim esfuerzoViento_ZDER_Trans As Double
            Dim esfuerzoViento_ZDER_Long As Double

            ' Both are in radians. AnguloViento comes from the hypothesis, and AnguloApoyo is
            ' recomputed for each cable point.
            Dim AnguloViento As Double, AnguloApoyo As Double
            ' Half the support's deviation angle, in radians. For example, a 20° deviation gives
            ' 10°, which is about 0.1745 rad. It is added on the anterior side and subtracted on
            ' the posterior side throughout.
            Dim seccionA As Double

            ' A side with no span keeps Nothing here, and that side is never read because its
            ' branch below is skipped.
            Dim cantonIZQ, cantonDER As CCantonNL

            Dim condClim As CCondicionClimaNL
            ' Starts as Nothing and is handed to every CalcularTense call for both sides.
            Dim condMasDesfavorable As CondicionMasDesfavorable

            'Conductores de la línea en las direcciones Anteriori y Posterior al apoyo actual
            Dim conductorA As CConductorNL, conductorP As CConductorNL

            ' Side tensions for the current cable point and hypothesis. A missing side stays 0, so
            ' all of its tension, wind and vertical terms vanish.
            Dim tenseA As Double, tenseP As Double
            Dim vientoUnitarioA As Double, vientoUnitarioP As Double
            ' Reused for both sides: each side computes its own value just before its
            ' CalcularTense call.
            Dim sobreCarga As Double
            ' Projections of tenseA and tenseP onto the support's axes. The "_Vert" values feed
            ' the longitudinal load fields further down.
            Dim tense_ZIQ_Trans, tense_ZIQ_Vert, tense_ZDER_Trans, tense_ZDER_Vert As Double

            'Esfuerzos calculados y listados de esfuerzos posibles (todas las hipótesis aplicadas a este apoyo)
            Dim esfuerzo As CEsfuerzosNL
            'Esfuerzos recogidos de la zona de la línea en la que se encuentra el apoyo
            Dim cargasNLActuales As CCargaEstructuraNL

            ' Point at the cable point's own calculation objects, so the assignments below write
            ' straight into the cable point.
            Dim cargasHipotesis As CCargasCalculo_NL
            Dim cargasLTV As CCargasLTV_NL
            Dim incrementos As CIncrementosCalculo_NL

            ' Holds one zone index, and grows to two only when the anterior and posterior spans
            ' lie in different zones.
            Dim indexesZonas(0) As Integer
            ' Each side's span length is halved later on, because each half-span is taken as
            ' bearing on this support.
            Dim distanciaVanosIZQ As Double
            Dim distanciaVanosDER As Double

            ' Diameter cut value from the climate configuration, passed to CalcularSobreCarga and
            ' CalcularViento.
            Dim vCorteCable As Double


            'Inicializaciones
            cantonIZQ = Nothing
            cantonDER = Nothing
            condMasDesfavorable = Nothing
            cargasNLActuales = Nothing

            vCorteCable = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable()

            ' Example: GetAnguloSexDesvio = 30 gives 15° converted to radians.
            seccionA = GradosARadianes(apoyo.GetAnguloSexDesvio / 2, True)

            esfuerzo = Nothing

            cargasHipotesis = Nothing
            cargasLTV = Nothing
            incrementos = Nothing

            ' Se obtienen las zonas y las distancias correspondientes a los vanos anterior y posterior del apoyo
            If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                ' No anterior span means the support starts the line, so the zone, span length and
                ' canton all come from the posterior span.
                indexesZonas(0) = apoyo.GetCatenariaDER(-2).GetIndexZona
                distanciaVanosDER = apoyo.GetCatenariaDER(-2).GetVano
                distanciaVanosIZQ = 0

                ' GetPosicionCanton is used as an index into listadoCantonesNL.
                cantonDER = listadoCantonesNL(apoyo.GetCatenariaDER(-2).GetPosicionCanton)

            ElseIf apoyo.GetCatenariaDER(-2) Is Nothing Then
                ' Mirror case: no posterior span, so the support ends the line and everything is
                ' taken from the anterior span.
                indexesZonas(0) = apoyo.GetCatenariaIZQ(-2).GetIndexZona
                distanciaVanosIZQ = apoyo.GetCatenariaIZQ(-2).GetVano
                distanciaVanosDER = 0

                cantonIZQ = listadoCantonesNL(apoyo.GetCatenariaIZQ(-2).GetPosicionCanton)

            Else
                indexesZonas(0) = apoyo.GetCatenariaIZQ(-2).GetIndexZona
                ' Prevents the same zone from being processed twice. Anterior zone 3 with
                ' posterior zone 3 gives {3}, while 3 and 4 give {3, 4}.
                If apoyo.GetCatenariaIZQ(-2).GetIndexZona <> apoyo.GetCatenariaDER(-2).GetIndexZona Then
                    ReDim Preserve indexesZonas(1)
                    indexesZonas(1) = apoyo.GetCatenariaDER(-2).GetIndexZona
                End If
                distanciaVanosIZQ = apoyo.GetCatenariaIZQ(-2).GetVano
                distanciaVanosDER = apoyo.GetCatenariaDER(-2).GetVano

                ' An intermediate support has a canton on each side, and they may differ when the
                ' support is a canton boundary.
                cantonIZQ = listadoCantonesNL(apoyo.GetCatenariaIZQ(-2).GetPosicionCanton)
                cantonDER = listadoCantonesNL(apoyo.GetCatenariaDER(-2).GetPosicionCanton)

            End If


            ' Para cada zona implicada en este apoyo, se limpia el diccionario de esfuerzos calculados para
            ' el conductor. Esto se debe a que quizá este apoyo se haya desplazado y ya haya sido calculado en otra
            ' ocasión

            For Each puntoCable In apoyo.GetVectorPuntosCable

                ' Needed because the Add a few lines below inserts one key per zone, and keys left
                ' over from an earlier calculation of this support would collide.
                puntoCable.GetEsfuerzosNL.Clear()

            Next


            ' Every loop below runs once per zone, so a support between two zones gets a full set
            ' of hypothesis results for each of them.
            For Each zonaIndex In indexesZonas

                With parametrosCalculoNL

                    ' Para cada una de las zonas implicadas en el apoyo, se añade en el 
                    ' diccionario de esfuerzos un Denominacion de zona con su lista asociada vacía.
                    ' Para que el sistema no genere una excepción por querer añadir una clave que ya existe
                    For Each puntoCable In apoyo.GetVectorPuntosCable

                        ' Keyed by the zone's denomination. Each CEsfuerzosNL computed below is
                        ' appended to the list under its zone.
                        puntoCable.GetEsfuerzosNL.Add(.GetZonasNL(zonaIndex).GetDenominacion(), New List(Of CEsfuerzosNL))

                    Next


                    ' idxHipotesis is also stored in each result and passed to the rupture
                    ' adjustment, so it must stay the index into this zone's hypothesis list.
                    For idxHipotesis = 0 To .GetCargasSobreEstructurasNL(zonaIndex).Count - 1
                        ' Se selecciona la hipótesis adecuada del tipo, nombre y posición correspondiente


                        cargasNLActuales = .GetCargasSobreEstructurasNL(zonaIndex).Item(idxHipotesis)

                        ' Si el tipo de torre del apoyo está contemplado para la hipótesis seleccionada
                        If cargasNLActuales.GetListadoTiposTorreAplicados.Contains(.GetTiposYFuncionesApoyosNL()(apoyo.GetIndexTipoYFuncionApoyoNL)) Then


                            ' Reached only for hypotheses whose tower-type list contains this
                            ' support's type. Other hypotheses produce no result and no rupture
                            ' adjustment for this support.
                            AnguloViento = GradosARadianes(cargasNLActuales.GetAnguloViento(), True)
                            condClim = cargasNLActuales.GetCondicionClima


                            For Each puntoCable In apoyo.GetVectorPuntosCable

                                ' The calculation objects are created lazily the first time a
                                ' cable point is seen, and reused after that.
                                If puntoCable.GetCargasCalculo Is Nothing Then

                                    puntoCable.SetCargasCalculo(New CCargasCalculo_NL)
                                    puntoCable.SetCargasLTVCalculo(New CCargasLTV_NL)
                                    puntoCable.SetIncrementosCalculo(New CIncrementosCalculo_NL)

                                End If

                                cargasHipotesis = puntoCable.GetCargasCalculo
                                cargasLTV = puntoCable.GetCargasLTVCalculo
                                incrementos = puntoCable.GetIncrementosCalculo

                                ' Clears values from the previous hypothesis or zone before they
                                ' are recomputed.
                                cargasHipotesis.Resetear()
                                cargasLTV.Resetear()
                                incrementos.Resetear()

                                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                                    With apoyo.GetCatenariaIZQ(-2)
                                        ' The cable point holds the index of its anterior
                                        ' conductor in ListadoConductoresEnLinea.
                                        conductorA = ListadoConductoresEnLinea(puntoCable.GetPosConductorAnterior)
                                        ' The overload that feeds the tension calculation, for
                                        ' this climate condition and diameter cut.
                                        sobreCarga = conductorA.CalcularSobreCarga(vCorteCable, condClim, True)

                                        ' Tension is computed at the hypothesis temperature and
                                        ' cable condition, using the span length, the canton's
                                        ' ruling span, the catenary's height difference, the
                                        ' overload and the conductor.
                                        tenseA = CalcularTense(condClim.GetTemperatura, cargasNLActuales.GetCondicionCable, zonaIndex, distanciaVanosIZQ, _
                                                               cantonIZQ.GetVanoRegulacion, .GetDesnivel, sobreCarga, conductorA, condMasDesfavorable, cantonIZQ)

                                        ' Wind per unit length. It is later multiplied by half the
                                        ' span length.
                                        vientoUnitarioA = conductorA.CalcularViento(vCorteCable, condClim)
                                    End With
                                Else
                                    ' No anterior span: the anterior conductor is Nothing. The
                                    ' insulator and vertical-load branches below check for this.
                                    conductorA = Nothing
                                    tenseA = 0
                                    vientoUnitarioA = 0
                                End If

                                ' Parámetros del conductor ZDER (Posterior al apoyo)
                                If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                                    With apoyo.GetCatenariaDER(-2)
                                        conductorP = ListadoConductoresEnLinea(puntoCable.GetPosConductorPosterior)
                                        ' Uses the same configured cut value as vCorteCable, read
                                        ' again from the configuration.
                                        sobreCarga = conductorP.CalcularSobreCarga(ParametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable, condClim, True)

                                        tenseP = CalcularTense(condClim.GetTemperatura, cargasNLActuales.GetCondicionCable, zonaIndex, distanciaVanosDER, _
                                                               cantonDER.GetVanoRegulacion, .GetDesnivel, sobreCarga, conductorP, condMasDesfavorable, cantonDER)


                                        ' Unit wind on the posterior conductor. It is scaled by
                                        ' half the posterior span below.
                                        vientoUnitarioP = conductorP.CalcularViento(vCorteCable, condClim)


                                    End With
                                Else
                                    ' No posterior span: the posterior side is zeroed just like
                                    ' the anterior case above.
                                    conductorP = Nothing
                                    tenseP = 0
                                    vientoUnitarioP = 0
                                End If

                                ' Únicamente se ajustan las cargas de la hipótesis si ésta lo permitía
                                If cargasNLActuales.GetSeAjustanCargas Then

                                    ' Para cada uno de los ajustes aplicables, se aplican los porcentajes
                                    ' correspondientes sobre las tenses
                                    For Each ajuste In cargasNLActuales.GetAjustesCargas()

                                        ' Adjustments are filtered by cable type. Several matching
                                        ' adjustments compound multiplicatively: two 50%
                                        ' adjustments on one side leave 25% of the tension.
                                        If EsPuntoCableValidoSegunTipoCable(ajuste, puntoCable, True) Then
                                            Select Case ajuste.GetTipo()

                                                Case ETipoEnAjusteCarga.PORCENTAGE_TRACCION_HOR

                                                    Select Case ajuste.GetSeAplicaA

                                                        ' At a line end only the existing side is scaled.
                                                        ' Otherwise the side with the smaller tension is
                                                        ' scaled, with ties going to the posterior side. For
                                                        ' example, tenseA 800, tenseP 1000 and 50% gives
                                                        ' tenseA 400.
                                                        Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MAXIMA

                                                            If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                                tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0
                                                            ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA < tenseP Then
                                                                tenseA = tenseA * ajuste.GetValor1_Porcentaje / 100.0
                                                            Else
                                                                tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0
                                                            End If

                                                        ' At a line end only the existing side is scaled.
                                                        ' Otherwise the side with the larger tension is
                                                        ' scaled, with ties going to the posterior side. For
                                                        ' example, tenseA 1200, tenseP 1000 and 40% gives
                                                        ' tenseA 480.
                                                        Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MINIMA
                                                            If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                                tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0
                                                            ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA > tenseP Then
                                                                tenseA = tenseA * ajuste.GetValor1_Porcentaje / 100.0
                                                            Else
                                                                tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0
                                                            End If

                                                        ' Direct side choices: anterior only, posterior
                                                        ' only, or both sides by the same percentage.
                                                        Case ETipoSeAplicaAEnAjusteCarga.TENSE_ANTERIOR
                                                            tenseA = tenseA * ajuste.GetValor1_Porcentaje / 100.0

                                                        Case ETipoSeAplicaAEnAjusteCarga.TENSE_POSTERIOR
                                                            tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0

                                                        Case ETipoSeAplicaAEnAjusteCarga.AMBAS

                                                            tenseA = tenseA * ajuste.GetValor1_Porcentaje / 100.0
                                                            tenseP = tenseP * ajuste.GetValor1_Porcentaje / 100.0

                                                    End Select
                                            End Select
                                        End If

                                    Next
                                End If

                                ' ***********************************************************************************************
                                ' ***********************************************************************************************
                                ' CÁLCULO DE COMPONENTES CARGAS CLIMATOLÓGICAS
                                ' ***********************************************************************************************


                                ' Si el estudio del apoyo no lo hace en un ángulo
                                If (Not apoyo.EsDeAngulo() OrElse apoyo.EsPrimerOUltimoApoyo()) Then
                                    ' Straight supports and line-end supports use the posterior
                                    ' angle alone. Angle supports subtract half the deviation. For
                                    ' example, a posterior angle of 30° with a 20° deviation gives
                                    ' 20°.
                                    AnguloApoyo = GradosARadianes(puntoCable.GetAnguloPosterior, True)
                                Else
                                    ' Si el estudio se realiza de manera longitudinal al apoyo, se calcula el ángulo
                                    ' ponderado entre los dos vanos para posteriormente calcular las cargas longitudinal
                                    ' y transversal a partir de éste
                                    AnguloApoyo = GradosARadianes(puntoCable.GetAnguloPosterior - apoyo.GetAnguloSexDesvio / 2, True)
                                End If

                                ' Las fórmulas " (b + a = 0) * Signo+(b + a) " se han añadido para contemplar el caso que según al sentido (positivo o negativo)
                                ' del signo de b + a. Cuando sea cero hay que evitar el producto con un extremo sea cero.
                                Select Case cargasNLActuales.GetDireccionViento()
                                    ' Direction 0 applies the full unit wind to each half-span.
                                    ' For example, a 200 m anterior span, unit wind 0.5 and both
                                    ' angles 0 give 100 × 0.5 = 50 transversal and 0 longitudinal.
                                    Case 0

                                        esfuerzoViento_ZIQ_Trans = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Cos(seccionA + AnguloApoyo) * If(seccionA + AnguloApoyo = 0, 1, Sign(seccionA + AnguloApoyo))
                                        esfuerzoViento_ZIQ_Long = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Sin(seccionA + AnguloApoyo)
                                        esfuerzoViento_ZDER_Trans = distanciaVanosDER / 2.0 * vientoUnitarioP * Cos(seccionA - AnguloApoyo) * If(seccionA - AnguloApoyo = 0, 1, Sign(seccionA - AnguloApoyo))
                                        ' The posterior longitudinal term is negated, so symmetric
                                        ' spans give opposing longitudinal wind components.
                                        esfuerzoViento_ZDER_Long = -(distanciaVanosDER / 2.0) * vientoUnitarioP * Sin(seccionA - AnguloApoyo)

                                    ' Direction 1 reduces each side by the cosine of the wind
                                    ' angle combined with that side's half-deviation: plus on the
                                    ' anterior side, minus on the posterior side.
                                    Case 1

                                        esfuerzoViento_ZIQ_Trans = distanciaVanosIZQ / 2.0 * Cos(seccionA + AnguloViento) * vientoUnitarioA * Cos(seccionA + AnguloApoyo) * If(seccionA + AnguloApoyo = 0, 1, Sign(seccionA + AnguloApoyo))
                                        esfuerzoViento_ZIQ_Long = distanciaVanosIZQ / 2.0 * Cos(seccionA + AnguloViento) * vientoUnitarioA * Sin(seccionA + AnguloApoyo)
                                        esfuerzoViento_ZDER_Trans = distanciaVanosDER / 2.0 * Cos(seccionA - AnguloViento) * vientoUnitarioP * Cos(seccionA - AnguloApoyo) * If(seccionA - AnguloApoyo = 0, 1, Sign(seccionA - AnguloApoyo))
                                        esfuerzoViento_ZDER_Long = -(distanciaVanosDER / 2.0) * Cos(seccionA - AnguloViento) * vientoUnitarioP * Sin(seccionA - AnguloApoyo)

                                    ' Direction 2 takes the wind angle relative to the anterior
                                    ' span. The posterior side offsets it by 2·seccionA, the full
                                    ' deviation angle. With no deviation, both sides reduce by
                                    ' cos(AnguloViento).
                                    Case 2

                                        esfuerzoViento_ZIQ_Trans = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Cos(AnguloViento) * Cos(seccionA + AnguloApoyo) * If(seccionA + AnguloApoyo = 0, 1, Sign(seccionA + AnguloApoyo))
                                        esfuerzoViento_ZIQ_Long = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Cos(AnguloViento) * Sin(seccionA + AnguloApoyo)
                                        esfuerzoViento_ZDER_Trans = distanciaVanosDER / 2.0 * vientoUnitarioP * Cos(2 * seccionA - AnguloViento) * Cos(seccionA - AnguloApoyo) * If(seccionA - AnguloApoyo = 0, 1, Sign(seccionA - AnguloApoyo))
                                        esfuerzoViento_ZDER_Long = -(distanciaVanosDER / 2.0) * vientoUnitarioP * Cos(2 * seccionA - AnguloViento) * Sin(seccionA - AnguloApoyo)

                                    ' Direction 3 mirrors direction 2: the wind angle is relative
                                    ' to the posterior span, and the anterior side is offset by
                                    ' the full deviation.
                                    Case 3

                                        esfuerzoViento_ZIQ_Trans = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Cos(2 * seccionA + AnguloViento) * Cos(seccionA + AnguloApoyo) * If(seccionA + AnguloApoyo = 0, 1, Sign(seccionA + AnguloApoyo))
                                        esfuerzoViento_ZIQ_Long = distanciaVanosIZQ / 2.0 * vientoUnitarioA * Cos(2 * seccionA + AnguloViento) * Sin(seccionA + AnguloApoyo)
                                        esfuerzoViento_ZDER_Trans = distanciaVanosDER / 2.0 * vientoUnitarioP * Cos(AnguloViento) * Cos(seccionA - AnguloApoyo) * If(seccionA - AnguloApoyo = 0, 1, Sign(seccionA - AnguloApoyo))
                                        esfuerzoViento_ZDER_Long = -(distanciaVanosDER / 2.0) * vientoUnitarioP * Cos(AnguloViento) * Sin(seccionA - AnguloApoyo)

                                End Select

                                ' Obtención de las fuerzas normales a las caras del apoyo de los aisladores
                                Dim esfuerzoAisladoresAnt As Double
                                Dim esfuerzoAisladoresPost As Double

                                ' Se calcula la fuerza normal a las caras del apoyo que ejercen los 
                                ' aisladores allí colocados
                                If conductorA Is Nothing Then

                                    ' Suspension supports count half the insulator's exposed
                                    ' surface, and other supports count the full tension-insulator
                                    ' surface. For example, surface 0.2 and pressure 50 give 0.5 ×
                                    ' 0.2 × 50 = 5 for suspension, or 10 otherwise.
                                    esfuerzoAisladoresAnt = 0
                                    esfuerzoAisladoresPost = If(apoyo.EsDeSuspension, 0.5 * conductorP.GetAisladorSuspension.GetSuperficieExpuesta, _
                                                                                      conductorP.GetAisladorAmarre.GetSuperficieExpuesta) * condClim.GetPresionVientoAisladores

                                ElseIf conductorP Is Nothing Then

                                    esfuerzoAisladoresAnt = If(apoyo.EsDeSuspension, 0.5 * conductorA.GetAisladorSuspension.GetSuperficieExpuesta, _
                                                                                     conductorA.GetAisladorAmarre.GetSuperficieExpuesta) * condClim.GetPresionVientoAisladores
                                    esfuerzoAisladoresPost = 0

                                Else

                                    esfuerzoAisladoresAnt = If(apoyo.EsDeSuspension, 0.5 * conductorA.GetAisladorSuspension.GetSuperficieExpuesta, _
                                                                                     conductorA.GetAisladorAmarre.GetSuperficieExpuesta) * condClim.GetPresionVientoAisladores
                                    esfuerzoAisladoresPost = If(apoyo.EsDeSuspension, 0.5 * conductorP.GetAisladorSuspension.GetSuperficieExpuesta, _
                                                                                      conductorP.GetAisladorAmarre.GetSuperficieExpuesta) * condClim.GetPresionVientoAisladores

                                End If

                                ' Insulator wind is projected onto the support's axes and added to
                                ' each side's cable wind before the load factors are applied.
                                esfuerzoViento_ZIQ_Trans += esfuerzoAisladoresAnt * Cos(seccionA - AnguloApoyo)
                                esfuerzoViento_ZIQ_Long += esfuerzoAisladoresAnt * Sin(seccionA - AnguloApoyo)

                                esfuerzoViento_ZDER_Trans += esfuerzoAisladoresPost * Cos(seccionA - AnguloApoyo)
                                esfuerzoViento_ZDER_Long += esfuerzoAisladoresPost * Sin(seccionA - AnguloApoyo)

                                ' Cálculo del esfuerzo de la tense en sí.

                                tense_ZIQ_Trans = tenseA * Sin(seccionA + AnguloApoyo)
                                ' Tension projections: the anterior side pulls with a negative
                                ' sign. On a straight support (both angles 0) with 1000 on each
                                ' side, the longitudinal terms are −1000 and +1000, which cancel
                                ' out.
                                tense_ZIQ_Vert = -tenseA * Cos(seccionA + AnguloApoyo)
                                tense_ZDER_Trans = tenseP * Sin(seccionA - AnguloApoyo)
                                tense_ZDER_Vert = tenseP * Cos(seccionA - AnguloApoyo)

                                ' ***********************************************************************************************
                                ' ***********************************************************************************************
                                ' TRATAMIENTO DE LOS INCREMENTOS
                                ' ***********************************************************************************************


                                Dim cargaVerticalParcialA As Object
                                Dim cargaVerticalParcialP As Object

                                ' Vertical load per side is tension times the cable point's
                                ' anterior factor, plus half the span times (ice + conductor unit
                                ' weight). For example, 0 tension, half-span 100, ice 0.3 and
                                ' weight 0.7 give 100.
                                If conductorA IsNot Nothing Then
                                    cargaVerticalParcialA = tenseA * puntoCable.GetNAnterior + distanciaVanosIZQ / 2.0 * (conductorA.CalcularHielo(condClim) + conductorA.GetPesoUnitario)
                                Else
                                    cargaVerticalParcialA = 0
                                End If

                                If conductorP IsNot Nothing Then
                                    cargaVerticalParcialP = tenseP * puntoCable.GetNPosterior + distanciaVanosDER / 2.0 * (conductorP.CalcularHielo(condClim) + conductorP.GetPesoUnitario)
                                Else
                                    cargaVerticalParcialP = 0
                                End If

                                ' The insulator weight, halved for suspension supports, is parked
                                ' in incrementos for a moment so that it can be added to the
                                ' partial vertical loads.
                                If conductorA Is Nothing Then
                                    incrementos.incrementoCargaVerticalAnterior = 0
                                    incrementos.incrementoCargaVerticalPosterior = If(apoyo.EsDeSuspension, 0.5 * conductorP.GetAisladorSuspension.GetPeso, conductorP.GetAisladorAmarre.GetPeso)

                                ElseIf conductorP Is Nothing Then
                                    incrementos.incrementoCargaVerticalAnterior = If(apoyo.EsDeSuspension, 0.5 * conductorA.GetAisladorSuspension.GetPeso, conductorA.GetAisladorAmarre.GetPeso)
                                    incrementos.incrementoCargaVerticalPosterior = 0
                                Else
                                    incrementos.incrementoCargaVerticalAnterior = If(apoyo.EsDeSuspension, 0.5 * conductorA.GetAisladorSuspension.GetPeso, conductorA.GetAisladorAmarre.GetPeso)
                                    incrementos.incrementoCargaVerticalPosterior = If(apoyo.EsDeSuspension, 0.5 * conductorP.GetAisladorSuspension.GetPeso, conductorP.GetAisladorAmarre.GetPeso)
                                End If

                                ' Folds the insulator weight into each side's vertical load before
                                ' the factor is applied.
                                cargaVerticalParcialA += incrementos.incrementoCargaVerticalAnterior
                                cargaVerticalParcialP += incrementos.incrementoCargaVerticalPosterior

                                ' The hypothesis's vertical load factor multiplies the whole
                                ' vertical load of each side, insulators included.
                                cargasLTV.cargaVerticalMayAnterior = cargaVerticalParcialA * cargasNLActuales.GetFactorCargaFuerzasVerticales()
                                cargasLTV.cargaVerticalMayPosterior = cargaVerticalParcialP * cargasNLActuales.GetFactorCargaFuerzasVerticales()

                                ' One wind factor scales all four wind components, cable and
                                ' insulator alike.
                                cargasHipotesis.cargaVientoMayTransversalAnterior = esfuerzoViento_ZIQ_Trans * cargasNLActuales.GetFactorCargaFuerzasSegunViento()
                                cargasHipotesis.cargaVientoMayLongitudinalAnterior = esfuerzoViento_ZIQ_Long * cargasNLActuales.GetFactorCargaFuerzasSegunViento()
                                cargasHipotesis.cargaVientoMayTransversalPosterior = esfuerzoViento_ZDER_Trans * cargasNLActuales.GetFactorCargaFuerzasSegunViento()
                                cargasHipotesis.cargaVientoMayLongitudinalPosterior = esfuerzoViento_ZDER_Long * cargasNLActuales.GetFactorCargaFuerzasSegunViento()

                                ' Transversal and longitudinal tension components have separate
                                ' factors, so a hypothesis can weight them differently.
                                cargasHipotesis.cargaTenseMayTransversalAnterior = tense_ZIQ_Trans * cargasNLActuales.GetFactorCargaTransversalSegunTension()
                                cargasHipotesis.cargaTenseMayLongitudinalAnterior = tense_ZIQ_Vert * cargasNLActuales.GetFactorCargaLongitudinalSegunTension()
                                cargasHipotesis.cargaTenseMayTransversalPosterior = tense_ZDER_Trans * cargasNLActuales.GetFactorCargaTransversalSegunTension()
                                cargasHipotesis.cargaTenseMayLongitudinalPosterior = tense_ZDER_Vert * cargasNLActuales.GetFactorCargaLongitudinalSegunTension()

                                ' Sumatorios Carga Transversal y Longitudinal que integran a viento y tense
                                cargasLTV.cargaTransversalMayAnterior = cargasHipotesis.cargaVientoMayTransversalAnterior + cargasHipotesis.cargaTenseMayTransversalAnterior
                                ' Each side's wind and tension are summed per axis. These sums are
                                ' the bases that the percentage increments below are taken from.
                                cargasLTV.cargaTransversalMayPosterior = cargasHipotesis.cargaVientoMayTransversalPosterior + cargasHipotesis.cargaTenseMayTransversalPosterior
                                cargasLTV.cargaLongitudinalMayAnterior = cargasHipotesis.cargaVientoMayLongitudinalAnterior + cargasHipotesis.cargaTenseMayLongitudinalAnterior
                                cargasLTV.cargaLongitudinalMayPosterior = cargasHipotesis.cargaVientoMayLongitudinalPosterior + cargasHipotesis.cargaTenseMayLongitudinalPosterior

                                ' Required: incrementos still holds the insulator weights that
                                ' were just folded into cargasLTV, and leaving them there would
                                ' count them twice in the final totals.
                                incrementos.Resetear()


                                ' ***********************************************************************************************
                                For Each ajuste In cargasNLActuales.GetAjustesCargas

                                    ' Second pass, this time adding increments instead of scaling
                                    ' tensions. A nonzero percentage takes that share of the
                                    ' matching LTV base; otherwise the fixed Valor2 amount is
                                    ' added. For example, 10% of 500 gives 50, while 0% with an
                                    ' amount of 30 gives 30.
                                    If EsPuntoCableValidoSegunTipoCable(ajuste, puntoCable, True) Then

                                        ' Only vertical, transversal and longitudinal types are
                                        ' handled in this pass. The horizontal type acts only on
                                        ' the tensions in the first pass.
                                        Select Case ajuste.GetTipo()

                                            ' Vertical increments use the factored vertical loads
                                            ' as their base. PESO_ANTERIOR, PESO_POSTERIOR and
                                            ' AMBAS pick the side or sides directly.
                                            Case ETipoEnAjusteCarga.PORCENTAGE_TRACCION_VERT
                                                Select Case ajuste.GetSeAplicaA

                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_ANTERIOR
                                                        incrementos.incrementoCargaVerticalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayAnterior, ajuste.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_POSTERIOR
                                                        incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    Case ETipoSeAplicaAEnAjusteCarga.AMBAS

                                                        incrementos.incrementoCargaVerticalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    ' The side choice compares tenseA and tenseP after
                                                    ' the first-pass percentage adjustments, with the
                                                    ' same rules as the first pass: the lower side here,
                                                    ' ties going to the posterior side.
                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MAXIMA
                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA < tenseP Then
                                                            incrementos.incrementoCargaVerticalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        End If

                                                    ' The higher-tension side gets the increment, with
                                                    ' ties going to the posterior side. At a line end,
                                                    ' the existing side gets it.
                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MINIMA
                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA > tenseP Then
                                                            incrementos.incrementoCargaVerticalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaVerticalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaVerticalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        End If

                                                End Select

                                            ' Transversal increments follow the same side rules,
                                            ' with the transversal LTV sums as their base.
                                            Case ETipoEnAjusteCarga.PORCENTAGE_TRACCION_TRANS
                                                Select Case ajuste.GetSeAplicaA

                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_ANTERIOR

                                                        incrementos.incrementoCargaTransversalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayAnterior, ajuste.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_POSTERIOR
                                                        incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    Case ETipoSeAplicaAEnAjusteCarga.AMBAS

                                                        incrementos.incrementoCargaTransversalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    ' Uses the same lower-tension side rule as the
                                                    ' vertical case, applied to the transversal base.
                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MAXIMA

                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA < tenseP Then
                                                            incrementos.incrementoCargaTransversalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        End If

                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MINIMA
                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)
                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA > tenseP Then
                                                            incrementos.incrementoCargaTransversalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaTransversalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaTransversalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        End If
                                                End Select

                                            ' Longitudinal increments follow the same side rules,
                                            ' with the longitudinal LTV sums as their base.
                                            Case ETipoEnAjusteCarga.PORCENTAGE_TRACCION_LONG
                                                Select Case ajuste.GetSeAplicaA

                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_ANTERIOR
                                                        incrementos.incrementoCargaLongitudinalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayAnterior, ajuste.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.PESO_POSTERIOR
                                                        incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    Case ETipoSeAplicaAEnAjusteCarga.AMBAS

                                                        incrementos.incrementoCargaLongitudinalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                    ' The lower-tension side gets the longitudinal
                                                    ' increment. With no anterior span, the posterior
                                                    ' side gets it.
                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MAXIMA

                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA < tenseP Then
                                                            incrementos.incrementoCargaLongitudinalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        End If

                                                    ' The higher-tension side gets the longitudinal
                                                    ' increment. With no posterior span, the anterior
                                                    ' side gets it.
                                                    Case ETipoSeAplicaAEnAjusteCarga.TENSE_TRACCION_MINIMA
                                                        If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                                                            incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        ElseIf apoyo.GetCatenariaDER(-2) Is Nothing OrElse tenseA > tenseP Then
                                                            incrementos.incrementoCargaLongitudinalAnterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayAnterior, ajuste.GetValor2_Cantidad)
                                                        Else
                                                            incrementos.incrementoCargaLongitudinalPosterior += If(ajuste.GetValor1_Porcentaje <> 0, ajuste.GetValor1_Porcentaje / 100.0 * cargasLTV.cargaLongitudinalMayPosterior, ajuste.GetValor2_Cantidad)

                                                        End If
                                                End Select

                                        End Select
                                    End If
                                Next

                                ' Creación del objeto esfuerzo


                                esfuerzo = New CEsfuerzosNL()
                                ' The result records the hypothesis's description and its index
                                ' within this zone's hypothesis list.
                                esfuerzo.SetNombreHipotesis(cargasNLActuales.GetDescripcion())
                                esfuerzo.SetPosHipotesis(idxHipotesis)
                                ' Each axis total is the sum of both sides' factored loads plus
                                ' both sides' increments.
                                esfuerzo.SetEsfuerzoLongitudinal(cargasLTV.cargaLongitudinalMayAnterior + cargasLTV.cargaLongitudinalMayPosterior + _
                                                                 incrementos.incrementoCargaLongitudinalAnterior + incrementos.incrementoCargaLongitudinalPosterior)


                                esfuerzo.SetEsfuerzoTransversal(cargasLTV.cargaTransversalMayAnterior + cargasLTV.cargaTransversalMayPosterior + _
                                                                incrementos.incrementoCargaTransversalAnterior + incrementos.incrementoCargaTransversalPosterior)

                                esfuerzo.SetEsfuerzoVertical(cargasLTV.cargaVerticalMayAnterior + cargasLTV.cargaVerticalMayPosterior + _
                                                             incrementos.incrementoCargaVerticalAnterior + incrementos.incrementoCargaVerticalPosterior)


                                ' Se añade el esfuerzo calculado a todos los esfuerzos posibles calculados para el conductor
                                puntoCable.GetEsfuerzosNL().Item(.GetZonasNL(zonaIndex).GetDenominacion()).Add(esfuerzo)

                                'Almacenamiento de las tenses obtenidas
                                puntoCable.SetTenseAnteriorNL(tenseA)
                                ' Overwritten on every applicable hypothesis and zone, so after
                                ' the loops each cable point keeps the tensions of the last one
                                ' processed.
                                puntoCable.SetTensePosteriorNL(tenseP)

                            Next

                            ' Runs after every cable point has its result for this hypothesis, so
                            ' the rupture adjustment can see the complete set for this zone and
                            ' hypothesis index.
                            CalcularAjusteCargaRoturaHipotesis(zonaIndex, idxHipotesis, apoyo)

                        End If

                    Next

                End With

            Next
        End Sub

    End Class

End Module
