' Extends CCatenaria with its K label, a short text for a sag condition, label placement, catenary
' height and three copy routines, and defines serializable data holders for study metadata,
' general line parameters, shared conductor properties and the data of a chosen support. Label
' text depends on the global configuration's NL mode, which also changes how sag conditions are
' summarised. Several general parameters are stored as indices into module-level tables and are
' turned into text or values only when read. The abstract conductor base keeps its fields private
' and hands derived classes a protected helper to copy them. Option Compare Text makes string
' comparisons case-insensitive, and Option Strict Off allows late-bound calls on Object and
' implicit narrowing conversions.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Module MClases_Genericas


    Partial Public Class CCatenaria


        '************ Utilizo este vano cuando calculado a partir de un C45 no acierta el K




        Public Sub CrearOActualizarTextoKCatenaria()
            ' The text is built before the label object is checked, so one call both creates and
            ' refreshes the label, in whichever mode is active.
            Dim texto As String = ""

            ' NL mode and normal mode use different text builders of the partial class, so
            ' switching mode and calling again replaces the label's content.
            If MConfiguracionEjecutable.General.EsModoNL Then
                texto = ObtenerTextoKCatenariaNL()
            Else
                texto = ObtenerTextoKCatenaria()
            End If


            ' The label is created and styled only on the first call. Colour, alignment and
            ' position are set once here, so later changes to the span geometry or to esKminima do
            ' not move an existing label.
            If textoKCatenaria Is Nothing Then

                textoKCatenaria = New CMTexto("[MTEXT]", texto)
                textoKCatenaria.SetColor(ColoresTexto.BLANCO)
                textoKCatenaria.SetPosicion(GetPosicionTextoKCatenaria)
                textoKCatenaria.SetAlineacion(ALINEACION_TEXTO.centerCenter)

            End If

            ' Runs on both paths, so a newly created label receives the text again and an existing
            ' label only has its content replaced.
            textoKCatenaria.SetTexto(texto)
        End Sub

        ''' <summary>
        ''' condFlecha is typed Object, so every member below is resolved late-bound at run time and
        ''' a missing member fails only when it is reached. The argument is not reassigned, even
        ''' though it is passed ByRef.
        ''' </summary>
        Private Function ResumenCondicionFlecha(ByRef condFlecha As Object) As String
            Dim resultado As String
            If MConfiguracionEjecutable.General.EsModoNL Then
                Return condFlecha.GetCondicionDeClima.GetDescripcion
            Else
                ' Temperature is rounded to one decimal and suffixed with a degree sign. For
                ' example, a temperature of -5, ice 0.5 and wind 0 gives "-5º+½H".
                ' Number-to-string conversion follows the current culture's decimal separator.
                resultado = Math.Round(condFlecha.GetTemperatura, 1) & "º"
                ' A zero ice factor adds nothing. Exact matches of 1, 0.25, 0.5 and 0.75 become
                ' symbols, which works because these Double values are exactly representable. Any
                ' other value is printed rounded to one decimal, so 2 gives "+2H" and 0.3 gives
                ' "+0.3H".
                If Not condFlecha.GetHielo = 0 Then

                    If condFlecha.GetHielo = 1 Then

                        resultado += "+H"

                    ElseIf condFlecha.GetHielo = 0.25 Then

                        resultado += "+¼H"

                    ElseIf condFlecha.GetHielo = 0.5 Then

                        resultado += "+½H"

                    ElseIf condFlecha.GetHielo = 0.75 Then

                        resultado += "+¾H"

                    Else
                        resultado &= "+" & Math.Round(condFlecha.GetHielo, 1) & "H"
                    End If

                End If
                ' Wind follows the same rule as ice, but the fractional symbols carry a space
                ' before V while "+V" and numeric factors do not. For example, temperature 10 with
                ' wind 0.5 gives "10º+½ V", and wind 1.5 gives "10º+1.5V".
                If Not condFlecha.GetViento = 0 Then

                    If condFlecha.GetViento = 1 Then

                        resultado += "+V"

                    ElseIf condFlecha.GetViento = 0.25 Then

                        resultado += "+¼ V"

                    ElseIf condFlecha.GetViento = 0.5 Then

                        resultado += "+½ V"

                    ElseIf condFlecha.GetViento = 0.75 Then

                        resultado += "+¾ V"

                    Else
                        resultado &= "+" & Math.Round(condFlecha.GetViento, 1) & "V"
                    End If

                End If


                Return resultado
            End If
        End Function

        ''' <summary>
        ''' Convenience overload that allocates a fresh CPunto. The ByRef overload fills the point
        ''' it is given and returns that same instance, so callers can reuse a point.
        ''' </summary>
        Function GetPosicionTextoKCatenaria() As CPunto
            Return GetPosicionTextoKCatenaria(New CPunto())
        End Function
        Function GetPosicionTextoKCatenaria(ByRef punto As CPunto) As CPunto

            ' Evaluates the catenary k·cosh(x/k) + zOrigen − k at x = (left point X − origin X) +
            ' half the span. For example, with the origin at mid-span (left X 0, origin X 100,
            ' vano 200), x is 0 and z equals the origin height. With left X equal to origin X,
            ' vano 200 and k 1000, cosh(0.1) ≈ 1.005, so z ≈ origin Z + 5.0.
            Dim k As Double = If(esKminima, kMinima, kMaxima)
            Dim z As Double = k * Cosh((GetXMinIZQ.GetX - GetPuntoOrigen.GetX + vano / 2) / k) + GetPuntoOrigen.GetZ - k


            ' The label is centred horizontally between the left and right end points, has Y 0,
            ' and sits one unit above the computed height.
            punto.AsignarCoordenadas((puntoXMaxDER.GetX + puntoXMinIZQ.GetX) / 2, 0, z + 1)
            Return punto
        End Function

        ''' <summary>
        ''' Height above the vertex at horizontal offset xValor, always using kMinima whatever
        ''' esKminima says. The result is symmetric in xValor. For example, kMinima 500 and x 100
        ''' give 500·(cosh(0.2) − 1) ≈ 10.03. If kMinima is 0, Double arithmetic yields NaN rather
        ''' than an exception.
        ''' </summary>
        Public Function CalcularEjeZ(ByVal xValor As Double) As Double

            Return kMinima * (Cosh(xValor / kMinima) - 1)

        End Function


        ''' <summary>
        ''' The plan-view polyline accessors store and return the same object reference. The setters
        ''' take ByRef, but the field simply points at the caller's polyline.
        ''' </summary>
        Public Function GetEntidadCatSuperiorEnPlanta() As CPolilinea
            Return entidadCatSuperiorEnPlanta
        End Function

        Public Sub SetEntidadCatSuperiorEnPlanta(ByRef entidadCatSuperiorEnPlanta As CPolilinea)
            Me.entidadCatSuperiorEnPlanta = entidadCatSuperiorEnPlanta
        End Sub

        Function GetEntidadCatInferiorEnPlanta() As CPolilinea
            Return entidadCatInferiorEnPlanta
        End Function

        Sub SetEntidadCatInferiorEnPlanta(ByRef entidadCatInferiorEnPranta As CPolilinea)
            Me.entidadCatInferiorEnPlanta = entidadCatInferiorEnPranta
        End Sub

        ''' <summary>
        ''' Crea un objeto copia con todos sus valores al actual salvo el campo textoKCatenaria. Es decir.. textoKCatenaria vale NOTHING.
        ''' </summary>
        Public Function Clonar(Optional ByVal textoYLineaAlturaMinima As Boolean = True) As CCatenaria


            ' The new instance's point fields must exist after New, because CopiarDe is called on
            ' them. The copied values come from clones of this object's points, so later edits to
            ' either object's points stay independent.
            Dim clon As New CCatenaria
            clon.puntoXMinIZQ.CopiarDe(puntoXMinIZQ.Clonar)
            clon.puntoOrigen.CopiarDe(puntoOrigen.Clonar)
            clon.puntoXMaxDER.CopiarDe(puntoXMaxDER.Clonar)
            clon.vanoIZQ = vanoIZQ
            clon.vanoDer = vanoDer
            clon.vano = vano
            clon.desnivel = desnivel
            clon.B = B
            clon.zona = zona
            ' When the flag is True, the minimum-height line and text are shared references with
            ' this object, not copies. When it is False they are left Nothing, so the copy has
            ' none.
            If textoYLineaAlturaMinima Then
                clon.lineaAlturaMinima = lineaAlturaMinima
                clon.textoAlturaMinima = textoAlturaMinima
            Else
                clon.lineaAlturaMinima = Nothing
                clon.textoAlturaMinima = Nothing
            End If
            clon.posicionCanton = posicionCanton
            clon.kMinima = kMinima
            clon.kMaxima = kMaxima
            clon.color = color
            clon.IDGUI = IDGUI
            clon.esKminima = esKminima
            clon.esPreferente = esPreferente
            clon.flechaMaxima = flechaMaxima
            clon.flechaMinima = flechaMinima


            ' Both objects end up pointing at the same plan-view polylines.
            clon.entidadCatSuperiorEnPlanta = entidadCatSuperiorEnPlanta
            clon.entidadCatInferiorEnPlanta = entidadCatInferiorEnPlanta

            Return clon
        End Function
        ''' <summary>
        ''' NO CLONA EL OBJETO PARAMETRO!!
        ''' </summary>
        ''' <param name="clon">En este parametro se clonará el objeto actual</param>
        Public Function Clonar(ByRef clon As CCatenaria, Optional ByVal textoYLineaAlturaMinima As Boolean = True) As CCatenaria


            ' Fills a caller-supplied instance instead of creating one. Its points must already
            ' exist, and the same instance is returned for chaining.
            clon.puntoXMinIZQ.CopiarDe(puntoXMinIZQ.Clonar)
            clon.puntoOrigen.CopiarDe(puntoOrigen.Clonar)
            clon.puntoXMaxDER.CopiarDe(puntoXMaxDER.Clonar)
            clon.vanoIZQ = vanoIZQ
            clon.vanoDer = vanoDer
            clon.vano = vano
            clon.desnivel = desnivel
            clon.B = B
            clon.zona = zona
            clon.posicionCanton = posicionCanton
            clon.kMinima = kMinima
            clon.kMaxima = kMaxima
            clon.color = color
            clon.IDGUI = IDGUI
            If textoYLineaAlturaMinima Then
                clon.lineaAlturaMinima = lineaAlturaMinima
                clon.textoAlturaMinima = textoAlturaMinima
            Else
                clon.lineaAlturaMinima = Nothing
                clon.textoAlturaMinima = Nothing
            End If
            ' Unlike the overload that creates a new object, this one shares the K label. A later
            ' CrearOActualizarTextoKCatenaria on either object then updates the same CMTexto
            ' through SetTexto.
            clon.textoKCatenaria = textoKCatenaria
            clon.esKminima = esKminima
            clon.esPreferente = esPreferente
            clon.flechaMaxima = flechaMaxima
            clon.flechaMinima = flechaMinima

            clon.entidadCatSuperiorEnPlanta = entidadCatSuperiorEnPlanta
            clon.entidadCatInferiorEnPlanta = entidadCatInferiorEnPlanta

            Return clon
        End Function

        ''' <summary>
        ''' Copies geometry, span lengths, slope, canton position and sag values into clon. kMinima,
        ''' kMaxima, colour, IDGUI, esKminima and esPreferente are not touched, so clon keeps
        ''' whatever values it already had for them.
        ''' </summary>
        Public Function ClonarParaCatenariaSecundaria(ByRef clon As CCatenaria) As CCatenaria

            clon.puntoXMinIZQ.CopiarDe(puntoXMinIZQ.Clonar)
            clon.puntoOrigen.CopiarDe(puntoOrigen.Clonar)
            clon.puntoXMaxDER.CopiarDe(puntoXMaxDER.Clonar)
            clon.vanoIZQ = vanoIZQ
            clon.vanoDer = vanoDer
            clon.vano = vano
            clon.desnivel = desnivel
            clon.B = B
            clon.zona = zona
            ' All drawing references are cleared, so the target shares no labels, lines or
            ' plan-view polylines with this object.
            clon.lineaAlturaMinima = Nothing
            clon.textoAlturaMinima = Nothing
            clon.textoKCatenaria = Nothing
            clon.posicionCanton = posicionCanton
            clon.flechaMaxima = flechaMaxima
            clon.flechaMinima = flechaMinima
            clon.entidadCatSuperiorEnPlanta = Nothing
            clon.entidadCatInferiorEnPlanta = Nothing

            Return clon

        End Function

    End Class

    ''' <summary>
    ''' Serializable holder of study metadata strings. The constructor calls the public Resetear, so
    ''' every field starts as an empty string rather than Nothing. Resetear can be called again
    ''' later to clear all five fields at once.
    ''' </summary>
    <Serializable()> _
    Public Class CDatosEstudio


        Private referencia As String

        Private empresa As String

        Private personasContacto As String

        Private numeroEstudio As String

        Private nombreProyecto As String


        Sub New()
            Resetear()
        End Sub


        Function GetReferencia() As String
            Return referencia
        End Function

        Sub SetReferencia(ByVal referencia As String)
            Me.referencia = referencia
        End Sub

        Function GetEmpresa() As String
            Return empresa
        End Function

        Sub SetEmpresa(ByVal empresa As String)
            Me.empresa = empresa
        End Sub

        Function GetPersonasContacto() As String
            Return personasContacto
        End Function

        Sub SetPersonasContacto(ByVal personasContacto As String)
            Me.personasContacto = personasContacto
        End Sub

        Function GetNumeroEstudio() As String
            Return numeroEstudio
        End Function

        Sub SetNumeroEstudio(ByVal numeroEstudio As String)
            Me.numeroEstudio = numeroEstudio
        End Sub

        Function GetNombreProyecto() As String
            Return nombreProyecto
        End Function

        Sub SetNombreProyecto(ByVal nombreProyecto As String)
            Me.nombreProyecto = nombreProyecto
        End Sub

        Public Sub Resetear()
            referencia = ""
            empresa = ""
            personasContacto = ""
            numeroEstudio = ""
            nombreProyecto = ""
        End Sub


    End Class

    ''' <summary>
    ''' Serializable general line parameters. circuitoPredominante, crucetaPredominante, kTerreno
    ''' and sentido hold indices. Their setters store the index without checking its range, and the
    ''' module tables are consulted only by the text or value getters.
    ''' </summary>
    <Serializable()> _
    Public Class CDatosGenerales

        Private tensionNominal As Double

        Private tensionMasElevada As Double

        Private circuitoPredominante As Integer  'indice de la coleccion Config

        Private crucetaPredominante As Integer  'indice de la coleccion Config

        Private numConductoresFase As Integer

        Private numPredCablesTierra As Integer

        Private kTerreno As Integer

        Private sigmaTerreno As Double

        Private alfaTerreno As Double

        Private distMinApoyos As Double  'Separacion minima entre apoyos (m)

        Private esLineaDeCategoriaEspecial As Boolean

        ''' <summary>
        ''' numFases is kept separately from circuitoPredominante. SetIndexCircuitoPredominante does
        ''' not update it, so callers must set both.
        ''' </summary>
        Private numFases As Integer 'numFases del circuito predominante.
        'En caso de que sea doblecircuito, como mucho el otro circuito podra tener 1 fase menos

        Private distMinfases As Double

        Private sentido As Integer

        Sub New()
            Resetear()
            sentido = 0
        End Sub

        'tensionNominal
        Function GetTensionNominal() As Double
            Return tensionNominal
        End Function
        Sub SetTensionNominal(ByVal tensionNominal As Double)
            Me.tensionNominal = tensionNominal
        End Sub

        'tensionMasElevada
        Function GetTensionMasElevada() As Double
            Return tensionMasElevada
        End Function

        Sub SetTensionMasElevada(ByVal tensionMasElevada As Double)
            Me.tensionMasElevada = tensionMasElevada
        End Sub

        'circuitoPredominante
        Function GetIndexCircuitoPredominante() As Integer
            Return circuitoPredominante
        End Function
        Function GetTextoCircuitoPredominante() As String
            Return CIRCUITO_PREDOMINANTE(circuitoPredominante)
        End Function
        Sub SetIndexCircuitoPredominante(ByVal circuitoPredominante As Integer)
            Me.circuitoPredominante = circuitoPredominante
        End Sub


        'crucetaPredominante
        Function GetIndexCrucetaPredominante() As Integer
            Return crucetaPredominante
        End Function
        Function GetTextoCrucetaPredominante() As String
            Return CRUCETA_PREDOMINANTE(crucetaPredominante)
        End Function
        Sub SetIndexCrucetaPredominante(ByVal crucetaPredominante As Integer)
            Me.crucetaPredominante = crucetaPredominante
        End Sub


        'numConductoresFase
        Function GetNumConductoresFase() As Integer

            Return numConductoresFase

        End Function

        Sub SetNumConductoresFase(ByVal numConductoresFase As Integer)

            Me.numConductoresFase = numConductoresFase


        End Sub

        'numPredCablesTierra
        Function GetNumPredCablesTierra() As Integer

            Return numPredCablesTierra


        End Function

        Sub SetNumPredCablesTierra(ByVal numPredCablesTierra As Integer)

            Me.numPredCablesTierra = numPredCablesTierra

        End Sub

        ''' <summary>
        ''' Counts phases plus earth wires and ignores numConductoresFase. For example, 3 phases, 1
        ''' earth wire and 2 conductors per phase give 4.
        ''' </summary>
        Function GetTotalCables() As Integer
            Return numFases + numPredCablesTierra
        End Function

        'kTerreno
        Function GetIndexKTerreno() As Integer
            Return kTerreno
        End Function

        Function GetValorKTerreno() As Double
            Return K_TERRENO(kTerreno)
        End Function

        Sub SetIndexKTerreno(ByVal kTerreno As Integer)
            Me.kTerreno = kTerreno
        End Sub

        'sigmaTerreno
        Function GetSigmaTerreno() As Double
            Return sigmaTerreno
        End Function

        Sub SetSigmaTerreno(ByVal sigmaTerreno As Double)
            Me.sigmaTerreno = sigmaTerreno
        End Sub

        'alfaTerreno
        Function GetAlfaTerreno() As Double
            Return alfaTerreno
        End Function

        Sub SetAlfaTerreno(ByVal alfaTerreno As Double)
            Me.alfaTerreno = alfaTerreno
        End Sub

        'DistMinFases
        Function GetDistMinFases() As Double
            Return distMinfases
        End Function
        Sub SetDistMinFases(ByVal distMinfases As Double)
            Me.distMinfases = distMinfases
        End Sub

        'DistMinApoyos
        Function GetDistMinApoyos() As Double
            Return distMinApoyos
        End Function
        ''' <summary>
        ''' The parameter is Integer, so a fractional value passed here is rounded before it is
        ''' stored in the Double field. For example, 12.5 becomes 12 under banker's rounding.
        ''' </summary>
        Sub SetDistMinApoyos(ByVal distMinApoyos As Integer)
            Me.distMinApoyos = distMinApoyos
        End Sub

        'esLineaDeCategoriaEspecial
        Function GetEsLineaDeCategoriaEspecial() As Boolean
            Return esLineaDeCategoriaEspecial
        End Function
        Sub SetEsLineaDeCategoriaEspecial(ByVal esLineaDeCategoriaEspecial As Boolean)
            Me.esLineaDeCategoriaEspecial = esLineaDeCategoriaEspecial
        End Sub

        'numFases del circuito predominante
        Function GetNumFases() As Integer
            Return numFases
        End Function

        Sub SetNumFases(ByVal numFases As Integer)
            Me.numFases = numFases
        End Sub

        'Sentido de colocacion de los cables
        Function GetIndexSentido() As Integer
            Return sentido
        End Function

        Function GetTextSentido(index As String) As String
            Return SENTIDO_CABLES(sentido)
        End Function
        Sub SetIndexSentido(indexsentido As Integer)

            sentido = indexsentido
        End Sub

        ''' <summary>
        ''' Returns a bucket from 0 to 4 chosen from the nominal voltage of the global
        ''' configuration's DatosGenerales, not this instance's tensionNominal. The thresholds are
        ''' entries 7, 8, 10 and 12 of TENSIONES_NOMINALES. Comparisons are strict, so a voltage
        ''' equal to entry 8 skips bucket 1 and lands in bucket 2, as long as it is below entry 10.
        ''' </summary>
        Function GetPosicionValoresPorDefectoCabezaSegunTension() As Integer


            Dim tension As Double

            tension = MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal
            If tension < TENSIONES_NOMINALES(7) Then
                Return 0
            ElseIf tension < TENSIONES_NOMINALES(8) Then
                Return 1
            ElseIf tension < TENSIONES_NOMINALES(10) Then
                Return 2
            ElseIf tension < TENSIONES_NOMINALES(12) Then
                Return 3
            Else
                Return 4
            End If

        End Function

        ''' <summary>
        ''' Only the constructor calls this. Nominal and highest voltage are both taken from entry 4
        ''' of their tables, so they stay paired. numFases comes from the table entry for circuit
        ''' index 0 to match circuitoPredominante = 0. The remaining values are fixed defaults;
        ''' distMinApoyos is in metres, as its field comment states.
        ''' </summary>
        Private Sub Resetear()

            tensionNominal = TENSION_NOMINAL(4)
            tensionMasElevada = TENSION_MAS_ELEVADA(4)
            esLineaDeCategoriaEspecial = False
            circuitoPredominante = 0
            numFases = NUM_FASES_CIRCUITO_PREDOMINANTE(0)
            crucetaPredominante = 0
            numConductoresFase = 1
            numPredCablesTierra = 0
            kTerreno = 1
            sigmaTerreno = 3
            alfaTerreno = 30
            distMinApoyos = 10
            distMinfases = 1.5
            sentido = 0

        End Sub

    End Class

    ''' <summary>
    ''' Abstract serializable base for conductor properties. Its fields are private, so a derived
    ''' Clonar has to go through ClonarPropiedadesBase to copy them. The constructor sets only the
    ''' name, UNE name and type. The numeric properties start at 0 until their setters are called.
    ''' </summary>
    <Serializable()> _
    Public MustInherit Class CPropiedadesComunesCondDispYEnLinea

        Private nombre As String

        Private nombreUNE As String

        Private tipo As Integer

        Private seccion As Double

        Private moduloElasticidad As Double

        Private peso As Double

        Private diametroAparente As Double

        Private cargaRotura As Double

        Private coeficienteDilatacion As Double

        Private resistencia As Double

        ''' <summary>
        ''' Declared without an As clause, so under Option Strict Off it returns Object and callers
        ''' must cast the result.
        ''' </summary>
        Public MustOverride Function Clonar()

        Public Sub New()
            nombre = ""
            nombreUNE = ""
            tipo = 0
        End Sub

        Sub SetNombre(ByVal nombre As String)
            Me.nombre = nombre
        End Sub
        Function GetNombre() As String
            Return nombre
        End Function

        ' Solo en BARRAS DE CONDUCCION
        Sub SetNombreUNE(ByVal nombreUNE As String)
            Me.nombreUNE = nombreUNE
        End Sub
        Function GetNombreUNE() As String
            Return nombreUNE
        End Function


        Sub SetIndexTipo(ByVal tipo As Integer)
            Me.tipo = tipo
        End Sub
        Function GetIndexTipo() As Integer
            Return tipo
        End Function
        ''' <summary>
        ''' Looks up the stored type index in TIPO_CONDUCTOR. The index is not checked when set, so
        ''' an invalid one shows up only here.
        ''' </summary>
        Function GetTextTipo() As String
            Return TIPO_CONDUCTOR(tipo)
        End Function

        Sub SetSeccion(ByVal seccion As Double)
            Me.seccion = seccion
        End Sub
        Function GetSeccion() As Double
            Return seccion
        End Function

        Sub SetModuloElasticidad(ByVal moduloElasticidad As Double)
            Me.moduloElasticidad = moduloElasticidad
        End Sub
        Function GetModuloElasticidad() As Double
            Return moduloElasticidad
        End Function

        Sub SetPeso(ByVal peso As Double)
            Me.peso = peso
        End Sub
        Function GetPeso() As Double
            Return peso
        End Function

        Sub SetDiametroAparente(ByVal diametroAparente As Double)
            Me.diametroAparente = diametroAparente
        End Sub
        Function GetDiametroAparente() As Double
            Return diametroAparente
        End Function

        Sub SetCargaRotura(ByVal cargaRotura As Double)
            Me.cargaRotura = cargaRotura
        End Sub
        Function GetCargaRotura() As Double
            Return cargaRotura
        End Function

        Sub SetCoeficienteDilatacion(ByVal coeficienteDilatacion As Double)
            Me.coeficienteDilatacion = coeficienteDilatacion
        End Sub
        Function GetCoeficienteDilatacion() As Double
            Return coeficienteDilatacion
        End Function

        Sub SetResistencia(ByVal resistencia As Double)
            Me.resistencia = resistencia
        End Sub
        Function GetResistencia() As Double
            Return resistencia
        End Function

        ''' <summary>
        ''' Copies all ten private fields into the given instance and returns that same instance, so
        ''' a derived Clonar can create its own subtype, pass it here and return the result.
        ''' </summary>
        Protected Function ClonarPropiedadesBase(ByRef clon As CPropiedadesComunesCondDispYEnLinea) As CPropiedadesComunesCondDispYEnLinea
            clon.nombre = nombre
            clon.nombreUNE = nombreUNE
            clon.tipo = tipo
            clon.seccion = seccion
            clon.moduloElasticidad = moduloElasticidad
            clon.peso = peso
            clon.diametroAparente = diametroAparente
            clon.cargaRotura = cargaRotura
            clon.coeficienteDilatacion = coeficienteDilatacion
            clon.resistencia = resistencia

            Return clon
        End Function
    End Class


    <Serializable()> _
    Partial Public Class CDatosTemporalesApoyoElegido
        'Es Public ya que lo vamos a leer desde los CListados...


        Private familia() As String

        Private tipoCruceta As String

        Private armado As String

        Private vMax As Double  'Vano Maximo en ambos apoyos

        ' Estas fuerzas estan en kN
        Private F1H As Double

        Private F2H As Double

        Private F3H As Double
        Private FRC As Double
        Private FRHT As Double
        Private D As Double
        Private DMaxHor As Double
        Private DMaxVer As Double
        Private Dm As Double 'Distancia máxima al conductor más externo (tresbolillo)
        Private DMasa As Double 'Distancia al número mas grande para masas

        Private ordenacion As Decimal
        Private tipoFundacion4p As Integer

        ' Estas dispuestas en metros
        Private alturaSueloCruceta As Double

        ' Referente y necesario en Apoyos Tipo
        Private NHilosTierra As Integer

        ' Referente al embarrillado de la cadena de amarre, en apoyos intermedios, y solo si hay ángulo.
        Private aplicar3HEnEjeApoyo As Boolean

        'Referente a la descripción del TIPO que se usará para buscar en la BBDD
        Private bstr As String


        ''' <summary>
        ''' Starts from the fully cleared state, with familia set to Nothing and the strings empty.
        ''' </summary>
        Sub New()
            ResetearTodo()
        End Sub

        ''' <summary>
        ''' Clears only the computed results: vMax, the forces, D, DMaxHor, DMaxVer and
        ''' alturaSueloCruceta. familia, tipoCruceta, armado, Dm, DMasa, ordenacion,
        ''' tipoFundacion4p, NHilosTierra, aplicar3HEnEjeApoyo and bstr keep their values, so the
        ''' identity of the chosen support survives.
        ''' </summary>
        Public Sub ResetearCamposTrasElegirApoyos()

            vMax = 0
            F1H = 0
            F2H = 0
            F3H = 0
            FRC = 0
            FRHT = 0
            D = 0
            DMaxHor = 0
            DMaxVer = 0
            alturaSueloCruceta = 0

        End Sub

        ''' <summary>
        ''' familia is reset to Nothing, not to an empty array, so GetFamilia callers must handle
        ''' Nothing.
        ''' </summary>
        Public Sub ResetearTodo()
            familia = Nothing
            tipoCruceta = ""
            armado = ""
            vMax = 0
            F1H = 0
            F2H = 0
            F3H = 0
            FRC = 0
            FRHT = 0
            D = 0
            DMaxHor = 0
            DMaxVer = 0
            Dm = 0
            DMasa = 0
            ordenacion = 0
            tipoFundacion4p = 0
            alturaSueloCruceta = 0
            NHilosTierra = 0
            aplicar3HEnEjeApoyo = False
            bstr = ""
        End Sub

        ''' <summary>
        ''' Returns the stored array itself, so edits made by a caller change this object's data.
        ''' </summary>
        Function GetFamilia() As String()
            Return familia
        End Function

        ''' <summary>
        ''' Keeps the caller's array reference, so later changes to that array are visible here.
        ''' </summary>
        Sub SetFamilia(ByRef familia() As String)
            Me.familia = familia
        End Sub

        Function GetBstr() As String
            Return bstr
        End Function

        Sub Setbstr(ByVal bstr As String)
            Me.bstr = bstr
        End Sub

        Function GetAplicar3HEnEjeApoyo() As Boolean
            Return aplicar3HEnEjeApoyo
        End Function
        ''' <summary>
        ''' ByRef is used only to read the value; nothing is written back to the caller.
        ''' </summary>
        Sub SetAplicar3HEnEjeApoyo(ByRef aplicar3HEnEjeApoyo As Boolean)
            Me.aplicar3HEnEjeApoyo = aplicar3HEnEjeApoyo
        End Sub

        Function GetTipoCruceta() As String
            Return tipoCruceta
        End Function

        Sub SetTipoCruceta(ByVal tipoCruceta As String)
            Me.tipoCruceta = tipoCruceta
        End Sub

        Function GetArmado() As String
            Return armado
        End Function

        Sub SetArmado(ByVal armado As String)
            Me.armado = armado
        End Sub

        Function GetVMax() As Double
            Return vMax
        End Function

        Sub SetVMax(ByVal vMax As Double)
            Me.vMax = vMax
        End Sub


        Function GetF1H() As Double
            Return F1H
        End Function

        Sub SetF1H(ByVal F1H As Double)
            Me.F1H = F1H
        End Sub

        Function GetF2H() As Double
            Return F2H
        End Function

        Sub SetF2H(ByVal F2H As Double)
            Me.F2H = F2H
        End Sub

        Function GetF3H() As Double
            Return F3H
        End Function
        Sub SetF3H(ByVal F3H As Double)
            Me.F3H = F3H
        End Sub
        Function GetFRC() As Double
            Return FRC
        End Function
        Sub SetFRC(ByVal FRC As Double)
            Me.FRC = FRC
        End Sub
        Function GetFRHT() As Double
            Return FRHT
        End Function
        Sub SetFRHT(ByVal FRHT As Double)
            Me.FRHT = FRHT
        End Sub
        Function GetD() As Double
            Return D
        End Function
        Sub SetD(ByVal D As Double)
            Me.D = D
        End Sub
        Function GetDMaxHor() As Double
            Return DMaxHor
        End Function
        Sub SetDMaxHor(ByVal DMaxHor As Double)
            Me.DMaxHor = DMaxHor
        End Sub
        Function GetDMaxVer() As Double
            Return DMaxVer
        End Function
        Sub SetDMaxVer(ByVal DMaxVer As Double)
            Me.DMaxVer = DMaxVer
        End Sub

        Function GetDm() As Double
            Return Dm
        End Function
        Sub SetDm(ByVal Dm As Double)
            Me.Dm = Dm
        End Sub
        Function GetDMasa() As Double
            Return DMasa
        End Function

        Sub SetDMasa(ByVal DMasa As Double)
            Me.DMasa = DMasa
        End Sub

        Function GetOrdenacion() As Decimal
            Return ordenacion
        End Function

        Sub SetOrdenacion(ByVal ordenacion As Decimal)
            Me.ordenacion = ordenacion
        End Sub

        Function GetTipoFundacion4p() As Integer
            Return tipoFundacion4p
        End Function

        Sub SetTipoFundacion4p(ByVal tipoFundacion4p As Integer)
            Me.tipoFundacion4p = tipoFundacion4p
        End Sub

        Function GetAlturaSueloCruceta() As Double
            Return alturaSueloCruceta
        End Function

        Sub SetAlturaSueloCruceta(ByVal alturaSueloCruceta As Double)
            Me.alturaSueloCruceta = alturaSueloCruceta
        End Sub

        Function GetNHilosTierra() As Integer
            Return NHilosTierra
        End Function


        Sub SetNHilosTierra(ByVal NHilosTierra As Integer)
            Me.NHilosTierra = NHilosTierra
        End Sub


    End Class

End Module
