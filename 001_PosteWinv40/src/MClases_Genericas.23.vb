' Holds serializable parameter classes for a line calculation: ice loads per zone, single
' temperature, ice and wind cases, tense limits, chain deviation conditions, and
' CParametrosDeCalculo, which owns one object of each group. The classes share one copy pattern:
' Clonar with a target copies this object's state into an existing object and returns it, while
' the parameterless Clonar builds a new object and passes it to that overload. Container classes
' copy into the child objects the target already owns, so the target must be fully built, which
' the constructors ensure. AdaptarAVersion rebuilds members that are Nothing. Option Compare Text
' makes string comparisons in this code case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.Data.Odbc
Imports MapWinGIS
Imports System.Math

#End Region

Partial Public Module MClases_Genericas

#Region "Clases Genéricas"

    '------------------------------------------------------------------------------------
    '-------------Clases para definir catálogos----------------------------------------
    '------------------------------------------------------------------------------------
#Region "Clases para definir catálogos"


    Partial Public Class CCondicionesViento

        ''' <summary>
        ''' Hands a newly built CCondicionesViento to the Clonar overload that takes a target and
        ''' returns whatever that overload returns, so the caller's object comes from New rather
        ''' than being this instance.
        ''' </summary>
        Public Function Clonar() As CCondicionesViento

            Return Me.Clonar(New CCondicionesViento())

        End Function


    End Class

    ''' <summary>
    ''' Ice loading settings: one overload value for each of zones A, B, C and U plus the volumetric
    ''' weight of ice, all kept in plain fields behind Get/Set pairs.
    ''' </summary>
    <Serializable()> _
    Public Class CCondicionesHielo

        ''' <summary>
        ''' The zone values start at 0 because no constructor code sets them.
        ''' </summary>
        Dim sobreCargaZonaA, sobreCargaZonaB, sobreCargaZonaC, sobreCargaZonaU As Double
        Dim pesoVolumetricoHielo As Double

        'Constructor
        Public Sub New()
            ' The ice weight is the only field with a non-zero starting value, so a clone of a
            ' default object also carries 750.
            pesoVolumetricoHielo = 750
        End Sub

        Public Function GetSobreCargaZonaA() As Double
            Return sobreCargaZonaA
        End Function
        ''' <summary>
        ''' Each setter stores the value as given, with no check on sign or range.
        ''' </summary>
        Public Sub SetSobreCargazonaA(sobreCargaZonaA As Double)
            Me.sobreCargaZonaA = sobreCargaZonaA
        End Sub

        Public Function GetSobreCargaZonaB() As Double
            Return sobreCargaZonaB
        End Function
        Public Sub SetSobreCargazonaB(sobreCargaZonaB As Double)
            Me.sobreCargaZonaB = sobreCargaZonaB
        End Sub

        Public Function GetSobreCargaZonaC() As Double
            Return sobreCargaZonaC
        End Function
        Public Sub SetSobreCargazonaC(sobreCargaZonaC As Double)
            Me.sobreCargaZonaC = sobreCargaZonaC
        End Sub

        Public Function GetSobreCargaZonaU() As Double
            Return sobreCargaZonaU
        End Function
        Public Sub SetSobreCargazonaU(sobreCargaZonaU As Double)
            Me.sobreCargaZonaU = sobreCargaZonaU
        End Sub

        Public Function GetPesoVolumetricoHielo() As Double
            Return pesoVolumetricoHielo
        End Function
        Public Sub SetPesoVolumetricoHielo(pesoVolumetricoHielo As Double)
            Me.pesoVolumetricoHielo = pesoVolumetricoHielo
        End Sub

        ''' <summary>
        ''' Copies all five fields into clon and returns that same object. clon must already exist,
        ''' since a Nothing target throws a NullReferenceException. clon is never reassigned, so the
        ''' caller's reference is unchanged despite ByRef.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesHielo) As CCondicionesHielo

            clon.sobreCargaZonaA = Me.sobreCargaZonaA
            clon.sobreCargaZonaB = Me.sobreCargaZonaB
            clon.sobreCargaZonaC = Me.sobreCargaZonaC
            clon.sobreCargaZonaU = Me.sobreCargaZonaU
            clon.pesoVolumetricoHielo = Me.pesoVolumetricoHielo
            Return clon

        End Function

        ''' <summary>
        ''' New sets the ice weight to 750, but the overload then overwrites it with this object's
        ''' value, so the result matches this instance field by field.
        ''' </summary>
        Public Function Clonar() As CCondicionesHielo

            Return Me.Clonar(New CCondicionesHielo())

        End Function


    End Class

    ''' <summary>
    ''' Root of the calculation settings. It owns one object per group of conditions plus the
    ''' twelve-slot condTendidosPlanos array. The getters hand out the stored objects themselves, so
    ''' edits made through them change this instance.
    ''' </summary>
    <Serializable()> _
    Public Class CParametrosDeCalculo

        'Se utiliza para seleccionar los conductores de guarda y fase
        Dim distMinCondTerreno As Double
        Dim condicionesLimitantesTense As CCondicionesLimitantesTense
        Dim condicionesTraccionMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
        Dim condicionesFlechaMaxima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
        Dim condicionesFlechaMinima As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
        Dim condicionesTendidos As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
        Dim condicionesAngDesvioCadena As CCondicionesAnguloDesvioCadena
        Dim condicionesHielo As CCondicionesHielo
        Dim condicionesViento As CCondicionesViento
        Dim aplicarRLAT As Boolean ' true Aplican RLAT y su velocidad viento será de 120 km/h. false Aplicables CEI La velocidad del viento en ZONAS A = 130 ZONAS B = 112.5 y ZONAS C = 97.5. d
        ''' <summary>
        ''' velocidadViento starts at 0 and aplicarRLAT at False, because the constructor sets
        ''' neither.
        ''' </summary>
        Dim velocidadViento As Double
        Dim nuevoReglamento As Boolean 'Cuando esté marcada tiene que estar activada la hipotesis en el tabicon
        Dim hipotesis As CHipotesis
        Dim coeficienteSeguridadapoyos As CCoeficienteSeguridadApoyos
        Dim condicionesAngDesvioPlanta As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim contraPeso As CContraPeso
        Dim visualizacionFlechasCatenarias As CVisualizacionFlechasCatenarias

        'Condiciones de tendidos nuevos de conductores
        Dim condTendidosPlanos() As CCondicionTraccionOFlechasOTendidoOAngDesvCad


        ''' <summary>
        ''' Builds every owned object so that Clonar with a target always finds them to copy into.
        ''' distMinCondTerreno defaults to 8 and nuevoReglamento to False.
        ''' </summary>
        Public Sub New()

            ' ReDim with 11 gives indexes 0 to 11, which is twelve slots, all left Nothing here.
            ' AdaptarAVersion fills slots only when the whole array is Nothing, so a newly built
            ' object keeps empty slots.
            ReDim condTendidosPlanos(11)

            ' The 4 is the last index: each zone array of the tense limits gets five entries,
            ' indexes 0 to 4.
            condicionesLimitantesTense = New CCondicionesLimitantesTense(4)
            condicionesHielo = New CCondicionesHielo()
            condicionesViento = New CCondicionesViento()

            condicionesTraccionMaxima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(4)
            condicionesFlechaMaxima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(4)
            ' AdaptarAVersion later reads index 0 of each zone list of this object.
            condicionesFlechaMinima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(0)
            condicionesTendidos = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(11)

            condicionesAngDesvioCadena = New CCondicionesAnguloDesvioCadena()

            hipotesis = New CHipotesis()

            coeficienteSeguridadapoyos = New CCoeficienteSeguridadApoyos()

            condicionesAngDesvioPlanta = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()

            nuevoReglamento = False

            contraPeso = New CContraPeso()

            visualizacionFlechasCatenarias = New CVisualizacionFlechasCatenarias()

            'Inicializo a valores por defecto
            distMinCondTerreno = 8

        End Sub

        ''' <summary>
        ''' Repairs an instance whose members may be Nothing. Each missing member is replaced by the
        ''' same default the constructor builds, and members already present are left untouched. Run
        ''' it before Clonar or the getters on any object not built by New, because those use the
        ''' members directly.
        ''' </summary>
        Public Sub AdaptarAVersion()

            Dim temperatura As Double
            Dim i As Integer

            If (Me.condicionesLimitantesTense Is Nothing) Then
                Me.condicionesLimitantesTense = New CCondicionesLimitantesTense(4)
            End If
            If (Me.condicionesHielo Is Nothing) Then
                Me.condicionesHielo = New CCondicionesHielo()
            End If
            If (Me.condicionesViento Is Nothing) Then
                Me.condicionesViento = New CCondicionesViento()
            End If

            If (Me.condicionesTraccionMaxima Is Nothing) Then
                Me.condicionesTraccionMaxima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(4)
            End If
            If (Me.condicionesFlechaMaxima Is Nothing) Then
                Me.condicionesFlechaMaxima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(4)
            End If
            If (Me.condicionesFlechaMinima Is Nothing) Then
                Me.condicionesFlechaMinima = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(0)
            End If

            ' This runs after the Nothing check on condicionesFlechaMinima, which guarantees the
            ' object exists before its zone lists are indexed. It assumes each list has an index
            ' 0. The assignment writes into the array the getter returns.
            If (Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) Is Nothing) Then
                Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            End If
            If (Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0) Is Nothing) Then
                Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            End If
            If (Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(0) Is Nothing) Then
                Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            End If
            If (Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(0) Is Nothing) Then
                Me.condicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            End If

            If (Me.condicionesTendidos Is Nothing) Then
                Me.condicionesTendidos = New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(11)
            End If

            If (Me.condicionesAngDesvioCadena Is Nothing) Then
                Me.condicionesAngDesvioCadena = New CCondicionesAnguloDesvioCadena()
            End If
            If (Me.hipotesis Is Nothing) Then
                Me.hipotesis = New CHipotesis()
            End If
            If (Me.coeficienteSeguridadapoyos Is Nothing) Then
                Me.coeficienteSeguridadapoyos = New CCoeficienteSeguridadApoyos()
            End If
            If (Me.condicionesAngDesvioPlanta Is Nothing) Then
                Me.condicionesAngDesvioPlanta = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            End If
            If (Me.contraPeso Is Nothing) Then
                Me.contraPeso = New CContraPeso()
            End If
            If (Me.visualizacionFlechasCatenarias Is Nothing) Then
                Me.visualizacionFlechasCatenarias = New CVisualizacionFlechasCatenarias()
            End If
            ' Only a missing array is rebuilt. An existing array is kept as it is, even if it has
            ' Nothing slots (as the constructor leaves it) or fewer than twelve entries.
            If (Me.condTendidosPlanos Is Nothing) Then
                ' Temperatures step by 5 from -5. Slot 0 gets -5, slot 3 gets -5 + 3 × 5 = 10, and
                ' slot 11 gets 50. Ice and wind are 0 in every slot.
                temperatura = -5
                ReDim Me.condTendidosPlanos(11)
                For i = 0 To 11
                    Me.condTendidosPlanos(i) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(temperatura, 0, 0)
                    temperatura = temperatura + 5
                Next

            End If
        End Sub
        Public Function GetDistMinCondTerreno() As Double
            Return distMinCondTerreno
        End Function
        Public Sub SetDistMinCondTerreno(distMinCondTerreno As Double)
            Me.distMinCondTerreno = distMinCondTerreno
        End Sub


        Public Function GetVelocidadViento() As Double
            Return velocidadViento
        End Function
        Public Sub SetVelocidadViento(velocidadViento As Double)
            Me.velocidadViento = velocidadViento
        End Sub

        Public Function GetAplicarRLAT() As Boolean
            Return aplicarRLAT
        End Function

        Public Sub SetAplicarRLAT(aplicarRLAT As Boolean)
            Me.aplicarRLAT = aplicarRLAT
        End Sub

        Public Function GetNuevoReglamento() As Boolean
            Return Me.nuevoReglamento
        End Function

        Public Sub SetNuevoReglamento(nuevoReglamento As Boolean)
            Me.nuevoReglamento = nuevoReglamento
        End Sub


        ''' <summary>
        ''' Returns the stored object, not a copy. The same holds for the object getters below, so
        ''' changes made through them affect this instance and any later Clonar from it.
        ''' </summary>
        Public Function GetCondicionesLimitanteTense() As CCondicionesLimitantesTense
            Return Me.condicionesLimitantesTense
        End Function


        Public Function GetCondicionesTendidos() As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            Return Me.condicionesTendidos
        End Function

        Public Function GetCondicionesAngDesvioCadena() As CCondicionesAnguloDesvioCadena
            Return Me.condicionesAngDesvioCadena
        End Function


        Public Function GetCondicionesHielo() As CCondicionesHielo
            Return Me.condicionesHielo
        End Function

        Public Function GetCondicionesViento() As CCondicionesViento
            Return Me.condicionesViento
        End Function


        Public Function GetCondicionesTraccionMaxima() As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            Return Me.condicionesTraccionMaxima
        End Function

        Public Function GetCondicionesFlechaMaxima() As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            Return Me.condicionesFlechaMaxima
        End Function

        Public Function GetCondicionesFlechaMinima() As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            Return Me.condicionesFlechaMinima
        End Function

        Public Function GetcondicionesHipotesis() As CHipotesis
            Return Me.hipotesis
        End Function

        Public Function GetCoeficienteSeguridadApoyos() As CCoeficienteSeguridadApoyos
            Return Me.coeficienteSeguridadapoyos
        End Function

        Public Function GetCondicionesAngDesvioPlanta() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Return Me.condicionesAngDesvioPlanta
        End Function
        Public Function GetCondicionesContraPeso() As CContraPeso
            Return Me.contraPeso
        End Function
        Public Function GetVisualizacionFlechasCatenarias() As CVisualizacionFlechasCatenarias
            Return Me.visualizacionFlechasCatenarias
        End Function


        ''' <summary>
        ''' Returns the array itself. Assigning a slot through it replaces that slot here, and
        ''' Clonar copies whatever the slots hold at that moment.
        ''' </summary>
        Public Function GetCondicionesTendidosPlanos() As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Return Me.condTendidosPlanos
        End Function



        ''' <summary>
        ''' Copies into clon: the scalars are assigned, and each owned object's Clonar receives
        ''' clon's matching field, so none of those fields may be Nothing. For the classes defined
        ''' here, the values are written into clon's existing objects, so any references already
        ''' held to them see the new values.
        ''' </summary>
        Public Function Clonar(ByRef clon As CParametrosDeCalculo) As CParametrosDeCalculo

            Dim i As Integer

            clon.aplicarRLAT = Me.aplicarRLAT
            clon.velocidadViento = Me.velocidadViento
            clon.distMinCondTerreno = Me.distMinCondTerreno
            clon.nuevoReglamento = Me.nuevoReglamento

            ' The return values are ignored here; the copies reach clon through the target each
            ' call receives.
            Me.condicionesHielo.Clonar(clon.condicionesHielo)
            Me.condicionesViento.Clonar(clon.condicionesViento)
            Me.condicionesLimitantesTense.Clonar(clon.condicionesLimitantesTense)

            Me.condicionesTraccionMaxima.Clonar(clon.condicionesTraccionMaxima)
            Me.condicionesFlechaMaxima.Clonar(clon.condicionesFlechaMaxima)
            Me.condicionesFlechaMinima.Clonar(clon.condicionesFlechaMinima)
            Me.condicionesTendidos.Clonar(clon.condicionesTendidos)
            Me.condicionesAngDesvioCadena.Clonar(clon.condicionesAngDesvioCadena)
            Me.hipotesis.Clonar(clon.hipotesis)
            Me.coeficienteSeguridadapoyos.Clonar(clon.coeficienteSeguridadapoyos)
            Me.condicionesAngDesvioPlanta.Clonar(clon.condicionesAngDesvioPlanta)
            Me.contraPeso.Clonar(clon.contraPeso)
            Me.visualizacionFlechasCatenarias.Clonar(clon.visualizacionFlechasCatenarias)
            ' A clon built by New already has twelve slots, so this only covers a Nothing array.
            ' The loop below also needs this object's array to have twelve entries, and an
            ' existing clon array to have at least twelve.
            If (clon.condTendidosPlanos Is Nothing) Then
                ReDim clon.condTendidosPlanos(11)
            End If
            ' A Nothing source entry becomes Nothing in clon. Each slot gets a fresh clone, so clon
            ' shares no entry with this instance, and whatever clon held before is dropped.
            For i = 0 To 11
                If (Me.condTendidosPlanos(i) Is Nothing) Then
                    clon.condTendidosPlanos(i) = Nothing
                Else
                    clon.condTendidosPlanos(i) = Me.condTendidosPlanos(i).Clonar()
                End If
            Next



            Return clon

        End Function

        ''' <summary>
        ''' New runs the constructor, which creates every owned object and the twelve-slot array,
        ''' meeting what the overload above needs.
        ''' </summary>
        Public Function Clonar() As CParametrosDeCalculo

            Return Me.Clonar(New CParametrosDeCalculo())

        End Function

    End Class


    ''' <summary>
    ''' One load case made of a temperature, an ice value and a wind value. It serves as a slot of
    ''' condTendidosPlanos, as each zone condition of CCondicionesAnguloDesvioCadena, as
    ''' condicionesAngDesvioPlanta, and as the base of CCondicionLimTense.
    ''' </summary>
    <Serializable()> _
    Public Class CCondicionTraccionOFlechasOTendidoOAngDesvCad


        Dim temperatura As Double
        Dim hielo As Double
        Dim viento As Double

        ''' <summary>
        ''' AdaptarAVersion uses this form to fill condTendidosPlanos, with ice and wind at 0.
        ''' </summary>
        Public Sub New(ByVal temperatura As Double, ByVal hielo As Double, ByVal viento As Double)

            Me.temperatura = temperatura
            Me.hielo = hielo
            Me.viento = viento

        End Sub

        ''' <summary>
        ''' All three values start at 0, the same as a Double field's default.
        ''' </summary>
        Public Sub New()

            Me.temperatura = 0
            Me.hielo = 0
            Me.viento = 0

        End Sub

        Public Function GetTemperatura() As Double
            Return Me.temperatura
        End Function
        Public Sub SetTemperatura(ByVal temperatura As Double)
            Me.temperatura = temperatura
        End Sub

        Public Function GetViento() As Double
            Return Me.viento
        End Function
        Public Sub SetViento(ByVal viento As Double)
            Me.viento = viento
        End Sub

        Public Function GetHielo() As Double
            Return Me.hielo
        End Function
        Public Sub SetHielo(ByVal hielo As Double)
            Me.hielo = hielo
        End Sub

        ''' <summary>
        ''' Copies the three values into clon and returns it. clon is never reassigned, which
        ''' CCondicionLimTense relies on when it passes its own target through a variable of this
        ''' type.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionTraccionOFlechasOTendidoOAngDesvCad) As CCondicionTraccionOFlechasOTendidoOAngDesvCad

            clon.temperatura = Me.temperatura
            clon.viento = Me.viento
            clon.hielo = Me.hielo

            Return clon

        End Function

        Public Function Clonar() As CCondicionTraccionOFlechasOTendidoOAngDesvCad

            Return Me.Clonar(New CCondicionTraccionOFlechasOTendidoOAngDesvCad())

        End Function

    End Class

    ''' <summary>
    ''' A tense-limit case: the inherited temperature, ice and wind plus a name and a Boolean flag.
    ''' </summary>
    <Serializable()> _
    Public Class CCondicionLimTense : Inherits CCondicionTraccionOFlechasOTendidoOAngDesvCad

        Dim denominacion As String
        Dim tenseEnPorcentaje As Boolean

        ''' <summary>
        ''' The base parameterless constructor runs first, so temperature, ice and wind are 0. The
        ''' name is set here so GetDenominacion never returns Nothing on a new object.
        ''' </summary>
        Public Sub New()
            denominacion = ""
            tenseEnPorcentaje = False
        End Sub

        Public Function GetDenominacion() As String
            Return Me.denominacion
        End Function

        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub

        Public Function GetTenseEnPorcentaje() As Boolean

            Return tenseEnPorcentaje

        End Function

        ''' <summary>
        ''' Sets the flag that GetTenseEnPorcentaje returns.
        ''' </summary>
        Public Sub SetPorcentajeEnPorcentaje(ByVal tenseEnPorcentaje As Boolean)
            Me.tenseEnPorcentaje = tenseEnPorcentaje
        End Sub

        ''' <summary>
        ''' The base Clonar takes its target ByRef as the base type, so clon goes through the
        ''' base-typed auxClon and is assigned back. Because the base method never reassigns its
        ''' parameter, clon still points to the same object when the name and flag are copied. A
        ''' Nothing clon throws in the base call.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionLimTense) As CCondicionLimTense

            Dim auxClon As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            auxClon = clon
            MyBase.Clonar(auxClon)
            clon = auxClon
            clon.denominacion = Me.denominacion
            clon.tenseEnPorcentaje = Me.tenseEnPorcentaje
            Return clon

        End Function

        Public Function Clonar() As CCondicionLimTense

            Return Me.Clonar(New CCondicionLimTense())

        End Function


    End Class

    ''' <summary>
    ''' Tense limits grouped by zone A, B, C and U, each zone an array of CCondicionLimTense, plus a
    ''' Boolean flag and a safety coefficient that defaults to 2.5.
    ''' </summary>
    <Serializable()> _
    Public Class CCondicionesLimitantesTense

        'Estas son condiciones que no deben superares respecto de las condiciones originales que llevan los cables de fase y guarda.

        Dim listaCondTenseZonaA() As CCondicionLimTense
        Dim listaCondTenseZonaB() As CCondicionLimTense
        Dim listaCondTenseZonaC() As CCondicionLimTense
        Dim listaCondTenseZonaU() As CCondicionLimTense
        Dim limitarTraccionMaxPuntoMasAlto As Boolean
        Dim coeficienteSeguridadMecanica As Double
        ''' <summary>
        ''' The last index given to New, kept so that Clonar without a target can build one with
        ''' arrays of the same size. Clonar with a target does not copy it, so the target keeps its
        ''' own value.
        ''' </summary>
        Dim numCondiciones As Integer


        ''' <summary>
        ''' ReDim uses numCondiciones as the last index, so New(4) gives five entries per zone,
        ''' indexes 0 to 4. They stay Nothing until callers fill them through the arrays the getters
        ''' return.
        ''' </summary>
        Public Sub New(ByVal numCondiciones As Integer)

            Me.numCondiciones = numCondiciones

            ReDim listaCondTenseZonaA(numCondiciones)
            ReDim listaCondTenseZonaB(numCondiciones)
            ReDim listaCondTenseZonaC(numCondiciones)
            ReDim listaCondTenseZonaU(numCondiciones)

            'Inicializo variable a valores por defecto
            coeficienteSeguridadMecanica = 2.5

        End Sub


        Public Function GetLimitarTraccionMaxPuntoMasAlto() As Boolean
            Return Me.limitarTraccionMaxPuntoMasAlto
        End Function
        Public Sub SetLimitarTraccionMaxPuntoMasAlto(ByVal limitarTraccionMaxPuntoMasAlto As Boolean)
            Me.limitarTraccionMaxPuntoMasAlto = limitarTraccionMaxPuntoMasAlto
        End Sub

        Public Function GetCoeficienteSeguridadMecanica() As Double
            Return Me.coeficienteSeguridadMecanica
        End Function
        Public Sub SetCoeficienteSeguridadMecanica(ByVal coeficienteSeguridadMecanica As Double)
            Me.coeficienteSeguridadMecanica = coeficienteSeguridadMecanica
        End Sub

        ''' <summary>
        ''' Returns the stored array, so callers fill or replace this object's entries through it.
        ''' </summary>
        Public Function GetListaCondTenseZonaA() As CCondicionLimTense()
            Return Me.listaCondTenseZonaA
        End Function

        Public Function GetListaCondTenseZonaB() As CCondicionLimTense()
            Return Me.listaCondTenseZonaB
        End Function

        Public Function GetListaCondTenseZonaC() As CCondicionLimTense()
            Return Me.listaCondTenseZonaC
        End Function

        Public Function GetListaCondTenseZonaU() As CCondicionLimTense()
            Return Me.listaCondTenseZonaU
        End Function

        ''' <summary>
        ''' Loops over this object's array length in each zone, so each target array needs at least
        ''' as many entries. A non-Nothing source entry is copied into the target's existing entry,
        ''' or into a new one if that slot is Nothing, and a Nothing source entry clears the target
        ''' slot. For example, if source zone A starts [x, Nothing] and the target starts [Nothing,
        ''' y], the target ends with [copy of x, Nothing] and y is dropped.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesLimitantesTense) As CCondicionesLimitantesTense
            Dim i As Integer

            ' Count is the number of entries, one more than the last index given to New.
            For i = 0 To Me.listaCondTenseZonaA.Count - 1
                If (Not Me.listaCondTenseZonaA(i) Is Nothing) Then
                    If (clon.listaCondTenseZonaA(i) Is Nothing) Then
                        clon.listaCondTenseZonaA(i) = New CCondicionLimTense()
                    End If
                    Me.listaCondTenseZonaA(i).Clonar(clon.listaCondTenseZonaA(i))
                Else
                    clon.listaCondTenseZonaA(i) = Nothing
                End If

            Next
            For i = 0 To Me.listaCondTenseZonaB.Count - 1
                If (Not Me.listaCondTenseZonaB(i) Is Nothing) Then
                    If (clon.listaCondTenseZonaB(i) Is Nothing) Then
                        clon.listaCondTenseZonaB(i) = New CCondicionLimTense()
                    End If
                    Me.listaCondTenseZonaB(i).Clonar(clon.listaCondTenseZonaB(i))
                Else
                    clon.listaCondTenseZonaB(i) = Nothing
                End If

            Next
            For i = 0 To Me.listaCondTenseZonaC.Count - 1
                If (Not Me.listaCondTenseZonaC(i) Is Nothing) Then
                    If (clon.listaCondTenseZonaC(i) Is Nothing) Then
                        clon.listaCondTenseZonaC(i) = New CCondicionLimTense()
                    End If
                    Me.listaCondTenseZonaC(i).Clonar(clon.listaCondTenseZonaC(i))
                Else
                    clon.listaCondTenseZonaC(i) = Nothing
                End If

            Next
            For i = 0 To Me.listaCondTenseZonaU.Count - 1
                If (Not Me.listaCondTenseZonaU(i) Is Nothing) Then
                    If (clon.listaCondTenseZonaU(i) Is Nothing) Then
                        clon.listaCondTenseZonaU(i) = New CCondicionLimTense()
                    End If
                    Me.listaCondTenseZonaU(i).Clonar(clon.listaCondTenseZonaU(i))
                Else
                    clon.listaCondTenseZonaU(i) = Nothing
                End If

            Next

            clon.limitarTraccionMaxPuntoMasAlto = Me.limitarTraccionMaxPuntoMasAlto
            clon.coeficienteSeguridadMecanica = Me.coeficienteSeguridadMecanica

            Return clon

        End Function

        ''' <summary>
        ''' Passing the same numCondiciones gives the new target arrays the sizes the constructor
        ''' gave this object, which satisfies the length need of the overload above.
        ''' </summary>
        Public Function Clonar() As CCondicionesLimitantesTense

            Return Me.Clonar(New CCondicionesLimitantesTense(Me.numCondiciones))

        End Function

    End Class


    ''' <summary>
    ''' Chain deviation settings: one single condition object per zone (each lista field holds one
    ''' object, not an array), a wind value per zone, and a maximum deviation angle.
    ''' </summary>
    <Serializable()> _
    Public Class CCondicionesAnguloDesvioCadena

        Dim listaCondTenseAngDesvZonaA As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listacondTenseAngDesvZonaB As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listaCondTenseAngDesvZonaC As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listaCondTenseAngDesvZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad

        'Exportamos estos valores a la tabla apoyos en el do
        Dim condicionVientoZonaA As Double
        Dim condicionVientoZonaB As Double
        Dim condicionVientoZonaC As Double
        Dim condicionVientoZonaU As Double

        Dim anguloMaximoDesvioCadena As Double

        ''' <summary>
        ''' Only the four zone conditions are created here; the wind values and the angle start at
        ''' 0. Clonar depends on these objects existing in both the source and the target.
        ''' </summary>
        Public Sub New()
            listaCondTenseAngDesvZonaA = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            listacondTenseAngDesvZonaB = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            listaCondTenseAngDesvZonaC = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            listaCondTenseAngDesvZonaU = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
        End Sub

        Public Function GetListaCondTenseAngDesvZonaA() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Return Me.listaCondTenseAngDesvZonaA
        End Function

        Public Function GetListaCondTenseAngDesvZonaB() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Return Me.listacondTenseAngDesvZonaB
        End Function

        Public Function GetListaCondTenseAngDesvZonaC() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Return Me.listaCondTenseAngDesvZonaC
        End Function

        Public Function GetListaCondTenseAngDesvZonaU() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
            Return Me.listaCondTenseAngDesvZonaU
        End Function

        Public Function GetCondicionVientoZonaA() As Double
            Return Me.condicionVientoZonaA
        End Function
        Public Sub SetCondicionVientoZonaA(ByVal condicionVientoZonaA As Double)
            Me.condicionVientoZonaA = condicionVientoZonaA
        End Sub


        Public Function GetCondicionVientoZonaB() As Double
            Return Me.condicionVientoZonaB
        End Function
        Public Sub SetCondicionVientoZonaB(ByVal condicionVientoZonaB As Double)
            Me.condicionVientoZonaB = condicionVientoZonaB
        End Sub

        Public Function GetCondicionVientoZonaC() As Double
            Return Me.condicionVientoZonaC
        End Function
        Public Sub SetCondicionVientoZonaC(ByVal condicionVientoZonaC As Double)
            Me.condicionVientoZonaC = condicionVientoZonaC
        End Sub

        Public Function GetCondicionVientoZonaU() As Double
            Return Me.condicionVientoZonaU
        End Function
        Public Sub SetCondicionVientoZonaU(ByVal condicionVientoZonaU As Double)
            Me.condicionVientoZonaU = condicionVientoZonaU
        End Sub

        Public Function GetAnguloMaximoDesvioCadena() As Double
            Return Me.anguloMaximoDesvioCadena
        End Function
        Public Sub SetAnguloMaximoDesvioCadena(ByVal anguloMaximoDesvioCadena As Double)
            Me.anguloMaximoDesvioCadena = anguloMaximoDesvioCadena
        End Sub

        ''' <summary>
        ''' The zone conditions are copied in place into the objects clon's getters return, so clon
        ''' must hold non-Nothing zone objects, and anyone already holding those objects sees the
        ''' new values. A getter result is not a variable, so the ByRef parameter receives a
        ''' temporary and clon's fields are never replaced.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesAnguloDesvioCadena) As CCondicionesAnguloDesvioCadena

            Me.listaCondTenseAngDesvZonaA.Clonar(clon.GetListaCondTenseAngDesvZonaA())
            Me.listacondTenseAngDesvZonaB.Clonar(clon.GetListaCondTenseAngDesvZonaB())
            Me.listaCondTenseAngDesvZonaC.Clonar(clon.GetListaCondTenseAngDesvZonaC())
            Me.listaCondTenseAngDesvZonaU.Clonar(clon.GetListaCondTenseAngDesvZonaU())

            clon.condicionVientoZonaA = Me.condicionVientoZonaA
            clon.condicionVientoZonaB = Me.condicionVientoZonaB
            clon.condicionVientoZonaC = Me.condicionVientoZonaC
            clon.condicionVientoZonaU = Me.condicionVientoZonaU
            clon.anguloMaximoDesvioCadena = Me.anguloMaximoDesvioCadena

            Return clon

        End Function

        Public Function Clonar() As CCondicionesAnguloDesvioCadena

            Return Me.Clonar(New CCondicionesAnguloDesvioCadena())

        End Function

    End Class

    <Serializable()> _
    Partial Public Class CCondicionesTraccionOFlechasOTendidosOAngDesvCad

        ''' <summary>
        ''' One array of conditions for each of zones A, B, C and U. CParametrosDeCalculo uses this
        ''' type for maximum traction, maximum and minimum sag, and stringing.
        ''' </summary>
        Dim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaA() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaB() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaC() As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaU() As CCondicionTraccionOFlechasOTendidoOAngDesvCad

    End Class

#End Region

#End Region

End Module
