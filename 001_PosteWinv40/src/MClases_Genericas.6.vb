Option Compare Text

Imports System.Math

Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MConfiguracionEjecutable

Partial Public Module MClases_Genericas

    Partial Public Class CGeneral

        'Listado de apoyos - Estructura RLAT

        'Serialización

        Public Sub RestaurarContraPesos()
            ' Buclar por cada apoyo, luego por cada contrapeso
            Dim unitarioContraPeso As Double = GetParametrosDeCalculo.GetCondicionesContraPeso.GetPeso
            For Each apoyo In listadoApoyos
                For Each pcable In apoyo.GetVectorPuntosCable
                    '[s] Miramos que haya peso
                    If pcable.GetContraPeso.GetPeso <> 0 Then
                        ' This rounds up to the next whole unit. With a unit of 25, a weight of 60
                        ' becomes 75. An exact multiple still rises by one unit, so 50 becomes 75.
                        pcable.GetContraPeso.SetPeso((Math.Truncate(pcable.GetContraPeso.GetPeso / unitarioContraPeso) + 1) * unitarioContraPeso)
                        ' The cap is the largest whole number of units not above 500. With a unit
                        ' of 30 that is 480, not 500.
                        If pcable.GetContraPeso.GetPeso > 500 Then pcable.GetContraPeso.SetPeso(Math.Truncate(500 / unitarioContraPeso) * unitarioContraPeso)
                    End If
                Next
            Next
        End Sub

        ''' <summary>
        ''' Método que aabanquea la catenaria de todos los vanos
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub CalcularAbaniqueo()
            ' This reads the list held by MConfiguracionEjecutable.General, which must hold at
            ' least one support. The loop then handles each adjacent pair once, and with a single
            ' support it does nothing.
            Dim apoyo1 As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(0)
            Dim apoyo2 As CApoyo = Nothing
            For i = 1 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                apoyo2 = MConfiguracionEjecutable.General.GetListadoApoyos()(i)
                apoyo1.CalcularDistMinConductores(apoyo2)
                apoyo1 = apoyo2
            Next
        End Sub

        ''' <summary>
        ''' Obtiene las condiciones iniciales
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ObtenerCondicionesConductoresEnLinea() As Generic.List(Of CValoresCondicionesConductorEnLinea)
            Dim resultado As New List(Of CValoresCondicionesConductorEnLinea)
            For Each conductorEnLinea In listadoConductoresEnLinea
                ' The result has one entry per conductor, in the same order as
                ' listadoConductoresEnLinea.
                resultado.Add(conductorEnLinea.GetValoresCondiciones.Clonar)
            Next
            Return resultado
        End Function

        ''' <summary>
        ''' Devuelve la posición del ConductorEnLinea que le pasan
        ''' </summary>
        ''' <param name="conductor"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ObtenerPosicionConductor(ByRef conductor As CConductorEnLinea) As Integer
            Dim encontrado As Boolean = False
            Dim pos As Integer = 0
            While Not encontrado
                ' Matching is by reference (Is), so the conductor must be the same instance held
                ' in listadoConductoresEnLinea. If it is absent, pos runs past the end and the
                ' list indexer throws.
                If conductor Is listadoConductoresEnLinea(pos) Then
                    encontrado = True
                Else
                    pos += 1
                End If
            End While
            Return pos
        End Function

        ''' <summary>
        ''' Esta función devuelve el TENSE que se ejerce en el punto más alto de un vano 
        ''' </summary>
        ''' <param name="vanoRegulacion">El vano inicial y final de la catenaria.</param>
        ''' <param name="conductor"></param>
        '''  <param name="canton"></param>
        '''  <param name="desnivel">el desnivel del punto más alto respecto al punto más bajo </param>
        '''  <param name="vano">El vano inicial y final de la catenaria.</param>
        ''' <param name="posZona">La posicion de la zona.</param>
        ''' <param name="condicionMasDesfavorable">El índice del la condiciones más desfavorables</param>
        '''
        Public Function CalcularTense(ByVal temperaturaFinal As Double, ByVal vientoFinal As Double, ByVal hieloFinal As Double, ByVal posZona As Integer, ByVal vano As Double, ByVal vanoRegulacion As Double, ByVal desnivel As Double, ByVal conductor As CConductorEnLinea, ByRef condicionMasDesfavorable As Integer, Optional ByRef canton As CCanton = Nothing) As Double
            Dim temperatura, sobreCarga, sobreCargaFinal, hielo As Double
            Dim tenseInicial, tenseFinal As Double
            ' The running minimum starts at Double.MaxValue so that the first valid tension always
            ' replaces it.
            tenseInicial = Double.MaxValue
            tenseFinal = Double.MaxValue
            Dim condicionesLimTense() As CCondicionLimTense = Nothing
            Dim condiciones_zona() As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
            Dim reglon() As Double = Nothing
            ' On return this holds the index of the governing limiting condition,
            ' condicionesLimTense.Length when the highest-point limit governed, or -1 when nothing
            ' gave a valid tension.
            condicionMasDesfavorable = -1 '[s] Esto indica que la condición más desfavorable es ninguna.
            '[s] Dependiendo de la zona,reglon.graduamos las condiciones de temperatura, hielo y viento.
            Select Case posZona
                Case Is = 0
                    condicionesLimTense = parametrosDeCalculo.GetCondicionesLimitanteTense().GetListaCondTenseZonaA
                    condiciones_zona = parametrosDeCalculo.GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA

                    If canton Is Nothing Then
                        reglon = CType(conductor.GetValoresCondiciones().GetCondicionesZonaA().Clone(), Double())
                    Else
                        ' The returned position also indexes the canton's condition list, so both
                        ' lists must keep the same conductor order.
                        reglon = canton.GetListadoCondicionesConductores()(ObtenerPosicionConductor(conductor)).GetCondicionesZonaA
                    End If

                Case 1
                    condicionesLimTense = parametrosDeCalculo.GetCondicionesLimitanteTense().GetListaCondTenseZonaB
                    condiciones_zona = parametrosDeCalculo.GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB

                    If canton Is Nothing Then
                        reglon = CType(conductor.GetValoresCondiciones().GetCondicionesZonaB().Clone(), Double())
                    Else
                        reglon = canton.GetListadoCondicionesConductores()(ObtenerPosicionConductor(conductor)).GetCondicionesZonaB
                    End If

                Case 2
                    condicionesLimTense = parametrosDeCalculo.GetCondicionesLimitanteTense().GetListaCondTenseZonaC
                    condiciones_zona = parametrosDeCalculo.GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC

                    If canton Is Nothing Then
                        reglon = CType(conductor.GetValoresCondiciones().GetCondicionesZonaC().Clone(), Double())
                    Else
                        reglon = canton.GetListadoCondicionesConductores()(ObtenerPosicionConductor(conductor)).GetCondicionesZonaC
                    End If

                ' Any posZona other than 0, 1 or 2 uses the U lists.
                Case Else
                    condicionesLimTense = parametrosDeCalculo.GetCondicionesLimitanteTense().GetListaCondTenseZonaU
                    condiciones_zona = parametrosDeCalculo.GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU

                    If canton Is Nothing Then
                        reglon = CType(conductor.GetValoresCondiciones().GetCondicionesZonaU().Clone(), Double())
                    Else
                        reglon = canton.GetListadoCondicionesConductores()(ObtenerPosicionConductor(conductor)).GetCondicionesZonaU
                    End If

            End Select

            '[s]   Recorreremos todas las condiciones y obtendremos las tenses limitadas de cada condición:
            '    En el caso de Aragón habia que comprobarlo con 8 condiciones.

            sobreCargaFinal = conductor.CalcularSobreCarga(vientoFinal, hieloFinal, posZona)
            For i As Integer = 0 To condicionesLimTense.Length - 1
                If Not condicionesLimTense(i) Is Nothing Then ''''[i] Si no es nulo
                    temperatura = condicionesLimTense(i).GetTemperatura
                    sobreCarga = condicionesLimTense(i).GetViento
                    hielo = condicionesLimTense(i).GetHielo

                    '' transformo ahora en viento hielo 
                    sobreCarga = conductor.CalcularSobreCarga(sobreCarga, hielo, posZona)

                    ' reglon(i) is paired by index with condicionesLimTense(i), so the zone's
                    ' reglon array needs at least as many entries as the limiting-condition array.
                    ' It is converted from daN/m because the solver works in kg.
                    tenseFinal = ResolverEcuacionCambioCondiciones(conductor, sobreCarga, temperatura, PasarDaNPorMetrosAKGPorMetros(reglon(i)), sobreCargaFinal, temperaturaFinal, vanoRegulacion)

                    ' The > 0 test discards the -1 returned by ResolverEcuacionCambioCondiciones
                    ' when it fails. tenseInicial holds the smallest valid tension so far.
                    If tenseFinal < tenseInicial AndAlso tenseFinal > 0 Then '''creo que este nuevo min "tenseFinal > 0" soluciona que a veces la traccion salia negativa.
                        tenseInicial = tenseFinal
                        condicionMasDesfavorable = i
                    End If
                End If
            Next

            If parametrosDeCalculo.GetCondicionesLimitanteTense().GetLimitarTraccionMaxPuntoMasAlto() Then '' solo se hace el calculo que esta dentro cuando hay que limitar tension en el punto más alto 
                Dim Tense_regulado, DMTense_regulado, VDTense_regulado, FTense_regulado, ANTense_regulado As Double

                ' Without a canton the single-span branch is always used. In this branch the
                ' desnivel argument is replaced span by span, which affects only the local copy
                ' because it is passed ByVal.
                If canton IsNot Nothing AndAlso My.Forms.FPlanos.GetPerfil().GetTrazadoCerrado() Then ''''manda que trazado cerrado falso desnivel es la suma de ambos desniveles si trazado cerrado manda distancia minima conductores respecto al terreno.
                    ' This covers every span of the canton, from its first support up to the one
                    ' before its last, each paired with its right-hand catenary.
                    For posApoyo As Integer = canton.GetIndexApoyoInicial() To canton.GetIndexApoyoFinal() - 1
                        Tense_regulado = PasarDaNPorMetrosAKGPorMetros(conductor.GetCargaRotura) / parametrosDeCalculo.GetCondicionesLimitanteTense.GetCoeficienteSeguridadMecanica

                        DMTense_regulado = Sqrt(Pow(GetListadoApoyos()(posApoyo).GetCatenariaDER(-2).GetVano(), 2) + Pow(GetListadoApoyos()(posApoyo).GetCatenariaDER(-2).GetDesnivel(), 2))
                        desnivel = Abs(GetListadoApoyos()(posApoyo).GetCatenariaDER(-2).GetDesnivel())

                        For i As Integer = 0 To condiciones_zona.Length - 1
                            If Not condiciones_zona(i) Is Nothing Then ''''[i] Si no es nulo
                                temperatura = condiciones_zona(i).GetTemperatura
                                sobreCarga = conductor.CalcularSobreCarga(condiciones_zona(i).GetViento, condiciones_zona(i).GetHielo, posZona)

                                VDTense_regulado = 1 + Pow(desnivel, 2) / Pow(GetListadoApoyos()(posApoyo).GetCatenariaDER(-2).GetVano(), 2)
                                FTense_regulado = sobreCarga * desnivel * DMTense_regulado / GetListadoApoyos()(posApoyo).GetCatenariaDER(-2).GetVano()
                                ANTense_regulado = Pow(sobreCarga, 2) * Pow(DMTense_regulado, 2) / 4 - Pow(Tense_regulado, 2)

                                ' This is the positive root of V·T² + F·T + AN = 0, which
                                ' rearranges to T² + (T·h/a + p·L/2)² = Tmax². T is the horizontal
                                ' tension at which the resultant at the higher support equals
                                ' Tmax. For a level span (h = 0) it reduces to √(Tmax² − p²L²/4);
                                ' with Tmax = 1000, p = 1 and L = 200 that gives about 994.99.
                                tenseFinal = (-FTense_regulado + Sqrt(Pow(FTense_regulado, 2) - 4 * VDTense_regulado * ANTense_regulado)) / (2 * VDTense_regulado)
                                ' The horizontal tension found above is the initial state under
                                ' this zone condition. It is carried to the requested final state,
                                ' so the limit is compared on the same footing as the limiting
                                ' conditions in the first loop.
                                tenseFinal = ResolverEcuacionCambioCondiciones(conductor, sobreCarga, temperatura, tenseFinal, sobreCargaFinal, temperaturaFinal, vanoRegulacion)

                                If tenseFinal < tenseInicial AndAlso tenseFinal > 0 Then
                                    tenseInicial = tenseFinal
                                    ' Length is one past any valid index in condicionesLimTense.
                                    ' It marks that the highest-point tension limit, not a listed
                                    ' limiting condition, governed the result.
                                    condicionMasDesfavorable = condicionesLimTense.Length
                                End If
                            End If
                        Next
                    Next
                Else  'sino es trazado cerrado... no hace falta que sea la zona extrema, ya que el Tense más desfavorable, al menos creo que ocurre entre apoyos de empalme.
                    Tense_regulado = PasarDaNPorMetrosAKGPorMetros(conductor.GetCargaRotura) / parametrosDeCalculo.GetCondicionesLimitanteTense.GetCoeficienteSeguridadMecanica '' para cada metro de conductor en suspension vertical (incluido su propio peso), la tension en el apoyo no debe ser superior a este valor 

                    ' The chord length uses the signed desnivel before the next line takes its
                    ' absolute value. Because it is squared, the sign does not change the result.
                    DMTense_regulado = Sqrt(Pow(vano, 2) + Pow(desnivel, 2))
                    desnivel = Abs(desnivel) '''[i] Valor absoluto del nivel sino puede dar problemas de signo 

                    'Mediante este bucle se calcula Tense para todas las condiciones de zona, de viento hielo

                    For i As Integer = 0 To condiciones_zona.Length - 1
                        If Not condiciones_zona(i) Is Nothing Then ''''[i] Si no es nulo
                            temperatura = condiciones_zona(i).GetTemperatura
                            sobreCarga = conductor.CalcularSobreCarga(condiciones_zona(i).GetViento, condiciones_zona(i).GetHielo, posZona)  ' modificado en v370: El Originel ponia en el conductor campo NumCables aberración corregida 

                            VDTense_regulado = 1 + Pow(desnivel, 2) / Pow(vano, 2)
                            FTense_regulado = sobreCarga * desnivel * DMTense_regulado / vano
                            ANTense_regulado = Pow(sobreCarga, 2) * Pow(DMTense_regulado, 2) / 4 - Pow(Tense_regulado, 2)

                            '''esta versión es más sencilla de resolver y se demuestra mas fiable por geometria 
                            tenseFinal = (-FTense_regulado + Sqrt(Pow(FTense_regulado, 2) - 4 * VDTense_regulado * ANTense_regulado)) / (2 * VDTense_regulado) ''' es más fiable que la gargantuesca version del excel 
                            tenseFinal = ResolverEcuacionCambioCondiciones(conductor, sobreCarga, temperatura, tenseFinal, sobreCargaFinal, temperaturaFinal, vanoRegulacion) '''el tenseFinal lo puse en zona muy flectada 

                            If tenseFinal < tenseInicial AndAlso tenseFinal > 0 Then '''[i] el tenseFinal > 0 esta en el else if de arriba, asi que no hay que ponerlo, pero ya lo he comprobado en la funcionresolverecuacionescambio  pero así estoy más tranquilo. 
                                tenseInicial = tenseFinal
                                condicionMasDesfavorable = condicionesLimTense.Length
                            End If
                        End If
                    Next
                End If
            End If

            ' If tenseInicial is still Double.MaxValue, no condition gave a positive tension and
            ' -1 is returned. Otherwise the minimum is converted back to daN/m.
            If tenseInicial <> Double.MaxValue Then Return PasarKGPorMetrosADaNPorMetros(tenseInicial) Else Return -1
        End Function

#Region "Calculos"
        ''' <summary>
        ''' Calculará la flecha correspondiente de los datos pasados.
        ''' Es una traslación directa del programa original en ASIC.
        ''' </summary>
        ''' <param name="tense">La tensión normal</param>
        ''' <param name="sobreCarga">El peso normal</param>
        ''' <param name="vano">Longitud horizontal del vano</param>
        ''' <param name="desnivel">Desnivel del vano</param>
        ''' <returns>Flecha del vano correspondiente</returns>
        ''' <remarks></remarks>
        Public Function CalcularFlecha(ByVal tense As Double, ByVal sobreCarga As Double, ByVal vano As Double, ByVal desnivel As Double) As Double
            tense = PasarDaNPorMetrosAKGPorMetros(tense)
            Dim DistOrigenVertice As Double
            Dim DistDestinoVertice As Double
            Dim LongitudDelArco As Double
            '#    PARAMETRO C DE LA CATENARIA  #
            Dim C As Double = tense / sobreCarga
            DistOrigenVertice = vano / C
            DistDestinoVertice = desnivel / C
            LongitudDelArco = Sqrt(Pow(DistOrigenVertice, 2) + Pow(DistDestinoVertice, 2))

            'FLECHA MÁXIMA DEL VANO
            Dim FLECHAMAX = Sqrt(Pow(DistDestinoVertice, 2) + 4 * Pow(Sinh(DistOrigenVertice / 2), 2))

            ' For a level span (desnivel = 0), DistDestinoVertice is 0 and LongitudDelArco equals
            ' DistOrigenVertice, so the last term is zero and FLECHAMAX is 2·Sinh(x/2). The sag is
            ' in the same length unit as vano.
            Return C * ((FLECHAMAX * CotH(DistOrigenVertice / 2) - 2) / 2 + (DistDestinoVertice / DistOrigenVertice) * (ASinH(DistDestinoVertice / DistOrigenVertice) - ATanH(DistDestinoVertice / FLECHAMAX)) - (LongitudDelArco - DistOrigenVertice) / DistOrigenVertice)
        End Function
#End Region

#Region "Canton"
        ''' <summary>
        ''' Compara una serie de condiciones dadas (temperatura, hielo, tensado inicial, sobrecarga inicial, condiciones e inicio y destino de estas.
        ''' </summary>
        ''' <param name="sobreCargaInicial">La sobrecarga en la que se encuentra originalmente el cable</param>
        ''' <param name="temperaturaInicial">La temperatura actual del cable en le momento</param>
        ''' <param name="tenseInicial">La tensión del cable en el momento</param>
        ''' <param name="sobreCargaFinal">La sobrecarga que se quiere obtener</param>
        ''' <param name="temperaturaFinal">La temperatura que se quiere obtener</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ResolverEcuacionCambioCondiciones(ByRef conductor As CConductorEnLinea, ByVal sobreCargaInicial As Double, ByVal temperaturaInicial As Double, ByVal tenseInicial As Double, ByVal sobreCargaFinal As Double, ByVal temperaturaFinal As Double, ByVal vanoRegulacion As Double) As Double
            Dim A, B, tenseFinal, diferencia As Double
            Dim CuentaIteraciones = 0
            diferencia = 100000
            Dim ModuloElasticidad = PasarDaNPorMetrosAKGPorMetros(conductor.GetModuloElasticidad)
            Dim multiplicadorInicial As Double = 1 '' El multiplicador en 1 asegura que no se inicia la iteración en zona plástica 
            Dim ecuacionSatisfactoria As Boolean = False '' la ecuación se ha resuelto adecuadamente 

            While multiplicadorInicial < 100 AndAlso ecuacionSatisfactoria = False
                ' Each failed start lowers the initial guess by 100. With a rupture load of 8000
                ' kg the starts are 900, 800, 700 and so on. The multiplier stops below 100, so at
                ' most 99 starts are tried.
                tenseFinal = ((PasarDaNPorMetrosAKGPorMetros(conductor.GetCargaRotura) / 8) - (multiplicadorInicial * 100)) ''' (multiplicadorInicial * 100) es para ponerlo en zona plástica 
                Dim TenseInicialITER As Double = tenseFinal

                'Las condiciones iniciales pasan a ser condiciones finales

                While CuentaIteraciones < 10000 AndAlso diferencia > 0.1

                    ' A is the change-of-state equation written as a residual that is zero at the
                    ' solution. B is used as its derivative with respect to tenseFinal, so the
                    ' next line is a Newton step, T − A/B.
                    A = 2 * tenseInicial / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * tenseInicial)) * (1 + conductor.GetCoeficienteDilatacion * (temperaturaFinal - temperaturaInicial) + (tenseFinal - tenseInicial) / (ModuloElasticidad * conductor.GetSeccion)) - 2 * tenseFinal / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tenseFinal))
                    B = (2 * tenseInicial / (ModuloElasticidad * conductor.GetSeccion * sobreCargaInicial)) * Sinh((sobreCargaInicial * vanoRegulacion / (2 * tenseInicial))) - (2 / sobreCargaFinal) * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tenseFinal)) + (vanoRegulacion / tenseFinal) * Cosh(sobreCargaFinal * vanoRegulacion / (2 * tenseFinal))
                    tenseFinal = (B * tenseFinal - A) / B

                    diferencia = Abs(tenseFinal - TenseInicialITER)
                    TenseInicialITER = tenseFinal
                    CuentaIteraciones += 1
                End While
                ' A start is accepted only if it converged in fewer than 10000 iterations and the
                ' result lies in [5, 10000]. Otherwise diferencia and CuentaIteraciones must be
                ' reset here, because without the reset the inner loop would not run for the next
                ' start.
                If CuentaIteraciones < 10000 And tenseFinal >= 5 And tenseFinal <= 10000 Then ecuacionSatisfactoria = True Else multiplicadorInicial += 1 : diferencia = 100000 : CuentaIteraciones = 0
            End While

            ' -1 means no start was accepted. Every caller keeps only results greater than 0, so
            ' -1 is discarded.
            Return If(ecuacionSatisfactoria, tenseFinal, -1) ''Creo que esto lo ponías porque al calcular no siempre se alcanzaba una solución ya que las ecuaciones no tenían resultado 
        End Function
#End Region

#Region "Verificadores"
        ''' <summary>
        ''' Verificar que la posicion de los conductores fase/tierra es la adecuada
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overridable Function VerificarPosicionCablesFaseTierra() As Boolean
            Dim resultado As Boolean = True

            '[s] Primero buscamos el primer cable que no sea de fase
            Dim posCondiciones As Integer = 0

            ' The rule is that all phase conductors (function 0) come first and all others follow.
            ' [0,0,1,1] passes and [0,1,0] fails. An empty list, or one with only phase
            ' conductors, passes.
            While posCondiciones < listadoConductoresEnLinea.Count AndAlso
                listadoConductoresEnLinea(posCondiciones).GetIndexFuncionCable = 0
                posCondiciones += 1
            End While

            '[s] Desde el primer cable encontrado que no es de fase, todos los siguientes deben de ser del mismo tipo
            If posCondiciones < listadoConductoresEnLinea.Count Then
                While posCondiciones < listadoConductoresEnLinea.Count AndAlso
                    listadoConductoresEnLinea(posCondiciones).GetIndexFuncionCable <> 0
                    posCondiciones += 1
                End While

                '[s] Si llegamos aqui y hay cables mas alla de la posicion en la que nos encontramos, es que hay cables de fase mal colocados.
                If posCondiciones < listadoConductoresEnLinea.Count Then
                    resultado = False
                    MsgBox("La posición de cables fase/tierra no es la correcta.", MsgBoxStyle.Critical, "Error en posición de cables")
                End If
            End If

            Return resultado
        End Function

        ''' <summary>
        ''' Comprobará que el número de cables fase/tierra asociados a los cantones sea el correcto.
        ''' </summary>
        ''' <returns>llego o ha pasado los cables fase/tierra</returns>
        ''' <remarks></remarks>
        Public Function VerificarNumeroDeCablesFaseTierra(ByRef listadoCantones As List(Of CCanton)) As Boolean
            Dim Resultado = True
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim contador As Integer = 0
            Dim contadorCablesTierra As Integer = 0
            '#    VERIFICACION  #
            While Resultado AndAlso i < listadoCantones.Count
                contador = 0
                contadorCablesTierra = 0
                j = 0
                While j < listadoConductoresEnLinea.Count
                    ' GetConductoresDisponibles is indexed by conductor position, so it needs at
                    ' least as many entries as listadoConductoresEnLinea.
                    If listadoCantones(i).GetConductoresDisponibles()(j) Then
                        If listadoConductoresEnLinea(j).GetIndexFuncionCable() = 0 Then contador += listadoConductoresEnLinea(j).GetNumCables() Else contadorCablesTierra += listadoConductoresEnLinea(j).GetNumCables()
                    End If
                    j += 1
                End While
                ' Checking stops at the first canton that fails. i is incremented after the
                ' failure, so the message shows that canton's 1-based number; if the first canton
                ' fails it reads "El cantón 1".
                If contador <> GetDatosGenerales.GetNumFases OrElse contadorCablesTierra <> datosGenerales.GetNumPredCablesTierra Then Resultado = False
                i += 1
            End While
            If Not Resultado Then
                MsgBox(String.Format("El cantón {0} no se corresponde con el número de cables fase/tierra asociado a {1} ( {2} cables ).", i, datosGenerales.GetTextoCircuitoPredominante(), MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables), MsgBoxStyle.Critical, "Error en nº de cables")
            End If
            Return Resultado
        End Function

        ''' <summary>
        ''' Verificar que la posicion de los conductores fase/tierra es la adecuada y que el numero es correcto 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overridable Function VerificarPosicionYNumeroDeCablesFaseTierra() As Boolean
            Return VerificarPosicionYNumeroDeCablesFaseTierra(ListadoCantones) ''Si llamamos a este sin argumentos es porque solo queremos stipular si los conductores hacen un circuito equilibrado, es decir es para comprobar que se cumple la condición de que la tensión inducida sea nula 
        End Function

        Public Function VerificarPosicionYNumeroDeCablesFaseTierra(ByRef listadoCantones As List(Of CCanton)) As Boolean
            Dim resultado As Boolean = False
            ' AndAlso means the count is checked, and its message shown, only when the position
            ' check passes. The user sees at most one of the two messages.
            If VerificarPosicionCablesFaseTierra() AndAlso VerificarNumeroDeCablesFaseTierra(listadoCantones) Then
                resultado = True
            End If
            Return resultado
        End Function

        ''' <summary>
        ''' Comprobará que la carga de rotura de los conductores para lineas RLAT, sea menor que 6600
        ''' </summary>
        ''' <returns>Devolverá True si la carga de rotura es menor que 6600</returns>
        ''' <remarks>Esto ya no hace falta, pero queda la función.</remarks>
        Public Function VerificarCargaRoturaRLAT() As Boolean
            Dim resultado As Boolean = True
            Dim pos As Integer = 0
            While resultado And pos < listadoConductoresEnLinea.Count
                ' The result is True only when every conductor is below 6600, in the same units as
                ' GetCargaRotura. An empty list returns True.
                If listadoConductoresEnLinea(pos).GetCargaRotura >= 6600 Then
                    resultado = False
                Else
                    pos += 1
                End If
            End While
            Return resultado
        End Function

        ''' <summary>
        ''' Comprobar que no haya más de 3000 m en RLAT
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function VerificarDistanciasApoyosAnclajeRLAT() As Boolean
            Dim resultado = True
            Dim pos As Integer = 0
            Dim AnterDistOrigen As Double = 0
            While resultado And pos < listadoApoyos.Count
                Dim apunt As CApoyo = listadoApoyos(pos)
                ' The distance is measured from the last support with function 2, or from distance
                ' 0 before any such support. With function-2 supports at 0 and 2500, a support at
                ' 5600 is 3100 past the reference and fails.
                If apunt.GetDistanciaOrigen() - AnterDistOrigen > 3000 Then
                    resultado = False
                Else
                    ' The reference moves only after the support has passed the check, so a
                    ' function-2 support is itself measured against the previous one.
                    If apunt.GetIndexFuncion() = 2 Then AnterDistOrigen = apunt.GetDistanciaOrigen
                End If
                pos += 1
            End While
            Return resultado
        End Function

        Friend Overridable Function VerificarZonasCanton() As Boolean
            Dim zonaContador As Integer = 0
            Dim cantonTemporal As CCanton = Nothing
            Dim msjError As String = ""
            Dim contZona As Boolean = False

            For i = 0 To ListadoCantones.Count - 1
                cantonTemporal = ListadoCantones(i)
                '[s] Sacamos la zona de referencia
                zonaContador = listadoApoyos(cantonTemporal.GetIndexApoyoInicial()).GetCatenariaDER(-2).GetIndexZona()
                contZona = False
                '[s] Verificamos la zona, estos son los criterios de error:
                '   1.- La zona no es la de empalme
                '   2.- Alguna de las zonas de los apoyos internos es distinta a la del extremo inicial de la catenaria.
                If zonaContador <> 3 Then '[s] No es empalme
                    '[s] Miramos a ver si las zonas coinciden
                    For j As Integer = cantonTemporal.GetIndexApoyoInicial() + 1 To cantonTemporal.GetIndexApoyoFinal() - 1
                        If zonaContador <> MConfiguracionEjecutable.General.GetListadoApoyos()(j).GetCatenariaDER(-2).GetIndexZona Then
                            '[s] Zona no concuerda -> La marcamos como error
                            contZona = True
                            Exit For
                        End If
                    Next
                    '[s] Miramos si hay error de zonas
                    If contZona Then
                        ' All mismatching cantons are collected into one message and numbered from
                        ' 1.
                        If String.IsNullOrEmpty(msjError) Then msjError = "Los siguientes cantones no se corresponden con una única zona:" & vbCrLf & vbCrLf
                        msjError += String.Format("Cantón {0}º ( Del apoyo {1} al {2} )",
                                    i + 1,
                                    listadoApoyos(cantonTemporal.GetIndexApoyoInicial()).GetDenominacion,
                                    listadoApoyos(cantonTemporal.GetIndexApoyoFinal()).GetDenominacion) & vbCrLf

                    End If
                End If
            Next

            If Not String.IsNullOrEmpty(msjError) Then
                MsgBox(msjError, MsgBoxStyle.Critical, "Conflicto en cantones")
                Return False
            Else
                Return True
            End If
        End Function
#End Region

#Region "Tense"

        Private Sub IntercambiarCondicionesTendidos(ByRef condicionTendidoZona As CCondicionTraccionOFlechasOTendidoOAngDesvCad(), ByVal posCondicion1 As Integer, ByVal posCondicion2 As Integer)
            Dim condTemp As CCondicionTraccionOFlechasOTendidoOAngDesvCad = condicionTendidoZona(posCondicion1)
            condicionTendidoZona(posCondicion1) = condicionTendidoZona(posCondicion2)
            condicionTendidoZona(posCondicion2) = condTemp
        End Sub

        ''' <summary>
        ''' Esta función ordena las condiciones de una determinada zona de mayor a menor temperatura, hielo y viento
        ''' </summary>
        ''' <param name="condicionTendidoZona"></param>
        ''' <remarks></remarks>
        Private Sub OrdenarTablaTendidoEnZona(ByRef condicionTendidoZona As CCondicionTraccionOFlechasOTendidoOAngDesvCad())
            ' This read requires a non-empty array, and every entry must be non-Nothing or the
            ' comparisons throw.
            Dim temperatura As Double = condicionTendidoZona(0).GetTemperatura()
            Dim hielo As Double
            Dim viento As Double

            ' The sort order is temperature descending, then ice ascending, then wind ascending.
            ' (15,0,0), (20,0,0), (15,0,5) becomes (20,0,0), (15,0,0), (15,0,5). When l = k an
            ' entry is compared with itself, which never swaps.
            For k = 0 To condicionTendidoZona.Length - 2
                For l = k To condicionTendidoZona.Length - 1
                    temperatura = condicionTendidoZona(l).GetTemperatura
                    If temperatura > condicionTendidoZona(k).GetTemperatura Then
                        'Intercambiar
                        IntercambiarCondicionesTendidos(condicionTendidoZona, k, l)
                    ElseIf temperatura = condicionTendidoZona(k).GetTemperatura Then
                        hielo = condicionTendidoZona(l).GetHielo
                        If hielo < condicionTendidoZona(k).GetHielo Then
                            ' Intercambiar
                            IntercambiarCondicionesTendidos(condicionTendidoZona, k, l)
                        ElseIf hielo = condicionTendidoZona(k).GetHielo Then
                            viento = condicionTendidoZona(l).GetViento
                            If viento < condicionTendidoZona(k).GetViento Then
                                '' Intercambiar
                                IntercambiarCondicionesTendidos(condicionTendidoZona, k, l)
                            End If
                        End If
                    End If
                Next
            Next
        End Sub

        Friend Sub OrdenarTablaTendidos()
            Dim condicionesTendidos As CCondicionesTraccionOFlechasOTendidosOAngDesvCad = parametrosDeCalculo.GetCondicionesTendidos
            OrdenarTablaTendidoEnZona(condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA())
            OrdenarTablaTendidoEnZona(condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB())
            OrdenarTablaTendidoEnZona(condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC())
            OrdenarTablaTendidoEnZona(condicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU())
        End Sub

        ''' <summary>
        ''' Esta función devuelve el TENSE que se ejerce en el punto más alto de un vano 
        ''' </summary>
        ''' <param name="poszona"></param> 
        ''' <param name="condicionTraccionMaxima">Tanto si son las condiciones de traccion maxima como si es la traccion de las condiciones más desfavorables 
        ''' </param> 
        ''' <returns></returns>
        ''' <remarks> La verdad es que no se muy bien para que vale todo lo que viene despues de calculo maximo pues esta función y creo que ningun punto la utiliza y tampoco veo la relevancia de la condicion más desfavorable y su 
        ''' primer calculo en la condición de temperatura más alta y viento cero puede que sea con la idea de aplicar este dimensionado en una segunda crisis eolica 
        ''' o traccion eolica cuando no hay hielo que es mas desfavorable que la misma con la sobrecarga del hielo.</remarks>
        Private Function CalcularTraccionMaximaConTenseMaximo(ByVal poszona As Integer, ByVal vano As Double, ByVal vanoRegulacion As Double, ByVal desnivel As Double, ByRef conductor As CConductorEnLinea, ByRef tenseMaximo As Double, ByRef canton As CCanton) As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Dim tense As Double = -1
            Dim condicionTraccionMaxima As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
            Dim condicionMasDesfavorable As Integer
            tenseMaximo = -1

            Dim condicionesTraccionMaxima() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Select Case poszona
                Case Is = 0
                    condicionesTraccionMaxima = parametrosDeCalculo.GetCondicionesTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
                Case 1
                    condicionesTraccionMaxima = parametrosDeCalculo.GetCondicionesTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
                Case 2
                    condicionesTraccionMaxima = parametrosDeCalculo.GetCondicionesTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
                Case Else
                    condicionesTraccionMaxima = parametrosDeCalculo.GetCondicionesTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU
            End Select

            For Each Conddata In condicionesTraccionMaxima
                If Not Conddata Is Nothing Then
                    ' Each maximum-traction condition is used as the final state, and the largest
                    ' resulting tension is kept.
                    tense = CalcularTense(Conddata.GetTemperatura(), Conddata.GetViento(), Conddata.GetHielo(), poszona, vano, vanoRegulacion, desnivel, conductor, condicionMasDesfavorable, canton)
                    ' The comparison starts from -1, so a failed CalcularTense (-1) never wins. If
                    ' no condition exceeds -1, the function returns Nothing.
                    If tense > tenseMaximo Then
                        tenseMaximo = tense
                        condicionTraccionMaxima = Conddata
                    End If
                End If
            Next

            Return condicionTraccionMaxima

        End Function

#Region "Coeficiente de seguridad"
        ''' <summary>
        ''' Devuelve el coeficiente de seguridad, con b entre apoyos
        ''' </summary>
        ''' <param name="conductor">El conductor que tenemos tenemos</param>
        ''' <param name="vano">El vano acutual</param>
        ''' <param name="desnivel">El desnivel actual</param>
        ''' <param name="b">b</param>
        ''' <param name="posZona">La posición de la zona</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CalcularCoeficienteSeguridad(ByRef conductor As CConductorEnLinea, ByVal vano As Double, ByVal vanoRegulacion As Double, ByVal desnivel As Double, ByVal b As Double, ByVal posZona As Integer, ByRef canton As CCanton) As Double
            Dim condicionTraccionMaxima As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Dim TenseTotal, Tense As Double
            TenseTotal = 0
            ' If no condition gave a tension, this returns Nothing and the next line throws. vano
            ' must also be non-zero.
            condicionTraccionMaxima = Me.CalcularTraccionMaximaConTenseMaximo(posZona, vano, vanoRegulacion, desnivel, conductor, TenseTotal, canton)

            ' The horizontal tension from CalcularTense is combined with a vertical term of
            ' (b/2)·load plus T·|desnivel|/vano. With T = 1000 and a zero vertical term, Tense =
            ' 1000, and a rupture load of 3000 gives a coefficient of 3.
            Tense = Sqrt(Pow(TenseTotal, 2) + Pow(((b / 2) * conductor.CalcularSobreCarga(condicionTraccionMaxima.GetViento, condicionTraccionMaxima.GetHielo, posZona)) + ((TenseTotal) * Abs(desnivel) / vano), 2))

            Return (conductor.GetCargaRotura / Tense)

        End Function

#End Region

#End Region

        Friend Function ExistenApoyosSeleccionados() As Boolean
            For Each apoyo In listadoApoyos
                If apoyo.GetHayApoyoSeleccionado Then Return True
            Next
            Return False
        End Function

        Friend Sub EliminarTodosLosApoyosSeleccionados()
            For Each apoyo In listadoApoyos
                apoyo.EliminarApoyosSeleccionados()
            Next
        End Sub

        Friend Function ExistenApoyosEspeciales() As Boolean
            '[s] Revisaremos si alguno de los apoyos en el listado de apoyos descartados es un apoyo especial
            '    y en caso de encontrar uno, devolveremos True.
            For Each apoyo In listadoApoyos
                ' This scans listadoApoyos and stops at the first special support.
                If apoyo.EsApoyoEspecial Then Return True
            Next

            Return False
        End Function

        Friend Overridable Sub ActualizarIndicesApoyosEnCantones()
            '[s] Si no hay cantones no hacemos nada
            Dim ContApoyo As Integer
            If ListadoCantones.Count > 0 Then
                ContApoyo = 0 '[s] Guardará el indice de APOYO.
                '[s] Buscaremos todos los cantones y actualizaremos sus valores
                For Each canton In ListadoCantones
                    '[s] Ponemos el nuevo índice inicial
                    canton.SetIndexApoyoInicial(ContApoyo)
                    '[s] Tenemos que buscar el siguiente apoyo que rompa el cantón (esto lo hacemos con el IndexFunción <> 0)
                    ContApoyo += 1
                    ' There must be a support with IndexFuncion <> 0 after the start of every
                    ' canton, or the index runs past the end and throws.
                    While listadoApoyos(ContApoyo).GetIndexFuncion = 0
                        ContApoyo += 1
                    End While
                    '[s] Indice final
                    canton.SetIndexApoyoFinal(ContApoyo)
                Next
            End If
        End Sub

    End Class

End Module
