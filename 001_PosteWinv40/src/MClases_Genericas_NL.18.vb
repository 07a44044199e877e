Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.Math

Partial Public Module MClases_Genericas_NL
    Partial Public Class CParametrosDeCalculoNL

        'Condiciones generales de flecha

        'Validación: 27/04/2016.

        Public Function GetIdPais() As EIdPais
            Return calculosDistanciasNL.GetIdPais
        End Function

        Public Function GetZonasNL() As List(Of CZonaNL)
            Return zonasNL
        End Function

        Public Function GetNombreZonaNL(posZona As Integer) As String
            ' An out-of-range position returns an empty string instead of throwing.
            If posZona >= 0 And posZona < zonasNL.Count Then
                Return zonasNL.ElementAt(posZona).GetDenominacion
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Returns the index of the first support type marked as start or end of line, or -1 when
        ''' there is none.
        ''' </summary>
        Public Function ObtenerPrimerTipoApoyoFinDeLinea() As Integer
            For i As Integer = 0 To tiposYFuncionesApoyosNL.Count - 1
                If tiposYFuncionesApoyosNL(i).GetEsInicioFinDeLinea() = True Then
                    Return i
                End If
            Next
            Return -1
        End Function

        Public Function GetCondicionesFlechaMaximaNL() As List(Of CCondicionesFlechaNL)
            Return condicionesFlechaMaximaNL
        End Function

        Public Function GetCondicionesFlechaMinimaNL() As List(Of CCondicionesFlechaNL)
            Return condicionesFlechaMinimaNL
        End Function

        Public Function GetCondicionesTablaTendidosPlanosNL() As List(Of CCondicionesFlechaNL)
            Return condTablaTendidosPlanos
        End Function

        ''' <summary>
        ''' Exact, case-sensitive match on the denomination. Returns the first match or -1.
        ''' </summary>
        Public Function GetPosicionZonaNL(nombreZona As String) As Integer
            For i As Integer = 0 To zonasNL.Count - 1
                If zonasNL(i).GetDenominacion.Equals(nombreZona) Then
                    Return i
                End If
            Next
            Return -1
        End Function

        Public Function GetTiposYFuncionesApoyosNL() As List(Of CTipoFuncionApoyoNL)
            Return tiposYFuncionesApoyosNL
        End Function

        ''' <summary>
        ''' Returns -1 when no support type has this denomination. Callers that index with the
        ''' result, as Clonar does, throw in that case.
        ''' </summary>
        Public Function GetPosicionTipoApoyoNL(tipo As String) As Integer
            For i As Integer = 0 To tiposYFuncionesApoyosNL.Count - 1
                If tiposYFuncionesApoyosNL(i).GetDenominacion.Equals(tipo) Then
                    Return i
                End If
            Next
            Return -1
        End Function

        Public Function GetCondicionClimaNLSegunZona(posZona As Integer, descripcion As String) As CCondicionClimaNL
            ' posZona must be a valid zone index or the indexer throws. String.Equals compares
            ' ordinally and case-sensitively, unaffected by Option Compare Text. When no
            ' description matches, the result is Nothing, and every relink in Clonar passes that
            ' Nothing on.
            For j As Integer = 0 To condicionesClimasNL.GetListadoClimas()(posZona).Count - 1
                If condicionesClimasNL.GetListadoClimas()(posZona)(j).GetDescripcion.Equals(descripcion) Then
                    Return condicionesClimasNL.GetListadoClimas()(posZona)(j)
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' apoyo is late-bound under Option Strict Off. It must expose GetIndexFuncion at run time,
        ''' and the value returned must be a valid index into the support-type list.
        ''' </summary>
        Public Function GetIndexFuncionNL(apoyo As Object) As Integer
            Return tiposYFuncionesApoyosNL(apoyo.GetIndexFuncion()).GetFuncion()
        End Function

        Public Function GetCargasSobreEstructurasNL() As List(Of List(Of CCargaEstructuraNL))
            Return cargasSobreEstructurasNL
        End Function

        Public Function GetCondicionesClimasNL() As CCondicionesClimaNL
            Return condicionesClimasNL
        End Function

        Public Function GetCondicionesClimaFluenciaCargaNL() As List(Of CCondicionClimaFluenciaCargaNL)
            Return condicionesClimaFluenciaCargaNL
        End Function

        Public Function GetDistMinCondTerreno() As Double
            Return distMinCondTerreno
        End Function

        ''' <summary>
        ''' Stored as given, with no range check.
        ''' </summary>
        Public Sub SetDistMinCondTerreno(distMindContTerreno As Double)
            Me.distMinCondTerreno = distMindContTerreno
        End Sub

        Public Function GetCondicionesContraPeso() As CContraPeso
            Return contraPeso
        End Function

        Public Function GetVisualizacionFlechasCatenariasNL() As List(Of CVisualizacionFlechasCatenariasNL)
            Return visualizacionFlechasCatenariasNL
        End Function

        Public Function GetAnguloDesvioCadenaNL() As List(Of CAnguloDesvioCadenaNL)
            Return anguloDesvioCadenaNL
        End Function

        Public Function GetCondAnguloDesvioPlantaNL() As List(Of CCondAnguloDesvioPlantaNL)
            Return condAngDesvioPlantaNL
        End Function

        ''' <summary>
        ''' Fills the instance passed in and returns that same instance, so its lists and its
        ''' climate, counterweight and distance objects must already exist. Each list is cleared
        ''' first, so nothing the target held before survives. Climate conditions are cloned before
        ''' any relinking because every relink looks up the clone's own climates, never this
        ''' object's.
        ''' </summary>
        Public Function Clonar(ByRef clon As CParametrosDeCalculoNL) As CParametrosDeCalculoNL

            clon.distMinCondTerreno = distMinCondTerreno

            clon.zonasNL.Clear()
            For Each zona As CZonaNL In zonasNL
                clon.GetZonasNL.Add(zona.Clonar())
            Next

            clon.tiposYFuncionesApoyosNL.Clear()
            For Each apoyo As CTipoFuncionApoyoNL In tiposYFuncionesApoyosNL
                clon.GetTiposYFuncionesApoyosNL.Add(apoyo.Clonar)
            Next

            ' Copies into the clone's existing climate object rather than replacing it. Every
            ' GetCondicionClimaNLSegunZona call further down depends on this having run first.
            condicionesClimasNL.Clonar(clon.condicionesClimasNL)

            clon.condicionesClimaFluenciaCargaNL.Clear()
            For Each condFluencia As CCondicionClimaFluenciaCargaNL In condicionesClimaFluenciaCargaNL
                clon.GetCondicionesClimaFluenciaCargaNL.Add(condFluencia.Clonar)
            Next

            Dim conClimFluenCarg As CCondicionClimaFluenciaCargaNL = Nothing
            For i As Integer = 0 To clon.condicionesClimaFluenciaCargaNL.Count - 1
                conClimFluenCarg = clon.condicionesClimaFluenciaCargaNL(i)
                'La zona ya está actualizada en el ciclo anterior.
                If Not conClimFluenCarg.GetClimaParaFluenciaLenta Is Nothing Then
                    ' Relinking goes by zone position and description. The index i of this list is
                    ' taken as the zone position, so its entries must follow the order of the
                    ' climate zones. If the description no longer exists in that zone, the
                    ' reference becomes Nothing instead of keeping the old object.
                    conClimFluenCarg.setClimaParaFluenciaLenta(clon.GetCondicionClimaNLSegunZona(i, conClimFluenCarg.GetClimaParaFluenciaLenta.GetDescripcion))
                End If
                For j As Integer = 0 To conClimFluenCarg.GetClimasParaDespuesDeCarga().Count - 1
                    If Not conClimFluenCarg.GetClimasParaDespuesDeCarga()(j) Is Nothing Then
                        ' Writes into the collection returned by the clone's getter, so the
                        ' replacement lands in the clone's own stored list of climates.
                        conClimFluenCarg.GetClimasParaDespuesDeCarga()(j) = clon.GetCondicionClimaNLSegunZona(i, conClimFluenCarg.GetClimasParaDespuesDeCarga()(j).GetDescripcion)
                    End If
                Next
            Next

            'La parte que le corresponde a cada tipo de apoyo si está sincronizada

            clon.cargasSobreEstructurasNL.Clear()
            Dim cargasOptNL As List(Of CCargaEstructuraNL)
            For Each cargasPorZonasOpt As List(Of CCargaEstructuraNL) In cargasSobreEstructurasNL
                cargasOptNL = New List(Of CCargaEstructuraNL)
                For Each cargaOpt In cargasPorZonasOpt
                    Dim carga As CCargaEstructuraNL = cargaOpt.Clonar()
                    For j As Integer = 0 To carga.GetListadoTiposTorreAplicados.Count - 1
                        ' Each support type is swapped for the clone's entry with the same
                        ' denomination. The name must exist in the cloned list, because a failed
                        ' lookup gives -1 and indexing with -1 throws.
                        carga.GetListadoTiposTorreAplicados(j) = clon.GetTiposYFuncionesApoyosNL()(clon.GetPosicionTipoApoyoNL(carga.GetListadoTiposTorreAplicados(j).GetDenominacion()))
                    Next
                    cargasOptNL.Add(carga)
                Next
                clon.cargasSobreEstructurasNL.Add(cargasOptNL)
            Next
            For i As Integer = 0 To clon.cargasSobreEstructurasNL.Count - 1
                For j As Integer = 0 To clon.cargasSobreEstructurasNL(i).Count - 1
                    If Not clon.cargasSobreEstructurasNL(i)(j).GetCondicionClima Is Nothing Then
                        ' The outer index i of the loads list is used as the zone position, so
                        ' loads must be grouped per zone in zone order.
                        clon.cargasSobreEstructurasNL(i)(j).SetCondicionClima(clon.GetCondicionClimaNLSegunZona(i, clon.cargasSobreEstructurasNL(i)(j).GetCondicionClima.GetDescripcion))
                    End If
                Next
            Next


            clon.condicionesFlechaMaximaNL.Clear()
            For Each condFlecha As CCondicionesFlechaNL In condicionesFlechaMaximaNL
                clon.condicionesFlechaMaximaNL.Add(condFlecha.Clonar)
            Next
            For i As Integer = 0 To clon.condicionesFlechaMaximaNL.Count - 1
                For j As Integer = 0 To clon.condicionesFlechaMaximaNL(i).GetCondicionesFlecha.Count - 1
                    If Not clon.condicionesFlechaMaximaNL(i).GetCondicionesFlecha()(j).GetCondicionDeClima Is Nothing Then
                        clon.condicionesFlechaMaximaNL(i).GetCondicionesFlecha()(j).SetCondicionDeClima(clon.GetCondicionClimaNLSegunZona(i, clon.condicionesFlechaMaximaNL(i).GetCondicionesFlecha()(j).GetCondicionDeClima.GetDescripcion))
                    End If
                Next
            Next

            clon.condicionesFlechaMinimaNL.Clear()
            For Each condFlecha As CCondicionesFlechaNL In condicionesFlechaMinimaNL
                clon.condicionesFlechaMinimaNL.Add(condFlecha.Clonar)
            Next
            ' Same relinking as for maximum sag. The list index is the zone position.
            For i As Integer = 0 To clon.condicionesFlechaMinimaNL.Count - 1
                For j As Integer = 0 To clon.condicionesFlechaMinimaNL(i).GetCondicionesFlecha.Count - 1
                    If Not clon.condicionesFlechaMinimaNL(i).GetCondicionesFlecha()(j).GetCondicionDeClima Is Nothing Then
                        clon.condicionesFlechaMinimaNL(i).GetCondicionesFlecha()(j).SetCondicionDeClima(clon.GetCondicionClimaNLSegunZona(i, clon.condicionesFlechaMinimaNL(i).GetCondicionesFlecha()(j).GetCondicionDeClima.GetDescripcion))
                    End If
                Next
            Next


            ' Copies into the clone's existing counterweight object, so clon.contraPeso must not
            ' be Nothing.
            contraPeso.Clonar(clon.contraPeso)

            clon.visualizacionFlechasCatenariasNL.Clear()
            For Each visualizacionFlechas As CVisualizacionFlechasCatenariasNL In visualizacionFlechasCatenariasNL
                clon.visualizacionFlechasCatenariasNL.Add(visualizacionFlechas.Clonar)
            Next
            'Actualización condición de clima de flecha mínima y flecha máxima.
            For i As Integer = 0 To clon.visualizacionFlechasCatenariasNL.Count - 1
                ' The minimum-sag and maximum-sag climates are relinked independently, and a
                ' Nothing climate is left as it is.
                If Not clon.visualizacionFlechasCatenariasNL(i).GetCondicionClimaFlechaMin Is Nothing Then
                    clon.visualizacionFlechasCatenariasNL(i).SetCondicionClimaFlechaMin(clon.GetCondicionClimaNLSegunZona(i, clon.visualizacionFlechasCatenariasNL(i).GetCondicionClimaFlechaMin.GetDescripcion))
                End If
                If Not clon.visualizacionFlechasCatenariasNL(i).GetCondicionClimaFlechaMax Is Nothing Then
                    clon.visualizacionFlechasCatenariasNL(i).SetCondicionClimaFlechaMax(clon.GetCondicionClimaNLSegunZona(i, clon.visualizacionFlechasCatenariasNL(i).GetCondicionClimaFlechaMax.GetDescripcion))
                End If
            Next

            clon.anguloDesvioCadenaNL.Clear()
            For Each anguloDesvioCadena As CAnguloDesvioCadenaNL In anguloDesvioCadenaNL
                clon.anguloDesvioCadenaNL.Add(anguloDesvioCadena.Clonar)
            Next
            For i As Integer = 0 To clon.anguloDesvioCadenaNL.Count - 1
                If Not clon.GetAnguloDesvioCadenaNL()(i).GetCondicionDeClima Is Nothing Then
                    clon.GetAnguloDesvioCadenaNL()(i).SetCondicionDeClima(clon.GetCondicionClimaNLSegunZona(i, clon.anguloDesvioCadenaNL(i).GetCondicionDeClima.GetDescripcion))
                End If
            Next

            ' Runs on the clone after all of its climate conditions have been cloned and relinked
            ' above.
            clon.SincronizarCondicionesClimaEnCriteriosTraccion()

            ' Copies into the clone's existing distance-calculation object. GetIdPais reads from
            ' that object as well.
            calculosDistanciasNL.Clonar(clon.calculosDistanciasNL)

            clon.condAngDesvioPlantaNL.Clear()
            For Each condAngDesvPlanta As CCondAnguloDesvioPlantaNL In condAngDesvioPlantaNL
                clon.condAngDesvioPlantaNL.Add(condAngDesvPlanta.Clonar)
            Next
            For i As Integer = 0 To clon.GetCondAnguloDesvioPlantaNL.Count - 1
                ' Reads the climate with GetCondicionDeClima but writes it back with
                ' SetCondicionClima. Both must refer to the same climate for the relink to hold.
                If Not clon.GetCondAnguloDesvioPlantaNL()(i).GetCondicionDeClima Is Nothing Then
                    clon.GetCondAnguloDesvioPlantaNL()(i).SetCondicionClima(clon.GetCondicionClimaNLSegunZona(i, clon.GetCondAnguloDesvioPlantaNL()(i).GetCondicionDeClima.GetDescripcion))
                End If
            Next


            clon.condTablaTendidosPlanos.Clear()
            For Each condFlecha As CCondicionesFlechaNL In condTablaTendidosPlanos
                clon.condTablaTendidosPlanos.Add(condFlecha.Clonar)
            Next
            ' The flat-stringing table uses the same zone-indexed relinking as the sag criteria.
            For i As Integer = 0 To clon.condTablaTendidosPlanos.Count - 1
                For j As Integer = 0 To clon.condTablaTendidosPlanos(i).GetCondicionesFlecha.Count - 1
                    If Not clon.condTablaTendidosPlanos(i).GetCondicionesFlecha()(j).GetCondicionDeClima Is Nothing Then
                        clon.condTablaTendidosPlanos(i).GetCondicionesFlecha()(j).SetCondicionDeClima(clon.GetCondicionClimaNLSegunZona(i, clon.condTablaTendidosPlanos(i).GetCondicionesFlecha()(j).GetCondicionDeClima.GetDescripcion))
                    End If
                Next
            Next
            'Validación: 27-04-2016

            clon.anguloProteccionHiloTierra = anguloProteccionHiloTierra

            Return clon
        End Function

        ''' <summary>
        ''' Builds a fresh target and fills it through the ByRef overload. The returned instance
        ''' shares no list with this one.
        ''' </summary>
        Public Function Clonar() As CParametrosDeCalculoNL
            Return Clonar(New CParametrosDeCalculoNL(False))
        End Function
    End Class

    <Serializable()> Partial Public Class CConductorNL
        Private id As Integer
        '(necesaria?) Nombre
        Private nombre As String
        '(necesaria?) Tipo de cable (Fierro, Alumínio, etc.)
        Private tipo As String
        '(necesaria?) La función que tiene el cable
        '0 -> Cable simple
        '1 -> Hilo de tierra
        Private seccion As Double
        '(necesaria)La sección
        Private diametroExterior As Double
        '(necesaria)El diámetro exterior
        Private pesoUnitario As Double
        ' (necesaria)El peso unitatio
        Private cargaDeRotura As Double
        '(necesaria)La carga de rotura
        Private temperaturaReferencia As Double
        ' (necesaria)La temperatura de referencia

        'Variables para el cálculo tipo NL

        '(necesarias)Para - Hilos exteriores
        '+ Módulo de elasticidad
        Private hilosExt_ModuloElast As Double

        '+ El coeficiente de dilatación térmica
        Private hilosExt_CoefDilTerm As Double

        '+ Los parámetros a y b de la curva de esfuerzo-deformación
        Private hilosExt_EsfDef_A(4) As Double

        '+ Los parámetros c, d y e que definen la parte exponencial de la curva de fluencia lenta
        Private hilosExt_Fluencia_C(4) As Double

        ' (necesarias)Para - Hilo interiores
        '+ Módulo de elasticidad
        Private hilosInt_ModuloElast As Double

        '+ El coeficiente de dilatación térmica
        Private hilosInt_CoefDilTerm As Double
        '+ Los parámetros a y b de la curva de esfuerzo-deformación
        Private hilosInt_EsfDef_B(4) As Double

        '+ Los parámetros c, d y e que definen la parte exponencial de la curva de fluencia lenta
        Private hilosInt_Fluencia_D(4) As Double

        'Indica si la carga de rotura de los hilos interiores y exteriores es diferente.
        Private hilos_Int_Ext_Diferentes As Boolean

        'Variable independientes de la gestión de cálculos
        '+ El número de referencia(necesaria)
        Private numeroReferencia As Integer = -1

        'Variable de gestión
        'Las referencias o menor grupo de referencia que participan en el cálculo numérico.
        Private numCables As Integer

        Private aisladorSuspension As CAislador
        Private aisladorAmarre As CAislador

        '0 -> Cable simple
        '1 -> Hilo de tierra que tiene una función distinta a los cables de fase
        Private funcionCable As Integer

        'Indica si es lineal o no.
        '0 -> Lineal
        '1 -> No lineal
        Private esLineal As Boolean

        'Indica si el aluminio está a compresión o NO cuando el cable no es lineal.
        'Este bit sirve para saber si se tiene en cuenta o no cuando la temperatura es inferior a la mínima del elástico del cable.
        Private aluminioNOEnCompresion As Boolean

        '++++++++++++++++++++
        '+ 15/01/2015

        'INICIALIZACIÓN: Constructor
        'Descripción:
        'Crea una referencia sin parámetros que sirvan para distinguir esta instancia
        'de las demás. Según sea la función que tenga el nuevo cable, se le asigna
        'un código.
        '++++++++++++++++++++
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Swing angle in degrees: the arctangent of wind load over vertical load, that is, unit
        ''' weight plus ice. For example, a wind load of 0.5 with weight plus ice of 0.5 gives
        ''' Atan(1), which is 45 degrees. If weight plus ice is zero, the Double division gives
        ''' Infinity and the angle is 90 degrees, or NaN when the wind is also zero.
        ''' </summary>
        Public Function CalcularAnguloOscilacion(ByRef condClima As CCondicionClimaNL) As Double
            Dim hielo As Double = CalcularHielo(condClima)
            'Validación: 01-04-2011
            Dim viento As Double
            ' The cut-off diameter is read from the global calculation parameters, not from any
            ' CParametrosDeCalculoNL copy made with Clonar, so edits to a clone do not reach this
            ' value.
            viento = CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetValorCorteDiametroCable(), condClima)
            'Validación: 01-04-2011
            CalcularAnguloOscilacion = RadianesAGrados(Math.Atan(viento / (pesoUnitario + hielo)), True)
        End Function

        ''' <summary>
        ''' Looks up K in a two-row table. Row 0 is used when the tension is above 30 and row 1
        ''' otherwise, so a tension of exactly 30 falls in row 1. The column is chosen by the swing
        ''' angle.
        ''' </summary>
        Public Function CalcularK(anguloOscilacion As Double, tension As Double) As Double


            If tension > 30 Then
                Select Case anguloOscilacion
                    Case Is < MConfiguracion.ANGULO_OSCILACION_K_CONDUCTORES(0)
                        Return MConfiguracion.K_CONDUCTORES(0, 0)
                    Case Is > MConfiguracion.ANGULO_OSCILACION_K_CONDUCTORES(1)
                        Return MConfiguracion.K_CONDUCTORES(0, 2)
                    Case Else
                        Return MConfiguracion.K_CONDUCTORES(0, 1)
                End Select
            End If


            ' Below the first angle threshold gives column 0, above the second gives column 2. An
            ' angle equal to either threshold, or lying between them, gives column 1.
            Select Case anguloOscilacion
                Case Is < MConfiguracion.ANGULO_OSCILACION_K_CONDUCTORES(0)
                    Return MConfiguracion.K_CONDUCTORES(1, 0)
                Case Is > MConfiguracion.ANGULO_OSCILACION_K_CONDUCTORES(1)
                    Return MConfiguracion.K_CONDUCTORES(1, 2)
                Case Else
                    Return MConfiguracion.K_CONDUCTORES(1, 1)
            End Select
        End Function

        ''' <summary>
        ''' Sets only the name and reference number. Every other field keeps its default: zero,
        ''' False, Nothing, or zero-filled arrays.
        ''' </summary>
        Public Sub New(nombre As String, numeroReferencia As Integer)
            Me.nombre = nombre
            Me.numeroReferencia = numeroReferencia
        End Sub

        '++++++++++++++++++++
        '+ ver validar

        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve un valor que permite saber si se trata de un conductor o no.
        '++++++++++++++++++++
        Public Function EsConductor() As Boolean
            ' Any value other than 0 or 1 makes both EsConductor and EsHiloTierra return False.
            Return funcionCable = 0
        End Function

        '++++++++++++++++++++
        '+ ver validar

        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve un valor que permite saber si se trata de un hilo de tierra o no.
        '++++++++++++++++++++
        Public Function EsHiloTierra() As Boolean
            Return funcionCable = 1
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve la posición en la lista en la que se encuentra, dentro del proyecto.
        '++++++++++++++++++++
        Public Function GetId() As Integer
            GetId = id
        End Function

        '++++++++++++++++++++
        'Descripción:
        'Establece el id.
        '++++++++++++++++++++
        Public Sub SetId(id As Integer)
            Me.id = id
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el nombre del cable o referencia.
        '++++++++++++++++++++
        Public Function GetNombre() As String
            GetNombre = nombre
        End Function

        '++++++++++++++++++++
        'Descripción:
        'Establece el nombre del cable o referencia.
        '++++++++++++++++++++
        Public Sub SetNombre(nombre As String)
            Me.nombre = nombre
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve un bit que indica si se trata de un cable lineal o no.
        '0 -> Es cable lineal.
        '1 -> NO lineal
        '++++++++++++++++++++
        Public Function GetEsLineal() As Boolean
            GetEsLineal = esLineal
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve un bit que indica si el aluminio está o no en compresión.
        '0 -> No está en compresión.
        '1 -> Está en compresión
        '++++++++++++++++++++
        Public Function GetAluminioNOEnCompresion() As Boolean
            GetAluminioNOEnCompresion = aluminioNOEnCompresion
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece un bit que indica si el aluminio está o no en compresión.
        '++++++++++++++++++++
        Public Sub SetAluminioNOEnCompresion(aluminioNOEnCompresion As Boolean)
            Me.aluminioNOEnCompresion = aluminioNOEnCompresion
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece un bit que indica si se trata de un cable lineal o no.
        '0 -> Es cable lineal.
        '1 -> NO lineal
        '++++++++++++++++++++
        Public Sub SetEsLineal(esLineal As Boolean)
            Me.esLineal = esLineal
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el tipo de cable o referencia.
        '++++++++++++++++++++
        Public Function GetTipo() As String
            GetTipo = tipo
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece el tipo.
        '++++++++++++++++++++
        Public Sub SetTipo(tipo As String)
            Me.tipo = tipo
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve la sección del cable o referencia.
        '++++++++++++++++++++
        Public Function GetSeccion() As Double
            GetSeccion = seccion
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece la sección.
        '++++++++++++++++++++
        Public Sub SetSeccion(seccion As Double)
            Me.seccion = seccion
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve la función que tiene cada cable (0 es conductor y 1 hilo de tierra)
        '++++++++++++++++++++
        Public Function GetIndexFuncionCable() As Integer
            GetIndexFuncionCable = funcionCable
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece la función que va a tener cada cable (0 es conductor y 1 hilo de tierra)
        '++++++++++++++++++++
        Public Sub SetIndexFuncionCable(funcionCable As Integer)
            Me.funcionCable = funcionCable
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el diámetro exterior del cable o referencia.
        '++++++++++++++++++++
        Public Function GetDiametroExterior() As Double
            GetDiametroExterior = diametroExterior
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece el diámetro exterior.
        '++++++++++++++++++++
        Public Sub SetDiametroExterior(diametroExterior As Double)
            Me.diametroExterior = diametroExterior
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el peso unitario del cable o referencia.
        '++++++++++++++++++++
        Public Function GetPesoUnitario() As Double
            GetPesoUnitario = pesoUnitario
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece el peso unitario.
        '++++++++++++++++++++
        Public Sub SetPesoUnitario(pesoUnitario As Double)
            Me.pesoUnitario = pesoUnitario
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve la carga de rotura del cable o referencia.
        '++++++++++++++++++++
        Public Function GetCargaDeRotura() As Double
            GetCargaDeRotura = cargaDeRotura
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece la carga de rotura.
        '++++++++++++++++++++
        Public Sub SetCargaDeRotura(cargaDeRotura As Double)
            Me.cargaDeRotura = cargaDeRotura
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve la temperatura de referencia del cable o referencia.
        '++++++++++++++++++++
        Public Function GetTemperaturaReferencia() As Double
            GetTemperaturaReferencia = temperaturaReferencia
        End Function

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Establece la temperatura de referencia.
        '++++++++++++++++++++
        Public Sub SetTemperaturaReferencia(temperaturaReferencia As Double)
            Me.temperaturaReferencia = temperaturaReferencia
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el módulo de elasticidad para el conjunto de hilos
        'exteriores del cable o referencia (Hilos_Exteriores_-_Modulo_Elastico).
        '++++++++++++++++++++
        Public Function GetHilosExt_ModuloElast() As Double
            GetHilosExt_ModuloElast = hilosExt_ModuloElast
        End Function


        '++++++++++++++++++++
        '+ 16/04/2015

        'ESTABLECER: atributo
        'Descripción:
        'Establece el nuevo módulo de elasticidad para
        'el conjunto de hilos exteriores del cable o referencia.
        '++++++++++++++++++++
        Public Sub SetHilosExt_ModuloElast(hilosExt_ModuloElast As Double)
            Me.hilosExt_ModuloElast = hilosExt_ModuloElast
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el coeficiente de dilatación térmica
        'para el conjunto de hilos exteriores del cable o referencia
        '(Hilos_Exteriores_-_Modulo_Elastico).
        '++++++++++++++++++++
        Public Function GetHilosExt_CoefDilTerm() As Double
            GetHilosExt_CoefDilTerm = hilosExt_CoefDilTerm
        End Function

        '++++++++++++++++++++
        '+ 16/04/2015

        'ESTABLECER: atributo
        'Descripción:
        'Establece el nuevo coeficiente de dilatación térmica para el
        'conjunto de hilos exteriores.
        '++++++++++++++++++++
        Public Sub SetHilosExt_CoefDilTerm(hilosExt_CoefDilTerm As Double)
            Me.hilosExt_CoefDilTerm = hilosExt_CoefDilTerm
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve los valores a y b de la curva esfuerzo-deformación para el
        'conjunto de hilos exteriores del cable o referencia.
        '++++++++++++++++++++
        Public Function GetHilosExt_EsfDef_A() As Double()
            ' Returns the stored array itself. Since arrays are reference types, a caller that
            ' changes an element changes this cable.
            GetHilosExt_EsfDef_A = hilosExt_EsfDef_A
        End Function

        Public Sub SethilosExt_EsfDef_A(hilosExt_EsfDef_A As Double())
            ' Stores the caller's array by reference. Its length then sets the range valid for the
            ' positional setter below.
            Me.hilosExt_EsfDef_A = hilosExt_EsfDef_A

        End Sub
        Public Sub SethilosExt_EsfDef_A(pos As Integer, valor As Double)
            ' pos must be within the current array bounds, 0 to 4 unless the array was replaced,
            ' or an IndexOutOfRangeException is thrown.
            Me.hilosExt_EsfDef_A(pos) = valor
        End Sub

        ''' <summary>
        ''' pos must be within the current bounds of the creep array.
        ''' </summary>
        Public Sub SethilosExt_Fluencia_C(pos As Integer, valor As Double)
            Me.hilosExt_Fluencia_C(pos) = valor
        End Sub
        ''' <summary>
        ''' pos must be within the current bounds of the inner stress-strain array.
        ''' </summary>
        Public Sub SethilosInt_EsfDef_B(pos As Integer, valor As Double)
            Me.hilosInt_EsfDef_B(pos) = valor
        End Sub
        ''' <summary>
        ''' pos must be within the current bounds of the inner creep array.
        ''' </summary>
        Public Sub SethilosInt_Fluencia_D(pos As Integer, valor As Double)
            Me.hilosInt_Fluencia_D(pos) = valor
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve los parámetros c, d y e de la exponencial de fluencia lenta
        'de los hilos exteriores del cable o referencia
        '++++++++++++++++++++
        Public Function GetHilosExt_Fluencia_C() As Double()
            GetHilosExt_Fluencia_C = hilosExt_Fluencia_C
        End Function

        Public Sub SethilosExt_Fluencia_C(hilosExt_Fluencia_C As Double())
            ' Keeps the caller's array itself, not a copy.
            Me.hilosExt_Fluencia_C = hilosExt_Fluencia_C
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el módulo de elasticidad para el conjunto de hilos
        'interiores del cable o referencia (Hilos_Interiores_-_Modulo_Elastico).
        '++++++++++++++++++++
        Public Function GetHilosInt_ModuloElast() As Double
            GetHilosInt_ModuloElast = hilosInt_ModuloElast
        End Function

        '++++++++++++++++++++
        '+ 16/04/2015

        'ESTABLECER: atributo
        'Descripción:
        'Establece el nuevo módulo de elasticidad para el conjunto de
        'hilos interiores de la referencia.
        '++++++++++++++++++++
        Public Sub SetHilosInt_ModuloElast(hilosInt_ModuloElast As Double)
            Me.hilosInt_ModuloElast = hilosInt_ModuloElast
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve el coeficiente de dilatación térmica para el conjunto
        'de hilos interiores del cable o referencia
        '(Hilos_Interiores_-_Modulo_Elastico).
        '++++++++++++++++++++
        Public Function GetHilosInt_CoefDilTerm() As Double
            GetHilosInt_CoefDilTerm = hilosInt_CoefDilTerm
        End Function

        '++++++++++++++++++++
        '+ 16/04/2015

        'ESTABLECER: atributo
        'Descripción:
        'Establece el nuevo coeficiente de dilatación térmica para el
        'conjunto de hilos interiores.
        '++++++++++++++++++++
        Public Sub SetHilosInt_CoefDilTerm(hilosInt_CoefDilTerm As Double)
            Me.hilosInt_CoefDilTerm = hilosInt_CoefDilTerm
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve los valores a y b de la curva esfuerzo-deformación para el
        'conjunto de hilos interiores del cable o referencia.
        '++++++++++++++++++++
        Public Function GetHilosInt_EsfDef_B() As Double()
            GetHilosInt_EsfDef_B = hilosInt_EsfDef_B
        End Function

        '++++++++++++++++++++
        '+ 16/04/2015

        'ESTABLECER: atributo
        'Descripción:
        'Establece los valores a y b de la curva esfuerzo-deformación para el
        'conjunto de hilos interiores.
        '++++++++++++++++++++
        Public Sub SethilosInt_EsfDef_B(hilosInt_EsfDef_B As Double())
            ' Keeps the caller's array itself, not a copy.
            Me.hilosInt_EsfDef_B = hilosInt_EsfDef_B
        End Sub

        '++++++++++++++++++++
        '1, 19, 20, 24/06/09
        'TRANSFORMACIÓN
        'Descripción:
        'Devuelve los parámetros c, d y e de la exponencial de fluencia lenta
        'del conjunto de hilos interiores del cable o referencia.
        '++++++++++++++++++++
        Public Function GetHilosInt_Fluencia_D() As Double()
            GetHilosInt_Fluencia_D = hilosInt_Fluencia_D
        End Function

    End Class

End Module
