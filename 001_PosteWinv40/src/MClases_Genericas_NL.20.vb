' Defines serializable data holders: a canton bounded by two support indices with a regulation
' span, per-conductor availability flags and per-cable conditions; load adjustments and structural
' load cases; single sag conditions and a fixed-size set of them; sag display choices; string
' deviation angle settings; and per-country distance configurations. Each class keeps private
' fields behind Get/Set pairs and offers two Clonar overloads: the parameterless one builds a
' fresh instance and passes it to the overload that fills a given target. How deep a copy goes
' depends on the class. Nested canton conditions, load adjustments, sag conditions and country
' configs are cloned, while climate conditions, conductors and tower types are shared by reference
' between source and copy. List and array getters return the live collections, so callers edit an
' object's contents through them.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas_NL

Partial Public Module MClases_Genericas_NL

    Partial Public Class CCondicionesCablesEnLineaNL
        ''' <summary>
        ''' Adds the parameterless form by handing a brand-new instance to the Clonar overload that
        ''' takes a target, so the copy logic stays in that overload alone.
        ''' </summary>
        Public Overloads Function Clonar() As CCondicionesCablesEnLineaNL
            Return Clonar(New CCondicionesCablesEnLineaNL)
        End Function
    End Class

    ''' <summary>
    ''' Serializable, so all private fields below, including the conditions list and the
    ''' availability array, are part of the serialized state.
    ''' </summary>
    <Serializable()>
    Public Class CCantonNL

        ''' <summary>
        ''' Index of the support where the canton starts; GetIndexApoyoInicial/SetIndexApoyoInicial
        ''' read and write it with no check against posApoyoFinal.
        ''' </summary>
        Private posApoyoInicial As Int32
        ''' <summary>
        ''' Index of the support where the canton ends; like the start index, it is stored exactly
        ''' as given.
        ''' </summary>
        Private posApoyoFinal As Int32
        Private vanoRegulacion As Double
        ''' <summary>
        ''' Created empty by both constructors, but SetListadoCondicionesCablesEnLinea can swap in a
        ''' list owned by the caller.
        ''' </summary>
        Private listadoCondicionesCablesEnLinea As List(Of CCondicionesCablesEnLineaNL)
        ''' <summary>
        ''' One flag per conductor, indexed like
        ''' MConfiguracionEjecutable.General.GetListadoConductoresEnLinea. Only the three-argument
        ''' constructor and RedimensionarCablesDisponibles create this array; the parameterless
        ''' constructor leaves it as Nothing.
        ''' </summary>
        Private cablesDisponibles() As Boolean

        ''' <summary>
        ''' Leaves both indices at 0, the span at 0.0 and the availability array unset; Clonar()
        ''' uses this constructor and then fills every field from the source.
        ''' </summary>
        Public Sub New()
            listadoCondicionesCablesEnLinea = New List(Of CCondicionesCablesEnLineaNL)
        End Sub

        Public Sub New(posApoyoInicial As Int32, posApoyoFinal As Int32, vanoRegulacion As Double)
            ' configuración de cantones predefinida funcionando coordinadamente con el optimizador
            listadoCondicionesCablesEnLinea = New List(Of CCondicionesCablesEnLineaNL)
            Me.posApoyoInicial = posApoyoInicial
            Me.posApoyoFinal = posApoyoFinal
            Me.vanoRegulacion = vanoRegulacion
            ' ReDim takes an upper bound, so subtracting one makes the length equal the conductor
            ' count: with 3 conductors the flags are indices 0 to 2, all set True by the loop.
            ' With no conductors the bound is -1 and the array is empty.
            ReDim cablesDisponibles(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count - 1)
            For i = 0 To cablesDisponibles.Length - 1
                cablesDisponibles(i) = True
            Next
        End Sub

        ''' <summary>
        ''' Stores the caller's list itself, not a copy, so later changes through either reference
        ''' show up in both. ByRef only lets this method reassign the caller's variable, which it
        ''' does not do.
        ''' </summary>
        Public Sub SetListadoCondicionesCablesEnLinea(ByRef listadoCondicionesCablesEnLinea As List(Of CCondicionesCablesEnLineaNL))
            Me.listadoCondicionesCablesEnLinea = listadoCondicionesCablesEnLinea
        End Sub

        Public Function GetIndexApoyoInicial() As Int32
            Return posApoyoInicial
        End Function

        Public Sub SetIndexApoyoInicial(posApoyoInicial As Int32)
            Me.posApoyoInicial = posApoyoInicial
        End Sub

        Public Function GetIndexApoyoFinal() As Int32
            Return posApoyoFinal
        End Function

        Public Sub SetIndexApoyoFinal(posApoyoFinal As Int32)
            Me.posApoyoFinal = posApoyoFinal
        End Sub

        ''' <summary>
        ''' Returns the live list; adding or removing conditions through it changes this canton
        ''' directly.
        ''' </summary>
        Public Function GetListadoCondicionesCablesEnLinea() As List(Of CCondicionesCablesEnLineaNL)
            Return listadoCondicionesCablesEnLinea
        End Function

        ''' <summary>
        ''' Returns the array itself, so setting a flag through the result changes this canton's
        ''' availability.
        ''' </summary>
        Public Function GetConductoresDisponibles() As Boolean()
            Return cablesDisponibles
        End Function

        Public Function GetVanoRegulacion() As Double
            Return vanoRegulacion
        End Function

        Public Sub SetVanoRegulacion(vanoRegulacion As Double)
            Me.vanoRegulacion = vanoRegulacion
        End Sub

        ''' <summary>
        ''' The argument is the new upper bound, not the length: longitud 4 gives 5 flags. Preserve
        ''' keeps the existing values, and any added slots start as False, unlike the constructor,
        ''' which sets every slot True.
        ''' </summary>
        Public Sub RedimensionarCablesDisponibles(longitud As Integer)
            ReDim Preserve cablesDisponibles(longitud)
        End Sub

        ''' <summary>
        ''' Copies the indices and span, gives each cable condition its own clone, and gives the
        ''' target a separate copy of the availability flags, so editing the copy never reaches the
        ''' source. The source must already hold its availability array, because its Length is read.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCantonNL) As CCantonNL
            clon.posApoyoInicial = posApoyoInicial
            clon.posApoyoFinal = posApoyoFinal
            clon.vanoRegulacion = vanoRegulacion
            ' Appends to the target's list without clearing it, so a target that already has
            ' conditions ends up holding both the old conditions and the copied ones.
            For i = 0 To listadoCondicionesCablesEnLinea.Count - 1
                clon.listadoCondicionesCablesEnLinea.Add(listadoCondicionesCablesEnLinea(i).Clonar(New CCondicionesCablesEnLineaNL))
            Next
            ReDim clon.cablesDisponibles(cablesDisponibles.Length - 1)
            ' Array Clone returns a new Boolean array with the same values, and it replaces the
            ' array allocated just above. As a result the two cantons share no flag storage.
            clon.cablesDisponibles = cablesDisponibles.Clone
            Return clon
        End Function

        Public Function Clonar() As CCantonNL
            ' The fresh target starts with an empty list, so the append loop yields exactly the
            ' source's conditions.
            Return Clonar(New CCantonNL)
        End Function

    End Class


    <Serializable()>
    Public Class CAjusteCargaEstructuraNL

        ''' <summary>
        ''' Clonar copies this reference, so a cloned adjustment points at the same conductor object
        ''' as the original.
        ''' </summary>
        Private cable As CConductorNL
        Private tipoDeCable As MClases_Genericas_NL.ETipoDeCable
        Private seAplicaA As ETipoSeAplicaAEnAjusteCarga
        Private tipo As ETipoEnAjusteCarga
        ' casos:
        ' tipo: poner
        '   valor1_Porcentaje: valor (%)
        '   valor2_Cantidad: true cable (cable compuesto, compacto, etc...)
        '               false compuesto (hilos compuestos)
        ' tipo: restar
        '   valor1_Porcentaje: valor (constante)(N)
        '   valor2_Cantidad: cantidad de cables en cordón
        Private valor1_Porcentaje As Double
        ''' <summary>
        ''' The meaning of this value depends on tipo, as the case notes above describe; the class
        ''' itself does no validation.
        ''' </summary>
        Private valor2_Cantidad As Int32

        Public Function Getcable() As CConductorNL
            Return cable
        End Function

        Public Sub SetCable(ByRef cable As CConductorNL)
            Me.cable = cable
        End Sub

        Public Sub SetTipoDeCable(tipoDeCable As ETipoDeCable)
            Me.tipoDeCable = tipoDeCable
        End Sub

        Public Function GetTipoDeCable() As ETipoDeCable
            Return tipoDeCable
        End Function

        Public Function GetSeAplicaA() As ETipoSeAplicaAEnAjusteCarga
            Return seAplicaA
        End Function

        Public Sub SetSeAplicaA(seAplicaA As ETipoSeAplicaAEnAjusteCarga)
            Me.seAplicaA = seAplicaA
        End Sub

        Public Sub SetTipo(tipo As ETipoEnAjusteCarga)
            Me.tipo = tipo
        End Sub

        Public Function GetTipo() As ETipoEnAjusteCarga
            Return tipo
        End Function

        Public Function GetValor1_Porcentaje() As Double
            Return valor1_Porcentaje
        End Function

        Public Sub SetValor1_Porcentaje(valor1_Porcentaje As Double)
            Me.valor1_Porcentaje = valor1_Porcentaje
        End Sub

        Public Function GetValor2_Cantidad() As Int32
            Return valor2_Cantidad
        End Function

        Public Sub SetValor2_Cantidad(valor2_Cantidad As Int32)
            Me.valor2_Cantidad = valor2_Cantidad
        End Sub

        ''' <summary>
        ''' A shallow copy, since every field is a value type or the shared conductor reference.
        ''' Overwriting every field means reusing an existing target leaves none of its earlier
        ''' state.
        ''' </summary>
        Public Function Clonar(ByRef clon As CAjusteCargaEstructuraNL) As CAjusteCargaEstructuraNL
            clon.tipoDeCable = tipoDeCable
            clon.cable = cable
            clon.seAplicaA = seAplicaA
            clon.tipo = tipo
            clon.valor1_Porcentaje = valor1_Porcentaje
            clon.valor2_Cantidad = valor2_Cantidad
            Return clon
        End Function

        Public Function Clonar() As CAjusteCargaEstructuraNL
            Return Clonar(New CAjusteCargaEstructuraNL)
        End Function

    End Class

    <Serializable()>
    Public Class CCargaEstructuraNL

        Private descripcion As String
        ''' <summary>
        ''' Shared by reference between a load case and its clones; editing the climate object
        ''' affects every copy.
        ''' </summary>
        Private condicionClima As CCondicionClimaNL
        Private condicionCable As ETipoCondicionesCable ' Inicial
        Private direccionViento As ETipoDireccionVientoEnCriterioCarga
        Private anguloViento As Double
        Private factorCargaFuerzasVerticales As Double
        Private factorCargaFuerzasSegunViento As Double
        Private factorCargaLongitudinalSegunTension As Double
        Private factorCargaTransversalSegunTension As Double
        Private coeficienteSeguridadTorre As Double
        ''' <summary>
        ''' Clonar copies the entries of this list but not the objects they refer to, so clones
        ''' share the same CTipoFuncionApoyoNL instances.
        ''' </summary>
        Private listadoTiposTorreAplicados As List(Of CTipoFuncionApoyoNL)

        ''' <summary>
        ''' Kept separately from ajustesCargas; setting this flag does not clear or check the
        ''' adjustment list.
        ''' </summary>
        Private seAjustanCargas As Boolean
        Private ajustesCargas As List(Of CAjusteCargaEstructuraNL)

        ''' <summary>
        ''' Both lists are created here, and Clonar relies on this because it clears and fills the
        ''' target's lists instead of replacing them.
        ''' </summary>
        Public Sub New()
            listadoTiposTorreAplicados = New List(Of CTipoFuncionApoyoNL)
            ajustesCargas = New List(Of CAjusteCargaEstructuraNL)
        End Sub

        Public Function GetDescripcion() As String
            Return descripcion
        End Function

        Public Sub SetDescripcion(descripcion As String)
            Me.descripcion = descripcion
        End Sub

        Public Function GetCondicionClima() As CCondicionClimaNL
            Return condicionClima
        End Function

        Public Sub SetCondicionClima(condicionClima As CCondicionClimaNL)
            Me.condicionClima = condicionClima
        End Sub

        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condicionCable
        End Function

        Public Sub SetCondicionCable(condicionCable As ETipoCondicionesCable)
            Me.condicionCable = condicionCable
        End Sub

        Public Function GetDireccionViento() As ETipoDireccionVientoEnCriterioCarga
            Return direccionViento
        End Function

        Public Sub SetDireccionViento(direccionViento As ETipoDireccionVientoEnCriterioCarga)
            Me.direccionViento = direccionViento
        End Sub

        Public Function GetAnguloViento() As Double
            Return anguloViento
        End Function

        Public Sub SetAnguloViento(anguloViento As Double)
            Me.anguloViento = anguloViento
        End Sub

        Public Function GetFactorCargaFuerzasVerticales() As Double
            Return factorCargaFuerzasVerticales
        End Function

        Public Sub SetFactorCargaFuerzasVerticales(factorCargaFuerzasVerticales As Double)
            Me.factorCargaFuerzasVerticales = factorCargaFuerzasVerticales
        End Sub

        Public Function GetFactorCargaFuerzasSegunViento() As Double
            Return factorCargaFuerzasSegunViento
        End Function

        Public Sub SetFactorCargaFuerzasSegunViento(factorCargaFuerzasSegunViento As Double)
            Me.factorCargaFuerzasSegunViento = factorCargaFuerzasSegunViento
        End Sub

        Public Function GetFactorCargaLongitudinalSegunTension() As Double
            Return factorCargaLongitudinalSegunTension
        End Function

        Public Sub SetFactorCargaLongitudinalSegunTension(factorCargaLongitudinalSegunTension As Double)
            Me.factorCargaLongitudinalSegunTension = factorCargaLongitudinalSegunTension
        End Sub

        Public Function GetFactorCargaTransversalSegunTension() As Double
            Return factorCargaTransversalSegunTension
        End Function

        Public Sub SetFactorCargaTransversalSegunTension(factorCargaTransversalSegunTension As Double)
            Me.factorCargaTransversalSegunTension = factorCargaTransversalSegunTension
        End Sub

        Public Function GetCoeficienteSeguridadTorre() As Double
            Return coeficienteSeguridadTorre
        End Function

        Public Sub SetCoeficienteSeguridadTorre(coeficienteSeguridadTorre As Double)
            Me.coeficienteSeguridadTorre = coeficienteSeguridadTorre
        End Sub

        Public Function GetListadoTiposTorreAplicados() As List(Of CTipoFuncionApoyoNL)
            Return listadoTiposTorreAplicados
        End Function

        Public Function GetSeAjustanCargas() As Boolean
            Return seAjustanCargas
        End Function

        Public Sub SetSeAjustanCargas(seAjustanCargas As Boolean)
            Me.seAjustanCargas = seAjustanCargas
        End Sub

        Public Function GetAjustesCargas() As List(Of CAjusteCargaEstructuraNL)
            Return ajustesCargas
        End Function

        ''' <summary>
        ''' Unlike CCantonNL.Clonar, this method clears the target's lists before filling them, so
        ''' cloning into a reused instance replaces its tower types and adjustments instead of
        ''' appending to them.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCargaEstructuraNL) As CCargaEstructuraNL
            clon.descripcion = descripcion
            clon.condicionClima = condicionClima
            clon.condicionCable = condicionCable
            clon.direccionViento = direccionViento
            clon.anguloViento = anguloViento
            clon.factorCargaFuerzasVerticales = factorCargaFuerzasVerticales
            clon.factorCargaFuerzasSegunViento = factorCargaFuerzasSegunViento
            clon.factorCargaLongitudinalSegunTension = factorCargaLongitudinalSegunTension
            clon.factorCargaTransversalSegunTension = factorCargaTransversalSegunTension
            clon.coeficienteSeguridadTorre = coeficienteSeguridadTorre
            clon.seAjustanCargas = seAjustanCargas

            ' listado de tipos de torre aplicados
            clon.listadoTiposTorreAplicados.Clear()
            ' If the source's list is Nothing, the source itself gets an empty list here, so
            ' cloning can modify the object being copied; the target then simply stays empty.
            If listadoTiposTorreAplicados Is Nothing Then listadoTiposTorreAplicados = New List(Of CTipoFuncionApoyoNL)
            For Each i In listadoTiposTorreAplicados
                clon.listadoTiposTorreAplicados.Add(i)
            Next

            ' ajustes de carga
            With clon.GetAjustesCargas
                .Clear()
                For Each ajuste In ajustesCargas
                    ' Each adjustment is cloned, so editing an adjustment in the copy leaves the
                    ' source untouched, though both still share the adjustment's conductor.
                    .Add(ajuste.Clonar)
                Next
            End With

            Return clon
        End Function

        Public Function Clonar() As CCargaEstructuraNL
            Return Clonar(New CCargaEstructuraNL)
        End Function

    End Class

    <Serializable()>
    Public Class CCondicionFlechaNL

        Private denominacion As String
        Private condicionDeClima As CCondicionClimaNL
        Private condicionCable As ETipoCondicionesCable

        ''' <summary>
        ''' Defaults are an empty name, no climate condition and the INICIAL cable condition; the
        ''' named constructor below sets the same defaults except the name.
        ''' </summary>
        Public Sub New()
            denominacion = ""
            condicionDeClima = Nothing
            condicionCable = ETipoCondicionesCable.INICIAL
        End Sub

        Public Sub New(denominacion As String)
            Me.denominacion = denominacion
            condicionDeClima = Nothing
            condicionCable = ETipoCondicionesCable.INICIAL
        End Sub

        Public Function GetDenominacion() As String
            Return denominacion
        End Function

        Public Sub SetDenominacion(denominacion As String)
            Me.denominacion = denominacion
        End Sub

        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condicionCable
        End Function

        Public Sub SetCondicionCable(condicionCable As ETipoCondicionesCable)
            Me.condicionCable = condicionCable
        End Sub

        Public Function GetCondicionDeClima() As CCondicionClimaNL
            Return condicionDeClima
        End Function

        ''' <summary>
        ''' Stores the caller's climate object itself; ByRef does not make a copy.
        ''' </summary>
        Public Sub SetCondicionDeClima(ByRef condicionDeClima As CCondicionClimaNL)
            Me.condicionDeClima = condicionDeClima
        End Sub

        ''' <summary>
        ''' Copies the name, cable condition and climate reference, so the original and the copy
        ''' share one climate object.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionFlechaNL) As CCondicionFlechaNL
            clon.denominacion = denominacion
            clon.condicionDeClima = condicionDeClima
            clon.condicionCable = condicionCable
            Return clon
        End Function

        Public Function Clonar() As CCondicionFlechaNL
            Return Clonar(New CCondicionFlechaNL)
        End Function

    End Class

    <Serializable()>
    Public Class CCondicionesFlechaNL

        ''' <summary>
        ''' Fixed-size array; its length is set once by the constructor and no method here resizes
        ''' it.
        ''' </summary>
        Private listaCondFlecha() As CCondicionFlechaNL

        ''' <summary>
        ''' Creates numCondiciones new conditions. With 3 and the default flag the names are "Límite
        ''' 1", "Límite 2" and "Límite 3"; with the flag False each name is empty. A count of 0
        ''' gives an empty array and skips the loop.
        ''' </summary>
        Public Sub New(numCondiciones As Integer, Optional conDenominacionPorDefecto As Boolean = True)
            ReDim listaCondFlecha(numCondiciones - 1)
            For i = 0 To numCondiciones - 1
                listaCondFlecha(i) = New CCondicionFlechaNL(If(conDenominacionPorDefecto, String.Format("Límite {0}", i + 1), ""))
            Next
        End Sub

        ''' <summary>
        ''' Returns the live array, so replacing an element through it changes this set.
        ''' </summary>
        Public Function GetCondicionesFlecha() As CCondicionFlechaNL()
            Return listaCondFlecha
        End Function

        ''' <summary>
        ''' Keeps the array length but sets every slot to Nothing, so callers of
        ''' GetCondicionesFlecha must expect empty slots afterwards.
        ''' </summary>
        Public Sub Vaciar()
            For i = 0 To listaCondFlecha.Length - 1
                listaCondFlecha(i) = Nothing
            Next
        End Sub

        ''' <summary>
        ''' Walks the source's length and copies into the target's existing condition objects,
        ''' creating one only where a target slot is Nothing, such as after Vaciar. Anyone already
        ''' holding a target element sees the new values, and the target array needs at least as
        ''' many slots as the source.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesFlechaNL) As CCondicionesFlechaNL
            For i = 0 To listaCondFlecha.Count - 1
                If clon.listaCondFlecha(i) Is Nothing Then clon.listaCondFlecha(i) = New CCondicionFlechaNL
                listaCondFlecha(i).Clonar(clon.listaCondFlecha(i))
            Next
            Return clon
        End Function

        Public Function Clonar() As CCondicionesFlechaNL
            ' The new target has the same length and default names, which are overwritten when
            ' each source condition is copied into it.
            Return Clonar(New CCondicionesFlechaNL(listaCondFlecha.Length))
        End Function

    End Class

    <Serializable()>
    Public Class CVisualizacionFlechasCatenariasNL

        ' guarda la información qué ha seleccionado el usuario visualizar en la aplicación y en los informes

        Private condicionClimaFlechaMax As CCondicionClimaNL                    'no dimensiona → nothing
        Private condicionClimaFlechaMin As CCondicionClimaNL                    'no dimensiona → nothing
        Private condicionCableFlechaMax As ETipoCondicionesCable
        Private condicionCableFlechaMin As ETipoCondicionesCable
        ''' <summary>
        ''' Both display flags start True, so a new instance shows both the minimum and the maximum
        ''' sag until a caller turns one off.
        ''' </summary>
        Private selFlechaMinima As Boolean = True
        Private selFlechaMaxima As Boolean = True

        Public Function GetCondicionClimaFlechaMax() As CCondicionClimaNL
            Return condicionClimaFlechaMax
        End Function
        Public Sub SetCondicionClimaFlechaMax(ByVal condicionClimaFlechaMax As CCondicionClimaNL)
            Me.condicionClimaFlechaMax = condicionClimaFlechaMax
        End Sub

        Public Function GetCondicionClimaFlechaMin() As CCondicionClimaNL
            Return condicionClimaFlechaMin
        End Function
        Public Sub SetCondicionClimaFlechaMin(ByVal condicionClimaFlechaMin As CCondicionClimaNL)
            Me.condicionClimaFlechaMin = condicionClimaFlechaMin
        End Sub

        Public Function GetCondicionCableFlechaMax() As ETipoCondicionesCable
            Return condicionCableFlechaMax
        End Function
        Public Sub SetCondicionCableFlechaMax(ByVal condicionCableFlechaMax As ETipoCondicionesCable)
            Me.condicionCableFlechaMax = condicionCableFlechaMax
        End Sub

        Public Function GetCondicionCableFlechaMin() As ETipoCondicionesCable
            Return condicionCableFlechaMin
        End Function
        Public Sub SetCondicionCableFlechaMin(ByVal condicionCableFlechaMin As ETipoCondicionesCable)
            Me.condicionCableFlechaMin = condicionCableFlechaMin
        End Sub

        Public Function GetSelFlechaMinima() As Boolean
            Return selFlechaMinima
        End Function
        Public Sub SetSelFlechaMinima(ByVal selFlechaMinima As Boolean)
            Me.selFlechaMinima = selFlechaMinima
        End Sub

        Public Function GetSelFlechaMaxima() As Boolean
            Return selFlechaMaxima
        End Function
        Public Sub SetSelFlechaMaxima(ByVal selFlechaMaxima As Boolean)
            Me.selFlechaMaxima = selFlechaMaxima
        End Sub

        ''' <summary>
        ''' Copies the flags, the cable conditions and the two climate references; the climate
        ''' objects, which may be Nothing, are shared with the copy.
        ''' </summary>
        Public Function Clonar(ByRef clon As CVisualizacionFlechasCatenariasNL) As CVisualizacionFlechasCatenariasNL
            clon.condicionClimaFlechaMax = condicionClimaFlechaMax
            clon.condicionClimaFlechaMin = condicionClimaFlechaMin
            clon.condicionCableFlechaMax = condicionCableFlechaMax
            clon.condicionCableFlechaMin = condicionCableFlechaMin
            clon.selFlechaMaxima = selFlechaMaxima
            clon.selFlechaMinima = selFlechaMinima
            Return clon
        End Function

        Public Function Clonar() As CVisualizacionFlechasCatenariasNL
            Return Clonar(New CVisualizacionFlechasCatenariasNL)
        End Function

    End Class

    <Serializable()>
    Public Class CAnguloDesvioCadenaNL

        ''' <summary>
        ''' Enables the setting carried by this object; whether it is applied is up to the code
        ''' reading it.
        ''' </summary>
        Private condicionDelTense As Boolean
        ''' <summary>
        ''' Paired with anguloMinimo; the class stores the flag and the value separately and does
        ''' not link them.
        ''' </summary>
        Private condicionAnguloMinimo As Boolean
        ''' <summary>
        ''' Paired with anguloMaximo; no check here that the maximum is at least the minimum.
        ''' </summary>
        Private condicionAnguloMaximo As Boolean
        Private coeficienteViento As Double
        Private anguloMinimo As Double
        Private anguloMaximo As Double
        Private condicionDeClima As CCondicionClimaNL
        Private condicionCable As ETipoCondicionesCable
        ''' <summary>
        ''' Paired with distMinAMasa, following the same flag-plus-value pattern as the angle
        ''' limits.
        ''' </summary>
        Private condicionDistMinAMasa As Boolean
        Private distMinAMasa As Double

        Public Sub SetCondicionDelTense(condicionDelTense As Boolean)
            Me.condicionDelTense = condicionDelTense
        End Sub

        Public Function EsCondicionDelTense() As Boolean
            Return condicionDelTense
        End Function

        Public Sub SetCondicionAnguloMaximo(condicionAnguloMaximo As Boolean)
            Me.condicionAnguloMaximo = condicionAnguloMaximo
        End Sub

        Public Function EsCondicionAnguloMaximo() As Boolean
            Return condicionAnguloMaximo
        End Function

        Public Sub SetCondicionAnguloMinimo(condicionAnguloMinimo As Boolean)
            Me.condicionAnguloMinimo = condicionAnguloMinimo
        End Sub

        Public Function EsCondicionAnguloMinimo() As Boolean
            Return condicionAnguloMinimo
        End Function

        Public Sub SetCoeficienteViento(coeficienteViento As Double)
            Me.coeficienteViento = coeficienteViento
        End Sub

        Public Function GetCoeficienteViento() As Double
            Return coeficienteViento
        End Function

        Public Sub SetAnguloMaximo(anguloMaximo As Double)
            Me.anguloMaximo = anguloMaximo
        End Sub

        Public Function GetAnguloMaximo() As Double
            Return anguloMaximo
        End Function

        Public Sub SetAnguloMinimo(anguloMinimo As Double)
            Me.anguloMinimo = anguloMinimo
        End Sub

        Public Function GetAnguloMinimo() As Double
            Return anguloMinimo
        End Function

        Public Sub SetCondicionDeClima(condicionDeClima As CCondicionClimaNL)
            Me.condicionDeClima = condicionDeClima
        End Sub

        Public Function GetCondicionDeClima() As CCondicionClimaNL
            Return condicionDeClima
        End Function

        Public Sub SetCondicionCable(condicionCable As ETipoCondicionesCable)
            Me.condicionCable = condicionCable
        End Sub

        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condicionCable
        End Function

        Public Sub SetCondicionDistMinAMasa(condicionDistMinAMasa As Boolean)
            Me.condicionDistMinAMasa = condicionDistMinAMasa
        End Sub

        Public Function EsCondicionDistMinAMasa() As Boolean
            Return condicionDistMinAMasa
        End Function

        Public Sub SetDistMinAMasa(distMinAMasa As Double)
            Me.distMinAMasa = distMinAMasa
        End Sub

        Public Function GetDistMinAMasa() As Double
            Return distMinAMasa
        End Function

        ''' <summary>
        ''' Copies all ten fields; every field is a value type except the climate condition, which
        ''' the copy shares with the original.
        ''' </summary>
        Public Function Clonar(ByRef clon As CAnguloDesvioCadenaNL) As CAnguloDesvioCadenaNL
            clon.condicionDelTense = condicionDelTense
            clon.condicionAnguloMaximo = condicionAnguloMaximo
            clon.condicionAnguloMinimo = condicionAnguloMinimo
            clon.coeficienteViento = coeficienteViento
            clon.anguloMaximo = anguloMaximo
            clon.anguloMinimo = anguloMinimo
            clon.condicionDeClima = condicionDeClima
            clon.condicionCable = condicionCable
            clon.condicionDistMinAMasa = condicionDistMinAMasa
            clon.distMinAMasa = distMinAMasa
            Return clon
        End Function

        Public Function Clonar() As CAnguloDesvioCadenaNL
            Return Clonar(New CAnguloDesvioCadenaNL)
        End Function


    End Class

    <Serializable()>
    Public Class CCalculoDistanciasNL

        ''' <summary>
        ''' Stored and cloned with no link to the config fields; all six country configs are kept
        ''' whatever this value is.
        ''' </summary>
        Private idPais As EIdPais
        ''' <summary>
        ''' Every config field starts as a new object, so a fresh instance, including a Clonar
        ''' target, always has configs to copy into.
        ''' </summary>
        Private configEspania As New CConfigEspania
        Private configChile As New CConfigChile
        Private configMejico As New CConfigMejico
        Private configColombia As New CConfigColombia
        Private configPeru As New CConfigPeru
        Private configGuatemala As New CConfigGuatemala

        ''' <summary>
        ''' Stores the caller's object, so later edits through the caller's reference change this
        ''' instance's config as well.
        ''' </summary>
        Public Sub SetConfigEspania(ByRef configEspania As CConfigEspania)
            Me.configEspania = configEspania
        End Sub

        Public Function GetConfigEspania() As CConfigEspania
            Return configEspania
        End Function

        Public Sub SetConfigChile(ByRef configChile As CConfigChile)
            Me.configChile = configChile
        End Sub

        Public Function GetConfigChile() As CConfigChile
            Return configChile
        End Function

        Public Sub SetConfigMejico(ByRef configMejico As CConfigMejico)
            Me.configMejico = configMejico
        End Sub

        Public Function GetConfigMejico() As CConfigMejico
            Return configMejico
        End Function

        Public Sub SetConfigColombia(ByRef configColombia As CConfigColombia)
            Me.configColombia = configColombia
        End Sub

        Public Function GetConfigColombia() As CConfigColombia
            Return configColombia
        End Function

        Public Sub SetConfigGuatemala(ByRef configGuatemala As CConfigGuatemala)
            Me.configGuatemala = configGuatemala
        End Sub

        Public Function GetConfigGuatemala() As CConfigGuatemala
            Return configGuatemala
        End Function

        Public Sub SetConfigPeru(ByRef configPeru As CConfigPeru)
            Me.configPeru = configPeru
        End Sub

        Public Function GetConfigPeru() As CConfigPeru
            Return configPeru
        End Function

        Public Function GetIdPais() As EIdPais
            Return idPais
        End Function

        Public Sub SetIdPais(idPais As EIdPais)
            Me.idPais = idPais
        End Sub

        ''' <summary>
        ''' Each country config copies itself into the target's existing config object instead of
        ''' replacing it. So any reference already held to one of the target's configs sees the
        ''' copied values.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCalculoDistanciasNL) As CCalculoDistanciasNL
            clon.idPais = idPais
            ' No Nothing check here, unlike the other countries, so the source must hold a Spain
            ' config when Clonar runs.
            configEspania.Clonar(clon.configEspania)
            ' A source whose config was set to Nothing gets a fresh default one here, which
            ' changes the source and gives the target default values for that country.
            If configChile Is Nothing Then configChile = New CConfigChile
            configChile.Clonar(clon.configChile)
            If configMejico Is Nothing Then configMejico = New CConfigMejico
            configMejico.Clonar(clon.configMejico)
            If configColombia Is Nothing Then configColombia = New CConfigColombia
            configColombia.Clonar(clon.configColombia)
            If configPeru Is Nothing Then configPeru = New CConfigPeru
            configPeru.Clonar(clon.configPeru)
            If configGuatemala Is Nothing Then configGuatemala = New CConfigGuatemala
            configGuatemala.Clonar(clon.configGuatemala)
            Return clon
        End Function

        Public Function Clonar() As CCalculoDistanciasNL
            Return Clonar(New CCalculoDistanciasNL)
        End Function

    End Class

    <Serializable()>
    Partial Public Class CConfigEspania

        ''' <summary>
        ''' Spain-specific flag; this part of the class shows only its setter, and Clonar on
        ''' CCalculoDistanciasNL copies it through CConfigEspania.Clonar.
        ''' </summary>
        Private esLineaCatEspecial As Boolean

        Public Sub SetEsLineaCatEspecial(esLineaCatEspecial As Boolean)
            Me.esLineaCatEspecial = esLineaCatEspecial
        End Sub
    End Class

End Module
