Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas

Partial Public Module MFuncionesGenericas


    'API's
    Friend Declare Function apiGetDeviceCaps Lib "gdi32.dll" Alias "GetDeviceCaps" (ByVal hdc As IntPtr, ByVal iIndex As Integer) As Integer

#Region "Declaraciones API"
    Friend Declare Function InternetCheckConnection Lib "wininet.dll" Alias "HayConexionAIntenet" (ByVal lpszUrl As String, ByVal dwFlags As Long, ByVal dwReserved As Long) As Boolean
#End Region


    Friend Sub FormFade(ByRef form As Form, ByVal FType As String)

    End Sub


    ''' <summary>
    ''' Profile heights are drawn at four times their real value. CoordenadaZReal and
    ''' CoordenadaZSegunEscala must stay reciprocal, so a real height of 12.5 is drawn as 50 and
    ''' read back as 12.5. X and Y use a factor of 1.
    ''' </summary>
    Friend Function CoordenadaXReal(ByVal x As Double) As Double
        CoordenadaXReal = x * 1
    End Function

    Friend Function CoordenadaZReal(ByVal z As Double) As Double
        CoordenadaZReal = z * 0.25
    End Function

    Friend Function CoordenadaXSegunEscala(ByVal x As Double) As Double
        CoordenadaXSegunEscala = x * 1
    End Function

    Friend Function CoordenadaYSegunEscala(ByVal y As Double) As Double
        CoordenadaYSegunEscala = y * 1
    End Function

    Friend Function CoordenadaZSegunEscala(ByVal z As Double) As Double
        CoordenadaZSegunEscala = z * 4
    End Function


    ''' <summary>
    ''' Heights below 500 fall in zone 0, 500 to 1000 inclusive in zone 1, and anything above in
    ''' zone 2. 1000 gives 1 and 1000.01 gives 2.
    ''' </summary>
    Friend Function CalcularTextoZonaSegunCota(cota As Double) As String
        Select Case cota
            Case Is < 500
                Return ZONAS_COTA(0)
            Case Is <= 1000
                Return ZONAS_COTA(1)
            Case Else
                Return ZONAS_COTA(2)
        End Select
    End Function

    Friend Function CalcularIndexZonaSegunCota(cota As Double) As Integer
        ' Array.IndexOf returns the first equal entry, so duplicate zone texts would all map to
        ' the first index.
        Return Array.IndexOf(MConfiguracion.ZONAS_COTA, CalcularTextoZonaSegunCota(cota))
    End Function


    Friend Function RadianesAGrados(ByVal valor As Double, Optional ByVal AGradosSexagesimal As Boolean = True) As Double
        If AGradosSexagesimal Then
            ' 180 degrees or 200 grads equal pi, so pi/2 gives 90 or 100.
            RadianesAGrados = valor * 180 / Math.PI
        Else
            RadianesAGrados = valor * 200 / Math.PI
        End If
    End Function

    Friend Function GradosARadianes(ByVal anguloGrados As Double, Optional ByVal AGradosSexagesimal As Boolean = True) As Double
        If AGradosSexagesimal Then
            GradosARadianes = (Math.PI * anguloGrados) / 180
        Else
            GradosARadianes = (Math.PI * anguloGrados) / 200
        End If
    End Function

    'Dado un tramo calcula la longitud
    Friend Function CalcularLongitudSegmento(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, Optional ByVal esPlanta As Boolean = True) As Double
        ' Plan length uses X-Y and profile length uses X-Z. Example: (0,0) to (3,4) gives 5.
        If esPlanta Then
            CalcularLongitudSegmento = Math.Sqrt(Math.Pow(nodo2.GetY - nodo1.GetY, 2) + Math.Pow(nodo2.GetX - nodo1.GetX, 2))
        Else
            CalcularLongitudSegmento = Math.Sqrt(Math.Pow(nodo2.GetZ - nodo1.GetZ, 2) + Math.Pow(nodo2.GetX - nodo1.GetX, 2))
        End If
    End Function


    'Convierte un valor de angulo con formato de angulo-> ('SI esta en centesimal pasar a sexagesimal' y 'SI esta de tipo comprendido pasar a desvio')
    Friend Function AnguloFormatoStandardSexDesvio(ByVal angulo As Double) As Double

        ' Magnitude is converted before type. The configuration is read on every call, so a
        ' settings change applies to the next conversion.
        If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then
            'Pasar de centesimal a sexagesimal
            angulo = CentASexag(angulo)
        End If

        If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then
            'Pasar de comprendido a desvio
            angulo = ComprendidoADesvio(True, angulo)
        End If

        Return angulo
    End Function

    'Convierte un valor de angulo standard con formato->(sexagesimal-desvio) al formato de variable gobal de angulo del objeto ConfiguracionGeneral
    Friend Function AnguloFormatoSegunConfigUsuario(ByVal angulo As Double) As Double

        ' The inverse of AnguloFormatoStandardSexDesvio. The value is turned into the user's
        ' magnitude first, so DesvioAComprendido gets it in that unit.
        If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal() Then
            'Pasar de sexagesimal a centesimal
            angulo = SexagACent(angulo)
        End If

        If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() Then
            'Pasar de desvio a comprendido
            angulo = DesvioAComprendido(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), angulo)
        End If

        Return angulo
    End Function


    ''' <summary>
    ''' Walks the polyline from its first node and returns the plan distance to the point. It
    ''' returns -1 when no segment line contains the point or there are fewer than two nodes. The -1
    ''' keeps "not found" apart from a point lying on the first node, which gives 0.
    ''' </summary>
    Friend Function CalcularDistanciaPuntoAlOrigenDeLaPolilinea(ByRef listaNodos As List(Of CPunto), ByRef puntoInterseccion As CPunto) As Double
        Dim hayIntersec As Boolean = False
        Dim indice As Integer = 0
        CalcularDistanciaPuntoAlOrigenDeLaPolilinea = 0

        If listaNodos.Count > 1 Then

            ' The test checks the infinite line through each segment, not the segment's bounds, so
            ' the first segment whose line passes through the point wins. All earlier segments are
            ' added in full.
            Do While Not hayIntersec And indice < listaNodos.Count - 1

                If PertenecePuntoAlaRecta(listaNodos(indice), listaNodos(indice + 1), puntoInterseccion) Then
                    CalcularDistanciaPuntoAlOrigenDeLaPolilinea += CalcularLongitudSegmento(listaNodos(indice), puntoInterseccion)
                    hayIntersec = True
                Else
                    CalcularDistanciaPuntoAlOrigenDeLaPolilinea += CalcularLongitudSegmento(listaNodos(indice), listaNodos(indice + 1))
                    indice += 1
                End If

            Loop

        End If

        If hayIntersec Then
            Return CalcularDistanciaPuntoAlOrigenDeLaPolilinea
        Else
            Return -1
        End If

    End Function

    'Comprueba si un punto pertenece a una recta dada
    Friend Function PertenecePuntoAlaRecta(ByRef puntoAnterior As CPunto, ByRef punto As CPunto, ByRef puntoABuscar As CPunto, Optional ByVal esPlanta As Boolean = True) As Boolean
        Dim a, b As Double

        CalcularFormulaRecta(puntoAnterior, punto, a, b, True)

        ' Both sides are rounded to 3 decimals, so 2.0004 and 1.9996 count as equal. The line is
        ' always taken in plan, whatever esPlanta says.
        If Math.Round(puntoABuscar.GetY, 3) = Math.Round(a * puntoABuscar.GetX + b, 3) Then
            Return True
        Else
            Return False
        End If

    End Function

    'Calcula el nodo siguiente a partir de un angulo y una distancia dado de una recta desde otro punto
    Friend Function CalcularNodoAPartirDeAnguloYDistancia(ByRef nodo1 As CPunto, ByVal distancia As Double, ByVal angulo As Double, ByVal esPlanta As Boolean, Optional ByRef nodo2 As CPunto = Nothing) As CPunto

        ' A supplied nodo2 is filled in place and returned, so the caller's object changes.
        If nodo2 Is Nothing Then
            nodo2 = New CPunto
        End If

        ' angulo is in sexagesimal degrees. In plan the offset goes to Y and Z is set to 0; in
        ' profile it goes to Z and Y is set to 0.
        nodo2.SetX(nodo1.GetX + distancia * Math.Cos(GradosARadianes(angulo)))
        If esPlanta Then
            nodo2.SetY(nodo1.GetY + distancia * Math.Sin(GradosARadianes(angulo)))
            nodo2.SetZ(0)
        Else
            nodo2.SetY(0)
            nodo2.SetZ(nodo1.GetZ + distancia * Math.Sin(GradosARadianes(angulo)))
        End If

        Return nodo2
    End Function

    'Calcula el angulo Beta a partir de dos nodos
    Friend Function CalcularAnguloEntre2NodoRadDesvio(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, ByVal esPlanta As Boolean) As Double
        ' Static locals keep their values between calls and are shared by every caller of this
        ' function.
        Static seno As Double
        Static coseno As Double
        Dim ang As Double = 0

        If esPlanta Then
            ' Here seno is dx over the length and coseno is dy over the length. Acos gives the
            ' angle from the +X axis in [0, pi], and a negative dy flips the sign, so the result
            ' lies in (-pi, pi], counterclockwise. Example: (0,0) to (0,-1) gives -pi/2.
            ' Coincident nodes give a zero length and a NaN result.
            seno = (nodo2.GetX - nodo1.GetX) / (Math.Sqrt(Math.Pow(nodo2.GetX - nodo1.GetX, 2) + Math.Pow(nodo2.GetY - nodo1.GetY, 2)))
            coseno = (nodo2.GetY - nodo1.GetY) / (Math.Sqrt(Math.Pow(nodo2.GetX - nodo1.GetX, 2) + Math.Pow(nodo2.GetY - nodo1.GetY, 2)))
        Else
            seno = (nodo2.GetX - nodo1.GetX) / (Math.Sqrt(Math.Pow(nodo2.GetX - nodo1.GetX, 2) + Math.Pow(nodo2.GetZ - nodo1.GetZ, 2)))
            coseno = (nodo2.GetZ - nodo1.GetZ) / (Math.Sqrt(Math.Pow(nodo2.GetX - nodo1.GetX, 2) + Math.Pow(nodo2.GetZ - nodo1.GetZ, 2)))
        End If

        ang = Math.Acos(seno)
        If coseno < 0 Then
            ang *= -1
        End If
        If ang > Math.PI Then
            ang -= 2 * Math.PI
        End If

        Return ang
    End Function

    'Interpola en planta desde un nodo.
    Friend Sub InterpolarEntre2NodosEnPlanta(ByRef nodo As CPunto, ByVal modulo As Double, ByVal beta As Double, ByRef punto As CPunto, Optional ByVal esPlanta As Boolean = True)
        ' beta is in radians from the +X axis, as returned by CalcularAnguloEntre2NodoRadDesvio. Z
        ' is left unchanged.
        punto.SetX(nodo.GetX + modulo * Math.Cos(beta))
        punto.SetY(nodo.GetY + modulo * Math.Sin(beta))
    End Sub

    ' Cálculo del punto para cota y abscisa en el perfil longitudinal
    '   nodo1 = punto de cota conocida si se busca por cota o de abscisa conocida si se busca por abscisa
    Friend Sub InterpolarEntre2NodosEnPerfil(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, x As Double, ByRef punto As CPunto)
        punto.SetX(x) 'Abscisa
        ' Straight-line interpolation in X-Z. Example: (0,100) and (10,110) at x = 4 give 104.
        ' Equal X values divide by zero.
        punto.SetZ(nodo1.GetZ + (x - nodo1.GetX) * ((nodo2.GetZ - nodo1.GetZ) / (nodo2.GetX - nodo1.GetX))) 'Cota
    End Sub


    'Redondea hacia arriba con x decimales.
    ' Ej:5.215 redondea a 5.22
    Friend Function RedondeoHaciaArribaYConDecimales(ByVal Numero As Double, ByVal decimales As Integer) As Double
        ' Ceiling rounds toward positive infinity, so -5.215 becomes -5.21.
        RedondeoHaciaArribaYConDecimales = (Math.Ceiling(Numero * (10 ^ decimales))) / (10 ^ decimales)
    End Function

    ''' <summary>
    ''' Truncation is toward zero, so -1.048 becomes -1.04.
    ''' </summary>
    Friend Function TruncateDouble(ByVal numero As Double, ByVal numDecimalesADejar As Integer)
        ' 1.048 --> 1.04
        TruncateDouble = Math.Truncate((10 ^ numDecimalesADejar) * numero) / (10 ^ numDecimalesADejar)
    End Function


    'Hace que si una cadena es más grande que una longitud dada, la recorta y le añade ...
    Friend Function CortaCadena(ByRef cadena As String, ByVal longitud As Integer, Optional ByVal mismaCadena As Boolean = True) As String
        ' A cut result has exactly longitud characters: 14 characters with longitud 10 become 7
        ' plus "...". A longitud below 3 throws when the text is longer.
        If cadena.Length > longitud Then
            ' With mismaCadena the caller's variable is also shortened through ByRef.
            If mismaCadena Then
                cadena = cadena.Substring(0, longitud - 3)
                cadena = cadena & "..."
                Return cadena
            Else
                Dim sCadenaCortada As String = cadena.Substring(0, longitud - 3)
                sCadenaCortada &= "..."
                Return sCadenaCortada
            End If
        Else
            Return cadena
        End If
    End Function


    'Devuelve el nombre de un tipo de cruzamiento
    Friend Function ObtenerNombreTipoCruzamiento(ByVal index As Integer) As String
        ' Drops the last six characters (the length of "__ptw_") without checking them. Every
        ' entry must end with that suffix, so "Carretera__ptw_" becomes "Carretera".
        Return TIPOS_CRUZAMIENTOS(index).Substring(0, TIPOS_CRUZAMIENTOS(index).Count - "__ptw_".Count)
    End Function


    'Calcula la pendiente de una recta dada dos puntos
    Friend Function CalcularPendienteRecta(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, Optional ByVal esPlanta As Boolean = True) As Double
        ' Double.MaxValue marks a vertical line, since X values are compared exactly. Callers must
        ' test for it before using the slope.
        If nodo2.GetX() = nodo1.GetX() Then
            Return Double.MaxValue 'Pendiente inderteminada
        ElseIf esPlanta Then
            Return (nodo2.GetY() - nodo1.GetY()) / (nodo2.GetX() - nodo1.GetX())
        Else
            Return (nodo2.GetZ() - nodo1.GetZ()) / (nodo2.GetX() - nodo1.GetX())
        End If

    End Function

    'Devuelve el punto de la recta en base a ecuacion recta
    Friend Function ObtenerPuntoDeLaRecta(a As Double, b As Double, x As Double, ByRef puntoDeLaRecta As CPunto, Optional ByVal esPlanta As Boolean = True) As CPunto

        puntoDeLaRecta.SetX(x)

        If esPlanta Then
            puntoDeLaRecta.SetY(a * x + b)
            puntoDeLaRecta.SetZ(0)
        Else
            puntoDeLaRecta.SetY(0)
            puntoDeLaRecta.SetZ(a * x + b)
        End If

        Return puntoDeLaRecta
    End Function


    'Calcula nodos paralelos separados por una anchura dada
    Friend Sub ObtenerNodosParalelosTramoEnPlanta(ByRef nodo1Entrada As CPunto, ByRef nodo2Entrada As CPunto, ByRef nodo1Salida As CPunto, ByRef nodo2Salida As CPunto, ByVal anchura As Double)
        ' The normal (dy, -dx) points to the right of the direction nodo1 to nodo2. Example:
        ' (0,0)-(10,0) with anchura 2 gives (0,-2) and (10,-2). A negative anchura moves to the
        ' left, and coincident input nodes give NaN.
        Dim modulo As Double
        Dim puntoTangenteUnidad As New CPunto
        Dim puntoProyNormal As New CPunto
        Dim puntoProyNormalUnidad As New CPunto
        Dim puntoNormalUnidadConAnchura As New CPunto

        modulo = 0

        'Calculamos el vector tangente al tramo.
        puntoTangenteUnidad.SetX(nodo2Entrada.GetX - nodo1Entrada.GetX)
        puntoTangenteUnidad.SetY(nodo2Entrada.GetY - nodo1Entrada.GetY)

        'Calculamos proyeccion para el vector Normal
        puntoProyNormal.SetX(puntoTangenteUnidad.GetY)
        puntoProyNormal.SetY(-puntoTangenteUnidad.GetX)

        ' Calculamos vector normal unitario.
        modulo = Math.Sqrt((puntoProyNormal.GetX ^ 2) + (puntoProyNormal.GetY ^ 2))
        puntoProyNormalUnidad.SetX(puntoProyNormal.GetX / modulo)
        puntoProyNormalUnidad.SetY(puntoProyNormal.GetY / modulo)

        'En funcion de la anchura del eje calculamos el punto que tiene que desplazar.
        puntoNormalUnidadConAnchura.SetX(puntoProyNormalUnidad.GetX * anchura)
        puntoNormalUnidadConAnchura.SetY(puntoProyNormalUnidad.GetY * anchura)

        'Calculamos los nodos desplazados en función de la anchura del eje
        nodo1Salida.SetX(nodo1Entrada.GetX + puntoNormalUnidadConAnchura.GetX)
        nodo1Salida.SetY(nodo1Entrada.GetY + puntoNormalUnidadConAnchura.GetY)
        nodo2Salida.SetX(nodo2Entrada.GetX + puntoNormalUnidadConAnchura.GetX)
        nodo2Salida.SetY(nodo2Entrada.GetY + puntoNormalUnidadConAnchura.GetY)

    End Sub

    'Calcular la formula de la recta Y=ax+b
    Friend Sub CalcularFormulaRecta(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, ByRef a As Double, ByRef b As Double, Optional ByVal esPlanta As Boolean = True)
        'si el segmento es totalmente vertical sobre el eje 0y, se evita la division entre cero
        If esPlanta Then
            ' For a vertical segment the pair (0, y1) is returned, which describes the horizontal
            ' line through nodo1.
            If nodo2.GetX = nodo1.GetX Then
                a = 0
                b = nodo1.GetY
            Else
                a = CalcularPendienteRecta(nodo1, nodo2, esPlanta)
                b = nodo1.GetY - (a * nodo1.GetX)
            End If
        Else
            If nodo2.GetX = nodo1.GetX Then
                a = 0
                b = nodo1.GetZ
            Else
                a = CalcularPendienteRecta(nodo1, nodo2, esPlanta)
                b = nodo1.GetZ - (a * nodo1.GetX)
            End If
        End If
    End Sub

    'Calcula el punto de la recta en base al punto en la recta y el modulo.
    Friend Sub ObtenerPuntoRectaSegunDistanciaModulo(ByVal a As Double, ByVal b As Double, ByVal angulo As Double, ByVal modulo As Double, ByRef puntoBase As CPunto, ByRef nodoACalcular As CPunto, Optional ByVal esPlanta As Boolean = True)
        ' Only X comes from modulo, and the other coordinate comes from the line. The result lies
        ' at distance modulo along the line only if angulo, in radians, is the line's own
        ' direction. Example: a=1, b=0, base (0,0), angle pi/4, modulo sqrt(2) gives (1,1).
        If esPlanta Then
            'x = modulo * cos(angulo) + xPuntoBase -> Math.Cos uso radianes.
            nodoACalcular.SetX(modulo * Math.Cos(angulo) + puntoBase.GetX)

            'y = ax + b
            nodoACalcular.SetY(a * nodoACalcular.GetX + b)
        Else
            nodoACalcular.SetX(modulo * Math.Cos(angulo) + puntoBase.GetX)
            nodoACalcular.SetZ(a * nodoACalcular.GetX + b)
        End If

    End Sub

    'Calcula el punto medio
    Friend Function ObtenerPuntoMedioSegmento(ByRef punto1 As CPunto, ByRef punto2 As CPunto, Optional ByVal esPlanta As Boolean = True) As CPunto
        Dim puntoMedio As New CPunto
        puntoMedio.SetX((punto1.GetX + punto2.GetX) / 2)
        If esPlanta Then
            puntoMedio.SetY((punto1.GetY + punto2.GetY) / 2)
        Else
            puntoMedio.SetZ((punto1.GetZ + punto2.GetZ) / 2)
        End If
        Return puntoMedio
    End Function

    'Calcula el arco cuyo seno hiperbólico es este.
    Friend Function ArcoSenoHiperbolico(ByVal x As Double) As Double
        ' Uses asinh(x) = ln(x + sqrt(x^2 + 1)), so x = 1 gives about 0.8814.
        ArcoSenoHiperbolico = Math.Log(x + Math.Sqrt(x * x + 1))
    End Function


    'Calcula el maximo valor de una serie de valores
    Friend Function MaxDouble(ByVal valor1 As Double, ByVal valor2 As Double) As Double
        If valor1 > valor2 Then
            Return valor1
        Else
            Return valor2
        End If
    End Function

    'Calcula el minimo valor de una serie de valores
    Friend Function MinDouble(ByVal valor1 As Double, ByVal valor2 As Double) As Double
        If valor1 < valor2 Then
            Return valor1
        Else
            Return valor2
        End If
    End Function

    'Devuelve el porcentaje de tanto por ciento
    Friend Function PorcentajeaDan(ByVal carga As Double, ByVal valor As Double) As Double
        ' Example: 20 percent of 500 gives 100. DaNaPorcentaje reverses this, and a carga of 0
        ' there gives infinity or NaN rather than an exception.
        PorcentajeaDan = valor * carga / 100
    End Function

    'Devuelve el valor tantos por ciento
    Friend Function DaNaPorcentaje(ByVal carga As Double, ByVal valor As Double) As Double
        DaNaPorcentaje = (valor / carga) * 100
    End Function


    'Pasa grados comprendido a desvio
    Friend Function ComprendidoADesvio(ByVal EsSexagesimal As Boolean, ByVal valor As Double) As Double
        ' Deviation is 180 minus the included angle (200 in centesimal), so an included 150 gives
        ' a deviation of 30 and a straight line (180) gives 0. The mapping is its own inverse,
        ' which is why DesvioAComprendido has the same body. Results wrap only beyond plus or
        ' minus 359.9 (399.9).
        Dim valorComprendido As Double
        If EsSexagesimal Then
            valorComprendido = (-1 * valor) + 180
            If valorComprendido > 359.9 Then
                valorComprendido -= 360
            ElseIf valorComprendido < -359.9 Then
                valorComprendido += 360
            End If
        Else
            valorComprendido = (-1 * valor) + 200
            If valorComprendido > 399.9 Then
                valorComprendido -= 400
            ElseIf valorComprendido < -399.9 Then
                valorComprendido += 400
            End If
        End If
        Return valorComprendido
    End Function

    'Pasa grados desvio a comprendido
    Friend Function DesvioAComprendido(ByVal EsSexagesimal As Boolean, ByVal valor As Double) As Double
        Dim valorComprendido As Double
        If EsSexagesimal Then
            valorComprendido = (-1 * valor) + 180
            If valorComprendido > 359.9 Then
                valorComprendido -= 360
            ElseIf valorComprendido < -359.9 Then
                valorComprendido += 360
            End If
        Else
            valorComprendido = (-1 * valor) + 200
            If valorComprendido > 399.9 Then
                valorComprendido -= 400
            ElseIf valorComprendido < -399.9 Then
                valorComprendido += 400
            End If
        End If
        Return valorComprendido
    End Function

    Friend Function SexagACent(ByVal valor As Double) As Double
        Dim valorCentecimal As Double
        ' 100 grads equal 90 degrees, so 90 becomes 100. The wrap threshold is 399.9, not 400, so
        ' 360 degrees becomes 0.
        valorCentecimal = (valor * 100) / 90
        If valorCentecimal > 399.9 Then
            valorCentecimal -= 400
        ElseIf valorCentecimal < -399.9 Then
            valorCentecimal += 400
        End If
        Return valorCentecimal
    End Function

    Friend Function CentASexag(ByVal valor As Double) As Double
        Dim valorSexagesimal As Double
        ' 100 grads become 90 degrees, and values past plus or minus 359.9 wrap by 360.
        valorSexagesimal = (valor * 90) / 100
        If valorSexagesimal > 359.9 Then
            valorSexagesimal -= 360
        ElseIf valorSexagesimal < -359.9 Then
            valorSexagesimal += 360
        End If
        Return valorSexagesimal
    End Function

    'Pasa Dan por metro a Kg por metro
    Friend Function PasarDaNPorMetrosAKGPorMetros(ByVal DaNPorMetros As Double) As Double
        ' One kilogram-force is taken as 0.981 daN, so 9.81 daN/m becomes 10 kg/m.
        PasarDaNPorMetrosAKGPorMetros = DaNPorMetros / 0.981
    End Function

    'Pasa Kg por metro a Dan por metros
    Friend Function PasarKGPorMetrosADaNPorMetros(ByVal KGPorMetros As Double) As Double
        PasarKGPorMetrosADaNPorMetros = KGPorMetros * 0.981
    End Function


    'Redimensiona el formulario en funcion del tamaño de la resolucion.
    Friend Sub EscalarFormulario(ByRef formulario As Form)
        ControlResolucion.AjustarResolucion()
    End Sub

    'Comprueba si el texto empieza por http://
    Friend Function ComprobarEInsertarProctocoloHTTPaURL(ByRef url As String) As String
        ' The check ignores case, and the caller's variable is also updated through ByRef.
        If Not url.ToLower.StartsWith("http://") Then
            url = "http://" & url
        End If
        Return url
    End Function

    Friend Function HayConexionAIntenet(ByVal URL As String) As Boolean
        Try
            HayConexionAIntenet = True
        Catch
            HayConexionAIntenet = False
        End Try
    End Function

    'Quita los parametros de una URL con GET
    Friend Function QuitarParametrosURL(ByRef url As String) As String
        ' Cuts at the first "?", so "a/b.php?id=3" becomes "a/b.php". The caller's variable is
        ' updated too.
        If url.IndexOf("?") <> -1 Then
            url = url.Substring(0, url.IndexOf("?"))
        End If
        Return url
    End Function

    'Devuelve si el punto se encuentra dentro del rectangulo
    Friend Function PuntoComprendidoEnRectangulo(ByVal xPuntoBase As Double, ByVal yPuntoBase As Double, ByVal ancho As Double, ByVal alto As Double, ByVal x As Double, ByVal y As Double, ByVal margenError As Double) As Boolean
        ' The margin widens every side and the edges count as inside. Example: base (0,0), 10 by
        ' 5, margin 0.5 accepts x from -0.5 to 10.5.
        If (x < xPuntoBase - margenError) OrElse (x > xPuntoBase + ancho + margenError) OrElse (y < yPuntoBase - margenError) OrElse (y > yPuntoBase + alto + margenError) Then
            Return False
        Else
            Return True
        End If
    End Function

    'Formatea un texto para que pueda formarse parte de una expresión de texto multilinea dentro de una formula de Crystal Report
    Friend Function PasarATextoMultilineaCrystalReport(ByVal textoMultilinea As String) As String
        ' Quotes are doubled before line breaks are replaced. The other order would double the
        ' quote delimiters that the second Replace adds. Example: "It's" + CRLF + "ok" becomes
        ' 'It''s' + Chr(10) + Chr(13) + 'ok'. Only CR LF pairs are split; a lone line feed stays
        ' inside the literal.
        Return "'" & textoMultilinea.Replace("'", "''").Replace(vbNewLine, "' + Chr(10) + Chr(13) + '") & "'"
        'Crystal Reports evalua expresiones dentro de comillas simples para los textos
        'Las comillas simples se deben escapar si se pone dos comillas seguidas.
        'Chr(10) Salta de linea y Chr(13) detecta cuando se salta de linea la impresora la primera vez
    End Function

    Private Sub EstablecerFormatoyPosTextoImagenPlanta(ByRef formatoTexto As StringFormat, ByRef punto1 As CPunto, ByRef punto2 As CPunto, ByRef puntoRefTexto As CPunto, ByVal tipo As MFuncionesGenericas.TipoFormatoTextoImagenPlanta)
        '--------------------------------------------------------------------------------------------------------
        '   Establecemos el formato del texto y sus coordenadas para escribir encima de los tramos
        '   P1: Punto inicio tramo       P2: Punto final del tramo
        '--------------------------------------------------------------------------------------------------------
        puntoRefTexto = punto2
        ' Text is anchored at the segment's end point. For Anterior and Derivacion a rightward
        ' segment puts the text after the point. A leftward one centres it and places it above or
        ' below, depending on whether Y drops or rises.
        Select Case tipo
            Case TipoFormatoTextoImagenPlanta.Anterior, TipoFormatoTextoImagenPlanta.Derivacion
                If punto2.GetX >= punto1.GetX Then
                    ' Componente x de P2 mayor o igual que en el inicio
                    formatoTexto.Alignment = StringAlignment.Near
                    formatoTexto.LineAlignment = StringAlignment.Center
                Else
                    formatoTexto.Alignment = StringAlignment.Center
                    ' Componente x de p2 menor que en el inicio, hay inversión
                    If punto2.GetY <= punto1.GetY Then
                        formatoTexto.LineAlignment = StringAlignment.Far
                    Else
                        formatoTexto.LineAlignment = StringAlignment.Near
                    End If
                End If
            Case Else
                'Condicion para alinear el texto en al linea tangente
                If punto2.GetX >= punto1.GetX Then 'componente X positiva
                    formatoTexto.Alignment = StringAlignment.Far
                    formatoTexto.LineAlignment = StringAlignment.Near
                Else
                    formatoTexto.Alignment = StringAlignment.Near
                    formatoTexto.LineAlignment = StringAlignment.Center
                End If
        End Select
    End Sub

    'Devuelve la alineacion inversa del enumerador de tipo de vecad
    Friend Function ObtenerAlineacionInversa(ByVal alineacion As VECAD_OCXLib.CADTEXTALIGN)
        ' Corners map to the opposite corner, edge midpoints to the opposite edge, and the centre
        ' to itself. Any other value falls back to the centre.
        Select Case alineacion
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPCENTER
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMCENTER
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPLEFT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMRIGHT
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPRIGHT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMLEFT
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLECENTER
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLECENTER
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMCENTER
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPCENTER
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLELEFT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLERIGHT
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMLEFT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPRIGHT
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLERIGHT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLELEFT
            Case VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMRIGHT
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPLEFT
            Case Else
                Return VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_MIDDLECENTER
        End Select

    End Function

    ''' <summary>
    ''' Mono's grid raises no RowValidating: this runs a grid's row check (the one leaving a row runs) on each row of
    ''' each zone tab (the grid the tab shows), as FilasValidas does, and is False at the first row refused.
    ''' </summary>
    Friend Function FilasValidasEnCadaZona(zonas As TabControl, rejilla As Func(Of DataGridView), columna As Integer, verificar As DataGridViewCellCancelEventHandler, ParamArray vacias() As Integer) As Boolean
        For zona As Integer = 0 To zonas.TabCount - 1
            zonas.SelectedIndex = zona
            If Not FilasValidas(rejilla(), columna, verificar, vacias) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' True when every box holds a number; at the first one that does not, the program's message for a value that is
    ''' not a number is shown and the result is False.
    ''' </summary>
    Friend Function CajasConNumero(ParamArray cajas() As TextBox) As Boolean
        For Each tb As TextBox In cajas
            If Not IsNumeric(tb.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Mono's grid raises no RowValidating: this runs a grid's row check (the one leaving a row runs) on each row of
    ''' one grid, skipping rows whose cells given in vacias are all empty, and is False at the first row refused.
    ''' </summary>
    Friend Function FilasValidas(dgv As DataGridView, columna As Integer, verificar As DataGridViewCellCancelEventHandler, ParamArray vacias() As Integer) As Boolean
        ' By index: leaving an edited added row commits it, and Mono's grid then adds and takes out a row (see QuitarFilasDeMas).
        For i As Integer = 0 To dgv.Rows.Count - 1
            Dim fila As DataGridViewRow = dgv.Rows(i)
            If vacias.Length > 0 AndAlso vacias.All(Function(c) Convert.ToString(fila.Cells(c).Value) = "") Then Continue For
            dgv.CurrentCell = fila.Cells(columna)
            Dim validar As New DataGridViewCellCancelEventArgs(columna, fila.Index)
            verificar(dgv, validar)
            If validar.Cancel Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Mono's DataView announces an added row again each time it is changed or committed, and Mono's grid adds a row
    ''' for each announcement, at the end, a row not in the table: that row is taken out again.
    ''' </summary>
    Friend Sub QuitarFilasDeMas(dgv As DataGridView, e As System.ComponentModel.ListChangedEventArgs)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso dgv.Rows.Count > CType(dgv.DataSource, BindingSource).Count Then dgv.Rows.RemoveAt(dgv.Rows.Count - 1)
    End Sub

End Module
