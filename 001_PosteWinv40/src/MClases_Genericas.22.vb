' Compares, copies and stores the values of a chosen support, the zone values of cables and the
' wind settings, and computes wind, ice and combined loads, a swing angle and a K coefficient for
' a cable. Several classes copy themselves through two Clonar overloads: the one without arguments
' creates a fresh instance and passes it to the overload that fills a caller-supplied object field
' by field and returns it. CConductorEnLinea reads its wind, ice and rule settings from
' MConfiguracionEjecutable.General.GetParametrosDeCalculo, so that configuration must be filled in
' before its calculations run. CalcularViento and CalcularHielo feed CalcularSobreCarga and
' CalcularAnguloOscilacion, and the resulting angle can be passed to CalcularK. Under Option
' Compare Text, String comparisons made with = or <> in this file ignore case.
Option Compare Text

Imports System.Math

Partial Module MClases_Genericas

    Partial Public Class CDatosTemporalesApoyoElegido

        ''' <summary>
        ''' Returns True only when otroObj is not Nothing, has the same families and matches every
        ''' listed field. Doubles are compared after TruncateDouble(…, 4), so values that differ
        ''' only in digits that call drops count as equal.
        ''' </summary>
        Public Function SonInguales(ByRef otroObj As CDatosTemporalesApoyoElegido) As Boolean
            ' Starts as True so that only a failed check has to clear it.
            SonInguales = True
            If Not otroObj Is Nothing Then
                'Primero todos los datos que NO son double.
                If familia.Length = otroObj.familia.Length Then
                    '-> For que verifique todas las familias.
                    For i = 0 To familia.Length - 1
                        ' Families are matched by membership, not by position, so order does not
                        ' matter. With equal lengths each element of this array only has to appear
                        ' somewhere in the other. For example, {a, a} against {a, b} passes this
                        ' loop.
                        If Array.IndexOf(otroObj.familia, familia(i)) < 0 Then SonInguales = False : Exit For
                    Next
                Else
                    SonInguales = False
                End If
                ' The field checks run only if the families already matched.
                If SonInguales Then
                    ' Each branch in this chain is empty on purpose. The first mismatch found
                    ' skips the rest of the chain and falls to SonInguales = False below. Only the
                    ' final Else, reached when every field agrees, leaves the True result
                    ' standing.
                    If otroObj.tipoCruceta <> tipoCruceta OrElse otroObj.armado <> armado Then
                    ElseIf TruncateDouble(otroObj.vMax, 4) <> TruncateDouble(vMax, 4) Then
                    ElseIf TruncateDouble(otroObj.F1H, 4) <> TruncateDouble(F1H, 4) Then
                    ElseIf TruncateDouble(otroObj.F2H, 4) <> TruncateDouble(F2H, 4) Then
                    ElseIf TruncateDouble(otroObj.F3H, 4) <> TruncateDouble(F3H, 4) Then
                    ElseIf TruncateDouble(otroObj.FRC, 4) <> TruncateDouble(FRC, 4) Then
                    ElseIf TruncateDouble(otroObj.FRHT, 4) <> TruncateDouble(FRHT, 4) Then
                    ElseIf TruncateDouble(otroObj.D, 4) <> TruncateDouble(D, 4) Then
                    ElseIf TruncateDouble(otroObj.DMaxHor, 4) <> TruncateDouble(DMaxHor, 4) Then
                    ElseIf TruncateDouble(otroObj.DMaxVer, 4) <> TruncateDouble(DMaxVer, 4) Then
                    ElseIf TruncateDouble(otroObj.Dm, 4) <> TruncateDouble(Dm, 4) Then
                    ElseIf TruncateDouble(otroObj.DMasa, 4) <> TruncateDouble(DMasa, 4) Then
                    ElseIf otroObj.bstr <> bstr Then
                    ElseIf otroObj.aplicar3HEnEjeApoyo <> aplicar3HEnEjeApoyo Then
                    ElseIf otroObj.ordenacion <> ordenacion Then
                    ElseIf otroObj.tipoFundacion4p <> tipoFundacion4p Then
                    ElseIf TruncateDouble(otroObj.alturaSueloCruceta, 4) <> TruncateDouble(alturaSueloCruceta, 4) Then
                    ElseIf otroObj.NHilosTierra <> NHilosTierra Then
                    Else
                        ' Leaves with SonInguales still True, so the False assignment after End If
                        ' is never reached for a full match.
                        Exit Function
                    End If
                    ' Reached from any non-empty mismatch branch of the chain above.
                    SonInguales = False
                End If
            Else
                ' A Nothing argument is never equal to this object.
                SonInguales = False
            End If

        End Function

        ''' <summary>
        ''' Writes every field into the object supplied by the caller and returns that same object.
        ''' clon must not be Nothing. familia is an array, so the clone shares the same array
        ''' instance, and changing an element through either object shows on both.
        ''' </summary>
        Public Function Clonar(ByRef clon As CDatosTemporalesApoyoElegido) As CDatosTemporalesApoyoElegido

            clon.familia = familia
            clon.tipoCruceta = tipoCruceta
            clon.armado = armado
            clon.vMax = vMax
            clon.F1H = F1H
            clon.F2H = F2H
            clon.F3H = F3H
            clon.FRC = FRC
            clon.FRHT = FRHT
            clon.D = D
            clon.DMaxHor = DMaxHor
            clon.DMaxVer = DMaxVer
            clon.Dm = Dm
            clon.DMasa = DMasa
            clon.aplicar3HEnEjeApoyo = aplicar3HEnEjeApoyo
            clon.bstr = bstr
            clon.ordenacion = ordenacion
            clon.tipoFundacion4p = tipoFundacion4p
            clon.alturaSueloCruceta = alturaSueloCruceta
            clon.NHilosTierra = NHilosTierra
            Return clon
        End Function

        ''' <summary>
        ''' Convenience overload that fills a brand new instance.
        ''' </summary>
        Public Function Clonar() As CDatosTemporalesApoyoElegido
            Return Clonar(New CDatosTemporalesApoyoElegido())
        End Function


    End Class


    ''' <summary>
    ''' Cable record that adds ten zone values to the shared base properties: two for zone A, and
    ''' four each for zones B and C. The attribute lets instances go through .NET serialization.
    ''' </summary>
    <Serializable()> _
    Public Class CConductorDisponible
        Inherits CPropiedadesComunesCondDispYEnLinea

        ''' <summary>
        ''' The zone values have no range checks and start at 0. They are read and written only
        ''' through the Get/Set pairs below and copied by Clonar.
        ''' </summary>
        Private zonaACond1 As Double
        Private zonaACond2 As Double
        Private zonaBCond1 As Double
        Private zonaBCond2 As Double
        Private zonaBCond3 As Double
        Private zonaBCond4 As Double
        Private zonaCCond1 As Double
        Private zonaCCond2 As Double
        Private zonaCCond3 As Double
        Private zonaCCond4 As Double

        Public Sub New()
        End Sub

        Public Sub SetZonaACond1(ByVal zonaACond1 As Double)
            Me.zonaACond1 = zonaACond1
        End Sub
        Public Function GetZonaACond1() As Double
            Return Me.zonaACond1
        End Function


        Public Sub SetZonaACond2(ByVal zonaACond2 As Double)
            Me.zonaACond2 = zonaACond2
        End Sub
        Public Function GetZonaACond2() As Double
            Return Me.zonaACond2
        End Function


        Public Sub SetZonaBCond1(ByVal zonaBCond1 As Double)
            Me.zonaBCond1 = zonaBCond1
        End Sub
        Public Function GetZonaBCond1() As Double
            Return Me.zonaBCond1
        End Function


        Public Sub SetZonaBCond2(ByVal zonaBCond2 As Double)
            Me.zonaBCond2 = zonaBCond2
        End Sub
        Public Function GetZonaBCond2() As Double
            Return Me.zonaBCond2
        End Function


        Public Sub SetZonaBCond3(ByVal zonaBCond3 As Double)
            Me.zonaBCond3 = zonaBCond3
        End Sub
        Public Function GetZonaBCond3() As Double
            Return Me.zonaBCond3
        End Function


        Public Sub SetZonaBCond4(ByVal zonaBCond4 As Double)
            Me.zonaBCond4 = zonaBCond4
        End Sub
        Public Function GetZonaBCond4() As Double
            Return Me.zonaBCond4
        End Function


        Public Sub SetZonaCCond1(ByVal zonaCCond1 As Double)
            Me.zonaCCond1 = zonaCCond1
        End Sub
        Public Function GetZonaCCond1() As Double
            Return Me.zonaCCond1
        End Function


        Public Sub SetZonaCCond2(ByVal zonaCCond2 As Double)
            Me.zonaCCond2 = zonaCCond2
        End Sub
        Public Function GetZonaCCond2() As Double
            Return Me.zonaCCond2
        End Function


        Public Sub SetZonaCCond3(ByVal zonaCCond3 As Double)
            Me.zonaCCond3 = zonaCCond3
        End Sub
        Public Function GetZonaCCond3() As Double
            Return Me.zonaCCond3
        End Function


        Public Sub SetZonaCCond4(ByVal zonaCCond4 As Double)
            Me.zonaCCond4 = zonaCCond4
        End Sub
        Public Function GetZonaCCond4() As Double
            Return Me.zonaCCond4
        End Function

        ''' <summary>
        ''' Has no As clause, so it returns Object (Option Strict is Off). The base part is filled
        ''' through a variable of the base type. Assigning it back to the ByRef clon narrows it to
        ''' CConductorDisponible and also updates the caller's variable.
        ''' </summary>
        Protected Overloads Function Clonar(ByRef clon As CConductorDisponible)
            Dim aClonBase As CPropiedadesComunesCondDispYEnLinea = clon
            Me.ClonarPropiedadesBase(aClonBase)
            clon = aClonBase

            ' The zone values are Doubles, so the clone gets its own copies.
            clon.zonaACond1 = Me.zonaACond1
            clon.zonaACond2 = Me.zonaACond2
            clon.zonaBCond1 = Me.zonaBCond1
            clon.zonaBCond2 = Me.zonaBCond2
            clon.zonaBCond3 = Me.zonaBCond3
            clon.zonaBCond4 = Me.zonaBCond4
            clon.zonaCCond1 = Me.zonaCCond1
            clon.zonaCCond2 = Me.zonaCCond2
            clon.zonaCCond3 = Me.zonaCCond3
            clon.zonaCCond4 = Me.zonaCCond4

            Return clon
        End Function

        ''' <summary>
        ''' Overrides the base Clonar, so a call through the base type also copies the ten zone
        ''' values.
        ''' </summary>
        Public Overrides Function Clonar() As Object
            Return Me.Clonar(New CConductorDisponible())
        End Function

    End Class


    ''' <summary>
    ''' Groups four arrays of five Doubles each (indexes 0 to 4), one per zone A, B, C and U. The
    ''' class has no setters: callers write values through the array references returned by the
    ''' getters.
    ''' </summary>
    <Serializable()> _
    Public Class CValoresCondicionesConductorEnLinea
        Private condZonaA(4) As Double '0-> Primero el peso, 1-> Luego la altura máxima y despues lo datos de Flecha a temperatura.
        Private condZonaB(4) As Double
        Private condZonaC(4) As Double
        Private condZonaU(4) As Double '0-> Primero el peso, 1-> Luego la altura máxima y despues lo datos de Flecha a temperatura.

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns the live array, not a copy, so writes into it change this object.
        ''' </summary>
        Public Function GetCondicionesZonaA() As Double()
            Return Me.condZonaA
        End Function


        Public Function GetCondicionesZonaB() As Double()

            Return Me.condZonaB
        End Function

        Public Function GetCondicionesZonaC() As Double()

            Return Me.condZonaC
        End Function

        Public Function GetCondicionesZonaU() As Double()

            Return Me.condZonaU
        End Function

        ''' <summary>
        ''' Copies element by element into the arrays clon already owns, so the clone ends up with
        ''' independent arrays rather than shared ones. clon and its arrays must exist and have at
        ''' least five elements.
        ''' </summary>
        Public Function Clonar(ByRef clon As CValoresCondicionesConductorEnLinea) As CValoresCondicionesConductorEnLinea
            For i = 0 To 4 Step 1
                clon.condZonaA(i) = Me.condZonaA(i)
            Next
            For i = 0 To 4 Step 1
                clon.condZonaB(i) = Me.condZonaB(i)
            Next
            For i = 0 To 4 Step 1
                clon.condZonaC(i) = Me.condZonaC(i)
            Next
            For i = 0 To 4 Step 1
                clon.condZonaU(i) = Me.condZonaU(i)
            Next
            Return clon
        End Function

        Public Function Clonar() As CValoresCondicionesConductorEnLinea
            Return Me.Clonar(New CValoresCondicionesConductorEnLinea())
        End Function
    End Class

    ''' <summary>
    ''' Cable placed in the line: base properties, a role code, a count, a reference number, two
    ''' insulator slots and its per-zone values. Its methods turn configured wind and ice settings
    ''' into loads, a swing angle and a K coefficient.
    ''' </summary>
    <Serializable()> _
    Public Class CConductorEnLinea
        Inherits CPropiedadesComunesCondDispYEnLinea
        ''' <summary>
        ''' Created with each instance and never replaced. Clonar copies into it instead of swapping
        ''' references.
        ''' </summary>
        Private valoresCondiciones As CValoresCondicionesConductorEnLinea = New CValoresCondicionesConductorEnLinea()
        Private funcionCable As Integer '0-> Conductor, 1-> Hilo de tierra, 2-> Fibra óptica y 3-> Otro.
        Private numCables As Integer
        ''' <summary>
        ''' Shown in braces by GetNombreConReferencia. For example, name "X" with reference 3 gives
        ''' "X {3}".
        ''' </summary>
        Private numeroReferencia As Integer = 0
        ''' <summary>
        ''' Both insulator slots start as Nothing and may stay Nothing. Callers must check before
        ''' using them.
        ''' </summary>
        Private aisladorSuspension As CAislador
        Private aisladorAmarre As CAislador

        Public Sub New()
            numCables = 0
            aisladorAmarre = Nothing
            aisladorSuspension = Nothing
        End Sub

        ''' <summary>
        ''' Has no return type, so the Boolean comes back boxed as Object.
        ''' </summary>
        Public Function EsConductor()
            Return Me.funcionCable = 0
        End Function


        Public Function EsHiloTierra()
            Return Me.funcionCable = 1
        End Function

        Public Function GetNumCables() As Integer

            Return Me.numCables
        End Function
        Public Sub SetNumCables(ByVal numCables As Integer)
            Me.numCables = numCables
        End Sub

        Public Function GetAisladorAmarre() As CAislador
            Return Me.aisladorAmarre
        End Function

        Public Sub SetAisladorAmarre(ByRef aisladorAmarre As CAislador)
            Me.aisladorAmarre = aisladorAmarre
        End Sub

        Public Sub SetAisladorSuspension(ByRef aisladorSuspension As CAislador)
            Me.aisladorSuspension = aisladorSuspension
        End Sub
        Public Function GetAisladorSuspension() As CAislador
            Return Me.aisladorSuspension
        End Function

        Public Sub SetNumeroReferencia(ByVal numeroReferencia As Integer)
            Me.numeroReferencia = numeroReferencia
        End Sub
        Public Function GetNumeroReferencia() As Integer
            Return Me.numeroReferencia
        End Function

        Public Function GetNombreConReferencia() As String
            Return Me.GetNombre() & " {" & Me.numeroReferencia & "}"
        End Function

        Public Sub SetIndexFuncionCable(ByVal funcionCable As Integer)
            Me.funcionCable = funcionCable
        End Sub
        Public Function GetIndexFuncionCable() As Integer
            Return Me.funcionCable
        End Function
        Public Function GetTextFuncionCable() As String
            ' funcionCable must be a valid index into FUNCION_CABLE.
            Return FUNCION_CABLE(Me.funcionCable)
        End Function


        Public Function GetValoresCondiciones() As CValoresCondicionesConductorEnLinea
            Return Me.valoresCondiciones
        End Function


        ''' <summary>
        ''' Copies the base part first, in the same way as CConductorDisponible.Clonar. It then
        ''' copies the scalars and fills the clone's own condition arrays in place.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CConductorEnLinea)
            Dim aClonBase As CPropiedadesComunesCondDispYEnLinea = clon
            Me.ClonarPropiedadesBase(aClonBase)
            clon = aClonBase


            clon.numeroReferencia = Me.numeroReferencia
            clon.numCables = Me.numCables
            ' GetValoresCondiciones returns the clone's existing object. Passing that function
            ' result ByRef only hands over a temporary, so the values are written into that object
            ' and nothing is replaced.
            Me.valoresCondiciones.Clonar(clon.GetValoresCondiciones())
            clon.funcionCable = Me.funcionCable
            ' The insulators are copied by reference, so the clone and the original point to the
            ' same CAislador objects.
            clon.aisladorAmarre = Me.aisladorAmarre
            clon.aisladorSuspension = Me.aisladorSuspension
            Return clon
        End Function


        Public Overrides Function Clonar() As Object
            Return Me.Clonar(New CConductorEnLinea())
        End Function

        ''' <summary>
        ''' Derives the diameter including ice from the ice cross-section, PesoHielo divided by the
        ''' configured volumetric ice weight and scaled by 1000*1000. That section is added to the
        ''' apparent diameter as an area: d² = 4A/π + D². With PesoHielo = 0 the result is exactly
        ''' GetDiametroAparente.
        ''' </summary>
        Public Function CalcularViento(ByVal velocidadViento As Double, ByVal PesoHielo As Double) As Double

            Dim diametroConHielo As Double
            Dim sobreCargaEnConductores As Double
            Dim condX As Double

            ' Example: PesoHielo 0.5, volumetric weight 900 and D 20 give 0.5*4/(900π)*10⁶ ≈
            ' 707.4. Adding 400 and taking the square root gives about 33.28.
            diametroConHielo = Sqrt(((PesoHielo * 4) / (MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesHielo().GetPesoVolumetricoHielo() * PI) * (1000 * 1000)) + (Me.GetDiametroAparente ^ 2))

            ' A diameter equal to the configured threshold still takes the Min coefficient. Only a
            ' diameter strictly above it takes the Max coefficient.
            If diametroConHielo <= MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesViento().GetDiametroConductorEnSobreCargaConductores() Then
                condX = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesViento().GetsobreCargaEnConductoresMin()
            Else
                condX = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesViento().GetSobreCargaEnConductoresMax()
            End If
            ' velocidadViento² / 14400 equals 1 at a speed of 120. At that speed the load is just
            ' condX * d / 1000, for example 60 * 20 / 1000 = 1.2.
            sobreCargaEnConductores = condX * (diametroConHielo / 1000) * (velocidadViento ^ 2 / 14400)

            Return sobreCargaEnConductores
        End Function

        ''' <summary>
        ''' Multiplies the configured zone factor by the square root of the apparent diameter. With
        ''' D = 16 the result is 4 times that factor. zona 0, 1 and 2 select A, B and C, and any
        ''' other value, including a negative one, selects U.
        ''' </summary>
        Public Function CalcularHielo(ByVal zona As Integer) As Double
            Select Case zona
                Case 0
                    Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesHielo.GetSobreCargaZonaA * Sqrt(Me.GetDiametroAparente)
                Case 1
                    Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesHielo.GetSobreCargaZonaB * Sqrt(Me.GetDiametroAparente)
                Case 2
                    Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesHielo.GetSobreCargaZonaC * Sqrt(Me.GetDiametroAparente)
                Case Else
                    Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesHielo.GetSobreCargaZonaU * Sqrt(Me.GetDiametroAparente)
            End Select
        End Function

        ''' <summary>
        ''' viento and hielo are multipliers on the computed wind and ice loads. Both loads are
        ''' converted with PasarDaNPorMetrosAKGPorMetros, but GetPeso is added unconverted, so it
        ''' must already be in the converted unit. The result is the vector sum √((peso + ice)² +
        ''' wind²). For example, peso 3, no ice and wind 4 give 5.
        ''' </summary>
        Public Function CalcularSobreCarga(ByVal viento As Double, ByVal hielo As Double, ByVal zona As Integer) As Double
            Dim sobrecarga As Double
            hielo = hielo
            ' The wind load is computed at the configured speed, on a diameter thickened by the
            ' same scaled ice weight that is added to the weight below.
            viento = viento * PasarDaNPorMetrosAKGPorMetros(Me.CalcularViento(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVelocidadViento(), (hielo * (PasarDaNPorMetrosAKGPorMetros(CalcularHielo(zona))))))
            sobrecarga = Sqrt(((Me.GetPeso + (hielo * (PasarDaNPorMetrosAKGPorMetros(CalcularHielo(zona))))) ^ 2) + (viento ^ 2))
            Return Sqrt(((Me.GetPeso + (hielo * (PasarDaNPorMetrosAKGPorMetros(CalcularHielo(zona))))) ^ 2) + (viento ^ 2))
        End Function

        ''' <summary>
        ''' The arguments come in the order hielo then viento, the reverse of CalcularSobreCarga.
        ''' The result is atan(horizontal load / vertical load), converted to degrees by
        ''' RadianesAGrados.
        ''' </summary>
        Public Function CalcularAnguloOscilacion(ByVal hielo As Double, ByVal viento As Double, ByVal zona As Integer) As Double
            If MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetNuevoReglamento Then
                ' Sqrt(14400 * viento) is chosen so that CalcularViento's speed²/14400 factor
                ' equals viento. For example, viento 0.25 gives a speed of 60 and a factor of
                ' 0.25. The ice load is used here without unit conversion.
                Return RadianesAGrados(Atan(Me.CalcularViento(Sqrt(14400 * viento), hielo * CalcularHielo(zona)) / (Me.GetPeso + (hielo * CalcularHielo(zona)))), True)
            Else
                ' Without the new rule, the wind is taken at speed 120 with no ice, against the
                ' bare weight. A weight of 0 with positive wind makes the ratio infinite, and Atan
                ' then returns 90 degrees.
                Return RadianesAGrados(Atan(Me.CalcularViento(120, 0) / Me.GetPeso), True)
            End If
        End Function

        ''' <summary>
        ''' The row comes from the tension: row 0 when tension is above 30, row 1 otherwise, so
        ''' exactly 30 gives row 1. The column comes from the angle: column 0 below the first
        ''' threshold, column 2 above the second, and column 1 in between, including an angle equal
        ''' to either threshold.
        ''' </summary>
        Public Function CalcularK(ByVal anguloOscilacion As Double, ByVal tension As Double) As Double
            Dim resultado As Double

            If tension > 30 Then
                Select Case anguloOscilacion
                    Case Is < ANGULO_OSCILACION_K_CONDUCTORES(0)
                        resultado = K_CONDUCTORES(0, 0)
                    Case Is > ANGULO_OSCILACION_K_CONDUCTORES(1)
                        resultado = K_CONDUCTORES(0, 2)
                    Case Else
                        resultado = K_CONDUCTORES(0, 1)
                End Select
            Else
                Select Case anguloOscilacion
                    Case Is < ANGULO_OSCILACION_K_CONDUCTORES(0)
                        resultado = K_CONDUCTORES(1, 0)
                    Case Is > ANGULO_OSCILACION_K_CONDUCTORES(1)
                        resultado = K_CONDUCTORES(1, 2)
                    Case Else
                        resultado = K_CONDUCTORES(1, 1)
                End Select
            End If
            Return resultado
        End Function


    End Class

    ''' <summary>
    ''' Insulator with a name and three numeric values. The numbers start at 0, and the name starts
    ''' as "" when no name is given.
    ''' </summary>
    <Serializable()> _
    Public Class CAislador
        Dim denominacion As String
        Dim longitud As Double
        Dim superficieExpuesta As Double
        Dim peso As Double

        Public Sub New()
            denominacion = ""
        End Sub

        Public Sub New(ByVal denominacion As String)
            Me.denominacion = denominacion
            Me.longitud = 0
            Me.superficieExpuesta = 0
            Me.peso = 0
        End Sub

        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub
        Public Function GetDenominacion() As String
            Return Me.denominacion
        End Function

        Public Sub SetLongitud(ByVal longitud As Double)
            Me.longitud = longitud
        End Sub
        Public Function GetLongitud() As Double
            Return Me.longitud
        End Function

        Public Sub SetSuperficieExpuesta(ByVal superficieExpuesta As Double)
            Me.superficieExpuesta = superficieExpuesta
        End Sub
        Public Function GetSuperficieExpuesta() As Double
            Return Me.superficieExpuesta
        End Function

        Public Sub SetPeso(ByVal peso As Double)
            Me.peso = peso
        End Sub
        Public Function GetPeso() As Double
            Return Me.peso
        End Function

        ''' <summary>
        ''' Returns an independent copy. All fields are Doubles or an immutable String, so no state
        ''' is shared with the original.
        ''' </summary>
        Public Function clonar() As CAislador
            Dim aisladorclon As CAislador = New CAislador()
            aisladorclon.denominacion = Me.denominacion
            aisladorclon.longitud = Me.longitud
            aisladorclon.superficieExpuesta = Me.superficieExpuesta
            aisladorclon.peso = Me.peso
            Return aisladorclon
        End Function

    End Class

    ''' <summary>
    ''' Five Boolean settings that all start as False until set.
    ''' </summary>
    <Serializable()> _
    Public Class CConfiguracionGeneral

        Private anguloMagnitud_EsSexagesimal As Boolean
        Private anguloTipo_EsDesvio As Boolean
        Private cotaRefDesnivel_EsCota1Cota2 As Boolean
        Private cotaRefApoyo_EsAGrapa As Boolean
        Private altura_EsSueloCrucetaInferior As Boolean

        Public Sub SetAnguloMagnitud_EsSexagesimal(ByVal anguloMagnitud_EsSexagesimal As Boolean)
            Me.anguloMagnitud_EsSexagesimal = anguloMagnitud_EsSexagesimal
        End Sub
        Public Function GetAnguloMagnitud_EsSexagesimal() As Boolean
            Return Me.anguloMagnitud_EsSexagesimal
        End Function


        Public Sub SetAnguloTipo_EsDesvio(ByVal anguloTipo_EsDesvio As Boolean)
            Me.anguloTipo_EsDesvio = anguloTipo_EsDesvio
        End Sub
        Public Function GetAnguloTipo_EsDesvio() As Boolean
            Return Me.anguloTipo_EsDesvio
        End Function


        Public Sub SetCotaRefDesnivel_EsCota1Cota2(ByVal cotaRefDesnivel_EsCota1Cota2 As Boolean)
            Me.cotaRefDesnivel_EsCota1Cota2 = cotaRefDesnivel_EsCota1Cota2
        End Sub
        Public Function GetCotaRefDesnivel_EsCota1Cota2() As Boolean
            Return Me.cotaRefDesnivel_EsCota1Cota2
        End Function


        Public Sub SetCotaRefApoyo_EsAGrapa(ByVal cotaRefApoyo_EsAGrapa As Boolean)
            Me.cotaRefApoyo_EsAGrapa = cotaRefApoyo_EsAGrapa
        End Sub
        Public Function GetCotaRefApoyo_EsAGrapa() As Boolean
            Return Me.cotaRefApoyo_EsAGrapa
        End Function

        Public Sub SetAltura_EsSueloCrucetaInferior(ByVal altura_EsSueloCrucetaInferior As Boolean)
            Me.altura_EsSueloCrucetaInferior = altura_EsSueloCrucetaInferior
        End Sub
        Public Function GetAltura_EsSueloCrucetaInferior() As Boolean
            Return Me.altura_EsSueloCrucetaInferior
        End Function

    End Class

    <Serializable()> _
    Partial Public Class CCondicionesViento
        ''' <summary>
        ''' CCondicionesViento holds the wind settings. CalcularViento picks between the Min and Max
        ''' coefficients by comparing the ice-thickened diameter with
        ''' diametroConductorEnSobreCargaConductores.
        ''' </summary>
        Private sobreCargaEnConductoresMin As Double
        Private sobreCargaEnConductoresMax As Double
        Private diametroConductorEnSobreCargaConductores As Double

        Private sobreCargaEnAisladores As Double
        Private sobreCargaEnSupPlanas As Double
        Private sobreCargaEnSupCilindricas As Double


        Public Function GetsobreCargaEnConductoresMin() As Double
            Return Me.sobreCargaEnConductoresMin
        End Function

        Public Sub SetSobreCargaEnConductoresMin(ByVal sobreCargaEnConductoresMin As Double)
            Me.sobreCargaEnConductoresMin = sobreCargaEnConductoresMin
        End Sub

        Public Function GetSobreCargaEnConductoresMax() As Double
            Return Me.sobreCargaEnConductoresMax
        End Function

        Public Sub SetSobreCargaEnConductoresMax(ByVal sobreCargaEnConductoresMax As Double)
            Me.sobreCargaEnConductoresMax = sobreCargaEnConductoresMax
        End Sub

        Public Function GetDiametroConductorEnSobreCargaConductores() As Double
            Return diametroConductorEnSobreCargaConductores
        End Function

        Public Sub SetDiametroConductorEnSobreCargaConductores(ByVal condEnSobreCargaConductores As Double)
            diametroConductorEnSobreCargaConductores = condEnSobreCargaConductores
        End Sub

        Public Function GetSobreCargaEnAisladores() As Double
            Return Me.sobreCargaEnAisladores
        End Function

        Public Sub SetSobreCargaEnAisladores(ByVal sobreCargaEnAisladores As Double)
            Me.sobreCargaEnAisladores = sobreCargaEnAisladores
        End Sub

        Public Function GetSobreCargaEnSupPlanas() As Double
            Return Me.sobreCargaEnSupPlanas
        End Function

        Public Sub SetSobreCargaEnSupPlanas(ByVal sobreCargaEnSupPlanas As Double)
            Me.sobreCargaEnSupPlanas = sobreCargaEnSupPlanas
        End Sub

        Public Function GetSobreCargaEnSupCilindricas() As Double
            Return Me.sobreCargaEnSupCilindricas
        End Function

        Public Sub SetSobreCargaEnSupCilindricas(ByVal sobreCargaEnSupCilindricas As Double)
            Me.sobreCargaEnSupCilindricas = sobreCargaEnSupCilindricas
        End Sub

        ''' <summary>
        ''' Copies all six wind settings into the existing clon and returns it. clon must not be
        ''' Nothing.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesViento) As CCondicionesViento
            clon.sobreCargaEnConductoresMin = Me.sobreCargaEnConductoresMin
            clon.sobreCargaEnConductoresMax = Me.sobreCargaEnConductoresMax
            clon.diametroConductorEnSobreCargaConductores = Me.diametroConductorEnSobreCargaConductores
            clon.sobreCargaEnAisladores = Me.sobreCargaEnAisladores
            clon.sobreCargaEnSupPlanas = Me.sobreCargaEnSupPlanas
            clon.sobreCargaEnSupCilindricas = Me.sobreCargaEnSupCilindricas
            Return clon
        End Function


    End Class

End Module
