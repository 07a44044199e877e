Option Compare Text

Imports System.Math

Partial Public Module MClases_Genericas_NL

Partial Public Class CGeneralNL
    Inherits CGeneral

#Region "Calculos para Chile"
    ''' <summary>
    ''' Método para calcular la distancia minima a masa para todos los apoyos de la linea
    ''' </summary>
    Public Overrides Sub CalcularDistanciaMinimaMasaLineaTodosApoyos()
        ' Shared by every country branch; the Mexico branch overwrites it for each support, while
        ' the others compute it once before their loop.
        Dim distanciaAMasa As Double


        ' Only Spain, Chile, Mexico, Colombia, Peru and Guatemala have branches, so any other
        ' country id leaves every support untouched.
        Select Case parametrosCalculoNL.GetIdPais
            Case EIdPais.ESPANA

                ' The inherited calculation runs first, and only afterwards does the loop read
                ' each support's own GetDistanciaMinimaMasa. The value passed on is whatever the
                ' base method left on that support, not one number shared by the line.
                MyBase.CalcularDistanciaMinimaMasaLineaTodosApoyos()
                For Each apoyo As CApoyo In listadoApoyos
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, apoyo.GetDistanciaMinimaMasa()))
                Next
                Exit Select
            Case EIdPais.CHILE
                'Calcular la mayor distancia minima correspondiente a la tension nominal
                distanciaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigChile().CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal())

                'Se debe aplicar la misma distancia minima para todos los apoyos (homologando y estableciendo la distancia minima al terreno para todos)
                For Each apoyo As CApoyo In listadoApoyos
                    apoyo.SetDistanciaMinimaMasaPuntosCables(distanciaAMasa) 'la minima distancia a empotramiento en el apoyo homologado
                    ' The same number is both stored as the support's minimum and passed to
                    ' CalcularDistanciaAMasa, so the two values kept on the support agree.
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, distanciaAMasa)) 'se actualiza en el plano el valor
                Next
                Exit Select

            Case EIdPais.MEJICO

                For Each apoyo As CApoyo In listadoApoyos
                    ' Unlike the other branches, the distance is recomputed inside the loop from
                    ' each support's elevation (GetCota) and the nominal voltage. Supports at
                    ' different elevations can therefore get different minima.
                    distanciaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigMejico.CalcularDistanciaMinimaAMasa(apoyo.GetCota(), datosGenerales.GetTensionNominal())
                    'Se debe aplicar la misma distancia minima para todos los apoyos (homologando y estableciendo la distancia minima al terreno para todos)
                    apoyo.SetDistanciaMinimaMasaPuntosCables(distanciaAMasa) 'la minima distancia a empotramiento en el apoyo homologado
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, distanciaAMasa)) 'se actualiza en el plano el valor
                Next
            ' The Colombian configuration is called with no arguments, so neither voltage nor
            ' elevation affects the distance here, and every support receives that one value.
            Case EIdPais.COLOMBIA

                'Calcular la mayor distancia minima correspondiente a la tension nominal
                distanciaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigColombia.CalcularDistanciaMinimaAMasa()
                'Se debe aplicar la misma distancia minima para todos los apoyos (homologando y estableciendo la distancia minima al terreno para todos)
                For Each apoyo As CApoyo In listadoApoyos
                    apoyo.SetDistanciaMinimaMasaPuntosCables(distanciaAMasa) 'la minima distancia a empotramiento en el apoyo homologado
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, distanciaAMasa)) 'se actualiza en el plano el valor
                Next
            ' Same pattern as Chile with the Peruvian configuration: one value derived from the
            ' nominal voltage, applied to every support.
            Case EIdPais.PERU
                'Calcular la mayor distancia minima correspondiente a la tension nominal
                distanciaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigPeru().CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal())

                'Se debe aplicar la misma distancia minima para todos los apoyos (homologando y estableciendo la distancia minima al terreno para todos)
                For Each apoyo As CApoyo In listadoApoyos
                    apoyo.SetDistanciaMinimaMasaPuntosCables(distanciaAMasa) 'la minima distancia a empotramiento en el apoyo homologado
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, distanciaAMasa)) 'se actualiza en el plano el valor
                Next
            ' Same pattern again with the Guatemalan configuration: one voltage-based value for
            ' all supports.
            Case EIdPais.GUATEMALA
                'Calcular la mayor distancia minima correspondiente a la tension nominal
                distanciaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigGuatemala().CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal())

                'Se debe aplicar la misma distancia minima para todos los apoyos (homologando y estableciendo la distancia minima al terreno para todos)
                For Each apoyo As CApoyo In listadoApoyos
                    apoyo.SetDistanciaMinimaMasaPuntosCables(distanciaAMasa) 'la minima distancia a empotramiento en el apoyo homologado
                    apoyo.SetDistanciaAMasa(CalcularDistanciaAMasa(apoyo, distanciaAMasa)) 'se actualiza en el plano el valor
                Next
        End Select
    End Sub

#Region "Calculos para España"
    ''' <summary>
    ''' Método que calcula el valor de K´ para la configuración de plano para que admise el calculo de distancias mínimas para España
    ''' </summary>
    ''' <returns>Devuelve un Double con el valor "K´" según la categoría de la línea</returns>
    ''' <remarks></remarks>
    Private Function CalcularKPrima(ByRef configEspania As CConfigEspania) As Double
        ' Picks element 0 of KPRIMA_SEGUN_LIN_CAT_ESPECIAL for a special-category line and element
        ' 1 otherwise. The configuration object is only read.
        If configEspania.GetEsLineaCatEspecial() Then
            Return KPRIMA_SEGUN_LIN_CAT_ESPECIAL(0)
        End If
        Return KPRIMA_SEGUN_LIN_CAT_ESPECIAL(1)
    End Function

#End Region


    ''' <summary>
    ''' Inicializa el vector de distancias entre fases para un apoyo determinado 
    ''' </summary>
    ''' <remarks>Por efectos del calculo, se establece la distancia entre fases con valor "-1", en el caso de que no aplica.<br />Normalmente esta inicializado a cero.</remarks>
    Private Function RellenarVectorDistanciasEntreFases(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True) As Double
        ' Running maximum over every conductor and climate condition processed. It starts at -1,
        ' so -1 is returned when there is no regulating catenary or when no entry yields a
        ' distance.
        Dim regulacion As Double = -1
        Dim catenariaRegulacion As CCatenaria = Nothing

        Dim vector_dist_entre_fases As Double() = Nothing

        If (parteIZQ) Then
            ' The regulating catenary is requested with the argument -2 on either side. If none
            ' exists, the vector stays Nothing, and that Nothing is still stored on the support
            ' further down.
            catenariaRegulacion = apoyo.GetCatenariaIZQ(-2)
        Else
            catenariaRegulacion = apoyo.GetCatenariaDER(-2)
        End If


        If catenariaRegulacion IsNot Nothing Then

            Dim condFlechaNl As CCondicionesFlechaNL
            Dim objCondMasFavorable As New CondicionMasDesfavorable
            Dim conductorActual As CConductorNL = Nothing
            Dim tensionNominal As Double = datosGenerales.GetTensionNominal()
            Dim flecha As Double
            Dim tense As Double
            Dim diferencia_apoyo As Double
            Dim L As Double
            Dim K_prima As Double
            Dim Dpp As Double
            Dim kcondFlecha As Double


            'aqui debemos coger el k_prima de España, que se obtiene de conocer el tipo de línea: a.t, m.t, b.t
            K_prima = CalcularKPrima(parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigEspania())


            ' K' and Dpp depend only on the line (category and nominal voltage), not on the
            ' conductor, so both are computed once before the loop.
            Dpp = CalcularDpp(tensionNominal)

            ' One entry per conductor of the line, in the order of ListadoConductoresEnLinea.
            ' ReDim fills the array with 0, so an available conductor whose conditions all lack a
            ' climate keeps 0 rather than -1.
            ReDim vector_dist_entre_fases(ListadoConductoresEnLinea.Count - 1)

            ' Availability is checked in the canton that owns the regulating catenary. Positions
            ' that are unavailable there, or that are not conductors, get -1.
            For cont1 As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                'Si el conductor está disponible en el canton...
                If listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetConductoresDisponibles(cont1) Then
                    'Recuperamos el conductor
                    conductorActual = ListadoConductoresEnLinea(cont1)
                    If conductorActual.EsConductor() Then

                        ' 1era condicion
                        condFlechaNl = parametrosCalculoNL.GetCondicionesFlechaMaximaNL()(catenariaRegulacion.GetIndexZona)
                        ' Every maximum-sag condition of the catenary's zone is evaluated, and all
                        ' of them feed the same running maximum.
                        For Each condFlecha In condFlechaNl.GetCondicionesFlecha()
                            'Solo aplicar la distancia minima para condiciones en las que se tengan definidas una condicion de clima
                            If condFlecha.GetCondicionDeClima IsNot Nothing Then

                                ' The K factor comes from the swing angle this conductor has under
                                ' the condition's climate, together with the nominal voltage.
                                kcondFlecha = conductorActual.CalcularK(conductorActual.CalcularAnguloOscilacion(condFlecha.GetCondicionDeClima()), tensionNominal)
                                L = apoyo.CalcularL(conductorActual)
                                ' The overload under this climate, with the configured diameter
                                ' cut-off, feeds both the tension and the sag, so both values for
                                ' this condition share one loading.
                                Dim sobrecarga = conductorActual.CalcularSobreCarga(parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable(), condFlecha.GetCondicionDeClima(), True)


                                ' Tension is solved for the condition's temperature and cable
                                ' state over the catenary's span and height difference, using the
                                ' canton's ruling span. The sag then follows from that tension,
                                ' the same overload, the span and the height difference.
                                tense = CalcularTense(condFlecha.GetCondicionDeClima().GetTemperatura(), condFlecha.GetCondicionCable(), catenariaRegulacion.GetIndexZona(), catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                                flecha = CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)

                                ' The support's CalcularD combines the K factor, sag, L, K' and
                                ' Dpp into the phase distance required for this condition.
                                diferencia_apoyo = apoyo.CalcularD(kcondFlecha, flecha, L, K_prima, Dpp)

                                regulacion = MaxDouble(regulacion, diferencia_apoyo)
                                ' Each entry stores the running maximum, not this conductor's own
                                ' value, so the values of processed conductors never decrease
                                ' along the array. For example, 0.8, 0.6 and 1.1 give 0.8, 0.8,
                                ' 1.1.
                                vector_dist_entre_fases(cont1) = regulacion
                            End If
                        Next
                    Else
                        vector_dist_entre_fases(cont1) = -1
                    End If
                Else
                    vector_dist_entre_fases(cont1) = -1
                End If
            Next cont1

        End If

        ' The same flag that chose the catenary decides whether the left or the right vector of
        ' the support is replaced.
        If (parteIZQ) Then
            apoyo.SetVectorDistanciasEntreFasesIZQ(vector_dist_entre_fases)

        Else
            apoyo.SetVectorDistanciasEntreFasesDer(vector_dist_entre_fases)
        End If


        ' Largest distance over all conductors and conditions, which is also the value of the last
        ' processed entry.
        Return regulacion

    End Function


    ''' <summary>
    ''' Inicializa el vector de distancias entre fases para un apoyo determinado 
    ''' </summary>
    ''' <remarks>Por efectos del calculo, se establece la distancia entre fases con valor no-nulo.<br />Normalmente esta inicializado a cero.</remarks>
    Private Function RellenarVectorDistanciasEntreFasesChile(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True) As Double
        ' Same running-maximum scheme as the Spanish routine. Each conductor is evaluated under
        ' one climate condition instead of a list, with no K factor, K' or Dpp involved.
        Dim regulacion As Double = -1
        Dim catenariaRegulacion As CCatenaria = Nothing
        Dim vector_dist_entre_fases As Double() = Nothing

        If (parteIZQ) Then
            catenariaRegulacion = apoyo.GetCatenariaIZQ(-2)
        Else
            catenariaRegulacion = apoyo.GetCatenariaDER(-2)
        End If


        If catenariaRegulacion IsNot Nothing Then

            Dim condClimaNL As CCondicionClimaNL
            Dim condCable As ETipoCondicionesCable
            Dim objCondMasFavorable As New CondicionMasDesfavorable
            Dim conductorActual As CConductorNL = Nothing
            Dim sobrecarga As Double
            Dim flecha As Double
            Dim tense As Double
            Dim diferencia_apoyo As Double
            Dim L As Double

            ' Diameter cut-off and Chilean configuration are read once, since neither depends on
            ' the conductor.
            Dim valor_corte_sobrecarga = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable()
            Dim configChile As CConfigChile = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigChile()
            ' With regulation-based conditions enabled, the climate comes from the regulation
            ' setting and the cable state is INICIAL. Otherwise both come from the
            ' GetOtrasCondiciones entry at the catenary's zone index, so that list needs an entry
            ' for every zone index reached.
            condClimaNL = If(configChile.GetEsCondicionSegunReglamento(), _
                             configChile.GetCondClimaSegunReglamento(), _
                             configChile.GetOtrasCondiciones()(catenariaRegulacion.GetIndexZona).condClima)

            condCable = If(configChile.GetEsCondicionSegunReglamento(), _
                           ETipoCondicionesCable.INICIAL, _
                           configChile.GetOtrasCondiciones()(catenariaRegulacion.GetIndexZona).condCable)

            ReDim vector_dist_entre_fases(ListadoConductoresEnLinea.Count - 1)

            For cont1 As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                'Si el conductor está disponible en el canton...
                If listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetConductoresDisponibles(cont1) Then
                    'Recuperamos el conductor
                    conductorActual = ListadoConductoresEnLinea(cont1)
                    If conductorActual.EsConductor() Then

                        ' L is the support's length for this conductor, used only by the Chilean
                        ' distance formula below.
                        L = apoyo.CalcularL(conductorActual)

                        sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condClimaNL, True)

                        ' The tension uses the chosen climate's temperature and cable state, and
                        ' the sag follows from it with the same overload.
                        tense = CalcularTense(condClimaNL.GetTemperatura(), condCable, catenariaRegulacion.GetIndexZona(), catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                        flecha = CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)

                        ' The Chilean configuration derives the phase distance from conductor
                        ' section, sag, nominal voltage and L.
                        diferencia_apoyo = configChile.CalcularDistanciaEntreFases(conductorActual.GetSeccion(), flecha, datosGenerales.GetTensionNominal(), L)

                        regulacion = MaxDouble(regulacion, diferencia_apoyo)
                        ' Cumulative maximum, so an entry can carry a larger value from an earlier
                        ' conductor.
                        vector_dist_entre_fases(cont1) = regulacion
                    Else
                        vector_dist_entre_fases(cont1) = -1
                    End If
                Else
                    vector_dist_entre_fases(cont1) = -1
                End If
            Next cont1

        End If

        If (parteIZQ) Then
            apoyo.SetVectorDistanciasEntreFasesIZQ(vector_dist_entre_fases)

        Else
            apoyo.SetVectorDistanciasEntreFasesDer(vector_dist_entre_fases)
        End If


        ' Returns the largest distance found, or -1 when nothing was processed.
        Return regulacion

    End Function

    ''' <summary>
    ''' Fills horizontal and vertical separation vectors for one side of a support and returns
    ''' nothing. Each vector holds a running maximum, with -1 for unavailable or non-conductor
    ''' positions.
    ''' </summary>
    Private Sub RellenarVectorDistanciasEntreFasesMejico(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True)
        Dim catenariaRegulacion As CCatenaria = Nothing
        Dim vector_dist_horizontales As Double() = Nothing
        Dim vector_dist_verticales As Double() = Nothing

        If (parteIZQ) Then
            catenariaRegulacion = apoyo.GetCatenariaIZQ(-2)
        Else
            catenariaRegulacion = apoyo.GetCatenariaDER(-2)
        End If


        ' Without a regulating catenary both vectors stay Nothing and are still stored on the
        ' support below.
        If catenariaRegulacion IsNot Nothing Then

            Dim hor As Double = -1
            Dim ver As Double = -1
            Dim conductorActual As CConductorNL = Nothing
            Dim objCondEmptyMasFavorable As New CondicionMasDesfavorable
            Dim auxtense As Double
            Dim pp As Double
            Dim flecha As Double
            Dim flechaAux1 As Double
            Dim flechaAux2 As Double
            Dim tensionNominal = datosGenerales.GetTensionNominal()


            Dim configMejico As CConfigMejico = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigMejico()

            ReDim vector_dist_horizontales(ListadoConductoresEnLinea.Count - 1), vector_dist_verticales(ListadoConductoresEnLinea.Count - 1)
            For cont1 As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                'Si el conductor está disponible en el canton...
                If listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetConductoresDisponibles(cont1) Then
                    'Recuperamos el conductor
                    conductorActual = ListadoConductoresEnLinea(cont1)
                    If conductorActual.EsConductor() Then
                        'Calculamos flecha aplicando 0% del viento
                        pp = conductorActual.GetPesoUnitario()
                        ' The tension is solved with the literal 16 in the place where the other
                        ' CalcularTense calls pass a climate temperature, with the INICIAL cable
                        ' state and the unit weight as the only loading.
                        auxtense = CalcularTense(16, ETipoCondicionesCable.INICIAL, catenariaRegulacion.GetIndexZona(), catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), pp, conductorActual, objCondEmptyMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                        flecha = CalcularFlecha(auxtense, pp, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)
                        'Calculamos flecha aplicando carga mínima de rotura
                        auxtense = 0.25 * conductorActual.GetCargaDeRotura() 'tense final(25% de rotura)con hielo
                        ' This second sag uses a tension fixed at a quarter of the breaking load
                        ' instead of a solved one. A breaking load of 4000 gives a tension of
                        ' 1000.
                        flechaAux1 = CalcularFlecha(auxtense, pp, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)
                        'Elegimos la flecha máxima
                        flechaAux2 = MaxDouble(flecha, flechaAux1)
                        ' The larger of the two sags is multiplied by 1000 before it goes to
                        ' GetSeparacionHorizontal, so 1.25 becomes 1250. The unscaled sag is not
                        ' used again.
                        flechaAux2 = flechaAux2 * 1000

                        ' The horizontal separation depends on the support, the voltage, the
                        ' conductor, the scaled sag and whether the support is a suspension one.
                        hor = MaxDouble(hor, configMejico.GetSeparacionHorizontal(apoyo, datosGenerales.GetTensionNominal(), conductorActual, flechaAux2, apoyo.EsDeSuspension()))
                        vector_dist_horizontales(cont1) = hor

                        ' The vertical separation depends only on elevation and voltage, so every
                        ' available conductor yields the same value and the running maximum only
                        ' changes at the first one.
                        ver = MaxDouble(ver, configMejico.GetSeparacionVertical(apoyo.GetCota(), tensionNominal))
                        vector_dist_verticales(cont1) = ver
                    Else
                        vector_dist_horizontales(cont1) = -1
                        vector_dist_verticales(cont1) = -1
                    End If
                Else
                    vector_dist_horizontales(cont1) = -1
                    vector_dist_verticales(cont1) = -1
                End If
            Next cont1
        End If

        If (parteIZQ) Then
            apoyo.SetVectorDistanciasEntreFasesHorIZQ(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerIZQ(vector_dist_verticales)
        Else
            apoyo.SetVectorDistanciasEntreFasesHorDER(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerDER(vector_dist_verticales)
        End If

    End Sub

    ''' <summary>
    ''' Fills horizontal and vertical vectors for one side of a support with values that do not
    ''' depend on the conductor. Non-conductor or unavailable positions get -1.
    ''' </summary>
    Private Sub RellenarVectorDistanciasEntreFasesColombia(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True)
        Dim catenariaRegulacion As CCatenaria = Nothing
        Dim vector_dist_horizontales As Double() = Nothing
        Dim vector_dist_verticales As Double() = Nothing


        If (parteIZQ) Then
            catenariaRegulacion = apoyo.GetCatenariaIZQ(-2)
        Else
            catenariaRegulacion = apoyo.GetCatenariaDER(-2)
        End If


        If catenariaRegulacion IsNot Nothing Then
            Dim conductorActual As CConductorNL = Nothing
            Dim configColombia As CConfigColombia = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigColombia()
            Dim sepHorizontal As Double = -1
            Dim sepVertical As Double = -1

            ReDim vector_dist_horizontales(ListadoConductoresEnLinea.Count - 1), vector_dist_verticales(ListadoConductoresEnLinea.Count - 1)

            ' Both separations are computed once, from the support's elevation and the nominal
            ' voltage, before the loop. Taking MaxDouble against -1 only raises a result below -1
            ' to -1.
            sepHorizontal = MaxDouble(sepHorizontal, configColombia.GetSeparacionHorizontal(apoyo.GetCota(), datosGenerales.GetTensionNominal()))
            sepVertical = MaxDouble(sepVertical, configColombia.GetSeparacionVertical(apoyo.GetCota(), datosGenerales.GetTensionNominal()))


            For cont1 As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                'Si el conductor está disponible en el canton...
                If listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetConductoresDisponibles(cont1) Then
                    'Recuperamos el conductor
                    conductorActual = ListadoConductoresEnLinea(cont1)
                    If conductorActual.EsConductor() Then

                        ' Every available conductor receives the same pair of separations.
                        vector_dist_horizontales(cont1) = sepHorizontal
                        vector_dist_verticales(cont1) = sepVertical
                    Else
                        vector_dist_horizontales(cont1) = -1
                        vector_dist_verticales(cont1) = -1
                    End If
                Else
                    vector_dist_horizontales(cont1) = -1
                    vector_dist_verticales(cont1) = -1
                End If
            Next cont1
        End If

        If (parteIZQ) Then
            apoyo.SetVectorDistanciasEntreFasesHorIZQ(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerIZQ(vector_dist_verticales)
        Else
            apoyo.SetVectorDistanciasEntreFasesHorDER(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerDER(vector_dist_verticales)
        End If

    End Sub

    ''' <summary>
    ''' Fills horizontal and vertical vectors for one side of a support from sags under Peruvian
    ''' zone conditions and, for suspension supports, from the chain's swing. Each vector holds a
    ''' running maximum, with -1 for unavailable or non-conductor positions.
    ''' </summary>
    Private Sub RellenarVectorDistanciasEntreFasesPeru(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True)
        Dim catenariaRegulacion As CCatenaria = Nothing
        Dim vector_dist_horizontales As Double() = Nothing
        Dim vector_dist_verticales As Double() = Nothing


        If (parteIZQ) Then
            catenariaRegulacion = apoyo.GetCatenariaIZQ(-2)
        Else
            catenariaRegulacion = apoyo.GetCatenariaDER(-2)
        End If


        If catenariaRegulacion IsNot Nothing Then
            Dim conductorActual As CConductorNL = Nothing
            Dim index_zona = catenariaRegulacion.GetIndexZona()
            Dim condPeru As CConfigPeru.CCondicionesPeru
            Dim angDesvioCadena As CAnguloDesvioCadenaNL

            Dim objCondMasFavorable As New CondicionMasDesfavorable

            Dim configPeru As CConfigPeru = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigPeru()
            ' Conditions for the catenary's zone; every climate and cable state used below comes
            ' from this one object.
            condPeru = configPeru.GetCondiciones(index_zona)
            Dim valor_corte_sobrecarga = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable()

            ' Running maxima across conductors; -1 is the starting value.
            Dim desplazamientoHor As Double = -1
            Dim desplazamientoVert As Double = -1
            Dim dist_hor_anguloCadena As Double
            Dim dist_ver_anguloUniforme As Double
            Dim tense As Double
            Dim sobrecarga As Double
            Dim flecha_cond_conocido As Double


            Dim angulo_desvio As Double

            ReDim vector_dist_horizontales(ListadoConductoresEnLinea.Count - 1), vector_dist_verticales(ListadoConductoresEnLinea.Count - 1)

            For cont1 As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                'Si el conductor está disponible en el canton...
                If listadoCantonesNL(catenariaRegulacion.GetPosicionCanton()).GetConductoresDisponibles(cont1) Then
                    'Recuperamos el conductor
                    conductorActual = ListadoConductoresEnLinea(cont1)
                    If conductorActual.EsConductor() Then
                        'Distancias horizontales
                        If condPeru.aplicarGradoBC Then
                            sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condPeru.condClimaGradoBC, True)
                            tense = CalcularTense(condPeru.condClimaGradoBC.GetTemperatura(), condPeru.condCableGradoBC, index_zona, catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                            flecha_cond_conocido = CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)
                        Else
                            flecha_cond_conocido = 0 'no se aplica el grado BC
                        End If
                        ' The swing offset is reset for each conductor and is only set on
                        ' suspension supports.
                        dist_hor_anguloCadena = 0
                        If apoyo.EsDeSuspension Then
                            angDesvioCadena = parametrosCalculoNL.GetAnguloDesvioCadenaNL()(index_zona)
                            ' When the angle comes from the tension condition, the largest
                            ' deviation angle over all of the support's cable points is used,
                            ' floored at 0 by its starting value. Otherwise, if the zone uses a
                            ' maximum angle, that configured angle is used.
                            If angDesvioCadena.EsCondicionDelTense() Then
                                angulo_desvio = 0
                                For Each pc In apoyo.GetVectorPuntosCable()
                                    angulo_desvio = MaxDouble(angulo_desvio, CalcularAnguloDesvioCadena(apoyo, pc, angDesvioCadena, index_zona, False))

                                Next
                                ' The horizontal offset is L times the sine of the angle. For
                                ' example, L = 0.6 and 30 degrees give 0.6 × 0.5 = 0.3.
                                dist_hor_anguloCadena = apoyo.CalcularL(conductorActual) * Sin(GradosARadianes(angulo_desvio, True))
                            ElseIf parametrosCalculoNL.GetAnguloDesvioCadenaNL()(index_zona).EsCondicionAnguloMaximo() Then
                                dist_hor_anguloCadena = apoyo.CalcularL(conductorActual) * Sin(GradosARadianes(angDesvioCadena.GetAnguloMaximo(), True))
                            End If
                        End If

                        ' The configured horizontal distance combines zone, voltage, elevation,
                        ' sag, conductor section and swing offset, and the entry keeps the running
                        ' maximum.
                        desplazamientoHor = MaxDouble(desplazamientoHor, configPeru.CalcularDistanciaHorizontal(index_zona, datosGenerales.GetTensionNominal(), apoyo.GetCota(), flecha_cond_conocido, conductorActual.GetSeccion(), dist_hor_anguloCadena))
                        vector_dist_horizontales(cont1) = desplazamientoHor

                        'Distancias verticales
                        dist_ver_anguloUniforme = 0
                        ' For each configured pair, the vertical term is the absolute difference
                        ' between the sags under the lower and upper conditions. For example, sags
                        ' of 2.4 and 1.9 give 0.5. flecha_cond_conocido is reused here to hold the
                        ' lower-condition sag.
                        If configPeru.ExisteCondicion1(index_zona) Then
                            sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condPeru.condClimaDistVertCondInf1, True)
                            tense = CalcularTense(condPeru.condClimaDistVertCondInf1.GetTemperatura, condPeru.condCableDistVertCondInf1, index_zona, catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                            flecha_cond_conocido = CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)

                            sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condPeru.condClimaDistVertCondSup1, True)
                            tense = CalcularTense(condPeru.condClimaDistVertCondSup1.GetTemperatura, condPeru.condCableDistVertCondSup1, index_zona, catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                            dist_ver_anguloUniforme = Math.Abs(flecha_cond_conocido - CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel))
                        End If

                        ' The second pair only replaces the first when its difference is larger.
                        ' If only the second pair exists, it is compared against 0.
                        If configPeru.ExisteCondicion2(index_zona) Then
                            sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condPeru.condClimaDistVertCondInf2, True)
                            tense = CalcularTense(condPeru.condClimaDistVertCondInf2.GetTemperatura, condPeru.condCableDistVertCondInf2, index_zona, catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                            flecha_cond_conocido = CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)

                            sobrecarga = conductorActual.CalcularSobreCarga(valor_corte_sobrecarga, condPeru.condClimaDistVertCondSup2, True)
                            tense = CalcularTense(condPeru.condClimaDistVertCondSup2.GetTemperatura, condPeru.condCableDistVertCondSup2, index_zona, catenariaRegulacion.GetVano(), listadoCantonesNL(catenariaRegulacion.GetPosicionCanton).GetVanoRegulacion(), catenariaRegulacion.GetDesnivel(), sobrecarga, conductorActual, objCondMasFavorable, listadoCantonesNL(catenariaRegulacion.GetPosicionCanton))
                            dist_ver_anguloUniforme = MaxDouble(dist_ver_anguloUniforme, Math.Abs(flecha_cond_conocido - CalcularFlecha(tense, sobrecarga, catenariaRegulacion.GetVano(), catenariaRegulacion.GetDesnivel)))
                        End If

                        ' The vertical distance comes from the voltage, the elevation and the sag
                        ' difference, and is kept as a running maximum like the horizontal one.
                        desplazamientoVert = MaxDouble(desplazamientoVert, configPeru.CalcularDistanciaVertical(datosGenerales.GetTensionNominal(), apoyo.GetCota(), dist_ver_anguloUniforme))
                        vector_dist_verticales(cont1) = desplazamientoVert
                    Else
                        vector_dist_horizontales(cont1) = -1
                        vector_dist_verticales(cont1) = -1
                    End If
                Else
                    vector_dist_horizontales(cont1) = -1
                    vector_dist_verticales(cont1) = -1
                End If
            Next cont1
        End If

        ' The side flag decides whether the left or the right pair of vectors on the support is
        ' replaced.
        If (parteIZQ) Then
            apoyo.SetVectorDistanciasEntreFasesHorIZQ(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerIZQ(vector_dist_verticales)
        Else
            apoyo.SetVectorDistanciasEntreFasesHorDER(vector_dist_horizontales)
            apoyo.SetVectorDistanciasEntreFasesVerDER(vector_dist_verticales)
        End If
    End Sub

#End Region

End Class

End Module
