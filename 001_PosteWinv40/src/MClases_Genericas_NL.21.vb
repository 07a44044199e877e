' Defines shared enumerations for country, cable state, cable kind, wind direction and
' load-adjustment target, where several names share one numeric value, and per-country
' configuration classes. The country classes turn nominal voltage, altitude (cota), conductor
' section and sag into clearances: to mass, between phases, horizontal and vertical. They use
' piecewise linear formulas, and several scale the result by an altitude factor once the voltage
' passes a threshold. Every class has two Clonar forms: the parameterless one builds a new
' instance and passes it to the ByRef overload, which copies fields into the given object and
' returns it. Condition lists are copied item by item, while climate condition objects end up
' shared by reference between original and clone.
Option Compare Text

Partial Public Module MClases_Genericas_NL

#Region "Clases, Punto 1.1"



#Region "Enum"
    ''' <summary>
    ''' Members without an explicit value count up from 0 in declaration order, and each alias
    ''' reuses an earlier value. When several names share one value, ToString and the debugger may
    ''' show any of them, so code must compare values, not names.
    ''' </summary>
    Public Enum EIdPais
        Espania
        Chile
        Peru
        Mejico
        Colombia
        Guatemala
        ' Otros nombres con que el código llama a los mismos países.
        ESPANA = Espania
        España = Espania
        Perú = Peru
        MEXICO = Mejico
    End Enum

    ''' <summary>
    ''' NO_DEFINIDO is the only negative member, so a test such as "&lt; 0" separates an unset cable
    ''' condition from the three real ones. CCondicionesPeru relies on that test.
    ''' </summary>
    Public Enum ETipoCondicionesCable
        INICIAL
        DESPUES_DE_FLUENCIA
        DESPUES_DE_CARGA
        ' Sin condición de cable (-1); los demás, otros nombres de las tres condiciones.
        NO_DEFINIDO = -1
        CABLE_NUEVO = INICIAL
        DESPUES_FLUENCIA = DESPUES_DE_FLUENCIA
        FLUENCIA_LENTA = DESPUES_DE_FLUENCIA
        DESPUES_TEMPORAL = DESPUES_DE_CARGA
        FIN_DE_CARGA = DESPUES_DE_CARGA
    End Enum

    Public Enum ETipoDeCable
        TODOS
        CONDUCTORES
        HILOS_TIERRA
        CABLE_ESPECIFICO_EN_LINEA
        VACIO
        ' Nombres que usan los ajustes de cargas: cable de guarda u OPGW son hilos de tierra o todos, uno concreto es el cable específico.
        CONDUCTOR = CONDUCTORES
        GUARDA = HILOS_TIERRA
        HILO_DE_TIERRA = HILOS_TIERRA
        HILO_TIERRA = HILOS_TIERRA
        OPGW = TODOS
        CADENA = TODOS
        Individual = CABLE_ESPECIFICO_EN_LINEA
        MENSAJERO = CABLE_ESPECIFICO_EN_LINEA
        CONDUCTOR_CONCRETO = CABLE_ESPECIFICO_EN_LINEA
        CABLE_ESPECIFICADO = CABLE_ESPECIFICO_EN_LINEA
    End Enum

    Public Enum ETipoDeImportacion_Wir
        SI
        US
    End Enum

    Public Enum ETipoDireccionVientoEnCriterioCarga
        PERPENDICULAR_A_TODO
        BISETRIZ
        PERPENDICULAR_VANO_ANTERIOR
        PERPENDICULAR_VANO_POSTERIOR
        PERPENDICULAR_VANO_DERIVACION
        ' Nombres que usa el cálculo de cargas para las mismas direcciones (en el orden de DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS).
        PERPENDICULAR_A_LA_CATENARIA = PERPENDICULAR_A_TODO
        HIP_AMBAS_ZONAS_SIN_ANGULO_DESVIO = PERPENDICULAR_A_TODO
        SIGUE_LA_CATENARIA_A_PARTIR_DEL_PUNTO = BISETRIZ
        CORTANTE_ENTRE_VANOS = PERPENDICULAR_VANO_ANTERIOR
        CORTANTE_OPUESTO_AL_CONDUCTOR = PERPENDICULAR_VANO_POSTERIOR
        HIP_ZONA_POSTERIOR_SIN_ANGULO_DESVIO = PERPENDICULAR_VANO_POSTERIOR
        CORTANTE_OPUESTO_AL_CONDUCTORANT = PERPENDICULAR_VANO_DERIVACION
    End Enum

    Public Enum ETipoEnAjusteCarga
        PORCENTAGE_TRACCION_HOR
        ROTURA_CONDUCTOR
        AGREGAR_CARGA_VERTICAL
        AGREGAR_CARGA_LONGITUDINAL
        AGREGAR_CARGA_TRANSVERSAL
        ' Nombres que usa el cálculo de cargas para los mismos tipos de ajuste.
        PORCENTAGE_TRACCION_VERT = AGREGAR_CARGA_VERTICAL
        IAS_T_Vertical = AGREGAR_CARGA_VERTICAL
        PORCENTAGE_TRACCION_LONG = AGREGAR_CARGA_LONGITUDINAL
        IAS_T_Longitudinal = AGREGAR_CARGA_LONGITUDINAL
        PORCENTAGE_TRACCION_TRANS = AGREGAR_CARGA_TRANSVERSAL
        IAS_T_Transversal = AGREGAR_CARGA_TRANSVERSAL
    End Enum

    Public Enum ETipoSeAplicaAEnAjusteCarga
        VANO_ANTERIOR
        VANO_POSTERIOR
        TODOS_VANOS
        VANO_MAS_TENSADO
        VANO_MENOS_TENSADO
        VANO_DERIVACION
        ' Nombres que usa el cálculo de cargas para los mismos vanos (en el orden de SE_APLICA_A_CRITERIOS_CARGAS).
        ANTERIOR = VANO_ANTERIOR
        TENSE_ANTERIOR = VANO_ANTERIOR
        PESO_ANTERIOR = VANO_ANTERIOR
        VanoAnterior = VANO_ANTERIOR
        AnterioresConductores = VANO_ANTERIOR
        CABLE_ANTERIOR = VANO_ANTERIOR
        A_ESTE_APOYO = VANO_ANTERIOR
        POSTERIOR = VANO_POSTERIOR
        TENSE_POSTERIOR = VANO_POSTERIOR
        PESO_POSTERIOR = VANO_POSTERIOR
        VanoSiguiente = VANO_POSTERIOR
        PosterioresConductores = VANO_POSTERIOR
        CABLE_POSTERIOR = VANO_POSTERIOR
        A_LA_DERECHA = VANO_POSTERIOR
        AMBAS = TODOS_VANOS
        TRANSVERSAL = TODOS_VANOS
        EN_AMBOS_VANOS = TODOS_VANOS
        CABLE_ANTERIOR_Y_POST = TODOS_VANOS
        AnterioresPosterioresConductores = TODOS_VANOS
        PorConductorTramo = TODOS_VANOS
        TENSE_TRACCION_MAXIMA = VANO_MAS_TENSADO
        MAXIMA_TRACCION_HORIZONTAL = VANO_MAS_TENSADO
        MasTensadoVanoAnteriorVanoSiguiente = VANO_MAS_TENSADO
        MasTensadoConductores = VANO_MAS_TENSADO
        AL_VANO_MAYOR_TENSADO = VANO_MAS_TENSADO
        SOBRE_CABLE_MAS_TENSADO_CON_ANGULO = VANO_MAS_TENSADO
        TENSE_TRACCION_MINIMA = VANO_MENOS_TENSADO
        MINIMA_TRACCION_HORIZONTAL = VANO_MENOS_TENSADO
        MenosTensadoVanoAnteriorVanoSiguiente = VANO_MENOS_TENSADO
        MenosTensadoConductores = VANO_MENOS_TENSADO
        AL_VANO_MENOR_TENSADO = VANO_MENOS_TENSADO
        SOBRE_CABLE_MENOS_TENSADO_SIN_ANGULO = VANO_MENOS_TENSADO
        DERIVACION = VANO_DERIVACION
        VanoDerivada = VANO_DERIVACION
        DerivacionConductores = VANO_DERIVACION
        A_LA_DERIVACION = VANO_DERIVACION
        CABLE_DERIVACION = VANO_DERIVACION
    End Enum

    Public Enum ETiposDeTense
        PORCENTAJE_CARGA_ROTURA
        MAXIMA_TENSION
        MAXIMA_CTE_CATENARIA
    End Enum

    Public Enum ETiposVanosPuntosCables
        NINGUN_VANO
        VANO_ANTERIOR
        VANO_POSTERIOR
        VANO_DERIVACION
        ' Nombres que usa el cálculo de roturas para los mismos vanos.
        MAYOR_ANTERIOR = VANO_ANTERIOR
        MAYOR_POSTERIOR = VANO_POSTERIOR
        MAYOR_DERIVACION = VANO_DERIVACION
    End Enum

    Public Enum TipoExportacion
        JSON
        XML
        CSV
        TXT
        XLSX
        DOC
        PNG
        PDF
        PPT
        SQL
    End Enum
#End Region

    ''' <summary>
    ''' Pairs a set of cable conditions with a flag telling whether they were chosen with a safety
    ''' coefficient applied.
    ''' </summary>
    Public Structure CondicionMasDesfavorable
        Public condiciones As CCondicionesCablesEnLineaNL
        Public esConCoeficienteSeguridad As Boolean
    End Structure


    Partial Public Class CConfigEspania


#Region "Variables"


#End Region

#Region "Metodos"

        Public Function GetEsLineaCatEspecial() As Boolean
            Return esLineaCatEspecial
        End Function

#Region "Copy"
        ''' <summary>
        ''' Copies only the special-category flag into the supplied object and returns that same
        ''' object, so the caller's instance is both filled and returned.
        ''' </summary>
        Public Function Clonar(ByRef clon As CConfigEspania) As CConfigEspania
            clon.esLineaCatEspecial = Me.esLineaCatEspecial
            Return clon
        End Function

        Public Function Clonar() As CConfigEspania
            Return Me.Clonar(New CConfigEspania)
        End Function

#End Region


#End Region


    End Class

    <Serializable()> _
        Public Class CConfigChile

#Region "Clases, PNL-41"
        ''' <summary>
        ''' Pairs one climate condition with the cable state to use for it; a list of these is held
        ''' by CConfigChile.
        ''' </summary>
        <Serializable()> Public Class COtrasCondicionesChile
            Public condClima As CCondicionClimaNL
            Public condCable As ETipoCondicionesCable

            Public Sub New()
                Me.Resetear()
            End Sub

            ''' <summary>
            ''' Puts the entry back to no climate and the INICIAL cable state; the constructor calls
            ''' this to set the same defaults.
            ''' </summary>
            Public Sub Resetear()
                condClima = Nothing
                condCable = ETipoCondicionesCable.INICIAL
            End Sub

#Region "Copy"
            ''' <summary>
            ''' The cable state is copied by value, but condClima is a reference type, so the clone
            ''' points at the same climate object as the original.
            ''' </summary>
            Public Function Clonar(ByRef clon As COtrasCondicionesChile) As COtrasCondicionesChile
                clon.condCable = Me.condCable
                clon.condClima = Me.condClima
                Return clon
            End Function

            Public Function Clonar() As COtrasCondicionesChile
                Return Me.Clonar(New COtrasCondicionesChile)
            End Function
#End Region
        End Class
#End Region

#Region "Variables"

        Private esCondicionSegunReglamento As Boolean
        Private condClimaSegunReglamento As New CCondicionClimaNL
        Private condCable As ETipoCondicionesCable

        Private otrasCondiciones As List(Of COtrasCondicionesChile)


#End Region


#Region "Metodos"


        ''' <summary>
        ''' Defaults to using the regulation condition, whose climate object gets temperature 30,
        ''' and starts with an empty list of extra conditions.
        ''' </summary>
        Public Sub New()

            Me.esCondicionSegunReglamento = True
            condClimaSegunReglamento.SetTemperatura(30)
            Me.otrasCondiciones = New List(Of COtrasCondicionesChile)

        End Sub

        ''' <summary>
        ''' Resets each existing entry in place rather than removing it, so the list keeps its count
        ''' and only the contents return to defaults.
        ''' </summary>
        Public Sub ResetearOtrasCondiciones()
            For Each cond As COtrasCondicionesChile In Me.otrasCondiciones
                cond.Resetear()
            Next
        End Sub

#Region "EsCondicionSegunReglamento"
        Public Sub SetEsCondicionSegunReglamento(ByRef esCondicionSegunReglamento As Boolean)
            Me.esCondicionSegunReglamento = esCondicionSegunReglamento
        End Sub

        Public Function GetEsCondicionSegunReglamento() As Boolean
            Return esCondicionSegunReglamento
        End Function
#End Region


#Region "CondClimaSegunReglamento"
        Public Sub SetCondClimaSegunReglamento(ByRef condClimaSegunReglamento As CCondicionClimaNL)
            Me.condClimaSegunReglamento = condClimaSegunReglamento
        End Sub

        Public Function GetCondClimaSegunReglamento() As CCondicionClimaNL
            Return condClimaSegunReglamento
        End Function
#End Region


#Region "OtrasCondiciones"
        ''' <summary>
        ''' Returns the live list, not a copy; callers that add or remove entries change this
        ''' configuration directly.
        ''' </summary>
        Public Function GetOtrasCondiciones() As List(Of COtrasCondicionesChile)
            Return Me.otrasCondiciones
        End Function
#End Region


#Region "CondCable"
        Public Sub SetCondicionCable(ByRef condCable As ETipoCondicionesCable)
            Me.condCable = condCable
        End Sub

        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return Me.condCable
        End Function
#End Region

        ''' <summary>
        ''' Grows linearly from 8 by 0.6 per unit of voltage above 10, then divides by 100. The
        ''' voltage first passes through MaxDouble with 10. Example: a voltage of 66 that MaxDouble
        ''' leaves at 66 gives (8 + 0.6 × 56) / 100 = 0.416.
        ''' </summary>
        Public Function CalcularDistanciaMinimaAMasa(ByVal tensionNominal As Double) As Double
            Dim df As Double
            df = (8 + 0.6 * (MaxDouble(tensionNominal, 10) - 10)) / 100
            Return df
        End Function

        ''' <summary>
        ''' The sag coefficient n depends on the section: 0.36 up to 33 and 0.6 above it. The square
        ''' root of the sag, voltage/130 and half of L are then added. Example: section 50, sag 4,
        ''' voltage 66, L 1 gives 0.6 × 2 + 0.5077 + 0.5 ≈ 2.208.
        ''' </summary>
        Public Function CalcularDistanciaEntreFases(ByVal seccion As Double, ByVal flecha As Double, ByVal tensionNominal As Double, ByVal L As Double) As Double
            Dim df As Double
            Dim n As Double
            If seccion <= 33 Then
                n = 0.36
            Else
                n = 0.6
            End If
            df = n * Math.Sqrt(flecha) + tensionNominal / 130 + 0.5 * L
            Return df
        End Function

#Region "Copy"
        ''' <summary>
        ''' The climate condition is shared by reference. The extra conditions are deep-copied: the
        ''' clone's list is cleared first, so entries from its previous state never mix with the
        ''' copied ones.
        ''' </summary>
        Public Function Clonar(ByRef clon As CConfigChile) As CConfigChile
            clon.esCondicionSegunReglamento = esCondicionSegunReglamento
            clon.condCable = Me.condCable
            clon.condClimaSegunReglamento = Me.condClimaSegunReglamento
            ' Guards the For Each below, which walks this instance's list and would fail on
            ' Nothing.
            If otrasCondiciones Is Nothing Then
                otrasCondiciones = New List(Of COtrasCondicionesChile)
            End If

            clon.otrasCondiciones.Clear()
            For Each condicion As COtrasCondicionesChile In Me.otrasCondiciones
                clon.otrasCondiciones.Add(condicion.Clonar)
            Next
            Return clon
        End Function

        Public Function Clonar() As CConfigChile
            Return Me.Clonar(New CConfigChile)
        End Function

#End Region



#End Region


    End Class

    <Serializable()> _
    Public Class CConfigMejico

#Region "Variables"


#End Region

#Region "Metodos"

        ''' <summary>
        ''' Returns 1 unless altitude is above 1000 and voltage above 50. Otherwise it returns 1 +
        ''' 0.03 × (whole 300-unit steps above 1000, plus one). Example: altitude 1650, voltage 115
        ''' gives truncate(650/300) = 2, so (2 + 1) × 0.03 + 1 = 1.09. Altitude exactly 1000 still
        ''' gives 1.
        ''' </summary>
        Private Function GetIncrementoDistancia(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim siCalcularIncremento As Boolean = (cota > 1000) AndAlso (tensionNominal > 50)
            If siCalcularIncremento Then
                Return (Math.Truncate((cota - 1000) / 300) + 1) * 0.03 + 1
            Else
                Return 1
            End If
        End Function

        ''' <summary>
        ''' Three voltage bands: below 8.7 a fixed 125, from 8.7 to 50 inclusive 125 + 5 per unit
        ''' above 8.7, and above 50 330 + 5 per unit above 50. The result is divided by 1000 and
        ''' scaled by the altitude factor. Example: voltage 115 at altitude 1650 gives 655 / 1000 ×
        ''' 1.09 ≈ 0.714.
        ''' </summary>
        Public Function CalcularDistanciaMinimaAMasa(ByVal cota As Double, ByVal tensionNominal As Double) As Double
            Dim df As Double = 0
            Select Case tensionNominal
                Case Is < 8.7
                    df = 125
                Case 8.7 To 50
                    df = 125 + 5 * (tensionNominal - 8.7)
                Case Else
                    df = 330 + 5 * (tensionNominal - 50)
            End Select

            Return df / 1000 * GetIncrementoDistancia(cota, tensionNominal)
        End Function

        ''' <summary>
        ''' Same band layout as the mass distance but with base 300/725 and slope 10. Example:
        ''' voltage 23 at altitude 500 gives (300 + 10 × 14.3) / 1000 × 1 = 0.443.
        ''' </summary>
        Private Function GetSeparacionHorizontalValor1(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim df As Double
            Select Case tensionNominal
                Case Is < 8.7
                    df = 300
                Case 8.7 To 50
                    df = 300 + 10 * (tensionNominal - 8.7)
                Case Else
                    df = 725 + 10 * (tensionNominal - 50)
            End Select
            Return (df / 1000) * GetIncrementoDistancia(cota, tensionNominal)
        End Function

        ''' <summary>
        ''' Sag-based alternative whose formula switches at a section of 33.6. Example: section 50,
        ''' voltage 23, sag 2 gives 7.62 × 23 + 8 × √4.24 ≈ 191.7, then /1000 ≈ 0.192 before the
        ''' altitude factor.
        ''' </summary>
        Private Function GetSeparacionHorizontalValor2(ByVal cota As Double, ByVal seccion As Double, ByVal tensionNominal As Double, ByVal flecha As Double)
            Dim df As Double
            If seccion < 33.6 Then
                df = 7.62 * tensionNominal + 7 * Math.Sqrt(8.5 * flecha - 5080)
            Else
                df = 7.62 * tensionNominal + 8 * Math.Sqrt(2.12 * flecha)
            End If
            Return (df / 1000) * GetIncrementoDistancia(cota, tensionNominal)
        End Function


        ''' <summary>
        ''' Takes whichever of the two formulas MaxDouble selects, using the support's altitude and
        ''' the conductor's section. For suspension supports it adds CalcularL × sin 30°, which is
        ''' half of that length; a length of 1.2 adds 0.6.
        ''' </summary>
        Public Function GetSeparacionHorizontal(ByRef apoyo As CApoyo, ByVal tensionNominal As Double, ByRef conductorNL As CConductorNL, ByVal flecha As Double, ByVal esDeSuspension As Boolean)
            Dim df As Double
            df = GetSeparacionHorizontalValor1(apoyo.GetCota, tensionNominal)
            df = MaxDouble(df, GetSeparacionHorizontalValor2(apoyo.GetCota, conductorNL.GetSeccion, tensionNominal, flecha))

            If esDeSuspension Then
                df += apoyo.CalcularL(conductorNL) * Math.Sin(30 * Math.PI / 180)
            End If

            Return df
        End Function


        ''' <summary>
        ''' From 8.7 upward both remaining branches give 1; only below 8.7 is it 0.4. Above 50,
        ''' 1/100 per unit is added before the altitude factor. Example: voltage 115 gives 1 + 0.65
        ''' = 1.65.
        ''' </summary>
        Public Function GetSeparacionVertical(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim df As Double
            Select Case tensionNominal
                Case Is < 8.7 : df = 0.4
                Case 8.7 To 15 : df = 1
                Case Else
                    df = 1
            End Select
            If tensionNominal > 50 Then df += (tensionNominal - 50) / 100
            Return df * GetIncrementoDistancia(cota, tensionNominal)
        End Function


#Region "Copy"
        ''' <summary>
        ''' CConfigMejico declares no fields, so there is nothing to copy and the supplied object is
        ''' returned unchanged.
        ''' </summary>
        Public Function Clonar(ByRef clon As CConfigMejico) As CConfigMejico
            Return clon
        End Function

        Public Function Clonar() As CConfigMejico
            Return Me.Clonar(New CConfigMejico)
        End Function

#End Region


#End Region


    End Class

    <Serializable()> _
    Public Class CConfigColombia

#Region "Variables"


#End Region

#Region "Metodos"

        ''' <summary>
        ''' Ignores voltage and reads the mass distance from the first (index 0) deviation-angle
        ''' chain entry of the general calculation parameters. Its value therefore changes whenever
        ''' that global configuration does.
        ''' </summary>
        Public Function CalcularDistanciaMinimaAMasa()
            Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAnguloDesvioCadenaNL(0).GetDistMinAMasa
        End Function

        ''' <summary>
        ''' Same step formula as the other countries' altitude factor, but it only applies above a
        ''' voltage of 57.5 instead of 50.
        ''' </summary>
        Private Function GetIncrementoDistancia(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim siCalcularIncremento As Boolean = (cota > 1000) AndAlso (tensionNominal > 57.5)
            If siCalcularIncremento Then
                Return (Math.Truncate((cota - 1000) / 300) + 1) * 0.03 + 1
            Else
                Return 1
            End If
        End Function

        ''' <summary>
        ''' Piecewise linear in voltage with slope 1/100. Example: voltage 34.5 falls in the middle
        ''' band, giving (30 + 25.8) / 100 = 0.558, then the altitude factor.
        ''' </summary>
        Public Function GetSeparacionHorizontal(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim df As Double

            Select Case tensionNominal
                Case Is < 8.7
                    df = 0.3
                Case 8.7 To 50
                    df = (30 + tensionNominal - 8.7) / 100
                Case Else
                    df = (71.5 + tensionNominal - 50) / 100
            End Select
            Return df * GetIncrementoDistancia(cota, tensionNominal)
        End Function

        ''' <summary>
        ''' Both branches add 0.01 per unit of voltage relative to 7.6, so below 7.6 the value drops
        ''' under 0.4. Example: 4.16 gives 0.4 − 0.0344 = 0.3656, and 13.2 gives 0.6 + 0.056 =
        ''' 0.656.
        ''' </summary>
        Public Function GetSeparacionVertical(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim df As Double
            Select Case tensionNominal
                Case Is < 7.6
                    df = 0.4 + 0.01 * (tensionNominal - 7.6)
                Case Else
                    df = 0.6 + 0.01 * (tensionNominal - 7.6)
            End Select
            Return df * GetIncrementoDistancia(cota, tensionNominal)
        End Function

#Region "Copy"
        Public Function Clonar(ByRef clon As CConfigColombia) As CConfigColombia
            Return clon
        End Function

        Public Function Clonar() As CConfigColombia
            Return Me.Clonar(New CConfigColombia)
        End Function

#End Region


#End Region


    End Class

    <Serializable()> _
    Public Class CConfigPeru


#Region "Clases, PNL-48"
        ''' <summary>
        ''' Per-zone settings: whether the horizontal BC-grade formula applies, and two optional
        ''' pairs (upper/lower) of climate and cable conditions used for vertical distance checks.
        ''' </summary>
        <Serializable()> _
        Public Class CCondicionesPeru

#Region "Variables"

            Public aplicarGradoBC As Boolean
            Public condClimaGradoBC As CCondicionClimaNL
            Public condCableGradoBC As ETipoCondicionesCable
            Public condClimaDistVertCondSup1 As CCondicionClimaNL
            Public condClimaDistVertCondSup2 As CCondicionClimaNL
            Public condClimaDistVertCondInf1 As CCondicionClimaNL
            Public condClimaDistVertCondInf2 As CCondicionClimaNL
            Public condCableDistVertCondSup1 As ETipoCondicionesCable
            Public condCableDistVertCondSup2 As ETipoCondicionesCable
            Public condCableDistVertCondInf1 As ETipoCondicionesCable
            Public condCableDistVertCondInf2 As ETipoCondicionesCable

#End Region


#Region "Metodos"

            ''' <summary>
            ''' The four vertical-distance cable states start at -1, the NO_DEFINIDO value, so
            ''' ExisteCondicion1/2 report them as missing until set. Their climate fields start as
            ''' Nothing.
            ''' </summary>
            Public Sub New()
                Me.aplicarGradoBC = False
                Me.condCableGradoBC = ETipoCondicionesCable.INICIAL
                Me.condCableDistVertCondSup1 = -1
                Me.condCableDistVertCondSup2 = -1
                Me.condCableDistVertCondInf1 = -1
                Me.condCableDistVertCondInf2 = -1
            End Sub

#Region "Copy"
            ''' <summary>
            ''' Every field is copied; the climate conditions are shared by reference with the
            ''' original.
            ''' </summary>
            Public Function Clonar(ByRef clon As CCondicionesPeru) As CCondicionesPeru
                clon.aplicarGradoBC = Me.aplicarGradoBC
                clon.condCableGradoBC = Me.condCableGradoBC
                clon.condClimaGradoBC = Me.condClimaGradoBC
                clon.condClimaDistVertCondSup1 = Me.condClimaDistVertCondSup1
                clon.condClimaDistVertCondSup2 = Me.condClimaDistVertCondSup2
                clon.condClimaDistVertCondInf1 = Me.condClimaDistVertCondInf1
                clon.condClimaDistVertCondInf2 = Me.condClimaDistVertCondInf2
                clon.condCableDistVertCondSup1 = Me.condCableDistVertCondSup1
                clon.condCableDistVertCondSup2 = Me.condCableDistVertCondSup2
                clon.condCableDistVertCondInf1 = Me.condCableDistVertCondInf1
                clon.condCableDistVertCondInf2 = Me.condCableDistVertCondInf2
                Return clon
            End Function

            Public Function Clonar() As CCondicionesPeru
                Return Me.Clonar(New CCondicionesPeru)
            End Function

#End Region


#End Region
        End Class
#End Region

#Region "Variables"

        Private condiciones As List(Of CCondicionesPeru)

#End Region

#Region "Metodos"

        Public Sub New()
            Me.condiciones = New List(Of CCondicionesPeru)
        End Sub

        Public Function GetCondiciones() As List(Of CCondicionesPeru)
            Return condiciones
        End Function

        ''' <summary>
        ''' True only when both climate conditions of pair 1 are set and both cable states are
        ''' non-negative. indexZona must be a valid list index, otherwise the List indexer throws.
        ''' </summary>
        Public Function ExisteCondicion1(ByVal indexZona As Integer)
            With Me.condiciones(indexZona)
                Return Not (.condClimaDistVertCondInf1 Is Nothing OrElse .condClimaDistVertCondSup1 Is Nothing OrElse .condCableDistVertCondInf1 < 0 OrElse .condCableDistVertCondSup1 < 0)
            End With
        End Function

        ''' <summary>
        ''' Same check as ExisteCondicion1 applied to the pair-2 fields.
        ''' </summary>
        Public Function ExisteCondicion2(ByVal indexZona As Integer)
            With Me.condiciones(indexZona)
                Return Not (.condClimaDistVertCondInf2 Is Nothing OrElse .condClimaDistVertCondSup2 Is Nothing OrElse .condCableDistVertCondInf2 < 0 OrElse .condCableDistVertCondSup2 < 0)
            End With
        End Function

        ''' <summary>
        ''' No lower band: 125 + 5 per unit above 11 up to 50 inclusive, then 330 + 5 per unit above
        ''' 50, divided by 1000 with no altitude factor. Example: 33 gives 0.235, 138 gives 0.77.
        ''' </summary>
        Public Function CalcularDistanciaMinimaAMasa(ByVal tensionNominal As Double) As Double
            Dim df As Double = 0
            Select Case tensionNominal
                Case Is <= 50
                    df = 125 + 5 * (tensionNominal - 11)
                Case Else
                    df = 330 + 5 * (tensionNominal - 50)
            End Select
            Return df / 1000
        End Function

        ''' <summary>
        ''' Unlike the other countries, this returns 0 when no correction applies, so callers decide
        ''' how to combine it. The horizontal formula lifts it to at least 1 through MaxDouble,
        ''' while the vertical formula adds it as a term.
        ''' </summary>
        Private Function GetIncrementoDistancia(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim siCalcularIncremento As Boolean = (cota > 1000) AndAlso (tensionNominal > 50)
            If siCalcularIncremento Then
                Return (Math.Truncate((cota - 1000) / 300) + 1) * 0.03 + 1
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' 400 up to a voltage of 11, then 10 more per unit. Example: voltage 60 at altitude 2000
        ''' gives 890, and a factor of (3 + 1) × 0.03 + 1 = 1.12, for 0.89 × 1.12 ≈ 0.997.
        ''' </summary>
        Private Function GetDistanciaHorValor1(ByVal tensionNominal As Double, ByVal cota As Double) As Double
            Dim df As Double
            Select Case tensionNominal
                Case Is <= 11
                    df = 400
                Case Else
                    df = 400 + (tensionNominal - 11) * 10
            End Select
            Return (df / 1000) * MaxDouble(1, GetIncrementoDistancia(cota, tensionNominal))
        End Function

        ''' <summary>
        ''' Contributes only when the zone applies the BC grade; otherwise 0, so the maximum taken
        ''' by the caller falls back to the first formula. The sag is multiplied by 1000 inside.
        ''' Example: section 50, voltage 60, sag 3 gives 456 + 8 × √6360 ≈ 1094, so about 1.094.
        ''' </summary>
        Private Function GetDistanciaHorValor2(ByVal indexZona As Integer, ByVal tensionNominal As Double, ByVal seccion As Double, ByVal flecha As Double) As Double
            If condiciones(indexZona).aplicarGradoBC Then
                Dim df As Double
                If seccion < 35 Then
                    df = 7.6 * tensionNominal + 20.4 * Math.Sqrt(flecha * 1000 - 610)
                Else
                    df = 7.6 * tensionNominal + 8 * Math.Sqrt(2.12 * flecha * 1000)
                End If
                Return df / 1000
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' indexZona selects the zone whose BC-grade flag drives the second formula. incDistancia
        ''' is added after the maximum is taken.
        ''' </summary>
        Public Function CalcularDistanciaHorizontal(ByVal indexZona As Integer, ByVal tensionNominal As Double, ByVal cota As Double, ByVal flecha As Double, ByVal seccion As Double, ByVal incDistancia As Double) As Double
            Dim df As Double
            df = GetDistanciaHorValor1(tensionNominal, cota)
            df = MaxDouble(df, GetDistanciaHorValor2(indexZona, tensionNominal, seccion, flecha))
            Return df + incDistancia
        End Function

        ''' <summary>
        ''' Example: voltage 60 at altitude 500 gives 1.2 + 0.49 = 1.69, plus 0 from the altitude
        ''' term, plus incrementoEnFlechas. Above altitude 1000 and voltage 50 the whole factor (at
        ''' least 1.03) is added instead.
        ''' </summary>
        Public Function CalcularDistanciaVertical(ByVal tensionNominal As Double, ByVal cota As Double, ByVal incrementoEnFlechas As Double)
            Dim df As Double
            df = 1.2 + 0.01 * (tensionNominal - 11)
            df += GetIncrementoDistancia(cota, tensionNominal)
            Return df + incrementoEnFlechas
        End Function

#Region "Copy"
        ''' <summary>
        ''' Clears the clone's zone list and appends a copy of each zone, so zone indices line up
        ''' between original and clone.
        ''' </summary>
        Public Function Clonar(ByRef clon As CConfigPeru) As CConfigPeru
            If Me.condiciones Is Nothing Then
                Me.condiciones = New List(Of CCondicionesPeru)
            End If

            clon.condiciones.Clear()
            For Each cond As CCondicionesPeru In condiciones
                clon.condiciones.Add(cond.Clonar)
            Next
            Return clon
        End Function

        Public Function Clonar() As CConfigPeru
            Return Me.Clonar(New CConfigPeru)
        End Function

#End Region


#End Region
    End Class

    <Serializable()> _
    Public Class CConfigGuatemala


#Region "Variables"


#End Region

#Region "Metodos"

        ''' <summary>
        ''' Same band shape as Peru but in hundredths with base 12.5 at 8.7. Example: voltage 13.8
        ''' gives 12.5 + 2.55 = 15.05, then /100 = 0.1505.
        ''' </summary>
        Public Function CalcularDistanciaMinimaAMasa(ByVal tensionNominal As Double) As Double
            Dim df As Double = 0
            Select Case tensionNominal
                Case Is <= 50
                    df = 12.5 + 0.5 * (tensionNominal - 8.7)
                Case Else
                    df = 33 + 0.5 * (tensionNominal - 50)
            End Select
            Return df / 100
        End Function

        ''' <summary>
        ''' Used only by the vertical distance here; the horizontal distance gets no altitude
        ''' correction.
        ''' </summary>
        Private Function GetIncrementoDistanciaVertical(ByVal cota As Double, ByVal tensionNominal As Double)
            Dim siCalcularIncremento As Boolean = (cota > 1000) AndAlso (tensionNominal > 50)
            If siCalcularIncremento Then
                Return (Math.Truncate((cota - 1000) / 300) + 1) * 0.03 + 1
            Else
                Return 1
            End If
        End Function

        ''' <summary>
        ''' Takes the larger, by MaxDouble, of a voltage-band value and a sag formula scaled by
        ''' 1/10. The sag is used as given, not multiplied by 1000. Example: voltage 13.8, section
        ''' 50, sag 2 gives 35.1 versus about 12.1, so 35.1 / 100 = 0.351.
        ''' </summary>
        Public Function GetDistanciaHorizontal(ByVal tensionNominal As Double, ByVal flecha As Double, ByVal seccion As Double) As Double
            Dim df As Double
            If tensionNominal <= 50 Then
                df = 30 + (tensionNominal - 8.7)
            Else
                df = 72.5 + (tensionNominal - 50)
            End If
            If seccion < 33.6 Then
                df = MaxDouble(df, (7.6 * tensionNominal + 20.4 * Math.Sqrt(flecha - 610)) / 10)
            Else
                df = MaxDouble(df, (7.6 * tensionNominal + 8 * Math.Sqrt(2.12 * flecha)) / 10)
            End If
            Return df / 100
        End Function

        ''' <summary>
        ''' Base 1 up to a voltage of 22 and 0.41 above it, each adding 0.01 per unit above 8.7.
        ''' Example: 34.5 gives 0.41 + 0.258 = 0.668 before the altitude factor.
        ''' </summary>
        Public Function GetDistanciaVertical(ByVal tensionNominal As Double, ByVal cota As Double)
            Dim df As Double
            If tensionNominal <= 22 Then
                df = 1 + 0.01 * (tensionNominal - 8.7)
            Else
                df = 0.41 + 0.01 * (tensionNominal - 8.7)
            End If

            Return df * GetIncrementoDistanciaVertical(cota, tensionNominal)
        End Function

#Region "Copy"
        Public Function Clonar(ByRef clon As CConfigGuatemala) As CConfigGuatemala
            Return clon
        End Function

        Public Function Clonar() As CConfigGuatemala
            Return Me.Clonar(New CConfigGuatemala)
        End Function

#End Region


#End Region
    End Class

#Region "Clases, PNL-52"
    ''' <summary>
    ''' Holds the climate and cable condition used for the plan deviation-angle check; a new
    ''' instance starts with no climate and the default (first) cable state.
    ''' </summary>
    <Serializable()> _
    Public Class CCondAnguloDesvioPlantaNL

#Region "Variables"

        Private condicionClima As CCondicionClimaNL
        Private condicionCable As ETipoCondicionesCable

#End Region

#Region "Metodos"

#Region "CondicionClima"
        Public Function GetCondicionDeClima() As CCondicionClimaNL
            Return Me.condicionClima
        End Function


        Public Sub SetCondicionClima(ByRef condicionClima As CCondicionClimaNL)
            Me.condicionClima = condicionClima
        End Sub


#End Region

#Region "CondicionCable"
        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condicionCable
        End Function

        Public Sub SetCondicionCable(ByRef condicionCable As ETipoCondicionesCable)
            Me.condicionCable = condicionCable
        End Sub
#End Region

        ''' <summary>
        ''' Returns both fields to the same state as a freshly built instance.
        ''' </summary>
        Public Sub Resetear()
            Me.condicionClima = Nothing
            Me.condicionCable = ETipoCondicionesCable.INICIAL
        End Sub

#Region "Copy"
        ''' <summary>
        ''' The climate condition is shared by reference between the original and the clone.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondAnguloDesvioPlantaNL) As CCondAnguloDesvioPlantaNL
            clon.condicionClima = Me.condicionClima
            clon.condicionCable = Me.condicionCable
            Return clon
        End Function

        Public Function Clonar() As CCondAnguloDesvioPlantaNL
            Return Me.Clonar(New CCondAnguloDesvioPlantaNL)
        End Function

#End Region


#End Region


    End Class
#End Region

#End Region

End Module
