Option Compare Text

Module MAbaniqueo

#Region "Públicos"

    Public Sub ResolverEcuacionCatenariaEnAbaniqueo(ByVal origenX As Double, ByVal origenY As Double, ByVal finX As Double, ByVal finY As Double, ByVal k As Double, ByRef A As Double, ByRef B As Double)

        Dim contador As Integer
        Dim funcionEvaluada As Double
        Dim derivadaEvaluada As Double
        Dim valorTentativoRaiz As Double
        Dim siguienteValorTentativoRaiz As Double

        funcionEvaluada = 1
        valorTentativoRaiz = 0.0# 'Valor inicial para la constante de la catenaria

        ' Stops once the residual is under 1e-5 or after 10000 steps. A non-converged estimate is
        ' still returned in A and B.
        Do While Math.Abs(funcionEvaluada) > 0.00001 And contador < 10000

            ' Residual is zero when both end points lie on y = k·cosh((x + A)/k) + B for the same
            ' B.
            funcionEvaluada = (k * (Math.Cosh((origenX + valorTentativoRaiz) / k) - Math.Cosh((finX + valorTentativoRaiz) / k)) + finY - origenY)

            derivadaEvaluada = (Math.Sinh((origenX + valorTentativoRaiz) / k) - Math.Sinh((finX + valorTentativoRaiz) / k))

            ' f' is zero when origenX equals finX, since sinh is strictly increasing; the small
            ' substitute keeps the division finite.
            If derivadaEvaluada = 0 Then derivadaEvaluada = 0.00001

            ' Newton step x - f/f', written as (f'·x - f)/f'.
            siguienteValorTentativoRaiz = (derivadaEvaluada * valorTentativoRaiz - funcionEvaluada) / derivadaEvaluada

            valorTentativoRaiz = siguienteValorTentativoRaiz

            contador = contador + 1

        Loop

        If contador = 10000 Then
        End If

        A = valorTentativoRaiz

        ' B is chosen so the curve passes exactly through the end point.
        B = finY - k * Math.Cosh((finX + A) / k)

    End Sub

    Public Sub CalcularDistanciaMinimaConductores(ByRef conductores1() As MClases_Genericas.CPunto, ByRef conductores2() As MClases_Genericas.CPunto, ByRef kCatenaria() As Double,
                                                  ByVal lvano As Double, ByVal desnivel As Double,
                                                  ByRef minimaDistancia As Double, ByRef posXMinimaDistancia As Double, ByRef distanciaMitadVano As Double)

        'conductores1() = Coordenadas de los conductores de la izquierda
        'conductores2() = Coordenadas de los conductores de la derecha
        'kCatenaria()   = Párametro k de la catenaria obtenido a partir de las tensiones iniciales en condiciones de cables inclinados
        'lvano          = Longitud del vano en eje X
        'desnivel       = Desnivel entre apoyos en eje Z
        'minimaDitancia = Valor de la distancia mínima vertical entre conductores
        'posXMinimaDistancia = Valor de la posición en eje X del eje de la catenaria correspondiente a la mínima distancia vertical entre conductores
        'distanciaMitadVano = Valor de la distancia mínima vertical en la mitad del vano (posX = lvano/2)

        Dim angulo() As Double                  '= Ángulos de las catenaria de ascenso determinados a partir de las tensiones iniciales en condiciones de cables inclinados [rad]
        Dim conductores As Integer
        Dim limite As Integer
        Dim distanciaInstant As Double
        Dim o, k, i As Integer

        ' The conductor count comes from kCatenaria, so conductores1 and conductores2 need at
        ' least that many entries.
        conductores = kCatenaria.Count

        ReDim angulo(conductores - 1)
        Dim conductoresCated1(conductores - 1) As MClases_Genericas.CPunto
        Dim conductoresCated2(conductores - 1) As MClases_Genericas.CPunto
        Dim constantesTrasladoCatenarias(conductores - 1) As Double        'Constantes de traslado de las catenarias de los conductores a los puntos de amarre en eje Z
        Dim teta(conductores - 1) As Double

        Dim posicionesEjeZ(conductores - 1) As Double
        Dim posicionesEjeX(conductores - 1) As Double
        Dim prof As Double = 0

        o = MConfiguracionEjecutable.General.GetDatosGenerales().GetNumPredCablesTierra()  '= Posición del primer cable no afectado por la protección de su punto de amarre = Número de cables de tierra

        If o = 0 Then
            limite = conductores - 2
        Else
            ' With o of 2 or more, pairs where both conductors are among the last o are never
            ' compared. With o of 0 or 1, every pair is compared.
            limite = conductores - o - 1
        End If

        ' Sentinel. With fewer than two conductors no pair is compared, so it stays 10000 and
        ' posXMinimaDistancia is left unchanged.
        minimaDistancia = 10000

        For i = 0 To conductores - 1

            conductoresCated1(i) = New MClases_Genericas.CPunto(0, conductores1(i).GetY, conductores1(i).GetX)
            conductoresCated2(i) = New MClases_Genericas.CPunto(lvano, conductores2(i).GetY() + desnivel, conductores2(i).GetX())

            angulo(i) = Math.Atan((conductoresCated2(i).GetZ - conductoresCated1(i).GetZ) / conductoresCated2(i).GetX)

        Next

        For i = 0 To conductores - 1
            ' Span length is measured along the inclined plane, lvano/cos(angulo). For example,
            ' 200/cos(0.01) ≈ 200.01.
            ResolverEcuacionCatenariaEnAbaniqueo(0, conductoresCated1(i).GetY, conductoresCated2(i).GetX / Math.Cos(angulo(i)), conductoresCated2(i).GetY, kCatenaria(i), constantesTrasladoCatenarias(i), teta(i))
        Next

        ' Samples every 1 unit from 0 while below lvano. The end point is added after the loop,
        ' e.g. for lvano = 250.5: 0, 1, …, 250, then 250.5.
        Do While prof < lvano

            For i = 0 To conductores - 1

                posicionesEjeZ(i) = conductoresCated1(i).GetZ + prof * Math.Tan(angulo(i))
                ' The same evaluation is repeated after the loop and at mid-span, so all three
                ' must be kept identical.
                posicionesEjeX(i) = kCatenaria(i) * Math.Cosh(((prof * Math.Cos(angulo(i)) + posicionesEjeZ(i) * (Math.Sin(angulo(i))) - conductoresCated1(i).GetZ * (Math.Sin(angulo(i))) + constantesTrasladoCatenarias(i))) / kCatenaria(i)) + teta(i)

            Next

            For k = 0 To limite
                For i = k + 1 To conductores - 1

                    distanciaInstant = Math.Pow(Math.Pow((posicionesEjeZ(k) - posicionesEjeZ(i)), 2) + Math.Pow((posicionesEjeX(k) - posicionesEjeX(i)), 2), 0.5)

                    ' Strict comparison keeps the first position at which a tie occurs.
                    If distanciaInstant < minimaDistancia Then
                        minimaDistancia = distanciaInstant
                        posXMinimaDistancia = prof
                    End If

                Next
            Next

            prof = prof + 1

        Loop

        prof = lvano

        For i = 0 To conductores - 1

            posicionesEjeZ(i) = conductoresCated1(i).GetZ + prof * Math.Tan(angulo(i))
            posicionesEjeX(i) = kCatenaria(i) * Math.Cosh(((prof * Math.Cos(angulo(i)) + posicionesEjeZ(i) * (Math.Sin(angulo(i))) - conductoresCated1(i).GetZ * (Math.Sin(angulo(i))) + constantesTrasladoCatenarias(i))) / kCatenaria(i)) + teta(i)

        Next

        For k = 0 To limite
            For i = k + 1 To conductores - 1

                distanciaInstant = Math.Pow(Math.Pow((posicionesEjeZ(k) - posicionesEjeZ(i)), 2) + Math.Pow((posicionesEjeX(k) - posicionesEjeX(i)), 2), 0.5)

                If distanciaInstant < minimaDistancia Then
                    minimaDistancia = distanciaInstant
                    posXMinimaDistancia = prof
                End If

            Next
        Next

        'Cálculo de la distancia entre conductores en la mitad del vano [distanciaMitadVano]:

        distanciaMitadVano = 10000

        ' Mid-span is evaluated directly, whether or not it falls on a sampled position.
        prof = lvano / 2

        For i = 0 To conductores - 1

            posicionesEjeZ(i) = conductoresCated1(i).GetZ + prof * Math.Tan(angulo(i))
            posicionesEjeX(i) = kCatenaria(i) * Math.Cosh(((prof * Math.Cos(angulo(i)) + posicionesEjeZ(i) * (Math.Sin(angulo(i))) - conductoresCated1(i).GetZ * (Math.Sin(angulo(i))) + constantesTrasladoCatenarias(i))) / kCatenaria(i)) + teta(i)

        Next

        For k = 0 To limite
            For i = k + 1 To conductores - 1

                distanciaInstant = Math.Pow(Math.Pow((posicionesEjeZ(k) - posicionesEjeZ(i)), 2) + Math.Pow((posicionesEjeX(k) - posicionesEjeX(i)), 2), 0.5)

                If distanciaInstant < distanciaMitadVano Then
                    distanciaMitadVano = distanciaInstant
                End If

            Next
        Next

    End Sub


#End Region

End Module
