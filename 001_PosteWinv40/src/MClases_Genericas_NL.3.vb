' Part of CGeneralNL, it holds line-wide routines that split the supports into cantons, check the
' cable list against them, map every cable onto the cable-point slots of each support, fill
' phase-distance vectors for the Guatemala configuration, and summarise results for chosen
' supports. CalcularCantones builds listadoCantonesNL and then refills each canton's traction
' conditions. The verification functions check ListadoConductoresEnLinea against each canton's
' availability flags. CalcularPuntosCable relies on that phase/earth count to lay out slots.
' GuardarDatosTemporalesEnApoyoTrasElegirApoyos later reads the stresses and the previous/next
' conductor indices stored in those slots.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Collections.Generic

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral
        ''' <summary>
        ''' Fills one side of the support (left by default, right when parteIZQ is False) with a
        ''' horizontal and a vertical phase-distance vector. Each vector has one slot per line
        ''' conductor, and the distances come from the largest sag of each conductor over the zone's
        ''' maximum-sag conditions.
        ''' </summary>
        Private Sub RellenarVectorDistanciasEntreFasesGuatemala(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True)
            Dim catenaria As CCatenaria
            Dim vectorDistanciasEntreFasesHor() As Double = Nothing
            Dim vectorDistanciasEntreFasesVer() As Double = Nothing
            'Iniciamos las variables de trabajo
            If parteIZQ Then
                catenaria = apoyo.GetCatenariaIZQ(-2)
            Else
                catenaria = apoyo.GetCatenariaDER(-2)
            End If

            ' With no catenary on that side, both vectors stay Nothing and are still stored on the
            ' support below, replacing whatever it held.
            If catenaria IsNot Nothing Then

                Dim conductor As CConductorNL = Nothing
                Dim config As CConfigGuatemala = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigGuatemala
                Dim ValorMaxCorte As Double = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable()

                Dim condMD As New CondicionMasDesfavorable
                Dim sobreCarga As Double

                ' Both start at -1 and are never reset inside the loop, so they act as running
                ' maxima across conductors.
                Dim dsAconsiderar As Double = -1
                Dim yRef As Double = -1
                ' Slots are indexed like ListadoConductoresEnLinea, so slot i always belongs to
                ' conductor i.
                ReDim vectorDistanciasEntreFasesHor(ListadoConductoresEnLinea.Count - 1)
                ReDim vectorDistanciasEntreFasesVer(ListadoConductoresEnLinea.Count - 1)


                For i As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                    ' The canton's availability flags are indexed by conductor, which decides
                    ' whether conductor i runs through this span.
                    If listadoCantonesNL(catenaria.GetPosicionCanton()).GetConductoresDisponibles()(i) Then
                        conductor = ListadoConductoresEnLinea(i)
                        If conductor.EsConductor Then
                            Dim T3, flecha As Double
                            'Buscamos la flecha máxima
                            flecha = 0
                            Dim condFla As CCondicionFlechaNL
                            ' Conditions without a climate are skipped; if none has one, the sag
                            ' stays 0 and the horizontal distance is taken for zero sag.
                            For Each condFla In parametrosCalculoNL.GetCondicionesFlechaMaximaNL()(catenaria.GetIndexZona()).GetCondicionesFlecha()
                                If condFla.GetCondicionDeClima() IsNot Nothing Then
                                    'Calculamos sobrecarga
                                    sobreCarga = conductor.CalcularSobreCarga(ValorMaxCorte, condFla.GetCondicionDeClima(), True)
                                    'Calculo Tense:
                                    T3 = CalcularTense(condFla.GetCondicionDeClima().GetTemperatura(), condFla.GetCondicionCable(), catenaria.GetIndexZona(), catenaria.GetVano(), listadoCantonesNL(catenaria.GetPosicionCanton()).GetVanoRegulacion(), _
                                                         catenaria.GetDesnivel(), sobreCarga, conductor, condMD, listadoCantonesNL(catenaria.GetPosicionCanton()))
                                    'Calculo Flecha:
                                    flecha = MaxDouble(flecha, CalcularFlecha(T3, sobreCarga, catenaria.GetVano, catenaria.GetDesnivel))
                                End If
                            Next
                            'Calculamos la mayor de las distancias
                            dsAconsiderar = MaxDouble(dsAconsiderar, config.GetDistanciaHorizontal(datosGenerales.GetTensionNominal(), flecha, conductor.GetSeccion()))
                            ' Because dsAconsiderar is cumulative, a slot holds the largest
                            ' distance seen so far, not only this conductor's: if conductor 0
                            ' gives 1.2 and conductor 1 gives 0.9, both slots get 1.2.
                            vectorDistanciasEntreFasesHor(i) = dsAconsiderar
                            ' The vertical distance depends only on nominal voltage and the
                            ' support's elevation, so it is the same for every conductor of this
                            ' support.
                            yRef = MaxDouble(yRef, config.GetDistanciaVertical(datosGenerales.GetTensionNominal(), apoyo.GetCota()))
                            vectorDistanciasEntreFasesVer(i) = yRef
                        Else
                            ' -1 marks conductors that are not EsConductor, just as unavailable
                            ' ones are marked below.
                            vectorDistanciasEntreFasesHor(i) = -1
                            vectorDistanciasEntreFasesVer(i) = -1
                        End If
                    Else
                        vectorDistanciasEntreFasesHor(i) = -1
                        vectorDistanciasEntreFasesVer(i) = -1
                    End If
                Next

            End If
            If parteIZQ Then
                apoyo.SetVectorDistanciasEntreFasesHorIZQ(vectorDistanciasEntreFasesHor)
                apoyo.SetVectorDistanciasEntreFasesVerIZQ(vectorDistanciasEntreFasesVer)
            Else
                apoyo.SetVectorDistanciasEntreFasesHorDER(vectorDistanciasEntreFasesHor)
                apoyo.SetVectorDistanciasEntreFasesVerDER(vectorDistanciasEntreFasesVer)
            End If
        End Sub

        ''' <summary>
        ''' Walks every canton and records, for each cable of each available conductor, its type,
        ''' its conductor index and its left/right slope and angle in the matching cable point on
        ''' every support of the canton. Phase cables fill slots from 0 upward, and other cables
        ''' fill slots from GetNumFases upward.
        ''' </summary>
        Public Overrides Sub CalcularPuntosCable()
            Dim apoyo As CApoyo = Nothing
            Dim numForc As Integer = 0
            Dim numPuent As Integer = 0
            Dim posFinForc As Integer = 0
            Dim puntoCable As CPuntoCable
            Dim numFases As Integer = 0
            Dim tipoCable As Integer = 0

            numFases = datosGenerales.GetNumFases()
            'Cogemos los cantones y vamos avanzando
            For Each canton As CCantonNL In listadoCantonesNL
                numPuent = 0
                ' Counters restart per canton. With 3 phases, three phase cables take slots 0, 1
                ' and 2, and one earth cable takes slot 3. The layout assumes the canton has
                ' exactly GetNumFases phase cables, as VerificarNumeroDeCablesFaseTierra checks.
                numForc = datosGenerales.GetNumFases()

                For i As Integer = 0 To ListadoConductoresEnLinea.Count - 1
                    'Cogemos los conductores disponibles en el cantón
                    If canton.GetConductoresDisponibles()(i) Then
                        tipoCable = ListadoConductoresEnLinea(i).GetIndexFuncionCable
                        For j As Integer = 0 To ListadoConductoresEnLinea(i).GetNumCables - 1
                            If tipoCable = 0 Then
                                'Es fase
                                posFinForc = numPuent
                            Else
                                posFinForc = numForc
                            End If
                            'Guardamos los valores en los vectores de puntos de cable
                            'Buscamos entre el apoyo inicial y el final del cantón.
                            For ap As Integer = canton.GetIndexApoyoInicial() To canton.GetIndexApoyoFinal
                                apoyo = listadoApoyos(ap)
                                puntoCable = apoyo.GetVectorPuntosCable()(posFinForc)
                                'Comprobamos que tenemos catenaria a izquierdas (Porque apoyo inicial siempre será -1)
                                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing AndAlso Not ap = canton.GetIndexApoyoInicial Then
                                    ' The angle is set only while no conductor is recorded on this
                                    ' side. It is half the deviation angle (30 gives 15 per side),
                                    ' or 0 at the last support of the whole line.
                                    If puntoCable.GetPosConductorAnterior() = -1 Then
                                        puntoCable.SetAnguloAnterior(If(ap = listadoApoyos.Count - 1, 0, apoyo.GetAnguloSexDesvio() / 2))
                                    End If
                                    'Buscamos la distancia:
                                    puntoCable.SetNAnterior(-apoyo.GetCatenariaIZQ(-2).GetDesnivel() / apoyo.GetCatenariaIZQ(-2).GetVano())
                                    puntoCable.SetPosConductorAnterior(i)
                                End If

                                ' Mirror of the left case. The canton's final support is skipped,
                                ' and the angle is 0 at the first support of the line.
                                If apoyo.GetCatenariaDER(-2) IsNot Nothing AndAlso Not ap = canton.GetIndexApoyoFinal Then
                                    'Comprobamos que tenemos catenaria a derechas (Porque el apoyo anterior siempre es -1)
                                    If puntoCable.GetPosConductorPosterior() = -1 Then
                                        puntoCable.SetAnguloPosterior(If(ap = 0, 0, apoyo.GetAnguloSexDesvio() / 2))
                                    End If
                                    'Buscamos la distancia:
                                    puntoCable.SetNPosterior(apoyo.GetCatenariaDER(-2).GetDesnivel() / apoyo.GetCatenariaDER(-2).GetVano())
                                    puntoCable.SetPosConductorPosterior(i)
                                End If
                                puntoCable.SetIndexTipo(tipoCable)

                            Next
                            ' Counters advance per cable, so a conductor with several cables takes
                            ' consecutive slots.
                            If tipoCable = 0 Then
                                numPuent += 1
                            Else
                                numForc += 1
                            End If
                        Next
                    End If
                Next

            Next
            ' Runs once, after all cantons have filled their cable points.
            ComprobarCamposTodosApoyosEspeciales(True)
        End Sub

        Public Overrides Sub ObtenerCondicionesConductoresEnLineaEnCantonesNL()
            Dim condicion As CCondicionesCablesEnLineaNL = Nothing
            Dim zona As Integer
            ' Only acts on a closed trace with cantons. Otherwise the existing lists are left
            ' untouched.
            If FPlanos.GetPerfil().GetTrazadoCerrado() AndAlso listadoCantonesNL.Count > 0 Then
                For Each canton As CCantonNL In listadoCantonesNL
                    ' Lists are cleared first so that repeated calls do not duplicate conditions.
                    canton.GetListadoCondicionesCablesEnLinea().Clear()
                Next
                For Each conductor As CConductorNL In ListadoConductoresEnLinea
                    For Each canton As CCantonNL In listadoCantonesNL
                        ' The canton's zone is taken from the right catenary of its initial
                        ' support.
                        zona = listadoApoyos(canton.GetIndexApoyoInicial).GetCatenariaDER(-2).GetIndexZona()
                        For Each criterio As CCriterioTraccionNL In criteriosTraccionNL(zona)
                            ' Criteria with no cable apply to every conductor and are added once
                            ' per conductor. Each canton's list is therefore ordered by conductor,
                            ' then by criterion.
                            If (criterio.GetCable() Is Nothing OrElse criterio.GetCable() Is conductor) Then
                                canton.GetListadoCondicionesCablesEnLinea().Add(criterio.ObtenerCondicionCable())
                            End If
                        Next
                    Next
                Next
            End If
        End Sub

        ''' <summary>
        ''' Delegates to the overload using the class's own canton list.
        ''' </summary>
        Public Overrides Function VerificarPosicionYNumeroDeCablesFaseTierra() As Boolean
            Return VerificarPosicionYNumeroDeCablesFaseTierra(listadoCantonesNL)
        End Function

        ''' <summary>
        ''' Counts the cables of available conductors in each canton, split into phase (function 0)
        ''' and other cables. It fails if either count differs from GetNumFases or
        ''' GetNumPredCablesTierra. The parameter shadows the field of the same name, so only the
        ''' passed list is checked.
        ''' </summary>
        Public Function VerificarNumeroDeCablesFaseTierra(ByRef listadoCantonesNL As List(Of CCantonNL)) As Boolean
            Dim guardaBien As Boolean
            Dim numCablesFase As Integer
            Dim numCablesTierra As Integer
            Dim canton As Integer
            Dim conductor As Integer
            Dim comprobar As Boolean

            guardaBien = True
            canton = 0
            conductor = 0
            numCablesFase = 0
            numCablesTierra = 0
            comprobar = True

            'Verificamos que en cada vano el número de pre-cablesTierra y cables de fase 
            'correspondan con los introducidos
            'En línea solo pueden pasar el número reglamentario de cables así que se bucala entre los conductores
            'hasta que no haya más conductores o superemos el nº de cables necesarios.
            While guardaBien AndAlso canton < listadoCantonesNL.Count
                numCablesFase = 0
                numCablesTierra = 0
                conductor = 0
                'Con cada conductor:
                While conductor < ListadoConductoresEnLinea.Count
                    If listadoCantonesNL(canton).GetConductoresDisponibles()(conductor) Then
                        If (ListadoConductoresEnLinea(conductor).GetIndexFuncionCable() = 0) Then
                            numCablesFase += ListadoConductoresEnLinea(conductor).GetNumCables()
                        Else
                            numCablesTierra += ListadoConductoresEnLinea(conductor).GetNumCables()
                        End If
                    End If
                    conductor += 1
                End While

                'Si el número de cables evaluado no coincide guardabien será falso
                If numCablesFase <> GetDatosGenerales().GetNumFases() OrElse _
                    numCablesTierra <> datosGenerales.GetNumPredCablesTierra Then
                    guardaBien = False
                End If
                ' The counter also advances after a failure, so the message shows the failing
                ' canton's position counted from 1: a failure at index 0 reports canton 1.
                canton += 1
            End While

            If Not guardaBien Then
                MsgBox(String.Format("El cantón {0} no se corresponde con el número de cables fase/tierra asociado a {1} ( {2} cables ).", canton, datosGenerales.GetTextoCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales().GetTotalCables()), MsgBoxStyle.Critical, "Error en nº de cables")
            End If

            Return guardaBien
        End Function

        ''' <summary>
        ''' Passes only when every phase conductor (function 0) comes before every other one.
        ''' </summary>
        Public Overrides Function VerificarPosicionCablesFaseTierra() As Boolean
            Dim guardaBien As Boolean
            Dim cont As Integer

            guardaBien = True

            'Verificamos que primero se encuentran los cables de fase y seguidos los de tierra
            cont = 0
            ' Skips the leading run of phase conductors.
            While (cont < ListadoConductoresEnLinea.Count AndAlso ListadoConductoresEnLinea(cont).GetIndexFuncionCable() = 0)
                cont += 1
            End While
            ' Skips the following run of non-phase conductors.
            While (cont < ListadoConductoresEnLinea.Count AndAlso Not ListadoConductoresEnLinea(cont).GetIndexFuncionCable() = 0)
                cont += 1
            End While
            ' Stopping early means a phase conductor follows a non-phase one. For phase, earth,
            ' phase, the scan stops at index 2 of 3 and fails. Empty, all-phase and all-earth
            ' lists pass.
            If cont < ListadoConductoresEnLinea.Count Then
                guardaBien = False
                MsgBox("La posición de cables fase/tierra no es la correcta.", MsgBoxStyle.Critical, "Error en posición de cables")
            End If
            Return guardaBien
        End Function

        Public Overrides Function VerificarPosicionYNumeroDeCablesFaseTierra(ByRef listadoCantonesNL As List(Of CCantonNL)) As Boolean
            ' AndAlso stops after a failed position check, so the count check and its message are
            ' skipped.
            If VerificarPosicionCablesFaseTierra() AndAlso VerificarNumeroDeCablesFaseTierra(listadoCantonesNL) Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Rebuilds the cantons from scratch. The list stays empty unless there are supports,
        ''' support types and a closed trace.
        ''' </summary>
        Public Overrides Sub CalcularCantones()
            listadoCantonesNL.Clear()
            If listadoApoyos.Count > 0 AndAlso parametrosCalculoNL.GetTiposYFuncionesApoyosNL().Count > 0 Then
                Dim apoyo As CApoyo
                Dim apAnt As Integer
                If FPlanos.GetPerfil.GetTrazadoCerrado() Then
                    apAnt = 0
                    apoyo = Nothing
                    Dim lista As List(Of CTipoFuncionApoyoNL) = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL()
                    ' A canton ends at any support with a nonzero function index, or at the last
                    ' support. For function indices [x,0,2,0,0], the cantons are 0–2 and 2–4.
                    ' Support 0's function is never read.
                    For i As Integer = 1 To listadoApoyos.Count - 1
                        If (listadoApoyos(i).GetIndexFuncion() <> 0 OrElse i = listadoApoyos.Count - 1) Then
                            listadoCantonesNL.Add(New CCantonNL(apAnt, i, CalcularVanoRegulacion(apAnt, i)))
                            ' Assigns the new canton's index to the catenaries between apAnt and
                            ' i.
                            AsignaCantonACatenarias(apAnt, i, listadoCantonesNL.Count - 1)
                            apAnt = i
                        End If
                    Next
                    ' Traction conditions depend on the cantons' zones, so they are rebuilt after
                    ' every recalculation.
                    ObtenerCondicionesConductoresEnLineaEnCantonesNL()
                End If
            End If
            Return
        End Sub
        Public Overrides Sub GuardarDatosTemporalesTodosApoyosTrasElegirSeleccionados()
            Dim apoyo As CApoyo
            For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
                GuardarDatosTemporalesEnApoyoTrasElegirApoyos(apoyo)
            Next
        End Sub
        ''' <summary>
        ''' Rebuilds the summary of a chosen support: its largest vertical stress, its largest
        ''' weighted horizontal stress, its crossarm height and its phase distances. Supports
        ''' without temporary data are left untouched.
        ''' </summary>
        Public Sub GuardarDatosTemporalesEnApoyoTrasElegirApoyos(ByRef apoyo As CApoyo)
            If apoyo.GetDatosTemporalesApoyoElegido() IsNot Nothing Then
                Dim info As CDatosTemporalesApoyoElegido
                Dim apoyoInt As CApoyo
                apoyoInt = apoyo
                info = apoyoInt.GetDatosTemporalesApoyoElegido()
                ' Fields are reset before the maxima are accumulated, so earlier runs do not leak
                ' into the result.
                info.ResetearCamposTrasElegirApoyos()
                Dim zona As Integer
                Dim s As String
                ' The zones iterated are the keys of cable point 0's stress table. Every cable
                ' point is read for each of those zones.
                For Each s In apoyoInt.GetVectorPuntosCable()(0).GetEsfuerzosNL().Keys
                    zona = parametrosCalculoNL.GetPosicionZonaNL(s)
                    For Each ptoC As CPuntoCable In apoyoInt.GetVectorPuntosCable()
                        For Each esfNL As CEsfuerzosNL In ptoC.GetEsfuerzosNL(s)
                            If (esfNL.GetEsfuerzoVertical() > info.GetVMax()) Then
                                info.SetVMax(esfNL.GetEsfuerzoVertical())
                            End If
                            ' Transversal and longitudinal stresses are added as magnitudes and
                            ' scaled by the tower safety factor of that zone and hypothesis. For
                            ' example, -300 and 200 with factor 1.5 give 750.
                            Dim nuevoF1H As Double = ((Math.Abs(esfNL.GetEsfuerzoTransversal()) + Math.Abs(esfNL.GetEsfuerzoLongitudinal())) * parametrosCalculoNL.GetCargasSobreEstructurasNL()(zona)(esfNL.GetPosHipotesis()).GetCoeficienteSeguridadTorre())
                            If (nuevoF1H > info.GetF1H()) Then
                                info.SetF1H(nuevoF1H)

                            End If
                        Next
                    Next
                Next

                ' Function index 0 adds the suspension insulator length of the conductor recorded
                ' on the left, or on the right when no left conductor is recorded. Other functions
                ' use the bare support height.
                If apoyoInt.GetVectorPuntosCable()(0).GetPosConductorAnterior() <> -1 Then
                    info.SetAlturaSueloCruceta(apoyoInt.GetAltura() + If(apoyoInt.GetIndexFuncion() <> 0, 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoInt.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension().GetLongitud()))
                Else
                    info.SetAlturaSueloCruceta(apoyoInt.GetAltura() + If(apoyoInt.GetIndexFuncion() <> 0, 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyoInt.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension().GetLongitud()))
                End If
                ' D takes whichever is larger, the maximum phase distance or the minimum phase
                ' distance of the support.
                info.SetD(MaxDouble(apoyoInt.GetDistanciaEntreFasesMaxima(), apoyoInt.GetDistMinFases()))
                info.SetDMaxHor(apoyoInt.GetDistanciaEntreFasesMaxHor())
                info.SetDMaxVer(apoyoInt.GetDistanciaEntreFasesMaxVer())
                apoyoInt = Nothing
            End If
        End Sub

    End Class

End Module
