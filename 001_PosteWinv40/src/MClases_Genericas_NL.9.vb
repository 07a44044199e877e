Option Compare Text

#Region " Imports "

Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.parametros.Constantes
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MConsultasBBDD

Imports System.Math

#End Region

Partial Module MClases_Genericas_NL


#Region " CGeneral "

    ''' <summary>
    ''' Clase para el almacenamiento te todos los elementos cargados de la base de datos 
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Partial Public Class CGeneralNL
        Inherits CGeneral


#Region "Atributos"

#End Region

#Region "Metodos"

#Region "Cálculos"


  
#Region "Criterios tracción"


#Region "Calculos tracción"

#Region "Iterativos"
        ''' <summary>
        ''' Calcula la tense a partir de una fluencia
        ''' </summary>
        ''' <param name="condicioncreep"></param>
        ''' <param name="condicion"></param>
        ''' <param name="conductorNL"></param>
        ''' <param name="vanoregulacion"></param>
        ''' <param name="sobrecargainicial"></param>
        ''' <param name="sobrecargafinal"></param>
        ''' <param name="temperaturafinal"></param>
        ''' <param name="tenseInt"></param>
        ''' <param name="tenseExt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function CalcularTenseapartirdeFluencia(ByRef condicioncreep As CCondicionClimaNL,
                                         ByRef condicion As CCondicionesCablesEnLineaNL, ByRef conductorNL As CConductorNL,
                                         ByVal vanoregulacion As Double, ByVal sobrecargainicial As Double,
                                         ByVal sobrecargafinal As Double, temperaturafinal As Double, ByRef tenseInt As Double, tenseExt As Double) As Double
            Dim sigueiterando As Boolean = False
            Dim tenseinicialajustada As Double
            Dim tenseinicial As Double
            Dim tensefinalcreepregulacion As Double
            Dim tenseauxiliar, tenseintaux, tenseextaux As Double

            'tense inicial original con condiciones de creep
            tenseinicial = condicion.CalcularTenseCriterio(conductorNL)
            tenseinicialajustada = tenseinicial

            Do
                'Datos necesarios para la segunda ecuación, en la que al tense incial le sumo la fluencia según el criterio ajustado
                If (CalcularTenseInternosExternos(tenseinicialajustada, condicioncreep.GetTemperatura, conductorNL, tenseauxiliar, tenseintaux, tenseextaux)) Then
                    ''La tense final de creep con la que voy ajustando tense inicial consiste en tense inicial + fluencia
                    tensefinalcreepregulacion = ResolverEcuacionCambioCondicionesFluencia(tenseinicialajustada, tenseauxiliar,
                                                            condicioncreep,
                                                            conductorNL, sobrecargainicial,
                                                            condicioncreep.GetTemperatura, sobrecargafinal, temperaturafinal, vanoregulacion, tenseInt, tenseExt)
                    'La diferencia debe ser pequeña. Si no, ajusto el intervalo
                    If Abs(tenseinicial - tensefinalcreepregulacion) > 0.1 Then
                        ' The adjusted start tension moves by half the mismatch. Example: a target
                        ' of 1000 and a creep result of 1040 give a step of -20.
                        tenseinicialajustada = tenseinicialajustada + (tenseinicial - tensefinalcreepregulacion) / 2
                    Else
                        ' A True value here means the results have converged, and it ends the
                        ' loop.
                        sigueiterando = True
                    End If
                Else
                    Exit Do
                End If


            Loop While Not sigueiterando
            ' This returns the start tension that reproduces the criterion tension after creep,
            ' not the creep result itself.
            Return tenseinicialajustada

        End Function

        ''' <summary>
        ''' Calcula la tense a partir de una sobrecarga
        ''' </summary>
        ''' <param name="condicion"></param>
        ''' <param name="conductorNL"></param>
        ''' <param name="posZona"></param>
        ''' <param name="vanoREgulacion"></param>
        ''' <param name="temperaturaacalcular"></param>
        ''' <param name="sobrecargaacalcular"></param>
        ''' <param name="tenseext"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function CalcularTenseapartirdeDespuesdeCarga(ByRef condicion As CCondicionesCablesEnLineaNL, ByRef conductorNL As CConductorNL, ByVal posZona As Integer, ByVal vanoREgulacion As Double, ByVal temperaturaacalcular As Double,
                                             ByVal sobrecargaacalcular As Double, ByRef tenseint As Double, ByRef tenseext As Double) As Double

            Dim tenseinicialvieja, temperaturainicial, sobrecargainicial As Double 'Datos para resolver la primera ecuación de cambio de condiciones con tense inicial coeficiente de seguridad
            Dim tenseinicialajustada As Double
            Dim seguirenbucle As Boolean = False
            Dim tenseprevregulacion, tensefinalregulacion As Double 'Datos para resolver la segunda ecuación de cambio de condiciones con tense inicial coeficiente de seguridad+sobrecarga
            Dim temperaturainterna, sobrecargainterna, tensefinalinterna As Double
            Dim tense As Double
            Dim tenseauxinicial, tenseintaux, tenseextaux As Double
            Dim condicionclimaproxima As CCondicionClimaNL = Nothing
            Dim corte As Double

            ' Every overload in this method uses this same diameter cut-off.
            corte = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

            'cargo condiciones iniciales
            temperaturainicial = condicion.GetCondicionClima.GetTemperatura
            sobrecargainicial = conductorNL.CalcularSobreCarga(corte, condicion.GetCondicionClima, True)

            'Valores iniciales de los datos de la última iteración
            tenseinicialvieja = condicion.CalcularTenseCriterio(conductorNL)
            tenseinicialajustada = tenseinicialvieja

            'Hasta que se alcanza la iteración que arroje la tense mayor para cualquier zona de carga
            ' ----> Busco la zona que da lugar a la tense mas desfavorable
            For Each condicionclima As CCondicionClimaNL In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesClimaFluenciaCargaNL(posZona).getclimasparadespuesdecarga
                If Not condicionclima Is Nothing Then
                    sobrecargainterna = conductorNL.CalcularSobreCarga(corte, condicionclima, True)
                    temperaturainterna = condicionclima.GetTemperatura
                    'Este es para el segundo método de resolución de la ecuaciñon de cambio de condiciones.
                    'La presión es el producto de la sargaq prefijada y la longitud del vano de regulación: La prosión se debe resolver en formato Daan
                    tensefinalinterna = ResolverEcuacionCambioCondicionesInicial(conductorNL, sobrecargainicial, temperaturainicial, tenseinicialajustada, sobrecargainterna, temperaturainterna, vanoREgulacion, tenseauxinicial, tenseint, tenseext)
                    ' tenseprevregulacion starts at 0, so the first climate with a positive result
                    ' is kept, and a tie keeps the earlier climate.
                    If tenseprevregulacion < tensefinalinterna Then
                        tenseprevregulacion = tensefinalinterna
                        condicionclimaproxima = condicionclima
                    End If
                End If
            Next

            'reutilizo las variables para recuperar temperatura y sobrecarga
            If condicionclimaproxima IsNot Nothing Then
                temperaturainicial = condicionclimaproxima.GetTemperatura
                sobrecargainicial = conductorNL.CalcularSobreCarga(corte, condicionclimaproxima, True)
            End If

            '--------> Calculo la tensedespuesde la sobrecarga de viento mas alejada de la curva de vanos (si se da el caso)
            'Datos iniciales

            temperaturainterna = condicion.GetCondicionClima.GetTemperatura
            ' The criterion's own climate is the target state of the search below, and the worst
            ' climate found above is its starting state.
            sobrecargainterna = conductorNL.CalcularSobreCarga(corte, condicion.GetCondicionClima, True)

            'Ahora busco la tense inicial bajo el criterio que me iguale con la tense mediante la ecuación de cambio de condiciones
            'por el segundo método y creo un intervalo donde buscarla.
            Do
                'Obtengo la tense según el primer método
                If CalcularTenseInternosExternos(tenseinicialajustada, temperaturainicial, conductorNL, tense, tenseintaux, tenseextaux) Then
                    'Ahora obtengo la tense según el segundo método de resolución de la ecuación de cambio de condiciones
                    tensefinalregulacion = ResolverEcuacionCambioCondicionesDespuesCarga(tenseinicialajustada, tense, temperaturainicial, conductorNL, temperaturainterna, sobrecargainicial, sobrecargainterna, vanoREgulacion, tenseint, tenseext)

                    'Si ambas tenses coinciden, acerté y salgo del bucle
                    If Math.Abs(tenseinicialvieja - tensefinalregulacion) < 0.1 Then
                        seguirenbucle = True
                    Else
                        ' When the adjusted tension exceeds the result, the full mismatch is
                        ' applied; otherwise only half of it is.
                        If tenseinicialajustada > tensefinalregulacion Then
                            tenseinicialajustada = tenseinicialajustada + (tenseinicialvieja - tensefinalregulacion)
                        Else
                            tenseinicialajustada = tenseinicialajustada + (tenseinicialvieja - tensefinalregulacion) / 2
                        End If
                    End If
                Else
                    Exit Do
                End If
            Loop While Not seguirenbucle

            'Ahora obtengo la tense final puesta p orla zona
            temperaturainterna = temperaturaacalcular
            sobrecargainterna = sobrecargaacalcular

            ' The final tension goes from the worst climate, with the converged tension, to the
            ' requested temperature and overload.
            Return ResolverEcuacionCambioCondicionesInicial(conductorNL, sobrecargainicial, temperaturainicial, tenseinicialajustada, sobrecargainterna, temperaturainterna, vanoREgulacion, tense, tenseint, tenseext)

        End Function

#End Region

#End Region

        ''' <summary>
        ''' Resuelve la ecuacion de cambio de condiciones a partir de una condicion inicial de coeficiente de seguridad 
        ''' </summary>
        ''' <param name="conductorNL"></param>
        ''' <param name="sobreCargaInicial"></param>
        ''' <param name="temperaturaInicial"></param>
        ''' <param name="tenseInicial"></param>
        ''' <param name="sobreCargaFinal"></param>
        ''' <param name="temperaturaFinal"></param>
        ''' <param name="vanoRegulacion"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ResolverEcuacionCambioCondiciones(ByRef conductorNL As CConductorNL, ByVal sobreCargaInicial As Double, ByVal temperaturaInicial As Double, ByVal tenseInicial As Double, ByVal sobreCargaFinal As Double, ByVal temperaturaFinal As Double, ByVal vanoRegulacion As Double) As Double
            ' This starts large so the first inner loop always runs at least once.
            Dim diferenciaEntreIntentos As Double = 100000R
            Dim tenseInicialAux As Double
            Dim numIntentos As Integer = 0
            Dim resolverConFcConstante As Boolean = False
            Dim tenseActual As Double
            Dim DCI, ECI As Double

            'Proceso iterativo de convergencia
            Const LIMITEINTENTOS As Integer = 10000

            Dim DE As Double = PasarDaNPorMetrosAKGPorMetros(conductorNL.GetHilosExt_ModuloElast)
            Dim FcActual As Double = 1

            ' The tension and the modulus are converted from daN to kg before iterating. The
            ' overloads are used as passed, so they must already be in matching units.
            tenseInicial = PasarDaNPorMetrosAKGPorMetros(tenseInicial)

            Do While (FcActual < 100 And Not resolverConFcConstante)
                'Fc=1
                tenseActual = PasarDaNPorMetrosAKGPorMetros(conductorNL.GetCargaDeRotura) / 8 - FcActual * 100 'Pongo una tense inicial para que me pueda caer dentro
                tenseInicialAux = tenseActual

                Do While (numIntentos < LIMITEINTENTOS And diferenciaEntreIntentos > 0.1)
                    'Definición de variables DentroCindentro y ExtCindentro
                    DCI = 2 * tenseInicial / sobreCargaInicial * Sinh(sobreCargaInicial * vanoRegulacion / (2 * tenseInicial)) * (1 + conductorNL.GetHilosExt_CoefDilTerm * (temperaturaFinal - temperaturaInicial) + (tenseActual - tenseInicial) / (DE * conductorNL.GetSeccion)) - 2 * tenseActual / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tenseActual))
                    ' ECI is the derivative of DCI with respect to tenseActual, so the update
                    ' below is a Newton–Raphson step.
                    ECI = 2 * tenseInicial / (DE * conductorNL.GetSeccion * sobreCargaInicial) * Sinh(sobreCargaInicial * vanoRegulacion / (2 * tenseInicial)) - 2 / sobreCargaFinal * Sinh(sobreCargaFinal * vanoRegulacion / (2 * tenseActual)) + vanoRegulacion / tenseActual * Cosh(sobreCargaFinal * vanoRegulacion / (2 * tenseActual))

                    ' This equals tenseActual − DCI/ECI. A NaN result ends the inner loop and then
                    ' fails the range check below.
                    tenseActual = (ECI * tenseActual - DCI) / ECI
                    diferenciaEntreIntentos = Abs(tenseActual - tenseInicialAux)
                    tenseInicialAux = tenseActual
                    numIntentos += 1
                Loop
                ' A root is accepted only if it converged within the attempt limit and lies
                ' between 5 and 10000 kg. Otherwise the next pass restarts from a guess 100 lower.
                If (numIntentos < LIMITEINTENTOS And tenseActual >= 5 And tenseActual <= 10000) Then
                    'Si es una solucion válida, salgo  
                    resolverConFcConstante = True
                Else
                    'Sino incremento FC
                    FcActual += 1
                    ' Both counters must be reset, or the inner loop would not run again for the
                    ' new start.
                    diferenciaEntreIntentos = 100000R
                    numIntentos = 0
                End If
            Loop

            'Tratamiento de resultados
            If resolverConFcConstante Then
                Return PasarKGPorMetrosADaNPorMetros(tenseActual)
            Else
                ' -1 means no start up to FcActual 99 gave an accepted root, so callers must test
                ' for it before using the value as a tension.
                Return -1
            End If

        End Function

#End Region

#Region "Cargas"


        ''' <summary>
        ''' Calcula el coeficiente de seguridad para una tense, sobrecarga y dimensión de un conductor en un vano, con un desnivel
        ''' </summary>
        ''' <param name="tense"></param>
        ''' <param name="sobreCarga"></param>
        ''' <param name="conductorNL"></param>
        ''' <param name="vano"></param>
        ''' <param name="desnivel"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Function CalcularCoeficienteSeguridad(ByRef tense As Double, ByVal sobreCarga As Double, ByRef conductorNL As CConductorNL, ByVal vano As Double, ByVal desnivel As Double, ByVal b As Double) As Double
            Dim peso As Double

            ' The horizontal tension is combined with a vertical part made of half the overload
            ' over length b plus the slope term tense·|desnivel|/vano. Example: tense 1000,
            ' sobreCarga 1, b 300 and desnivel 0 give sqrt(1000² + 150²) ≈ 1011.2. vano must not
            ' be zero: with desnivel 0 that gives NaN, otherwise infinity and a coefficient of 0.
            peso = Math.Sqrt((tense) ^ 2 + ((b / 2 * sobreCarga + tense * Math.Abs(desnivel) / vano) ^ 2))

            ' The breaking load and tense must be in the same units. With the example above, a
            ' breaking load of 5000 gives about 4.94.
            Return conductorNL.GetCargaDeRotura / peso
        End Function

#End Region

        ''' <summary>
        ''' This gives False when the zone has no criteria. posZona must be a valid index into
        ''' criteriosTraccionNL.
        ''' </summary>
        Private Function ExistenCoeficientesSeguridadActivosEnZona(ByVal posZona As Integer) As Boolean
            For Each cotraccion As CCriterioTraccionNL In criteriosTraccionNL(posZona)
                If cotraccion.GetAplicarCoefSeg Then
                    Return True
                End If
            Next
            Return False
        End Function

#Region "Listado conductores"
        ''' <summary>
        ''' Indica si el conductor indicado es válido para las condiciones de cable de un canton
        ''' </summary>
        ''' <param name="condCableEnCanton"></param>
        ''' <param name="conductorNL"></param>
        ''' <param name="condicionCable"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function EsConductorValidoEnCriterioTraccion(ByRef condCableEnCanton As CCondicionesCablesEnLineaNL, ByRef conductorNL As CConductorNL, condicionCable As ETipoCondicionesCable) As Boolean

            Select Case condCableEnCanton.GetTipoCable

                Case ETipoDeCable.TODOS
                    Return True
                Case ETipoDeCable.CONDUCTOR
                    Return conductorNL.EsConductor
                Case ETipoDeCable.HILO_DE_TIERRA
                    Return conductorNL.EsHiloTierra
                Case ETipoDeCable.CONDUCTOR_CONCRETO
                    ' The match is by reference, so only the exact cable object held by the
                    ' condition matches, not an equal copy.
                    Return conductorNL Is condCableEnCanton.GetCable
                Case Else
                    ' Unknown cable types never match.
                    Return False
            End Select

        End Function
#End Region

#End Region

        ''' <summary>
        ''' Indica si el punto de cable es válido según el tipo de cable del ajuste
        ''' </summary>
        ''' <param name="ajuste"></param>
        ''' <param name="puntoCable"></param>
        ''' <param name="comprobarConductorAnterior"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function EsPuntoCableValidoSegunTipoCable(ByRef ajuste As CAjusteCargaEstructuraNL, ByRef puntoCable As CPuntoCable, ByVal comprobarConductorAnterior As Boolean) As Boolean

            Select Case ajuste.GetTipoDeCable

                Case ETipoDeCable.TODOS
                    Return True
                Case ETipoDeCable.CONDUCTOR
                    ' Type index 0 matches conductors and index 1 matches earth wires, so any
                    ' other index fails both.
                    Return puntoCable.GetIndexTipo = 0
                Case ETipoDeCable.HILO_DE_TIERRA
                    Return puntoCable.GetIndexTipo = 1
                Case ETipoDeCable.CONDUCTOR_CONCRETO
                    Try
                        ' comprobarConductorAnterior picks the conductor on the previous or the
                        ' following side of the point. An index outside ListadoConductoresEnLinea
                        ' is caught and gives False.
                        Return ajuste.Getcable Is ListadoConductoresEnLinea(If(comprobarConductorAnterior, puntoCable.GetPosConductorAnterior, puntoCable.GetPosConductorPosterior))
                    Catch ex As Exception
                        Return False
                    End Try
                Case Else
                    Return False
            End Select

        End Function

      
        ''' <summary>
        ''' This returns True only if every section has both a maximum and a minimum sag condition
        ''' with a climate. It stops at the first section that lacks one, and an empty section list
        ''' gives True.
        ''' </summary>
        Public Overrides Function VerificarCasosParticularesNLAntesDeCalcularLinea() As Boolean

            VerificarCasosParticularesNLAntesDeCalcularLinea = True
            Dim posZona As Integer = 0

            'Comprobar si en alguna zona está puesta la opción de coeficiente de seguridad y, en ese caso, tiene condición
            Dim selcondfluencia As Boolean = False
            Dim condicion As CCondicionFlechaNL

            For Each canton In listadoCantonesNL

                ' The zone comes from the first support of the section, so the whole section is
                ' checked under that zone.
                posZona = listadoApoyos(canton.GetIndexApoyoInicial).GetCatenariaDER(-2).GetIndexZona
                selcondfluencia = False

                ' When a sag list is selected, at least one entry must carry a climate, so an
                ' empty list fails. Otherwise the single climate in the display settings must be
                ' set.
                If parametrosCalculoNL.GetVisualizacionFlechasCatenariasNL(posZona).GetSelFlechaMaxima Then
                    Dim condflechas() As CCondicionFlechaNL
                    condflechas = parametrosCalculoNL.GetCondicionesFlechaMaximaNL(posZona).GetCondicionesFlecha
                    For i = 0 To condflechas.Length - 1
                        condicion = condflechas(i)
                        If Not condicion.GetCondicionDeClima Is Nothing Then
                            selcondfluencia = True
                            Exit For
                        End If
                    Next
                Else
                    If parametrosCalculoNL.GetVisualizacionFlechasCatenariasNL(posZona).GetCondicionClimaFlechaMax IsNot Nothing Then
                        selcondfluencia = True
                    Else
                        selcondfluencia = False
                    End If

                End If
                If Not selcondfluencia Then
                    Return False
                End If

                ' The flag is reset so the minimum check does not inherit the maximum result.
                selcondfluencia = False
                If parametrosCalculoNL.GetVisualizacionFlechasCatenariasNL(posZona).GetSelFlechaMinima Then
                    Dim condflechas() As CCondicionFlechaNL
                    condflechas = parametrosCalculoNL.GetCondicionesFlechaMinimaNL(posZona).GetCondicionesFlecha
                    For i = 0 To condflechas.Length - 1
                        condicion = condflechas(i)
                        If Not condicion.GetCondicionDeClima Is Nothing Then
                            selcondfluencia = True
                            Exit For
                        End If
                    Next
                Else
                    If parametrosCalculoNL.GetVisualizacionFlechasCatenariasNL(posZona).GetCondicionClimaFlechaMin IsNot Nothing Then
                        selcondfluencia = True
                    Else
                        selcondfluencia = False
                    End If

                End If
                If Not selcondfluencia Then
                    Return False
                End If


            Next

        End Function

#End Region

    End Class

#End Region

End Module
