' Computes per-span sag constants, phase-to-phase distances and cable-point links for the
' supports, spans and section blocks held by CGeneral. CalcularPuntosCable gives each support's
' cable points their previous and next conductor, slope and half deviation angle.
' CalcularKCatenarias then walks the supports in order, linking each left catenary to the previous
' support's right one and storing minimum and maximum K per span. CalcularDistanciasEntreFases
' uses the nominal-voltage interpolation tables through CalcularDpp and CalcularKPrima. Option
' Compare Text makes the name matches in PosicionConductorEnLinea case-insensitive.
Option Compare Text
Imports System.Xml.XPath
Imports PosteWin_v4._0.MClases_Genericas.CGeneral
Imports PosteWin_v4._0.MClases_Genericas.CCanton
Imports PosteWin_v4._0.MClases_Genericas.CTipoHipotesisAnclaje
Imports PosteWin_v4._0.MClases_Genericas.CTerminoAnclajePoste
Imports System.Linq
Imports System.Math
Imports PosteWin_v4._0.MExportarExcel

Partial Public Module MClases_Genericas

#Region "CGeneral"
    Partial Public Class CGeneral

        ''' <summary>
        ''' Fills the K range of every right catenary and ends by setting KCatenariasYaObtenidas. K
        ''' is tension in kg/m divided by the overload. The smallest K among the maximum-sag
        ''' conditions is compared with the K of the first minimum-sag condition. The smaller of the
        ''' two is stored as KMinima and the larger as KMaximo.
        ''' </summary>
        Friend Overridable Sub CalcularKCatenarias()
            Dim cond As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Dim condAux As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            '   Calculo de K en Catenarias
            '   Se han obtenido de forma previa y se almacenan en una estructura interna de la catenaria
            '   Se cogen las condiciones del CParametrosDeCalculo
            Dim VisualizacionFlechas As CVisualizacionFlechasCatenarias = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVisualizacionFlechasCatenarias
            Dim Tension, SobreCarga, TensionI, K, FlechaT, longExt, Min, Max As Double
            Tension = 0
            ' 15000 is the starting ceiling for the smallest K. If no condition yields a positive
            ' sag, KMinima stays near 15000 and FlechaMaxima stays Nothing.
            Max = 15000
            Min = 15000
            K = 50
            FlechaT = 0
            ' hh is passed to every CalcularTense call in this method, so whatever that call
            ' leaves in it is carried over to the next call.
            Dim hh As Integer = 0
            longExt = 0
            Dim apoyoAnt As CApoyo = Nothing
            Dim conductor As CConductorEnLinea = Nothing
            Dim flecha As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
            ' Order matters: apoyoAnt must be the support just processed so that its right
            ' catenaries can become this support's left ones.
            For Each c As CApoyo In listadoApoyos
                For i As Integer = 0 To c.GetVectorPuntosCable().Count - 1
                    ' The previous support's fan-out vector maps its own positions to cable-point
                    ' indices on this support. If value i appears at position p, the previous
                    ' right catenary p becomes this left catenary i. Otherwise there is nothing on
                    ' the left.
                    If apoyoAnt IsNot Nothing AndAlso Array.IndexOf(apoyoAnt.GetVectorAbaniqueo, i) <> -1 Then
                        c.SetCatenariaIZQ(apoyoAnt.GetCatenariaDER(Array.IndexOf(apoyoAnt.GetVectorAbaniqueo, i)), i)
                    Else
                        c.SetCatenariaIZQ(Nothing, i)
                    End If
                    ' A fan-out value of -1 means cable point i has no span to the right. The last
                    ' support never gets one, so both cases clear the right catenary.
                    If c.GetVectorAbaniqueo()(i) <> -1 AndAlso c IsNot MConfiguracionEjecutable.General.GetListadoApoyos.Last Then
                        Max = 15000
                        FlechaT = 0
                        flecha = Nothing
                        conductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(c.GetVectorPuntosCable()(i).GetPosConductorPosterior())
                        ' The zone index of the catenary at index -2 chooses which list of
                        ' maximum-sag conditions to use. It also chooses the minimum-sag
                        ' condition, which is always the first entry of the matching minimum-sag
                        ' list.
                        Select Case c.GetCatenariaDER(-2).GetIndexZona
                            Case 0
                                cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
                                condAux = parametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0)
                            Case 1
                                cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
                                condAux = parametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0)
                            Case 2
                                cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
                                condAux = parametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(0)
                            Case Else
                                cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU
                                condAux = parametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(0)
                        End Select
                        ' When maximum-sag display is not selected, each non-null condition is
                        ' replaced by one with the display's temperature and ice and no wind. The
                        ' null slots are kept, so the later loop skips the same positions.
                        If (Not VisualizacionFlechas.GetSelFlechaMaxima) Then
                            Dim aux = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(cond.Count - 1) {}
                            For x As Integer = 0 To cond.Count - 1
                                If cond(x) IsNot Nothing Then
                                    aux(x) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
                                    aux(x).SetTemperatura(VisualizacionFlechas.GetCatTempFlechaMax)
                                    aux(x).SetHielo(VisualizacionFlechas.GetCatHieloFlechaMax)
                                    aux(x).SetViento(0)
                                End If
                            Next
                            cond = aux
                        End If

                        ' The minimum-sag condition is overridden in the same way, with the
                        ' display's minimum temperature and ice and zero wind.
                        If (Not VisualizacionFlechas.GetSelFlechaMinima) Then
                            condAux = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
                            condAux.SetTemperatura(VisualizacionFlechas.GetCatTempFlechaMin)
                            condAux.SetHielo(VisualizacionFlechas.GetCatHieloFlechaMin)
                            condAux.SetViento(0)
                        End If
                        For Each flechaAux As CCondicionTraccionOFlechasOTendidoOAngDesvCad In cond
                            If flechaAux IsNot Nothing Then
                                SobreCarga = conductor.CalcularSobreCarga(flechaAux.GetViento, flechaAux.GetHielo, c.GetCatenariaDER(-2).GetIndexZona)
                                Tension = CalcularTense(flechaAux.GetTemperatura, flechaAux.GetViento, flechaAux.GetHielo, c.GetCatenariaDER(-2).GetIndexZona, c.GetCatenariaDER(-2).GetVano, ListadoCantones(c.GetCatenariaDER(-2).GetPosicionCanton).GetVanoRegulacion, c.GetCatenariaDER(-2).GetDesnivel, conductor, hh, ListadoCantones(c.GetCatenariaDER(-2).GetPosicionCanton))
                                TensionI = Tension
                                ' The sag is multiplied by cos(atan(wind / (weight + ice))) to get
                                ' its vertical part. With zero wind the factor is 1, so the full
                                ' sag is compared.
                                longExt = CalcularFlecha(TensionI, SobreCarga, c.GetCatenariaDER(-2).GetVano, c.GetCatenariaDER(-2).GetDesnivel) * Cos(Atan(flechaAux.GetViento / (conductor.GetPeso + conductor.CalcularHielo(c.GetCatenariaDER(-2).GetIndexZona))))
                                If longExt > FlechaT Then
                                    FlechaT = longExt
                                    ' Among the conditions, the one with the largest vertical sag
                                    ' sets Min. flecha records it only if its K is below the
                                    ' current Max.
                                    Min = PasarDaNPorMetrosAKGPorMetros(TensionI) / SobreCarga
                                    If Min < Max Then
                                        Max = Min
                                        flecha = flechaAux
                                    End If
                                End If
                            End If

                        Next
                        ' The minimum-sag condition gives the second K. It uses the same span,
                        ' ruling span and elevation difference as the maximum-sag loop.
                        SobreCarga = conductor.CalcularSobreCarga(condAux.GetViento, condAux.GetHielo, c.GetCatenariaDER(-2).GetIndexZona())
                        Tension = CalcularTense(condAux.GetTemperatura, condAux.GetViento, condAux.GetHielo, c.GetCatenariaDER(-2).GetIndexZona, c.GetCatenariaDER(-2).GetVano, ListadoCantones(c.GetCatenariaDER(-2).GetPosicionCanton).GetVanoRegulacion, c.GetCatenariaDER(-2).GetDesnivel, conductor, hh, ListadoCantones(c.GetCatenariaDER(-2).GetPosicionCanton))
                        TensionI = Tension
                        K = PasarDaNPorMetrosAKGPorMetros(TensionI) / SobreCarga
                        ' A cable point that has no right catenary gets a non-preferred clone of
                        ' the -2 catenary, so that the K values below have somewhere to be stored.
                        If c.GetCatenariaDER(i) Is Nothing Then
                            'En el caso de anclajes darán problemas ya que no se ha insertado ningún conductor.
                            c.SetCatenariaDER(c.GetCatenariaDER(-2).ClonarParaCatenariaSecundaria(New CCatenaria), i)
                            c.GetCatenariaDER(i).SetEsPreferente(False)
                        End If
                        ' Swap so that Max holds the smaller K. For example, a max-sag K of 1200
                        ' and a min-sag K of 1000 are stored as KMinima 1000 and KMaxima 1200.
                        ' Without a swap, 1200 and 1500 stay as they are.
                        If K < Max Then
                            Min = K
                            K = Max
                            Max = Min
                        End If
                        c.GetCatenariaDER(i).SetKMinima(Max)
                        c.GetCatenariaDER(i).SetKMaxima(K)
                        c.GetCatenariaDER(i).SetFlechaMaxima(flecha)
                    Else
                        ' With no outgoing span, any right catenary left over from an earlier run
                        ' is cleared at this cable point.
                        c.SetCatenariaDER(Nothing, i)
                    End If
                Next i
                apoyoAnt = c
            Next

            ' This flag is set only after every support has been processed.
            KCatenariasYaObtenidas = True
        End Sub
        ''' <summary>
        ''' Linear interpolation of DEL over the TENSION_NOMINAL table, which must be ascending and
        ''' line up index by index with DEL. Below the first voltage the first value is used. Above
        ''' the last, the value is extrapolated from the last two points. For table points (20, 0.2)
        ''' and (30, 0.3), an input of 25 yields 0.25.
        ''' </summary>
        Public Function CalcularDel(ByVal tensionNominal As Double) As Double
            Dim valorDel As Double = 0
            Dim encontrado As Boolean
            Dim i As Integer
            Select Case tensionNominal
                Case Is < TENSION_NOMINAL.First
                    valorDel = DEL.First
                Case Is > TENSION_NOMINAL.Last
                    valorDel = DEL(DEL.Length - 2) + (tensionNominal - TENSION_NOMINAL(TENSION_NOMINAL.Length - 2)) * ((DEL.Last - DEL(DEL.Length - 2)) / (TENSION_NOMINAL.Last - TENSION_NOMINAL(TENSION_NOMINAL.Length - 2)))
                Case Else
                    i = 0
                    encontrado = False
                    ' The scan always ends: an input inside the range meets an entry that is equal
                    ' or greater. An input equal to the first entry matches at i = 0, so i - 1 is
                    ' never negative here.
                    Do While Not encontrado
                        Select Case (TENSION_NOMINAL(i))
                            Case = tensionNominal
                                valorDel = DEL(i)
                                encontrado = True
                            Case Is > tensionNominal
                                valorDel = DEL(i - 1) + (tensionNominal - TENSION_NOMINAL(i - 1)) * ((DEL(i) - DEL(i - 1)) / (TENSION_NOMINAL(i) - TENSION_NOMINAL(i - 1)))
                                encontrado = True
                            Case Else
                                i = i + 1
                        End Select
                    Loop
            End Select

            Return valorDel
        End Function

        ''' <summary>
        ''' Same interpolation scheme as CalcularDel, over the DPP table. The above-range case also
        ''' needs at least two table entries.
        ''' </summary>
        Public Function CalcularDpp(ByVal tensionNominal As Double) As Double
            Dim valorDpp As Double = 0
            Dim encontrado As Boolean
            Dim i As Integer
            Select Case tensionNominal
                Case Is < TENSION_NOMINAL.First
                    valorDpp = DPP.First
                Case Is > TENSION_NOMINAL.Last
                    valorDpp = DPP(DPP.Length - 2) + (tensionNominal - TENSION_NOMINAL(TENSION_NOMINAL.Length - 2)) * ((DPP.Last - DPP(DPP.Length - 2)) / (TENSION_NOMINAL.Last - TENSION_NOMINAL(TENSION_NOMINAL.Length - 2)))
                Case Else
                    i = 0
                    encontrado = False
                    Do While Not encontrado
                        Select Case (TENSION_NOMINAL(i))
                            Case = tensionNominal
                                valorDpp = DPP(i)
                                encontrado = True
                            Case Is > tensionNominal
                                valorDpp = DPP(i - 1) + (tensionNominal - TENSION_NOMINAL(i - 1)) * ((DPP(i) - DPP(i - 1)) / (TENSION_NOMINAL(i) - TENSION_NOMINAL(i - 1)))
                                encontrado = True
                            Case Else
                                i = i + 1
                        End Select
                    Loop
            End Select

            Return valorDpp
        End Function
        ''' <summary>
        ''' Index 0 of the table is for special-category lines and index 1 for all others.
        ''' </summary>
        Private Function CalcularKPrima() As Double
            If datosGenerales.GetEsLineaDeCategoriaEspecial Then
                Return KPRIMA_SEGUN_LIN_CAT_ESPECIAL(0)
            Else
                Return KPRIMA_SEGUN_LIN_CAT_ESPECIAL(1)
            End If
        End Function
        ''' <summary>
        ''' Builds one value per line conductor for the chosen side of the support: the largest
        ''' phase distance d over the maximum-sag conditions. An entry of -1 means the conductor is
        ''' not available in the section block or is not a conductor. The vector is Nothing when
        ''' that side has no catenary.
        ''' </summary>
        Private Sub RellenarVectorDistanciasEntreFases(ByRef apoyo As CApoyo, Optional ByVal parteIZQ As Boolean = True)
            Dim vect() As Double
            ' maxK is not reset for each conductor. Each vect(i) therefore holds the largest d
            ' seen so far across this and the earlier conductors. An entry whose conditions are
            ' all Nothing keeps the default 0.
            Dim maxK As Double = -1
            Dim cond As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Dim conAux As CConductorEnLinea
            Dim catenaria As CCatenaria = Nothing
            If parteIZQ Then
                ' Caso parte izquierda
                catenaria = apoyo.GetCatenariaIZQ(-2)
            Else
                ' Caso parte derecha
                catenaria = apoyo.GetCatenariaDER(-2)

            End If

            If catenaria IsNot Nothing Then
                Dim l As Double
                Dim k As Double
                Dim fl, d As Double
                conAux = Nothing
                Dim tn As Double
                Dim kPrima, dPP, tA0, tCH As Double
                ' kPrima and dPP depend only on line-wide data, so they are computed once per
                ' call.
                tn = datosGenerales.GetTensionNominal
                kPrima = CalcularKPrima()
                dPP = CalcularDpp(tn)
                vect = New Double(listadoConductoresEnLinea.Count - 1) {}
                For i As Integer = 0 To listadoConductoresEnLinea.Count - 1
                    ' Availability is read from the section block that the catenary on this side
                    ' belongs to.
                    If (ListadoCantones(catenaria.GetPosicionCanton).GetConductoresDisponibles(i)) Then
                        conAux = listadoConductoresEnLinea(i)
                        If conAux.EsConductor Then
                            Select Case catenaria.GetIndexZona
                                Case 0
                                    cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
                                Case 1
                                    cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
                                Case 2
                                    cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
                                Case Else
                                    cond = parametrosDeCalculo.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU
                            End Select
                            For Each flecha As CCondicionTraccionOFlechasOTendidoOAngDesvCad In cond
                                If flecha IsNot Nothing Then
                                    ' k comes from the conductor's swing angle under the
                                    ' condition's ice and wind. The sag uses the tension and
                                    ' overload for that same condition.
                                    k = conAux.CalcularK(conAux.CalcularAnguloOscilacion(flecha.GetHielo, flecha.GetViento, catenaria.GetIndexZona), tn)
                                    l = apoyo.CalcularL(conAux)
                                    tCH = CalcularTense(flecha.GetTemperatura(), flecha.GetViento(), flecha.GetHielo(), catenaria.GetIndexZona(), catenaria.GetVano(), ListadoCantones(catenaria.GetPosicionCanton).GetVanoRegulacion(), catenaria.GetDesnivel(), conAux, tA0, ListadoCantones(catenaria.GetPosicionCanton))
                                    fl = CalcularFlecha(tCH, conAux.CalcularSobreCarga(flecha.GetViento, flecha.GetHielo, catenaria.GetIndexZona), catenaria.GetVano, catenaria.GetDesnivel())
                                    ' The new-regulation formula uses kPrima and dPP. The older
                                    ' formula takes the nominal voltage instead.
                                    If parametrosDeCalculo.GetNuevoReglamento Then
                                        d = apoyo.CalcularD(k, fl, l, kPrima, dPP)
                                    Else
                                        d = apoyo.CalcularD(k, fl, l, tn)
                                    End If
                                    maxK = MaxDouble(maxK, d)
                                    vect(i) = maxK
                                End If
                            Next
                        Else
                            vect(i) = -1
                        End If
                    Else
                        vect(i) = -1
                    End If
                Next
            Else
                vect = Nothing
            End If
            ' The result is always stored, including Nothing, so a side without a catenary
            ' overwrites any earlier vector.
            If parteIZQ Then
                apoyo.SetVectorDistanciasEntreFasesIZQ(vect)
            Else
                apoyo.SetVectorDistanciasEntreFasesDer(vect)
            End If

        End Sub
        ''' <summary>
        ''' For each support: reset, fill the left side, fill the right side, then derive the
        ''' maximum. EstablecerDistanciaEntreFasesMaxima needs both vectors to be filled first.
        ''' </summary>
        Public Overridable Sub CalcularDistanciasEntreFases()
            For Each ap As CApoyo In listadoApoyos
                ap.ResetearEstructurasEntreFasesMaximas()
                Me.RellenarVectorDistanciasEntreFases(ap)
                Me.RellenarVectorDistanciasEntreFases(ap, False)
                ap.EstablecerDistanciaEntreFasesMaxima()
            Next

        End Sub
        ''' <summary>
        ''' Linear search that returns the first index matching both name and reference number, or
        ''' -1. Under Option Compare Text the name match ignores case.
        ''' </summary>
        Public Overridable Function PosicionConductorEnLinea(ByVal nombreConductor As String, ByVal numeroReferencia As Integer) As Integer
            Dim i As Integer = 0
            Dim stop1 As Boolean = False
            While Not stop1 AndAlso i < listadoConductoresEnLinea.Count
                If (listadoConductoresEnLinea(i).GetNombre = nombreConductor AndAlso listadoConductoresEnLinea(i).GetNumeroReferencia = numeroReferencia) Then
                    stop1 = True
                Else
                    i = i + 1
                End If
            End While
            If stop1 Then
                Return i
            Else
                Return -1
            End If
        End Function
        ''' <summary>
        ''' Parses a text of the form name{reference} and delegates to the two-argument overload.
        ''' Input that is Nothing, or that has no closing brace, returns -1.
        ''' </summary>
        Public Overridable Function PosicionConductorEnLinea(ByVal nombreConductorYNumReferencia As String) As Integer
            Dim stop1 As Boolean = False
            Dim i As Integer = 0
            Dim numReferencia As Integer = 0
            'nombreConductorYNumReferencia tendrá un texto del estilo FLINT{3}
            While nombreConductorYNumReferencia IsNot Nothing AndAlso Not stop1 AndAlso i < nombreConductorYNumReferencia.Length
                If (nombreConductorYNumReferencia(i) = "{") Then
                    ' numReferencia starts at 0, so after one opening brace it holds that brace's
                    ' index.
                    numReferencia += i
                    i += 1
                ElseIf (nombreConductorYNumReferencia(i) = "}") Then
                    stop1 = True
                Else
                    i = i + 1
                End If
            End While
            If stop1 Then
                ' The characters strictly between the braces are passed as the reference,
                ' converted implicitly to Integer. For "FLINT{3}", the braces are at 5 and 7,
                ' which gives Substring(6, 1) = "3".
                Return PosicionConductorEnLinea(nombreConductorYNumReferencia.Substring(0, numReferencia - 1), nombreConductorYNumReferencia.Substring(numReferencia + 1, (i - numReferencia) - 1))
            Else
                Return -1
            End If
        End Function

        ''' <summary>
        ''' Returns the section blocks to the left and right of the support at posApoyo. An end
        ''' support has Nothing on its outer side. A support that is the final one of a block sits
        ''' between that block and the next. A position found in no block returns Nothing on both
        ''' sides.
        ''' </summary>
        Public Overridable Sub ObtenerCantonesLateralesApoyo(ByVal posApoyo As Integer, ByRef cantonIzq As Object, ByRef cantonDer As Object)
            Dim encontrado As Boolean = False
            Dim i As Integer = 0
            Dim canton As CCanton = Nothing
            Select Case posApoyo
                Case 0
                    cantonIzq = Nothing
                    cantonDer = ListadoCantones.First
                ' With a single support, Case 0 matches first, so this branch is not reached for
                ' it.
                Case listadoApoyos.Count - 1
                    cantonIzq = ListadoCantones.Last
                    cantonDer = Nothing
                Case Else

                    cantonIzq = Nothing
                    cantonDer = Nothing
                    While Not encontrado AndAlso i < ListadoCantones.Count
                        canton = ListadoCantones(i)
                        If (posApoyo >= canton.GetIndexApoyoInicial AndAlso posApoyo <= canton.GetIndexApoyoFinal) Then
                            ' The boundary support belongs to two blocks. Checking the final index
                            ' first makes cantonDer the next block in the list, which assumes
                            ' blocks are ordered along the line.
                            Select Case posApoyo
                                Case canton.GetIndexApoyoFinal
                                    cantonIzq = canton
                                    cantonDer = ListadoCantones(i + 1)
                                Case Else
                                    cantonIzq = canton
                                    cantonDer = canton
                            End Select
                            encontrado = True
                        Else
                            i = i + 1
                        End If
                    End While
            End Select

        End Sub
        ''' <summary>
        ''' Assigns each section block's cables to columns of the cable-point vector. Phase cables
        ''' (function type 0) take columns from 0 upward, and all other cables from the number of
        ''' phases upward. For example, with 3 phases, a three-cable phase conductor fills 0-2 and a
        ''' one-cable earth wire fills 3.
        ''' </summary>
        Public Overridable Sub CalcularPuntosCable()
            Dim apoyoAnt As CApoyo = Nothing
            Dim punto1 As CPuntoCable
            Dim col As Integer = 0
            Dim ncol As Integer = 0
            Dim indexVect As Integer = 0
            Dim tipo As Integer = 0
            Dim numCables As Integer = datosGenerales.GetTotalCables
            For Each cant As CCanton In ListadoCantones
                col = 0
                ncol = datosGenerales.GetNumFases
                For i As Integer = 0 To listadoConductoresEnLinea.Count - 1
                    If (cant.GetConductoresDisponibles(i)) Then
                        tipo = listadoConductoresEnLinea(i).GetIndexFuncionCable
                        For j As Integer = 0 To listadoConductoresEnLinea(i).GetNumCables - 1
                            ' The column is chosen once per cable and then used on every support
                            ' of the block.
                            If (tipo = 0) Then
                                indexVect = col
                            Else
                                indexVect = ncol
                            End If
                            For m As Integer = cant.GetIndexApoyoInicial To cant.GetIndexApoyoFinal
                                apoyoAnt = listadoApoyos(m)
                                punto1 = apoyoAnt.GetVectorPuntosCable(indexVect)
                                'Si es su primer apoyo no tiene conductor anteior
                                If (apoyoAnt.GetCatenariaIZQ(-2) IsNot Nothing AndAlso m <> cant.GetIndexApoyoInicial) Then
                                    ' The angle is set only the first time this point gets a
                                    ' previous conductor. It is half the deviation angle, or 0 on
                                    ' the line's last support.
                                    If (punto1.GetPosConductorAnterior = -1) Then
                                        ' Si es el último que se calcule es el izquierdo no tiene conductor posterior
                                        punto1.SetAnguloAnterior(If(m = listadoApoyos.Count - 1, 0, apoyoAnt.GetAnguloSexDesvio() / 2))
                                    End If
                                    ' The slope is the elevation difference divided by the span,
                                    ' negated on the left side. A left span with an elevation
                                    ' difference of 12 over 300 gives -0.04.
                                    punto1.SetNAnterior(-apoyoAnt.GetCatenariaIZQ(-2).GetDesnivel / apoyoAnt.GetCatenariaIZQ(-2).GetVano)
                                    punto1.SetPosConductorAnterior(i)
                                End If
                                ' The block's final support gets no next conductor here. On the
                                ' line's first support, the next-side angle is 0 instead of half
                                ' the deviation angle.
                                If (apoyoAnt.GetCatenariaDER(-2) IsNot Nothing AndAlso m <> cant.GetIndexApoyoFinal) Then
                                    If (punto1.GetPosConductorPosterior = -1) Then
                                        ' Si es el último que se calcule es el izquierdo no tiene conductor posterior
                                        punto1.SetAnguloPosterior(If(m = 0, 0, apoyoAnt.GetAnguloSexDesvio() / 2))
                                    End If
                                    punto1.SetNPosterior(apoyoAnt.GetCatenariaDER(-2).GetDesnivel / apoyoAnt.GetCatenariaDER(-2).GetVano)
                                    punto1.SetPosConductorPosterior(i)
                                End If
                                punto1.SetIndexTipo(tipo)
                            Next
                            If (tipo = 0) Then
                                col = col + 1
                            Else
                                ncol = ncol + 1
                            End If
                        Next j
                    End If
                Next i
            Next cant

            ' Runs after all points are linked, so the special-support fields are checked against
            ' the final conductor data.
            ComprobarCamposTodosApoyosEspeciales(True)

        End Sub
        ''' <summary>
        ''' Clamps the previous, next and branch conductor positions stored in a special support's
        ''' cable points to the last valid conductor index. For example, with 5 conductors the limit
        ''' n is 4, so a stored 6 becomes 4. Negative positions are left unchanged.
        ''' </summary>
        Private Sub ComprobarCablesEnApoyoEspecial(ByRef apoyo As CApoyo)
            Dim n As Integer
            Dim camposGFromApoyoEspecial As CCamposPuntoCableApoyoEspecial
            Dim punto As CPuntoCable
            n = GetListadoConductoresEnLinea().Count - 1
            For Each punto In apoyo.GetVectorPuntosCable
                camposGFromApoyoEspecial = punto.GetCamposApoyoEspecial
                If (camposGFromApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso camposGFromApoyoEspecial.GetPosConductorAnterior > n) Then
                    camposGFromApoyoEspecial.SetPosConductorAnterior(n)
                End If
                If (camposGFromApoyoEspecial.GetposConductorPosterior >= 0 AndAlso camposGFromApoyoEspecial.GetposConductorPosterior > n) Then
                    camposGFromApoyoEspecial.SetPosConductorPosterior(n)
                End If
                If (camposGFromApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso camposGFromApoyoEspecial.GetPosConductorDerivacion > n) Then
                    camposGFromApoyoEspecial.SetPosConductorDerivacion(n)
                End If
            Next
        End Sub
    End Class

#End Region

End Module
