' Holds the data objects for conductors, zones, climate cases, tension criteria and support types,
' plus the per-metre load arithmetic that links a conductor to a climate case. CConductorNL
' combines its own diameter and weight with a CCondicionClimaNL to give wind, ice and the
' resultant overload. CCondicionesCablesEnLineaNL uses that overload to turn a stored tension
' criterion into an absolute tension. CCriterioTraccionNL keeps the criterion as three separate
' fields and folds them into one value and kind when ObtenerCondicionCable builds a
' CCondicionesCablesEnLineaNL. Climate cases are grouped per zone in CCondicionesClimaNL, which
' also keeps the diameter cutoff that picks the wind pressure. Every class shown has a Clonar that
' fills a given instance, and all but CCondicionesCablesEnLineaNL have a parameterless form that
' fills a fresh one; some copy nested objects and others share them, as noted on each.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Module MClases_Genericas_NL

    Partial Public Class CConductorNL

        ''' <summary>
        ''' Stores the caller's array itself rather than a copy, so later writes to that array
        ''' through either reference are seen by both; Clonar, by contrast, copies elements.
        ''' </summary>
        Public Sub SethilosInt_Fluencia_D(ByVal hilosInt_Fluencia_D() As Double)

            Me.hilosInt_Fluencia_D = hilosInt_Fluencia_D

        End Sub

        Public Function GetHilos_Int_Ext_Diferentes() As Boolean
            Return hilos_Int_Ext_Diferentes
        End Function

        Public Sub SetHilos_Int_Ext_Diferentes(ByVal hilos_Int_Ext_Diferentes As Boolean)
            Me.hilos_Int_Ext_Diferentes = hilos_Int_Ext_Diferentes
        End Sub

        Public Sub SetNumeroReferencia(ByVal numeroReferencia As Integer)
            Me.numeroReferencia = numeroReferencia
        End Sub
        Public Function GetNumeroReferencia() As Integer
            Return numeroReferencia
        End Function
        ''' <summary>
        ''' Appends the reference number in braces to the name, so a name of Line with reference 3
        ''' gives "Line {3}".
        ''' </summary>
        Public Function GetNombreConReferencia() As String
            Return nombre & " {" & numeroReferencia & "}"
        End Function

        Public Sub SetNumCables(ByVal numCables As Integer)
            Me.numCables = numCables
        End Sub
        Public Function GetNumCables() As Integer
            Return numCables
        End Function

        Public Sub SetAisladorAmarre(ByRef aisladorAmarre As CAislador)
            Me.aisladorAmarre = aisladorAmarre
        End Sub
        Public Function GetAisladorAmarre() As CAislador
            Return aisladorAmarre
        End Function

        Public Sub SetAisladorSuspension(ByRef aisladorSuspension As CAislador)
            Me.aisladorSuspension = aisladorSuspension
        End Sub
        Public Function GetAisladorSuspension() As CAislador
            Return aisladorSuspension
        End Function

        ''' <summary>
        ''' Returns the wind load per metre on the conductor. The clima's small-diameter pressure is
        ''' used when diametroExterior is at or below the cutoff, and the large-diameter pressure
        ''' otherwise. That pressure is multiplied by the diameter scaled by 1/1000, the same
        ''' scaling CalcularHielo applies to get its diameter in metres. For example, with a cutoff
        ''' of 16 and a diameter of 20 the large-diameter pressure applies, and a pressure of 50
        ''' gives 50 × 20 / 1000 = 1.0. A diameter exactly equal to the cutoff takes the
        ''' small-diameter pressure.
        ''' </summary>
        Public Function CalcularViento(ByVal valorCorteDiametro As Double, ByRef condClima As CCondicionClimaNL) As Double

            Dim presionVientoConductor As Double
            If diametroExterior <= valorCorteDiametro Then
                presionVientoConductor = condClima.GetPresionVientoConductorDmenor()
            Else
                presionVientoConductor = condClima.GetPresionVientoConductorDmayor()
            End If
            Dim vientoConductor As Double = presionVientoConductor * diametroExterior / 1000

            Return vientoConductor

        End Function
        ''' <summary>
        ''' Returns the ice load per metre, choosing between two models on the clima's ice
        ''' thickness, and adds the clima's extra ice load at the end in both cases.
        ''' </summary>
        Public Function CalcularHielo(ByRef condClima As CCondicionClimaNL) As Double

            Dim diametroExteriorConductorMetros As Double = diametroExterior / 1000
            Dim valor As Double
            ' With a positive thickness the ice is modelled as a ring around the conductor. The
            ' thickness is divided by 100, doubled and added to the diameter in metres. The ring's
            ' area (outer circle minus conductor circle) times the ice density goes through
            ' PasarKGPorMetrosADaNPorMetros. For example, diameter 20 gives 0.02 m and thickness 1
            ' gives an outer diameter of 0.04 m. The area is then π × (0.0016 − 0.0004) / 4 ≈
            ' 0.000942, and a density of 900 gives about 0.848 before conversion.
            If condClima.GetEspesorHielo() > 0.0 Then
                valor = PasarKGPorMetrosADaNPorMetros((Math.PI * Math.Pow(2 * condClima.GetEspesorHielo() / 100 + diametroExteriorConductorMetros, 2.0) / 4 - Math.PI * Math.Pow(diametroExteriorConductorMetros, 2.0) / 4) * condClima.GetDensidadHielo())
            Else
                valor = condClima.GetPesoATravesDeFormula * Math.Sqrt(diametroExterior)
            End If
            valor += condClima.GetCargaHieloAdicional()
            Return valor

        End Function
        ''' <summary>
        ''' Returns the resultant load per metre by treating the conductor's own weight plus ice as
        ''' vertical and wind as horizontal, combined as a hypotenuse. Both partial loads are
        ''' converted back with PasarDaNPorMetrosAKGPorMetros before being added to pesoUnitario, so
        ''' all three terms are summed in that one unit. For example, weight 1.0, ice 0.6 and wind
        ''' 1.2 give √(1.6² + 1.2²) = 2.0. With calcularConViento False the wind stays 0 and the
        ''' result is the absolute value of weight plus ice.
        ''' </summary>
        Public Function CalcularSobreCarga(ByVal valorCorteDiametro As Double, ByRef condClima As CCondicionClimaNL, Optional ByVal calcularConViento As Boolean = True) As Double

            Dim vientoConductor As Double = 0.0
            Dim hielo As Double = PasarDaNPorMetrosAKGPorMetros(CalcularHielo(condClima)) 'kg/m
            If calcularConViento Then
                vientoConductor = PasarDaNPorMetrosAKGPorMetros(CalcularViento(valorCorteDiametro, condClima)) 'kg/m
            End If
            Return Math.Sqrt(Math.Pow(pesoUnitario + hielo, 2) + Math.Pow(vientoConductor, 2))

        End Function

        ''' <summary>
        ''' Copies every field into the given instance and returns it. The four property arrays are
        ''' copied element by element into arrays the target already holds, and the target's arrays
        ''' are not replaced. Each target array must therefore exist and be at least as long as the
        ''' source one, or the write throws. A longer target array keeps its extra trailing
        ''' elements. The insulator references are assigned directly.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CConductorNL) As CConductorNL

            clon.id = id
            clon.nombre = nombre
            clon.tipo = tipo
            clon.numeroReferencia = numeroReferencia
            clon.seccion = seccion
            clon.diametroExterior = diametroExterior
            clon.pesoUnitario = pesoUnitario
            clon.cargaDeRotura = cargaDeRotura
            clon.funcionCable = funcionCable
            clon.temperaturaReferencia = temperaturaReferencia
            clon.hilosExt_ModuloElast = hilosExt_ModuloElast
            clon.hilosExt_CoefDilTerm = hilosExt_CoefDilTerm
            For i As Integer = 0 To hilosExt_EsfDef_A.Length - 1
                clon.hilosExt_EsfDef_A(i) = hilosExt_EsfDef_A(i)
            Next
            For i As Integer = 0 To hilosExt_Fluencia_C.Length - 1
                clon.hilosExt_Fluencia_C(i) = hilosExt_Fluencia_C(i)
            Next
            clon.hilos_Int_Ext_Diferentes = hilos_Int_Ext_Diferentes
            clon.hilosInt_ModuloElast = hilosInt_ModuloElast
            clon.hilosInt_CoefDilTerm = hilosInt_CoefDilTerm
            For i As Integer = 0 To hilosInt_EsfDef_B.Length - 1
                clon.hilosInt_EsfDef_B(i) = hilosInt_EsfDef_B(i)
            Next
            For i As Integer = 0 To hilosInt_Fluencia_D.Length - 1
                clon.hilosInt_Fluencia_D(i) = hilosInt_Fluencia_D(i)
            Next
            clon.numCables = numCables
            clon.aisladorAmarre = aisladorAmarre
            clon.aisladorSuspension = aisladorSuspension
            clon.esLineal = esLineal
            clon.aluminioNOEnCompresion = aluminioNOEnCompresion
            Return clon

        End Function
        ''' <summary>
        ''' Clones into a newly constructed conductor, so the array requirement of the other
        ''' overload is met only by the arrays the parameterless constructor allocates.
        ''' </summary>
        Public Overloads Function Clonar() As CConductorNL

            Return Clonar(New CConductorNL)

        End Function

    End Class

    ''' <summary>
    ''' Zone label made of a denomination and a description, with a field-by-field clone; the
    ''' parameterless constructor leaves both strings as Nothing.
    ''' </summary>
    <Serializable()>
    Public Class CZonaNL

        Private denominacion As String
        Private descripcion As String

        Public Sub New()

        End Sub
        Public Sub New(ByVal denominacion As String, ByVal descripcion As String)

            Me.denominacion = denominacion
            Me.descripcion = descripcion

        End Sub

        Public Function GetDenominacion() As String
            Return denominacion
        End Function
        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub
        Public Function GetDescripcion() As String
            Return descripcion
        End Function
        Public Sub SetDescripcion(ByVal descripcion As String)
            Me.descripcion = descripcion
        End Sub

        Public Overloads Function Clonar(ByRef clon As CZonaNL) As CZonaNL

            clon.denominacion = denominacion
            clon.descripcion = descripcion
            Return clon

        End Function
        Public Overloads Function Clonar() As CZonaNL

            Return Clonar(New CZonaNL)

        End Function

    End Class

    ''' <summary>
    ''' Per-zone lists of climate cases, plus the diameter cutoff that CConductorNL.CalcularViento
    ''' uses to choose between its two wind pressures. The outer list is indexed by zone position
    ''' and each inner list holds that zone's cases.
    ''' </summary>
    <Serializable()>
    Public Class CCondicionesClimaNL

        Private valorCorteDiametroCable As Double
        Private listadoClimas As List(Of List(Of CCondicionClimaNL))

        ''' <summary>
        ''' A new instance starts with no zone lists at all and a cutoff of 16, so GetClima throws
        ''' for any zone position until a list is added; Resetear instead leaves one empty zone
        ''' list.
        ''' </summary>
        Public Sub New()

            listadoClimas = New List(Of List(Of CCondicionClimaNL))
            valorCorteDiametroCable = 16.0R

        End Sub

        Public Function GetValorCorteDiametroCable() As Double
            Return valorCorteDiametroCable
        End Function
        Public Sub SetValorCorteDiametroCable(ByVal valorCorteDiametroCable As Double)
            Me.valorCorteDiametroCable = valorCorteDiametroCable
        End Sub

        ''' <summary>
        ''' Returns the live list, not a copy, so callers that add zones or cases change this object
        ''' directly.
        ''' </summary>
        Public Function GetListadoClimas() As List(Of List(Of CCondicionClimaNL))
            Return listadoClimas
        End Function
        Public Sub SetListadoClimas(ByRef listadoClimas As List(Of List(Of CCondicionClimaNL)))
            Me.listadoClimas = listadoClimas
        End Sub

        ''' <summary>
        ''' Searches only the given zone's list and returns the first case whose description
        ''' matches, or Nothing when none does; an out-of-range posZona throws instead.
        ''' String.Equals is an ordinal, case-sensitive comparison that Option Compare Text does not
        ''' affect, so "Viento" and "viento" are different names here.
        ''' </summary>
        Public Overloads Function GetClima(ByVal posZona As Integer, ByVal nombreClima As String) As CCondicionClimaNL

            For Each cond As CCondicionClimaNL In listadoClimas(posZona)
                If cond.GetDescripcion.Equals(nombreClima) Then
                    Return cond
                End If
            Next

            Return Nothing

        End Function

        ''' <summary>
        ''' Restores the default cutoff of 16 and leaves exactly one empty zone list at position 0.
        ''' Each inner list is cleared before the outer one, so any inner list a caller got earlier
        ''' through GetListadoClimas is emptied too.
        ''' </summary>
        Public Sub Resetear()

            valorCorteDiametroCable = 16.0R
            For Each listaClimasZonas As List(Of CCondicionClimaNL) In listadoClimas
                listaClimasZonas.Clear()
            Next
            listadoClimas.Clear()
            listadoClimas.Add(New List(Of CCondicionClimaNL))

        End Sub

        ''' <summary>
        ''' Makes a deep copy. The target's zones are cleared first, then every zone list is rebuilt
        ''' with clones of its cases, so editing a case in the copy never touches the original. Zone
        ''' order, and case order within each zone, are kept, so positions used with GetClima still
        ''' match.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionesClimaNL) As CCondicionesClimaNL

            clon.valorCorteDiametroCable = valorCorteDiametroCable
            clon.listadoClimas.Clear()
            For Each listadoP As List(Of CCondicionClimaNL) In listadoClimas
                Dim condiciones As New List(Of CCondicionClimaNL)
                For Each condP As CCondicionClimaNL In listadoP
                    condiciones.Add(condP.Clonar)
                Next
                clon.listadoClimas.Add(condiciones)
            Next
            Return clon

        End Function
        Public Overloads Function Clonar() As CCondicionesClimaNL

            Return Clonar(New CCondicionesClimaNL)

        End Function

    End Class

    ''' <summary>
    ''' Container for one climate case, found by its description in CCondicionesClimaNL.GetClima.
    ''' CConductorNL reads the two conductor wind pressures and the ice thickness, density, formula
    ''' coefficient and extra load. The remaining pressures and the temperature are only stored and
    ''' cloned here.
    ''' </summary>
    <Serializable()>
    Public Class CCondicionClimaNL

        Private descripcion As String
        Private presionVientoConductorDmenor As Double
        Private presionVientoConductorDmayor As Double
        Private presionVientoTorre As Double
        Private espesorHielo As Double
        Private pesoATravesDeFormula As Double
        Private densidadHielo As Double
        Private cargaHieloAdicional As Double
        Private temperatura As Double
        Private presionVientoAisladores As Double
        Private presionVientoContraPeso As Double

        Public Function GetDescripcion() As String
            Return descripcion
        End Function
        Public Sub SetDescripcion(ByVal descripcion As String)
            Me.descripcion = descripcion
        End Sub

        Public Function GetPresionVientoConductorDmenor() As Double
            Return presionVientoConductorDmenor
        End Function
        Public Sub SetPresionVientoConductorDmenor(ByVal presionVientoConductorDmenor As Double)
            Me.presionVientoConductorDmenor = presionVientoConductorDmenor
        End Sub
        Public Function GetPresionVientoConductorDmayor() As Double
            Return presionVientoConductorDmayor
        End Function
        Public Sub SetPresionVientoConductorDmayor(ByVal presionVientoConductorDmayor As Double)
            Me.presionVientoConductorDmayor = presionVientoConductorDmayor
        End Sub

        Public Function GetPresionVientoTorre() As Double
            Return presionVientoTorre
        End Function
        Public Sub SetPresionVientoTorre(ByVal presionVientoTorre As Double)
            Me.presionVientoTorre = presionVientoTorre
        End Sub

        Public Function GetEspesorHielo() As Double
            Return espesorHielo
        End Function
        Public Sub SetEspesorHielo(ByVal espesorHieloValor As Double)
            espesorHielo = espesorHieloValor
        End Sub
        Public Function GetPesoATravesDeFormula() As Double
            Return pesoATravesDeFormula
        End Function
        Public Sub SetPesoATravesDeFormula(ByVal pesoATravesDeFormula As Double)
            Me.pesoATravesDeFormula = pesoATravesDeFormula
        End Sub
        Public Function GetDensidadHielo() As Double
            Return densidadHielo
        End Function
        Public Sub SetDensidadHielo(ByVal densidadHielo As Double)
            Me.densidadHielo = densidadHielo
        End Sub
        Public Function GetCargaHieloAdicional() As Double
            Return cargaHieloAdicional
        End Function
        Public Sub SetCargaHieloAdicional(ByVal cargaHieloAdicional As Double)
            Me.cargaHieloAdicional = cargaHieloAdicional
        End Sub

        Public Function GetTemperatura() As Double
            Return temperatura
        End Function
        Public Sub SetTemperatura(ByVal temperatura As Double)
            Me.temperatura = temperatura
        End Sub

        Public Function GetPresionVientoAisladores() As Double
            Return presionVientoAisladores
        End Function
        Public Sub SetPresionVientoAisladores(ByVal presionVientoAisladores As Double)
            Me.presionVientoAisladores = presionVientoAisladores
        End Sub

        Public Function GetPresionVientoContraPeso() As Double
            Return presionVientoContraPeso
        End Function
        Public Sub SetPresionVientoContraPeso(ByVal presionVientoContraPeso As Double)
            Me.presionVientoContraPeso = presionVientoContraPeso
        End Sub

        ''' <summary>
        ''' Copies all eleven fields; each is a String or a Double, so the copy holds no mutable
        ''' object shared with the source.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionClimaNL) As CCondicionClimaNL
            clon.descripcion = descripcion
            clon.presionVientoConductorDmenor = presionVientoConductorDmenor
            clon.presionVientoConductorDmayor = presionVientoConductorDmayor
            clon.presionVientoTorre = presionVientoTorre
            clon.espesorHielo = espesorHielo
            clon.pesoATravesDeFormula = pesoATravesDeFormula
            clon.densidadHielo = densidadHielo
            clon.cargaHieloAdicional = cargaHieloAdicional
            clon.temperatura = temperatura
            clon.presionVientoAisladores = presionVientoAisladores
            clon.presionVientoContraPeso = presionVientoContraPeso
            Return clon
        End Function
        Public Overloads Function Clonar() As CCondicionClimaNL
            Return Clonar(New CCondicionClimaNL)
        End Function
    End Class

    ''' <summary>
    ''' Tension criterion for one cable: the climate case and cable it applies to, and a limit given
    ''' in one of three alternative fields, of which the first nonzero one in a fixed order is used.
    ''' </summary>
    <Serializable()>
    Public Class CCriterioTraccionNL

        Private condicionClima As CCondicionClimaNL
        Private condicionCable As ETipoCondicionesCable
        Private cargaRotura As Double
        Private maximaTension As Double
        Private maximaCteCatenaria As Double
        Private cable As CConductorNL
        Private tipoDeCable As ETipoDeCable
        Private aplicarCoefSeg As Boolean
        Private coefSeguridad As Double

        Public Sub SetTipoDeCable(ByVal tipoDeCable As ETipoDeCable)
            Me.tipoDeCable = tipoDeCable
        End Sub
        Public Function GetTipoDeCable() As ETipoDeCable
            Return tipoDeCable
        End Function

        ''' <summary>
        ''' Picks the limit by priority: cargaRotura if nonzero, else maximaTension if nonzero, else
        ''' maximaCteCatenaria even when that is also zero. For example, cargaRotura 0 and
        ''' maximaTension 1500 return 1500 whatever maximaCteCatenaria holds.
        ''' </summary>
        Public Function GetTense() As Double
            If cargaRotura <> 0 Then
                Return cargaRotura
            ElseIf maximaTension <> 0 Then
                Return maximaTension
            Else
                Return maximaCteCatenaria
            End If
        End Function
        ''' <summary>
        ''' Tests in the same order as GetTense, so the kind always describes the value GetTense
        ''' returns; with all three fields zero the kind is MAXIMA_CTE_CATENARIA.
        ''' </summary>
        Public Function GetTipoTense() As ETiposDeTense
            If cargaRotura <> 0 Then
                Return ETiposDeTense.PORCENTAJE_CARGA_ROTURA
            ElseIf maximaTension <> 0 Then
                Return ETiposDeTense.MAXIMA_TENSION
            Else
                Return ETiposDeTense.MAXIMA_CTE_CATENARIA
            End If
        End Function

        ''' <summary>
        ''' Starts with a fresh climate case and conductor, so the getters and ObtenerCondicionCable
        ''' hand out real objects even before the setters are used.
        ''' </summary>
        Public Sub New()

            condicionClima = New CCondicionClimaNL
            cable = New CConductorNL

        End Sub

        Public Sub setCondicionClima(ByVal condicionClima As CCondicionClimaNL)
            Me.condicionClima = condicionClima
        End Sub
        Public Function GetCondicionClima() As CCondicionClimaNL
            Return condicionClima
        End Function

        ''' <summary>
        ''' This Sub overload of GetCondicionCable stores the cable condition; the parameterless
        ''' Function overload reads it back.
        ''' </summary>
        Public Sub GetCondicionCable(ByVal condicionCable As ETipoCondicionesCable)
            Me.condicionCable = condicionCable
        End Sub
        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condicionCable
        End Function

        Public Sub SetCargaRotura(ByVal cargaRotura As Double)
            Me.cargaRotura = cargaRotura
        End Sub
        Public Function GetCargaRotura() As Double
            Return cargaRotura
        End Function

        Public Sub SetMaximaTension(ByVal maximaTension As Double)
            Me.maximaTension = maximaTension
        End Sub
        Public Function GetMaximaTension() As Double
            Return maximaTension
        End Function

        Public Sub SetMaximaCteCatenaria(ByVal maximaCteCatenaria As Double)
            Me.maximaCteCatenaria = maximaCteCatenaria
        End Sub
        Public Function GetMaximaCteCatenaria() As Double
            Return maximaCteCatenaria
        End Function

        Public Sub SetCable(ByVal cable As CConductorNL)
            Me.cable = cable
        End Sub
        Public Function GetCable() As CConductorNL
            Return cable
        End Function

        Public Function GetAplicarCoefSeg() As Boolean
            Return aplicarCoefSeg
        End Function
        Public Sub SetAplicarCoefSeg(ByVal aplicarCoefSeg As Boolean)
            Me.aplicarCoefSeg = aplicarCoefSeg
        End Sub

        Public Function GetCoefSeguridad() As Double
            Return coefSeguridad
        End Function
        Public Sub SetCoefSeguridad(ByVal coefSeguridad As Double)
            Me.coefSeguridad = coefSeguridad
        End Sub

        ''' <summary>
        ''' Builds the in-line condition object used by tension calculations, folding the three
        ''' limit fields into one value and its kind through GetTense and GetTipoTense. The climate
        ''' case and cable are passed by reference, so the result and this criterion share the same
        ''' instances.
        ''' </summary>
        Public Function ObtenerCondicionCable() As CCondicionesCablesEnLineaNL

            Dim condicionCable As New CCondicionesCablesEnLineaNL
            condicionCable.SetCondicionClima(Me.condicionClima)
            condicionCable.SetCondCable(Me.condicionCable)
            condicionCable.SetTense(Me.GetTense())
            condicionCable.SetTipoTense(Me.GetTipoTense())
            condicionCable.Setcable(cable)
            condicionCable.SetTipoCable(Me.tipoDeCable)
            condicionCable.SetAplicarCoefSeg(Me.aplicarCoefSeg)
            condicionCable.SetCoefSeguridad(Me.coefSeguridad)

            Return condicionCable

        End Function

        ''' <summary>
        ''' Shallow copy: values and flags are copied, but the clone points to the same climate case
        ''' and cable objects as this one, unlike CCondicionClimaFluenciaCargaNL.Clonar, which
        ''' clones its cases.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCriterioTraccionNL) As CCriterioTraccionNL

            clon.condicionCable = condicionCable
            clon.cargaRotura = cargaRotura
            clon.maximaTension = maximaTension
            clon.maximaCteCatenaria = maximaCteCatenaria
            clon.tipoDeCable = tipoDeCable
            clon.condicionClima = condicionClima
            clon.cable = cable
            clon.aplicarCoefSeg = aplicarCoefSeg
            clon.coefSeguridad = coefSeguridad
            Return clon

        End Function
        Public Overloads Function Clonar() As CCriterioTraccionNL

            Return Clonar(New CCriterioTraccionNL)

        End Function

    End Class

    ''' <summary>
    ''' Holds the climaParaFluenciaLenta case and a fixed array of climasParaDespuesDeCarga cases.
    ''' Empty entries are Nothing, and the parameterless constructor leaves all six empty.
    ''' </summary>
    <Serializable()>
    Public Class CCondicionClimaFluenciaCargaNL

        Private climaParaFluenciaLenta As CCondicionClimaNL
        ''' <summary>
        ''' Declared with upper bound 4, so the array has five slots, indices 0 to 4, and no method
        ''' here resizes it.
        ''' </summary>
        Private climasParaDespuesDeCarga(4) As CCondicionClimaNL

        Public Sub New()

        End Sub

        Public Function GetClimaParaFluenciaLenta() As CCondicionClimaNL
            Return climaParaFluenciaLenta
        End Function
        Public Sub setClimaParaFluenciaLenta(ByRef climaParaFluenciaLenta As CCondicionClimaNL)
            Me.climaParaFluenciaLenta = climaParaFluenciaLenta
        End Sub

        ''' <summary>
        ''' Returns the array itself, so callers fill or clear slots by writing into it directly; no
        ''' setter for the array exists.
        ''' </summary>
        Public Function GetClimasParaDespuesDeCarga() As CCondicionClimaNL()
            Return climasParaDespuesDeCarga
        End Function

        ''' <summary>
        ''' Returns True as soon as any of the five slots is filled and False when all are Nothing;
        ''' climaParaFluenciaLenta is not considered.
        ''' </summary>
        Public Function ExistenCondicionesClimasParaDespuesDeCarga() As Boolean
            For Each climaCarga As CCondicionClimaNL In climasParaDespuesDeCarga
                If (climaCarga IsNot Nothing) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Checks reference identity with Is, not equal content, so a clone of a stored case is not
        ''' found. Passing Nothing gives True whenever any of the five slots is empty, because the
        ''' loop then compares Nothing with Nothing.
        ''' </summary>
        Public Overloads Function ExisteCondicionClima(ByRef condicionClima As CCondicionClimaNL) As Boolean

            If climaParaFluenciaLenta IsNot Nothing AndAlso climaParaFluenciaLenta Is condicionClima Then
                Return True
            End If
            For Each condCarga As CCondicionClimaNL In climasParaDespuesDeCarga
                If condCarga Is condicionClima Then
                    Return True
                End If
            Next
            Return False

        End Function

        ''' <summary>
        ''' Empties the single case and all five slots without changing the array's length.
        ''' </summary>
        Public Sub Resetear()

            climaParaFluenciaLenta = Nothing
            For index As Integer = 0 To climasParaDespuesDeCarga.Count - 1
                climasParaDespuesDeCarga(index) = Nothing
            Next

        End Sub

        ''' <summary>
        ''' Deep copy: each non-Nothing case is cloned and each empty slot stays empty. The clone
        ''' therefore holds new instances, and ExisteCondicionClima on the clone returns False for
        ''' the original's objects.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionClimaFluenciaCargaNL) As CCondicionClimaFluenciaCargaNL

            If climaParaFluenciaLenta Is Nothing Then
                clon.climaParaFluenciaLenta = Nothing
            Else
                clon.climaParaFluenciaLenta = climaParaFluenciaLenta.Clonar()
            End If
            For index As Integer = 0 To climasParaDespuesDeCarga.Count - 1
                If climasParaDespuesDeCarga(index) Is Nothing Then
                    clon.climasParaDespuesDeCarga(index) = Nothing
                Else
                    clon.climasParaDespuesDeCarga(index) = climasParaDespuesDeCarga(index).Clonar()
                End If
            Next
            Return clon

        End Function
        Public Overloads Function Clonar() As CCondicionClimaFluenciaCargaNL

            Return Clonar(New CCondicionClimaFluenciaCargaNL)

        End Function

    End Class

    ''' <summary>
    ''' Support function type made of a denomination, an integer function code and two flags,
    ''' compared field by field in SonIdenticos.
    ''' </summary>
    <Serializable()>
    Public Class CTipoFuncionApoyoNL

        Private denominacion As String
        Private funcion As Integer
        Private esInicioFinDeLinea As Boolean
        Private esApoyoEspecial As Boolean

        Public Sub New()

        End Sub

        Public Sub New(ByVal denominacion As String, funcion As Integer, esInicioFinDeLinea As Boolean, esApoyoEspecial As Boolean)

            Me.denominacion = denominacion
            Me.funcion = funcion
            Me.esInicioFinDeLinea = esInicioFinDeLinea
            Me.esApoyoEspecial = esApoyoEspecial

        End Sub

        ''' <summary>
        ''' Compares the denomination ignoring case through String.Compare with ignoreCase True, and
        ''' the other three fields exactly, so "Amarre" and "AMARRE" with the same code and flags
        ''' match. Two Nothing denominations compare equal, while Nothing against any string does
        ''' not; otroTipo itself must not be Nothing.
        ''' </summary>
        Public Function SonIdenticos(ByRef otroTipo As CTipoFuncionApoyoNL) As Boolean
            Return (String.Compare(denominacion, otroTipo.denominacion, True) = 0 AndAlso
                    funcion = otroTipo.funcion AndAlso
                    esInicioFinDeLinea = otroTipo.esInicioFinDeLinea AndAlso
                    esApoyoEspecial = otroTipo.esApoyoEspecial)
        End Function
        Public Function GetDenominacion() As String
            Return denominacion
        End Function
        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub

        Public Function GetFuncion() As Integer
            Return funcion
        End Function
        Public Sub SetFuncion(ByVal funcion As Integer)
            Me.funcion = funcion
        End Sub

        Public Function GetEsInicioFinDeLinea() As Boolean
            Return esInicioFinDeLinea
        End Function
        Public Sub SetEsInicioFinDeLinea(ByVal esInicioFinDeLinea As Boolean)
            Me.esInicioFinDeLinea = esInicioFinDeLinea
        End Sub

        Public Function GetEsApoyoEspecial() As Boolean
            Return esApoyoEspecial
        End Function
        Public Sub SetEsApoyoEspecial(ByVal esApoyoEspecial As Boolean)
            Me.esApoyoEspecial = esApoyoEspecial
        End Sub

        Public Overloads Function Clonar(ByRef clon As CTipoFuncionApoyoNL) As CTipoFuncionApoyoNL
            clon.denominacion = denominacion
            clon.funcion = funcion
            clon.esInicioFinDeLinea = esInicioFinDeLinea
            clon.esApoyoEspecial = esApoyoEspecial
            Return clon
        End Function
        Public Overloads Function Clonar() As CTipoFuncionApoyoNL
            Return Clonar(New CTipoFuncionApoyoNL)
        End Function
    End Class

    <Serializable()>
    Partial Public Class CCondicionesCablesEnLineaNL

        ''' <summary>
        ''' In-line condition for one cable: a climate case, a limit value with its kind, the cable
        ''' type and the safety coefficient settings, as filled in by
        ''' CCriterioTraccionNL.ObtenerCondicionCable.
        ''' </summary>
        Private condicionClima As CCondicionClimaNL
        Private tense As Double
        Private condCable As ETipoCondicionesCable
        Private tipoTense As ETiposDeTense
        Private cable As CConductorNL
        Private tipoCable As ETipoDeCable
        Private aplicarCoefSeg As Boolean
        Private coefSeguridad As Double

        Public Function GetCondicionClima() As CCondicionClimaNL
            Return condicionClima
        End Function
        Public Sub SetCondicionClima(ByVal condicionClima As CCondicionClimaNL)
            Me.condicionClima = condicionClima
        End Sub

        Public Function GetTense() As Double
            Return tense
        End Function
        Public Sub SetTense(ByVal tense As Double)
            Me.tense = tense
        End Sub

        Public Function GetCondicionCable() As ETipoCondicionesCable
            Return condCable
        End Function
        Public Sub SetCondCable(ByVal condCable As ETipoCondicionesCable)
            Me.condCable = condCable
        End Sub

        Public Function GetTipoTense() As ETiposDeTense
            Return tipoTense
        End Function
        Public Sub SetTipoTense(ByVal tipoTense As ETiposDeTense)
            Me.tipoTense = tipoTense
        End Sub

        Public Function GetCable() As CConductorNL
            Return cable
        End Function
        Public Sub Setcable(ByVal cable As CConductorNL)
            Me.cable = cable
        End Sub

        Public Function GetAplicarCoefSeg() As Boolean
            Return aplicarCoefSeg
        End Function
        Public Sub SetAplicarCoefSeg(ByVal aplicarCoefSeg As Boolean)
            Me.aplicarCoefSeg = aplicarCoefSeg
        End Sub

        Public Function GetCoefSeguridad() As Double
            Return coefSeguridad
        End Function
        Public Sub SetCoefSeguridad(ByVal coefSeguridad As Double)
            Me.coefSeguridad = coefSeguridad
        End Sub

        Public Function GetTipoCable() As ETipoDeCable
            Return tipoCable
        End Function
        Public Sub SetTipoCable(ByVal tipoCable As ETipoDeCable)
            Me.tipoCable = tipoCable
        End Sub

        ''' <summary>
        ''' Turns the stored limit into an absolute tension for the given conductor, which may
        ''' differ from the cable held here. MAXIMA_TENSION returns tense unchanged.
        ''' MAXIMA_CTE_CATENARIA multiplies tense by the conductor's resultant overload, with wind,
        ''' for this climate case, using the cutoff from the global calculation parameters.
        ''' PORCENTAJE_CARGA_ROTURA treats tense as a percentage of the conductor's breaking load.
        ''' For example, tense 2000 with an overload of 1.5 gives 3000, and tense 20 with a breaking
        ''' load of 6000 gives 1200.
        ''' </summary>
        Public Function CalcularTenseCriterio(ByRef conductorNL As CConductorNL) As Double

            Select Case tipoTense
                Case ETiposDeTense.MAXIMA_TENSION
                    Return tense
                Case ETiposDeTense.MAXIMA_CTE_CATENARIA
                    Return tense * conductorNL.CalcularSobreCarga(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable(), condicionClima)
                Case ETiposDeTense.PORCENTAJE_CARGA_ROTURA
                    Return tense / 100 * conductorNL.GetCargaDeRotura()
                Case Else
                    Return 5
            End Select

        End Function

        ''' <summary>
        ''' Copies the values and flags but shares the climate case and cable instances with the
        ''' source.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionesCablesEnLineaNL) As CCondicionesCablesEnLineaNL

            clon.tipoTense = tipoTense
            clon.tense = tense
            clon.condicionClima = condicionClima
            clon.condCable = condCable
            clon.cable = cable
            clon.tipoCable = tipoCable
            clon.aplicarCoefSeg = aplicarCoefSeg
            clon.coefSeguridad = coefSeguridad
            Return clon

        End Function

    End Class

End Module
