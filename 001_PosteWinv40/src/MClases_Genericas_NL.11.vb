' Computes, for a special support, the factored longitudinal, transversal and vertical loads at
' each cable attachment point under each load criterion that applies to the support's type,
' repeating the work for each distinct zone of the catenaries beside it. For every criterion and
' point it derives the tense, wind and weight of up to three hypothetical conductors (anterior,
' posterior and derivación) from the point's own fields. It applies percentage tension
' adjustments, projects the loads through the conductors' angles, multiplies them by the
' criterion's factors and adds IAS increments. Per-point calculation objects are reused and
' overwritten on each pass, while one CEsfuerzosNL per criterion accumulates in a list keyed by
' zone denominación. CalcularAjusteCargaRoturaHipotesis runs only after every point of a criterion
' has its result.
Option Compare Text
Imports System.Data.OleDb
Imports PosteWin_v4._0.MClases_Genericas
Partial Public Module MClases_Genericas_NL
#Region "Tabla Funciones de los apoyos En Nueva Loja"
#Region "Tabla Parametricas CParametroNL"
    Partial Public Class CGeneralNL
        Inherits CGeneral

        ''' <summary>
        ''' Calcula los esfuerzos causados por las cargas nombradas por el cuarto argumento. El arreglo que contiene las abcisas de los puntos donde hay enganche
        ''' de conductores, se debe llenar con el primer número la posición del apoyo a analizar hipotéticamenete por sus conductores de línea, 
        ''' opcionalmente se puede llenar con más posiciones de vanos donde se encuentra empotrado el apoyo por medio de conductores hipotéticamente instalados.
        ''' </summary>
        ''' <param name="apoyo"></param>
        ''' <remarks></remarks>
        Public Overrides Sub CalcularCargasApoyoEspecial(ByRef apoyo As CApoyo)

            ' Holds the zone indexes the support belongs to. It starts with one slot and grows to
            ' two only when the left and right catenaries lie in different zones, so the whole
            ' calculation below runs once per distinct zone.
            Dim vectorPosEstructurasRelacionadasConApoyo(0 To 0) As Integer
            ' condicionMasDesfavorable is passed to every CalcularTense call below; it is set to
            ' Nothing here and nothing in this method assigns it again.
            Dim condicionMasDesfavorable As New CondicionMasDesfavorable
            condicionMasDesfavorable = Nothing
            Dim cargaEstructuraSegunCriterio As CCargaEstructuraNL = Nothing
            ' The tense values are declared outside the loops and reassigned for every point and
            ' hypothesis. The final value of each, after any percentage adjustments, is the one
            ' stored on the point.
            Dim tenseAnterior As Double
            Dim tensePosterior As Double
            Dim tenseDerivacion As Double
            Dim alfa As Double
            Dim beta As Double
            Dim gamma As Double
            ' The "May" variables hold per-side wind components before the criterion's factors are
            ' applied; each branch of the wind-direction Select Case assigns all six of them.
            Dim cargaTransversalMayAnterior As Double
            Dim cargaLongitudinalMayAnterior As Double
            Dim cargaTransversalMayPosterior As Double
            Dim cargaLongitudinalMayPosterior As Double
            Dim cargaTransversalMayDerivacion As Double
            Dim cargaLongitudinalMayDerivacion As Double
            Dim cargasDrop As Double
            Dim conductorAnterior As CConductorNL
            Dim conductorPosterior As CConductorNL
            Dim conductorDerivacion As CConductorNL
            Dim sobrecarga As Double
            Dim presionViento As Double
            Dim viento As Double
            Dim vientoDerivacion As Double
            Dim vanoAnterior As Double
            Dim vanoPosterior As Double
            Dim vanoDerivacion As Double
            Dim esfuerzoHipotesis As CEsfuerzosNL = Nothing
            ' Per-side vertical loads before the vertical factor; they include the insulator
            ' weight once it is added further down.
            Dim cargaVerticalMayAnterior As Double
            Dim cargaVerticalMayPosterior As Double
            Dim cargaVerticalMayDerivacion As Double
            ' Read once and reused as the diameter cut for the anterior conductor's sobrecarga and
            ' for the wind of all three conductors.
            Dim corteMasDesfavorable As Double = parametrosCalculoNL.GetCondicionesClimasNL().GetValorCorteDiametroCable

            ''determinar el tipo de seccion del apoyo
            If apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                vectorPosEstructurasRelacionadasConApoyo(0) = apoyo.GetCatenariaDER(-2).GetIndexZona
            ElseIf apoyo.GetCatenariaDER(-2) Is Nothing Then
                vectorPosEstructurasRelacionadasConApoyo(0) = apoyo.GetCatenariaIZQ(-2).GetIndexZona
            Else
                vectorPosEstructurasRelacionadasConApoyo(0) = apoyo.GetCatenariaIZQ(-2).GetIndexZona
                ' Example: a left catenary in zone 0 and a right one in zone 3 give the array {0,
                ' 3}; both in zone 2 give {2} only, so a zone is never processed twice.
                If apoyo.GetCatenariaIZQ(-2).GetIndexZona <> apoyo.GetCatenariaDER(-2).GetIndexZona Then
                    ReDim Preserve vectorPosEstructurasRelacionadasConApoyo(1)
                    vectorPosEstructurasRelacionadasConApoyo(1) = apoyo.GetCatenariaDER(-2).GetIndexZona
                End If
            End If

            ' Clearing first keeps results from a previous call from mixing with this one, and
            ' keeps the Add below from meeting a key already present.
            For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                punto.GetEsfuerzosNL.Clear()
            Next

            ' Each pass handles one zone and writes to a separate list keyed by that zone's
            ' denominación, so a support between two zones gets two full sets of hypothesis
            ' results per point.
            For Each vano As Integer In vectorPosEstructurasRelacionadasConApoyo
                With parametrosCalculoNL
                    For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                        ' One empty list per zone is registered before any hypothesis runs, so the
                        ' Item lookup at the end of the point loop always finds its key.
                        punto.GetEsfuerzosNL.Add(.GetZonasNL(vano).GetDenominacion, New List(Of CEsfuerzosNL))
                    Next

                    ' posHipotesis indexes the zone's full criteria list, including criteria
                    ' skipped below. That is why it is stored on each result instead of relying on
                    ' the result's position in its list.
                    For posHipotesis = 0 To .GetCargasSobreEstructurasNL(vano).Count - 1
                        cargaEstructuraSegunCriterio = .GetCargasSobreEstructurasNL(vano).Item(posHipotesis)

                        ''considerar cargas que se aplican al tipo de apoyo
                        If cargaEstructuraSegunCriterio.GetListadoTiposTorreAplicados().Contains(.GetTiposYFuncionesApoyosNL(apoyo.GetIndexTipoYFuncionApoyoNL)) Then
                            Dim condicionClima As CCondicionClimaNL ' con ella se calcula la sobrecarga 
                            ' The same climate condition feeds the sobrecarga, wind, ice and
                            ' insulator wind pressure of all three conductors of every point under
                            ' this criterion.
                            condicionClima = cargaEstructuraSegunCriterio.GetCondicionClima

                            For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                                ' campos supplies everything that describes the hypothetical
                                ' installation at this point: the three spans, their angles, their
                                ' level differences and their indexes into
                                ' ListadoConductoresEnLinea.
                                Dim campos As CCamposPuntoCableApoyoEspecial = punto.GetCamposApoyoEspecial

                                'Si no existen cargas se crean las cargas del punto de enganche respectivo, si ya existe se resetean
                                If punto.GetCargasCalculo Is Nothing Then
                                    punto.SetCargasCalculo(New CCargasCalculo_NL)
                                    punto.SetCargasLTVCalculo(New CCargasLTV_NL)
                                    punto.SetIncrementosCalculo(New CIncrementosCalculo_NL)
                                End If

                                ' CType requires the objects already on the point to be the NL
                                ' types; an object of another type set elsewhere makes the cast
                                ' throw InvalidCastException.
                                Dim cargasCalculoPto As CCargasCalculo_NL = CType(punto.GetCargasCalculo, CCargasCalculo_NL)
                                Dim cargasLTVCalculoPto As CCargasLTV_NL = CType(punto.GetCargasLTVCalculo, CCargasLTV_NL)
                                Dim incrementosCalculoPto As CIncrementosCalculo_NL = CType(punto.GetIncrementosCalculo, CIncrementosCalculo_NL)

                                ' The reset is needed because the same objects still carry the
                                ' previous hypothesis's loads.
                                cargasCalculoPto.Resetear()
                                cargasLTVCalculoPto.Resetear()
                                incrementosCalculoPto.Resetear()

                                ' determinar orientación del apoyo teórico
                                vanoAnterior = campos.GetVanoAnterior
                                vanoPosterior = campos.GetVanoPosterior
                                vanoDerivacion = campos.GetVanoDerivacion

                                ' Math.Sin and Math.Cos take radians, so the three stored angles
                                ' are converted first; the signs of their sines and cosines drive
                                ' every direction choice below.
                                alfa = MFuncionesGenericas.GradosARadianes(campos.GetAnguloAnteriorSex, True)
                                beta = MFuncionesGenericas.GradosARadianes(campos.GetAnguloPosteriorSex, True)
                                gamma = MFuncionesGenericas.GradosARadianes(campos.GetAnguloDerivacionSex, True)

                                ' cargas horizontales del conductor anterior
                                If campos.GetPosConductorAnterior >= 0 Then
                                    conductorAnterior = ListadoConductoresEnLinea(campos.GetPosConductorAnterior)
                                    sobrecarga = conductorAnterior.CalcularSobreCarga(corteMasDesfavorable, condicionClima, True)
                                    ' The tense depends on the criterion's temperature and cable
                                    ' condition, the zone, the span, the level difference and the
                                    ' sobrecarga just computed, so it changes between hypotheses
                                    ' even for the same point.
                                    tenseAnterior = CalcularTense(condicionClima.GetTemperatura, cargaEstructuraSegunCriterio.GetCondicionCable, vano, vanoAnterior, vanoAnterior, campos.GetDesnivelAnterior, sobrecarga, conductorAnterior, condicionMasDesfavorable, Nothing, 0, 0, 0)
                                    ' viento is later multiplied by half the anterior span, so it
                                    ' acts as a wind value per unit length of conductor.
                                    viento = conductorAnterior.CalcularViento(corteMasDesfavorable, condicionClima)
                                Else
                                    conductorAnterior = Nothing
                                    tenseAnterior = 0.0
                                    viento = 0.0
                                End If
                                ' cargas horizontales del conductor posterior
                                If campos.GetposConductorPosterior >= 0 Then
                                    conductorPosterior = ListadoConductoresEnLinea(campos.GetposConductorPosterior)
                                    sobrecarga = conductorPosterior.CalcularSobreCarga(parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable, condicionClima, True)
                                    tensePosterior = CalcularTense(condicionClima.GetTemperatura, cargaEstructuraSegunCriterio.GetCondicionCable, vano, vanoPosterior, vanoPosterior, campos.GetDesnivelPosterior, sobrecarga, conductorPosterior, condicionMasDesfavorable, Nothing, 0, 0, 0)
                                    presionViento = conductorPosterior.CalcularViento(corteMasDesfavorable, condicionClima)
                                Else
                                    conductorPosterior = Nothing
                                    tensePosterior = 0.0
                                    presionViento = 0.0
                                End If
                                ' cargas horizontales del conductor de derivación
                                If campos.GetPosConductorDerivacion >= 0 Then
                                    conductorDerivacion = ListadoConductoresEnLinea(campos.GetPosConductorDerivacion)
                                    sobrecarga = conductorDerivacion.CalcularSobreCarga(parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable, condicionClima, True)
                                    tenseDerivacion = CalcularTense(condicionClima.GetTemperatura, cargaEstructuraSegunCriterio.GetCondicionCable, vano, vanoDerivacion, vanoDerivacion, campos.GetDesnivelDerivacion, sobrecarga, conductorDerivacion, condicionMasDesfavorable, Nothing, 0, 0, 0)
                                    vientoDerivacion = conductorDerivacion.CalcularViento(corteMasDesfavorable, condicionClima)
                                Else
                                    conductorDerivacion = Nothing
                                    tenseDerivacion = 0.0
                                    vientoDerivacion = 0.0
                                End If

                                ' prever ajuste de cargas horizontales
                                If cargaEstructuraSegunCriterio.GetSeAjustanCargas Then

                                    For Each ajusteCarga As CAjusteCargaEstructuraNL In cargaEstructuraSegunCriterio.GetAjustesCargas
                                        ' prueba si el punto del cable puede ser modificado el esfuerzo por el ajuste de carga horizontal
                                        If EsPuntoCableValidoSegunTipoCable(ajusteCarga, punto, True) Then
                                            ' cargar el ajuste carga
                                            Select Case ajusteCarga.GetTipo
                                                ' Only PORCENTAGE_TRACCION_HOR is handled in this
                                                ' loop; the IAS adjustment types are applied after
                                                ' the loads are factored.
                                                Case ETipoEnAjusteCarga.PORCENTAGE_TRACCION_HOR
                                                    Dim dblTense As Double

                                                    Select Case ajusteCarga.GetSeAplicaA
                                                        ' Absent conductors enter as Double.MaxValue so they
                                                        ' never win the minimum comparison. With no
                                                        ' conductor at all the result matches no Case below
                                                        ' and nothing is scaled.
                                                        Case ETipoSeAplicaAEnAjusteCarga.MINIMA_TRACCION_HORIZONTAL

                                                            dblTense = MinDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MaxValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MaxValue))
                                                            dblTense = MinDouble(dblTense, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MaxValue))
                                                            ' Cases compare by exact equality and the first
                                                            ' match wins, so only one side is scaled. With
                                                            ' anterior 800, posterior 800 and derivación 1200,
                                                            ' only tenseAnterior changes; a percentage of 120
                                                            ' turns it into 800 × 120 / 100 = 960.
                                                            Select Case dblTense
                                                                Case tenseAnterior
                                                                    tenseAnterior = tenseAnterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                                Case tensePosterior
                                                                    tensePosterior = tensePosterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                                Case tenseDerivacion
                                                                    tenseDerivacion = tenseDerivacion * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                            End Select
                                                        Case ETipoSeAplicaAEnAjusteCarga.MAXIMA_TRACCION_HORIZONTAL
                                                            ' Mirror of the minimum case: absent conductors
                                                            ' enter as Double.MinValue so they never win the
                                                            ' maximum comparison, and ties again go to the first
                                                            ' Case listed.
                                                            dblTense = MaxDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MinValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MinValue))
                                                            dblTense = MaxDouble(dblTense, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MinValue))
                                                            Select Case dblTense
                                                                Case tenseAnterior
                                                                    tenseAnterior = tenseAnterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                                Case tensePosterior
                                                                    tensePosterior = tensePosterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                                Case tenseDerivacion
                                                                    tenseDerivacion = tenseDerivacion * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                            End Select
                                                        ' ANTERIOR, POSTERIOR and DERIVACION scale one fixed
                                                        ' side whatever its tense; an absent side stays 0
                                                        ' after scaling.
                                                        Case ETipoSeAplicaAEnAjusteCarga.ANTERIOR
                                                            tenseAnterior = tenseAnterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                        Case ETipoSeAplicaAEnAjusteCarga.POSTERIOR
                                                            tensePosterior = tensePosterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                        Case ETipoSeAplicaAEnAjusteCarga.DERIVACION
                                                            tenseDerivacion = tenseDerivacion * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                        ' TRANSVERSAL scales all three tenses by the same
                                                        ' percentage.
                                                        Case ETipoSeAplicaAEnAjusteCarga.TRANSVERSAL
                                                            tenseAnterior = tenseAnterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                            tensePosterior = tensePosterior * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                            tenseDerivacion = tenseDerivacion * ajusteCarga.GetValor1_Porcentaje / 100.0
                                                    End Select
                                            End Select
                                        End If
                                    Next
                                End If

                                ' Direccion del viento con respecto al punto del poste
                                '----------------------------------------------------
                                cargasDrop = 0.0

                                ' Each branch splits the half-span wind load, (vano / 2) × wind,
                                ' into a transversal part through |cos| and a longitudinal part
                                ' through |sin| of an angle, with signs from that angle's sine and
                                ' cosine. Example: vanoAnterior 100, viento 2 and alfa 30° give a
                                ' transversal of +50 × 2 × 0.866 = 86.6 and, since cos is
                                ' positive, a longitudinal of −50 × 2 × 0.5 = −50. A direction not
                                ' listed leaves the previous iteration's values in place.
                                Select Case cargaEstructuraSegunCriterio.GetDireccionViento
                                    Case ETipoDireccionVientoEnCriterioCarga.PERPENDICULAR_A_LA_CATENARIA
                                        cargaTransversalMayAnterior = If(Math.Sin(alfa) >= 0.0, 1, -1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Cos(alfa))
                                        cargaLongitudinalMayAnterior = If(Math.Cos(alfa) >= 0.0, -1, 1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Sin(alfa))


                                        cargaTransversalMayPosterior = If(Math.Sin(beta) >= 0.0, 1, -1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Cos(beta))
                                        cargaLongitudinalMayPosterior = If(Math.Cos(beta) >= 0.0, -1, 1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(beta))
                                        cargaTransversalMayDerivacion = If(Math.Sin(gamma) >= 0.0, 1, -1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Cos(gamma))
                                        cargaLongitudinalMayDerivacion = If(Math.Cos(gamma) >= 0.0, -1, 1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(gamma))
                                    ' Wind following the catenary keeps only the transversal part
                                    ' for each side; longitudinal wind is zero.
                                    Case ETipoDireccionVientoEnCriterioCarga.SIGUE_LA_CATENARIA_A_PARTIR_DEL_PUNTO
                                        cargaTransversalMayAnterior = If(Math.Sin(alfa) >= 0.0, 1, -1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Cos(alfa))
                                        cargaLongitudinalMayAnterior = 0.0

                                        cargaTransversalMayPosterior = If(Math.Sin(beta) >= 0.0, 1, -1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Cos(beta))
                                        cargaLongitudinalMayPosterior = 0.0
                                        cargaTransversalMayDerivacion = If(Math.Sin(gamma) >= 0.0, 1, -1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Cos(gamma))
                                        cargaLongitudinalMayDerivacion = 0.0
                                    ' The anterior side takes the full wind, while the posterior
                                    ' and derivación loads are scaled by |sin| of their angle
                                    ' difference to alfa. Example: alfa 0° and beta 180° give
                                    ' |sin(−180°)| = 0, so a straight-through posterior span adds
                                    ' no wind, while beta 90° keeps it in full.
                                    Case ETipoDireccionVientoEnCriterioCarga.CORTANTE_ENTRE_VANOS
                                        cargaTransversalMayAnterior = If(Math.Sin(alfa) >= 0.0, 1, -1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Cos(alfa))
                                        cargaLongitudinalMayAnterior = If(Math.Cos(alfa) >= 0.0, -1, 1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Sin(alfa))

                                        cargaTransversalMayPosterior = If(Math.Sin(beta) >= 0.0, 1, -1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(alfa - beta)) * Math.Abs(Math.Cos(beta))
                                        cargaLongitudinalMayPosterior = If(Math.Cos(beta) >= 0.0, -1, 1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(alfa - beta)) * Math.Abs(Math.Sin(beta))
                                        cargaTransversalMayDerivacion = If(Math.Sin(gamma) >= 0.0, 1, -1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(alfa - gamma)) * Math.Abs(Math.Cos(gamma))
                                        cargaLongitudinalMayDerivacion = If(Math.Cos(gamma) >= 0.0, -1, 1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(alfa - gamma)) * Math.Abs(Math.Sin(gamma))
                                    ' Here the projection angles swap. The anterior load is
                                    ' projected with beta, the posterior load with alfa scaled by
                                    ' |sin(beta − alfa)|, and the derivación keeps gamma scaled by
                                    ' |sin(beta − gamma)|.
                                    Case ETipoDireccionVientoEnCriterioCarga.CORTANTE_OPUESTO_AL_CONDUCTOR
                                        cargaTransversalMayAnterior = If(Math.Sin(beta) >= 0.0, 1, -1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Cos(beta))
                                        cargaLongitudinalMayAnterior = If(Math.Cos(beta) >= 0.0, -1, 1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Sin(beta))

                                        cargaTransversalMayPosterior = If(Math.Sin(alfa) >= 0.0, 1, -1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(beta - alfa)) * Math.Abs(Math.Cos(alfa))
                                        cargaLongitudinalMayPosterior = If(Math.Cos(alfa) >= 0.0, -1, 1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(beta - alfa)) * Math.Abs(Math.Sin(alfa))
                                        cargaTransversalMayDerivacion = If(Math.Sin(gamma) >= 0.0, 1, -1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(beta - gamma)) * Math.Abs(Math.Cos(gamma))
                                        cargaLongitudinalMayDerivacion = If(Math.Cos(gamma) >= 0.0, -1, 1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(beta - gamma)) * Math.Abs(Math.Sin(gamma))
                                    ' Here gamma is the reference. The anterior load is projected
                                    ' with gamma, the posterior with beta scaled by |sin(gamma −
                                    ' beta)|, and the derivación with alfa scaled by |sin(gamma −
                                    ' alfa)|.
                                    Case ETipoDireccionVientoEnCriterioCarga.CORTANTE_OPUESTO_AL_CONDUCTORANT
                                        cargaTransversalMayAnterior = If(Math.Sin(gamma) >= 0.0, 1, -1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Cos(gamma))
                                        cargaLongitudinalMayAnterior = If(Math.Cos(gamma) >= 0.0, -1, 1) * (vanoAnterior / 2.0) * viento * Math.Abs(Math.Sin(gamma))

                                        cargaTransversalMayPosterior = If(Math.Sin(beta) >= 0.0, 1, -1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(gamma - beta)) * Math.Abs(Math.Cos(beta))
                                        cargaLongitudinalMayPosterior = If(Math.Cos(beta) >= 0.0, -1, 1) * (vanoPosterior / 2.0) * presionViento * Math.Abs(Math.Sin(gamma - beta)) * Math.Abs(Math.Sin(beta))
                                        cargaTransversalMayDerivacion = If(Math.Sin(alfa) >= 0.0, 1, -1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(gamma - alfa)) * Math.Abs(Math.Cos(alfa))
                                        cargaLongitudinalMayDerivacion = If(Math.Cos(alfa) >= 0.0, -1, 1) * (vanoDerivacion / 2.0) * vientoDerivacion * Math.Abs(Math.Sin(gamma - alfa)) * Math.Abs(Math.Sin(alfa))
                                End Select

                                ' cargas por aisladores
                                Dim cargaAisladorAnterior As Double
                                Dim cargaAisladorPosterior As Double
                                Dim cargaAisladorDerivacion As Double

                                If conductorAnterior IsNot Nothing Then
                                    cargaAisladorAnterior = (If(apoyo.EsDeSuspension,
                                        0.5 * conductorAnterior.GetAisladorSuspension.GetSuperficieExpuesta,
                                        conductorAnterior.GetAisladorAmarre.GetSuperficieExpuesta)) * condicionClima.GetPresionVientoAisladores
                                Else
                                    cargaAisladorAnterior = 0.0
                                End If

                                If conductorPosterior IsNot Nothing Then
                                    cargaAisladorPosterior = (If(apoyo.EsDeSuspension,
                                        0.5 * conductorPosterior.GetAisladorSuspension.GetSuperficieExpuesta,
                                        conductorPosterior.GetAisladorAmarre.GetSuperficieExpuesta)) * condicionClima.GetPresionVientoAisladores
                                Else
                                    cargaAisladorPosterior = 0.0
                                End If

                                If conductorDerivacion IsNot Nothing Then
                                    cargaAisladorDerivacion = (If(apoyo.EsDeSuspension,
                                        0.5 * conductorDerivacion.GetAisladorSuspension.GetSuperficieExpuesta,
                                        conductorDerivacion.GetAisladorAmarre.GetSuperficieExpuesta)) * condicionClima.GetPresionVientoAisladores
                                Else
                                    cargaAisladorDerivacion = 0.0
                                End If

                                ' Insulator wind is projected on each side's own angle through
                                ' |cos| and |sin|, while its sign on all three sides comes from
                                ' the cosine and sine of beta.
                                cargaTransversalMayAnterior += If(Math.Cos(beta) >= 0.0, 1, -1) * cargaAisladorAnterior * Math.Abs(Math.Cos(alfa))
                                cargaLongitudinalMayAnterior += If(Math.Sin(beta) >= 0.0, 1, -1) * cargaAisladorAnterior * Math.Abs(Math.Sin(alfa))

                                cargaTransversalMayPosterior += If(Math.Cos(beta) >= 0.0, 1, -1) * cargaAisladorPosterior * Math.Abs(Math.Cos(beta))
                                cargaLongitudinalMayPosterior += If(Math.Sin(beta) >= 0.0, 1, -1) * cargaAisladorPosterior * Math.Abs(Math.Sin(beta))

                                cargaTransversalMayDerivacion += If(Math.Cos(beta) >= 0.0, 1, -1) * cargaAisladorDerivacion * Math.Abs(Math.Cos(gamma))
                                cargaLongitudinalMayDerivacion += If(Math.Sin(beta) >= 0.0, 1, -1) * cargaAisladorDerivacion * Math.Abs(Math.Sin(gamma))

                                ' Tense components keep the sign of sin and cos of their angle.
                                ' Example: tenseAnterior 1000 at alfa 30° gives 500 transversal
                                ' and 866 longitudinal; at 150° the longitudinal becomes −866.
                                Dim traccionTransvAnteriorDir As Double = tenseAnterior * Math.Sin(alfa)
                                Dim traccionLongAnteriorDir As Double = tenseAnterior * Math.Cos(alfa)
                                Dim traccionTransvPosteriorDir As Double = tensePosterior * Math.Sin(beta)
                                Dim traccionLongPosteriorDir As Double = tensePosterior * Math.Cos(beta)
                                Dim traccionTransvDerivacionDir As Double = tenseDerivacion * Math.Sin(gamma)
                                Dim traccionLongDerivacionDir As Double = tenseDerivacion * Math.Cos(gamma)

                                ' cargas verticales

                                If conductorAnterior IsNot Nothing Then
                                    cargaVerticalMayAnterior = tenseAnterior * campos.GetDesnivelAnterior / vanoAnterior + vanoAnterior / 2.0 * (conductorAnterior.CalcularHielo(condicionClima) + conductorAnterior.GetPesoUnitario)
                                Else
                                    cargaVerticalMayAnterior = 0.0
                                End If
                                If conductorPosterior IsNot Nothing Then
                                    cargaVerticalMayPosterior = tensePosterior * campos.GetDesnivelPosterior / vanoPosterior + vanoPosterior / 2.0 * (conductorPosterior.CalcularHielo(condicionClima) + conductorPosterior.GetPesoUnitario)
                                Else
                                    cargaVerticalMayPosterior = 0.0
                                End If
                                If conductorDerivacion IsNot Nothing Then
                                    cargaVerticalMayDerivacion = tenseDerivacion * campos.GetDesnivelDerivacion / vanoDerivacion + vanoDerivacion / 2.0 * (conductorDerivacion.CalcularHielo(condicionClima) + conductorDerivacion.GetPesoUnitario)
                                Else
                                    cargaVerticalMayDerivacion = 0.0
                                End If

                                ' cargas verticales en aisladores
                                If conductorAnterior IsNot Nothing Then
                                    incrementosCalculoPto.incrementoCargaVerticalAnterior = If(apoyo.EsDeSuspension,
                                                        0.5 * conductorAnterior.GetAisladorSuspension.GetPeso,
                                                        conductorAnterior.GetAisladorAmarre.GetPeso)
                                Else
                                    incrementosCalculoPto.incrementoCargaVerticalAnterior = 0.0
                                End If
                                If conductorPosterior IsNot Nothing Then
                                    incrementosCalculoPto.incrementoCargaVerticalPosterior = If(apoyo.EsDeSuspension,
                                                        0.5 * conductorPosterior.GetAisladorSuspension.GetPeso,
                                                        conductorPosterior.GetAisladorAmarre.GetPeso)
                                Else
                                    incrementosCalculoPto.incrementoCargaVerticalPosterior = 0.0
                                End If

                                If conductorDerivacion IsNot Nothing Then
                                    incrementosCalculoPto.incrementoCargaVerticalDerivacion = If(apoyo.EsDeSuspension,
                                                        0.5 * conductorDerivacion.GetAisladorSuspension.GetPeso,
                                                        conductorDerivacion.GetAisladorAmarre.GetPeso)
                                Else
                                    incrementosCalculoPto.incrementoCargaVerticalDerivacion = 0.0
                                End If

                                ' Adding the weights here places them inside the value that the
                                ' vertical factor multiplies next.
                                cargaVerticalMayAnterior += incrementosCalculoPto.incrementoCargaVerticalAnterior
                                cargaVerticalMayPosterior += incrementosCalculoPto.incrementoCargaVerticalPosterior
                                cargaVerticalMayDerivacion += incrementosCalculoPto.incrementoCargaVerticalDerivacion

                                ' aplicar la carga total del ajuste segun los factores de mayoración de cargas para el criterio actual
                                cargasLTVCalculoPto.cargaVerticalMayAnterior = cargaVerticalMayAnterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasVerticales
                                cargasLTVCalculoPto.cargaVerticalMayPosterior = cargaVerticalMayPosterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasVerticales
                                cargasLTVCalculoPto.cargaVerticalMayDerivacion = cargaVerticalMayDerivacion * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasVerticales

                                cargasCalculoPto.cargaVientoMayTransversalAnterior = cargaTransversalMayAnterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento
                                cargasCalculoPto.cargaVientoMayLongitudinalAnterior = cargaLongitudinalMayAnterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento
                                cargasCalculoPto.cargaVientoMayTransversalPosterior = cargaTransversalMayPosterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento
                                cargasCalculoPto.cargaVientoMayLongitudinalPosterior = cargaLongitudinalMayPosterior * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento
                                cargasCalculoPto.cargaVientoMayTransversalDerivacion = cargaTransversalMayDerivacion * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento
                                cargasCalculoPto.cargaVientoMayLongitudinalDerivacion = cargaLongitudinalMayDerivacion * cargaEstructuraSegunCriterio.GetFactorCargaFuerzasSegunViento

                                ' cargas de tense
                                cargasCalculoPto.cargaTenseMayTransversalAnterior = traccionTransvAnteriorDir * cargaEstructuraSegunCriterio.GetFactorCargaTransversalSegunTension
                                cargasCalculoPto.cargaTenseMayLongitudinalAnterior = traccionLongAnteriorDir * cargaEstructuraSegunCriterio.GetFactorCargaLongitudinalSegunTension
                                cargasCalculoPto.cargaTenseMayTransversalPosterior = traccionTransvPosteriorDir * cargaEstructuraSegunCriterio.GetFactorCargaTransversalSegunTension
                                cargasCalculoPto.cargaTenseMayLongitudinalPosterior = traccionLongPosteriorDir * cargaEstructuraSegunCriterio.GetFactorCargaLongitudinalSegunTension
                                cargasCalculoPto.cargaTenseMayTransversalDerivacion = traccionTransvDerivacionDir * cargaEstructuraSegunCriterio.GetFactorCargaTransversalSegunTension
                                cargasCalculoPto.cargaTenseMayLongitudinalDerivacion = traccionLongDerivacionDir * cargaEstructuraSegunCriterio.GetFactorCargaLongitudinalSegunTension

                                ' Each side's LTV total is its factored wind plus its factored
                                ' tense; these totals are the bases that the IAS percentages are
                                ' taken from.
                                cargasLTVCalculoPto.cargaTransversalMayAnterior = cargasCalculoPto.cargaVientoMayTransversalAnterior + cargasCalculoPto.cargaTenseMayTransversalAnterior
                                cargasLTVCalculoPto.cargaTransversalMayPosterior = cargasCalculoPto.cargaVientoMayTransversalPosterior + cargasCalculoPto.cargaTenseMayTransversalPosterior
                                cargasLTVCalculoPto.cargaTransversalMayDerivacion = cargasCalculoPto.cargaVientoMayTransversalDerivacion + cargasCalculoPto.cargaTenseMayTransversalDerivacion

                                cargasLTVCalculoPto.cargaLongitudinalMayAnterior = cargasCalculoPto.cargaVientoMayLongitudinalAnterior + cargasCalculoPto.cargaTenseMayLongitudinalAnterior
                                cargasLTVCalculoPto.cargaLongitudinalMayPosterior = cargasCalculoPto.cargaVientoMayLongitudinalPosterior + cargasCalculoPto.cargaTenseMayLongitudinalPosterior
                                cargasLTVCalculoPto.cargaLongitudinalMayDerivacion = cargasCalculoPto.cargaVientoMayLongitudinalDerivacion + cargasCalculoPto.cargaTenseMayLongitudinalDerivacion


                                ' This reset drops the insulator weights stored above, which are
                                ' already inside cargaVerticalMay; without it they would be
                                ' counted twice in the final vertical sum. From here on the
                                ' increments hold only IAS adjustments.
                                incrementosCalculoPto.Resetear()
                                ' Several adjustments may hit the same side, so every increment
                                ' accumulates with +=.
                                For Each ajusteCarga As CAjusteCargaEstructuraNL In cargaEstructuraSegunCriterio.GetAjustesCargas

                                    ' prueba si el punto del cable puede ser modificado el esfuerzo por el ajuste de carga horizontal
                                    If EsPuntoCableValidoSegunTipoCable(ajusteCarga, punto, True) Then
                                        'si el tipo de ajuste se selecciona IAS: se actualizan las cargas a mayorar dado los ajustes
                                        Select Case ajusteCarga.GetTipo
                                            ' Each IAS increment is Valor1 percent of the chosen
                                            ' side's already factored load or, when Valor1 is 0,
                                            ' the fixed quantity Valor2. Example: 10 percent of a
                                            ' factored vertical of 200 adds 20; a percentage of 0
                                            ' with Valor2 15 adds 15.
                                            Case ETipoEnAjusteCarga.IAS_T_Vertical
                                                Select Case ajusteCarga.GetSeAplicaA
                                                    Case ETipoSeAplicaAEnAjusteCarga.ANTERIOR
                                                        incrementosCalculoPto.incrementoCargaVerticalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.POSTERIOR
                                                        incrementosCalculoPto.incrementoCargaVerticalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.DERIVACION
                                                        incrementosCalculoPto.incrementoCargaVerticalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.TRANSVERSAL
                                                        incrementosCalculoPto.incrementoCargaVerticalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaVerticalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaVerticalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    ' The side is chosen by comparing the already
                                                    ' adjusted tenses, with absent conductors fed as
                                                    ' Double.MaxValue. The increment goes to the
                                                    ' vertical load of the side holding the minimum, and
                                                    ' the first Case wins on ties.
                                                    Case ETipoSeAplicaAEnAjusteCarga.MINIMA_TRACCION_HORIZONTAL
                                                        ''escoger mínima tracción

                                                        Dim dblMinTracc As Double = MinDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MaxValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MaxValue))
                                                        dblMinTracc = MinDouble(dblMinTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MaxValue))
                                                        Select Case dblMinTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaVerticalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaVerticalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaVerticalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select

                                                    ' Same selection for the maximum, with absent
                                                    ' conductors fed as Double.MinValue.
                                                    Case ETipoSeAplicaAEnAjusteCarga.MAXIMA_TRACCION_HORIZONTAL
                                                        ''escoger máxima tracción

                                                        Dim dblMaxTracc As Double = MaxDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MinValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MinValue))
                                                        dblMaxTracc = MaxDouble(dblMaxTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MinValue))
                                                        Select Case dblMaxTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaVerticalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaVerticalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaVerticalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaVerticalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select
                                                End Select
                                            ' Transversal increments follow the same side
                                            ' selection and percent-or-quantity rule, based on
                                            ' each side's factored cargaTransversalMay.
                                            Case ETipoEnAjusteCarga.IAS_T_Transversal
                                                Select Case ajusteCarga.GetSeAplicaA
                                                    Case ETipoSeAplicaAEnAjusteCarga.ANTERIOR
                                                        incrementosCalculoPto.incrementoCargaTransversalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.POSTERIOR
                                                        incrementosCalculoPto.incrementoCargaTransversalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.DERIVACION
                                                        incrementosCalculoPto.incrementoCargaTransversalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.TRANSVERSAL
                                                        incrementosCalculoPto.incrementoCargaTransversalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaTransversalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaTransversalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.MINIMA_TRACCION_HORIZONTAL
                                                        ''escoger mínima tracción

                                                        Dim dblMinTracc As Double = MinDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MaxValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MaxValue))
                                                        dblMinTracc = MinDouble(dblMinTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MaxValue))
                                                        Select Case dblMinTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaTransversalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaTransversalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaTransversalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select
                                                    Case ETipoSeAplicaAEnAjusteCarga.MAXIMA_TRACCION_HORIZONTAL
                                                        ''escoger máxima tracción

                                                        Dim dblMaxTracc As Double = MaxDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MinValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MinValue))
                                                        dblMaxTracc = MaxDouble(dblMaxTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MinValue))
                                                        Select Case dblMaxTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaTransversalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaTransversalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaTransversalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaTransversalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select
                                                End Select
                                            ' Longitudinal increments follow the same rules, based
                                            ' on each side's factored cargaLongitudinalMay.
                                            Case ETipoEnAjusteCarga.IAS_T_Longitudinal
                                                Select Case ajusteCarga.GetSeAplicaA
                                                    Case ETipoSeAplicaAEnAjusteCarga.ANTERIOR
                                                        incrementosCalculoPto.incrementoCargaLongitudinalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.POSTERIOR
                                                        incrementosCalculoPto.incrementoCargaLongitudinalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.DERIVACION
                                                        incrementosCalculoPto.incrementoCargaLongitudinalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.TRANSVERSAL
                                                        incrementosCalculoPto.incrementoCargaLongitudinalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaLongitudinalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                        incrementosCalculoPto.incrementoCargaLongitudinalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                    Case ETipoSeAplicaAEnAjusteCarga.MINIMA_TRACCION_HORIZONTAL
                                                        ''escoger mínima tracción

                                                        Dim dblMinTracc As Double = MinDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MaxValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MaxValue))
                                                        dblMinTracc = MinDouble(dblMinTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MaxValue))
                                                        Select Case dblMinTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaLongitudinalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaLongitudinalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaLongitudinalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select
                                                    Case ETipoSeAplicaAEnAjusteCarga.MAXIMA_TRACCION_HORIZONTAL
                                                        ''escoger máxima tracción

                                                        Dim dblMaxTracc As Double = MaxDouble(If(conductorAnterior IsNot Nothing, tenseAnterior, Double.MinValue), If(conductorPosterior IsNot Nothing, tensePosterior, Double.MinValue))
                                                        dblMaxTracc = MaxDouble(dblMaxTracc, If(conductorDerivacion IsNot Nothing, tenseDerivacion, Double.MinValue))
                                                        Select Case dblMaxTracc
                                                            Case tenseAnterior
                                                                incrementosCalculoPto.incrementoCargaLongitudinalAnterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayAnterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tensePosterior
                                                                incrementosCalculoPto.incrementoCargaLongitudinalPosterior += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayPosterior, ajusteCarga.GetValor2_Cantidad)
                                                            Case tenseDerivacion
                                                                incrementosCalculoPto.incrementoCargaLongitudinalDerivacion += If(ajusteCarga.GetValor1_Porcentaje <> 0.0, ajusteCarga.GetValor1_Porcentaje / 100.0 * cargasLTVCalculoPto.cargaLongitudinalMayDerivacion, ajusteCarga.GetValor2_Cantidad)
                                                        End Select
                                                End Select
                                        End Select

                                    End If
                                Next


                                ' A new result object is created for each point and hypothesis, so
                                ' the entries in the list are never shared.
                                esfuerzoHipotesis = New CEsfuerzosNL
                                esfuerzoHipotesis.SetNombreHipotesis(cargaEstructuraSegunCriterio.GetDescripcion)
                                esfuerzoHipotesis.SetPosHipotesis(posHipotesis)
                                ' sumar y ajustar
                                esfuerzoHipotesis.SetEsfuerzoLongitudinal(
                                    cargasLTVCalculoPto.cargaLongitudinalMayAnterior + cargasLTVCalculoPto.cargaLongitudinalMayPosterior + cargasLTVCalculoPto.cargaLongitudinalMayDerivacion +
                                    incrementosCalculoPto.incrementoCargaLongitudinalAnterior + incrementosCalculoPto.incrementoCargaLongitudinalPosterior + incrementosCalculoPto.incrementoCargaLongitudinalDerivacion)
                                ' Each esfuerzo is the sum over the three sides of the factored
                                ' load plus its IAS increment. With only an anterior conductor
                                ' present, the posterior and derivación terms are all zero.
                                esfuerzoHipotesis.SetEsfuerzoTransversal(
                                    cargasLTVCalculoPto.cargaTransversalMayAnterior + cargasLTVCalculoPto.cargaTransversalMayPosterior + cargasLTVCalculoPto.cargaTransversalMayDerivacion +
                                    incrementosCalculoPto.incrementoCargaTransversalAnterior + incrementosCalculoPto.incrementoCargaTransversalPosterior + incrementosCalculoPto.incrementoCargaTransversalDerivacion)
                                esfuerzoHipotesis.SetEsfuerzoVertical(
                                    cargasLTVCalculoPto.cargaVerticalMayAnterior + cargasLTVCalculoPto.cargaVerticalMayPosterior + cargasLTVCalculoPto.cargaVerticalMayDerivacion +
                                    incrementosCalculoPto.incrementoCargaVerticalAnterior + incrementosCalculoPto.incrementoCargaVerticalPosterior + incrementosCalculoPto.incrementoCargaVerticalDerivacion)

                                ' The result is appended to the current zone's list, in the order
                                ' in which the applicable criteria occur.
                                punto.GetEsfuerzosNL.Item(.GetZonasNL.Item(vano).GetDenominacion).Add(esfuerzoHipotesis)

                                ' The adjusted tenses are stored on the point and overwritten by
                                ' every applicable hypothesis, so after the method they hold the
                                ' last one's values.
                                punto.SetTenseAnteriorNL(tenseAnterior)
                                punto.SetTensePosteriorNL(tensePosterior)
                                punto.SetTenseDerivacionNL(tenseDerivacion)
                            Next

                            ' almacenar máximos ajustes para su posterior uso
                            CalcularAjusteCargaRoturaHipotesis(vano, posHipotesis, apoyo)
                        End If
                    Next
                End With
            Next

        End Sub
    End Class
#End Region

#End Region
End Module
