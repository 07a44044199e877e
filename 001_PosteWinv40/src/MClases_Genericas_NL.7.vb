Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral


#Region "Metodos"

        '''---------------------------------------------------------------------------------------
        ''' <summary>
        ''' Resuelve una ecuación de cambio de condiciones (SIN CONSIDERAR HIELO) a partir de la
        ''' tensión de la temperatura inicial y el sobrepeso del cable en la situación inicial
        ''' </summary>
        ''' <param name="conductorNL">Conductor de la linea</param>
        ''' <param name="sobreCargaInicial">sobrecarga inicial</param>
        ''' <param name="temperaturaInicial">Temperatura inicial</param>
        ''' <param name="tenseInicial">Tensión inicial</param>
        ''' <param name="sobreCargaFinal">sobrecarga final</param>
        ''' <param name="temperaturaFinal">Temperatura final</param>
        ''' <param name="vanoRegulacion">Vano de Regulacion</param>
        ''' <param name="nuevoEpsilon2">Deformación final resultante</param>
        ''' <returns>Tensión final determinada</returns>       
        Private Function ResolverEcuacionCambioCondicionesInicial(ByRef conductorNL As CConductorNL, _
                                                            ByVal sobreCargaInicial As Double, _
                                                            ByVal temperaturaInicial As Double, _
                                                            ByVal tenseInicial As Double, _
                                                            ByVal sobreCargaFinal As Double, _
                                                            ByVal temperaturaFinal As Double, _
                                                            ByVal vanoRegulacion As Double, _
                                                            ByRef nuevoEpsilon2 As Double, _
                                                            ByRef Tint As Double, _
                                                            ByRef Text As Double) As Double

            ' Three stages: a combined solve with both strand groups loaded, then a re-solve with
            ' only the inner strands if the outer share comes out negative and
            ' GetAluminioNOEnCompresion is True, then a re-solve with only the outer strands if
            ' the inner share is negative. Each stage brackets a root of f(epsilon) and refines it
            ' with a secant iteration.
            Dim epsilon2 As Double
            ' -1 marks failure. It is what the caller gets back when no stage reaches resuelto =
            ' True.
            Dim tensionCalculada As Double = -1
            Dim iteraciones As Integer
            Dim precisión As Double

            Dim albedo As Double
            Dim tenseInternoInicial As Double
            Dim tenseExternoInicial As Double
            Dim coefDilExtDa As Double
            Dim coefDilIntDa As Double
            Dim EsfuerzosExterno As Double()
            Dim EsfuerzosInterno As Double()
            Dim TemperaturaExternaDa As Double
            Dim TemperaturaInternaDa As Double

            Dim resuelto As Boolean = False
            Dim encontrado As Boolean
            Dim epsilon1 As Double
            Dim f1 As Double
            Dim INCREMENTOf1 As Double
            Dim ORDENADA_ORIGENf1 As Double
            Dim f2 As Double


            ' The loads are converted from kg/m to daN/m once, here. Passing values already in
            ' daN/m would scale them a second time. Every sinh term below divides these loads by
            ' tensions, so both must end up in matching units.
            sobreCargaInicial = PasarKGPorMetrosADaNPorMetros(sobreCargaInicial)

            sobreCargaFinal = PasarKGPorMetrosADaNPorMetros(sobreCargaFinal)


            'calculamos el albedo y los tenses interno y externo del cable bajo la tensión inicial
            If CalcularTenseInternosExternos(tenseInicial, temperaturaInicial, conductorNL, albedo, _
                                             tenseInternoInicial, tenseExternoInicial) Then

                With conductorNL
                    iteraciones = 0
                    'no hace falta ponerlo tan preciso pq estamos en una condición hipotética de aumento de temperatura
                    precisión = 0.00000001
                    ' The factor 100 puts the thermal coefficients in percent, the unit epsilon is
                    ' measured in, as the (epsilon - albedo) / 100 term shows. For example, 2.3E-5
                    ' per degree becomes 0.0023 % per degree, and a 50 degree rise shifts the
                    ' strain by 0.115.
                    coefDilExtDa = .GetHilosExt_CoefDilTerm * 100
                    coefDilIntDa = .GetHilosInt_CoefDilTerm * 100
                    ' Both coefficient arrays are indexed 0 to 4 as quartic polynomials, so each
                    ' needs at least five elements.
                    EsfuerzosExterno = .GetHilosExt_EsfDef_A
                    EsfuerzosInterno = .GetHilosInt_EsfDef_B

                    'obtenemos los tres parámetros de la ecuación de cambio de condiciones para el Nuevo_epsilon2
                    'FINAL*****************************************************************

                    'BUSCAMOS 1 PUNTO DIFERENTE DE CERO DE LA ECUACION PARA REALIZAR LOS CALCULOS POSTERIORES
                    'AQUÍ NO HACE FALTA CALCULAR EL ALBEDO POSTERIOR
                    encontrado = False
                    ' The scan rises in whole-percent steps from 1 and stops at the first epsilon
                    ' where f is negative. It has no upper limit, so it relies on f turning
                    ' negative at some integer strain of 1 or more.
                    epsilon1 = 1
                    While encontrado = False
                        ' This leaves epsilon2 0.01 below the point where f turned negative, ready
                        ' for the downward walk.
                        epsilon2 = epsilon1 - 0.01
                        'calculamos el nuevo albedo en la situación final
                        TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        ' Each polynomial is evaluated at epsilon minus the thermal strain of its
                        ' own strand group. The sum of the two is multiplied by the section to
                        ' give the total tension.
                        tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4 + _
                                                        EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                        ' 2T/w * sinh(wL/2T) is the catenary length of the ruling span. f is the
                        ' cable length in the final state minus the initial length stretched by
                        ' (epsilon - albedo) percent. The root is the strain at which both lengths
                        ' agree.
                        f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)
                        If f1 < 0 Then
                            encontrado = True
                        Else
                            epsilon1 = epsilon1 + 1
                        End If
                    End While

                    'obtenemos epsilon2
                    encontrado = False
                    ' Walking down in 0.01 steps until the sign flips brackets the root between
                    ' epsilon1 and epsilon2, at most 0.01 apart.
                    While encontrado = False
                        'calculamos el nuevo albedo en la situación final
                        TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4 + _
                                                        EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                        f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)
                        ' Math.Sign returns 0 for an exact zero, so a point that lands exactly on
                        ' the root also ends the walk.
                        If Math.Sign(f1) = Math.Sign(f2) Then
                            epsilon1 = epsilon2
                            f1 = f2
                            epsilon2 = epsilon2 - 0.01
                        Else
                            encontrado = True
                        End If
                    End While

                    'Calculamos el nuevo albedo en la situación final '***************************
                    'corrige la ordenada de origen f1 calculada entre epsilon1 y epsilon2
                    TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                    TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                    tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4 + _
                                                    EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                    f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)


                    ' iteraciones is not reset between stages. The iterations used here reduce the
                    ' 100 that the later stages may use.
                    While resuelto = False And iteraciones < 100

                        'Calculamos el nuevo albedo y resolvemos la ecuación Epsilon2 en la situación final '***************************
                        TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4 + _
                                                        EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                        f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)

                        'Obtenemos los parámetros de la Función lineal (y=ax+b) en el intervalo 
                        'definido por los puntos (epsilon1;f1) ; (epsilon2;f2)
                        'Encontramos X cuando y=0 mediante ecuaciones de 1 grado (ax+b)

                        'INCREMENTOf1 = a= tangente del ángulo que forma con el eje positivo de la X
                        INCREMENTOf1 = (f1 - f2) / (epsilon1 - epsilon2)
                        'ORDENADA_ORIGENf1=b = punto de corte con el eje Y= f(x)
                        ORDENADA_ORIGENf1 = f2 - (INCREMENTOf1 * epsilon2)
                        ' This is the root of the straight line through (epsilon1, f1) and
                        ' (epsilon2, f2). For example, with (1, 0.5) and (0.99, -0.5) the slope is
                        ' 100, the intercept is -99.5, and the new estimate is 0.995.
                        nuevoEpsilon2 = -ORDENADA_ORIGENf1 / INCREMENTOf1

                        ' On convergence, tensionCalculada still belongs to epsilon2, the last
                        ' point evaluated, so that is the tension that gets returned and split.
                        If Math.Abs(epsilon2 - nuevoEpsilon2) < precisión Then
                            resuelto = True

                            'calculamos los tenses interno y externo con la deformación obtenida
                            If CalcularTenseInternosExternos(tensionCalculada, temperaturaFinal, conductorNL, epsilon2, Tint, Text) Then
                                resuelto = True
                            Else
                                resuelto = False
                            End If
                        Else
                            'si no cumple lo de arriba volvemos a iterar
                            epsilon1 = epsilon2
                            ' The secant step drops the oldest point. The latest estimate becomes
                            ' epsilon2, and its predecessor with its f value becomes the other
                            ' end.
                            epsilon2 = nuevoEpsilon2
                            f1 = f2
                            iteraciones = iteraciones + 1
                        End If
                    End While


                    ' Text holds what the first stage produced. If that stage did not converge, it
                    ' still holds the value the caller passed in.
                    If Text < 0 And conductorNL.GetAluminioNOEnCompresion = True Then
                        'SI LA TEMPERATURA EXTERNA BAJO ALBEDO ES <0 PERO EL ALUMINIO ESTA EN TRACION TENEMOS 
                        'QUE CALCULAR LA TENSION CON ECUACIONES LINEALES
                        'BUSCAMOS 1 PUNTO DIFERENTE DE CERO DE LA ECUACION 
                        encontrado = False
                        ' The scan restarts from 1 and resuelto is cleared, so this stage runs its
                        ' own bracketing and secant loop.
                        epsilon1 = 1
                        resuelto = False
                        While encontrado = False
                            epsilon2 = epsilon1 - 0.01
                            'calculamos el nuevo albedo en la situación final
                            TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            ' In this stage only the inner polynomial produces tension.
                            tensionCalculada = .GetSeccion * (EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                            f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)
                            If f1 < 0 Then
                                encontrado = True
                            Else
                                epsilon1 = epsilon1 + 1
                            End If
                        End While

                        'obtenemos epsilon2
                        encontrado = False
                        While encontrado = False
                            'calculamos el nuevo albedo en la situación final
                            TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            tensionCalculada = .GetSeccion * (EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                            f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)
                            If Math.Sign(f1) = Math.Sign(f2) Then
                                epsilon1 = epsilon2
                                f1 = f2
                                epsilon2 = epsilon2 - 0.01
                            Else
                                encontrado = True
                            End If
                        End While

                        'calculamos F1
                        TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        tensionCalculada = .GetSeccion * (EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                        f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)

                        'metodo de iteracion por aproximaciones sucesivas para hallar nuevoEpsilon2
                        While resuelto = False And iteraciones < 100

                            'Calculamos el nuevo albedo y resolvemos la ecuación Epsilon2 en la situación final '***************************
                            TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            tensionCalculada = .GetSeccion * (EsfuerzosInterno(0) + EsfuerzosInterno(1) * TemperaturaInternaDa + EsfuerzosInterno(2) * TemperaturaInternaDa ^ 2 + EsfuerzosInterno(3) * TemperaturaInternaDa ^ 3 + EsfuerzosInterno(4) * TemperaturaInternaDa ^ 4)
                            f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)

                            'calculamos la ecuación de la recta lineal EN EL INTERVALO epsilon1/epsilon2 (f1; f2) y hallamos la raiz nuevoEpsilon2
                            'que será el nuevo valor de epsilon2
                            'Encontramos X cuando y=0 mediante ecuaciones de 1 grado (ax+b)

                            'INCREMENTOf1 = a= tangente del ángulo que forma con el eje positivo de la X
                            INCREMENTOf1 = (f1 - f2) / (epsilon1 - epsilon2)
                            'ORDENADA_ORIGENf1=b = punto de corte con el eje Y= f(x)
                            ORDENADA_ORIGENf1 = f2 - (INCREMENTOf1 * epsilon2)
                            nuevoEpsilon2 = -ORDENADA_ORIGENf1 / INCREMENTOf1

                            If Math.Abs(epsilon2 - nuevoEpsilon2) < precisión Then
                                resuelto = True
                                ' All the tension is assigned to the inner strands and none to the
                                ' outer.
                                Tint = tensionCalculada
                                Text = 0
                            Else
                                'si no cumple lo de arriba volvemos a iterar
                                epsilon1 = epsilon2
                                epsilon2 = nuevoEpsilon2
                                f1 = f2
                                iteraciones = iteraciones + 1
                            End If

                        End While
                    End If

                    ' This test runs after the previous stage. If that stage converged it set Tint
                    ' to its full tension, so Tint is only negative here when that stage did not
                    ' apply or did not converge.
                    If Tint < 0 Then
                        'SI LA TEMPERATURA INTERNA BAJO ALBEDO ES <0 PERO EL ALUMINIO ESTA EN TRACION TENEMOS 
                        'QUE CALCULAR LA TENSION CON ECUACIONES LINEALES
                        'BUSCAMOS 1 PUNTO DIFERENTE DE CERO DE LA ECUACION
                        encontrado = False
                        epsilon1 = 1
                        resuelto = False
                        While encontrado = False
                            epsilon2 = epsilon1 - 0.01
                            'calculamos el nuevo albedo en la situación final
                            TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            ' In this stage only the outer polynomial produces tension.
                            tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4)
                            f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)
                            If f1 < 0 Then
                                encontrado = True
                            Else
                                epsilon1 = epsilon1 + 1
                            End If
                        End While

                        'obtenemos epsilon2
                        encontrado = False
                        While encontrado = False
                            'calculamos el nuevo albedo en la situación final
                            TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4)
                            f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)
                            If Math.Sign(f1) = Math.Sign(f2) Then
                                epsilon1 = epsilon2
                                f1 = f2
                                epsilon2 = epsilon2 - 0.01
                            Else
                                encontrado = True
                            End If
                        End While

                        'calculamos F1
                        TemperaturaExternaDa = epsilon1 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        TemperaturaInternaDa = epsilon1 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                        tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4)
                        f1 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon1 - albedo) / 100)

                        'metodo de iteracion por aproximaciones sucesivas para hallar nuevoEpsilon2
                        While resuelto = False And iteraciones < 100

                            'Calculamos el nuevo albedo y resolvemos la ecuación Epsilon2 en la situación final '***************************
                            TemperaturaExternaDa = epsilon2 - coefDilExtDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            TemperaturaInternaDa = epsilon2 - coefDilIntDa * (temperaturaFinal - .GetTemperaturaReferencia)
                            tensionCalculada = .GetSeccion * (EsfuerzosExterno(0) + EsfuerzosExterno(1) * TemperaturaExternaDa + EsfuerzosExterno(2) * TemperaturaExternaDa ^ 2 + EsfuerzosExterno(3) * TemperaturaExternaDa ^ 3 + EsfuerzosExterno(4) * TemperaturaExternaDa ^ 4)
                            f2 = 2 * tensionCalculada / sobreCargaFinal * Math.Sinh((sobreCargaFinal * vanoRegulacion) / (2 * tensionCalculada)) - 2 * tenseInicial / (sobreCargaInicial) * Math.Sinh((sobreCargaInicial * vanoRegulacion) / (2 * tenseInicial)) * (1 + (epsilon2 - albedo) / 100)

                            'calculamos la ecuación de la recta lineal EN EL INTERVALO epsilon1/epsilon2 (f1; f2) y hallamos la raiz nuevoEpsilon2
                            'que será el nuevo valor de epsilon2
                            'Encontramos X cuando y=0 mediante ecuaciones de 1 grado (ax+b)

                            'INCREMENTOf1 = a= tangente del ángulo que forma con el eje positivo de la X
                            INCREMENTOf1 = (f1 - f2) / (epsilon1 - epsilon2)
                            'ORDENADA_ORIGENf1=b = punto de corte con el eje Y= f(x)
                            ORDENADA_ORIGENf1 = f2 - (INCREMENTOf1 * epsilon2)
                            nuevoEpsilon2 = -ORDENADA_ORIGENf1 / INCREMENTOf1

                            If Math.Abs(epsilon2 - nuevoEpsilon2) < precisión Then
                                resuelto = True
                                ' All the tension is assigned to the outer strands and none to the
                                ' inner.
                                Tint = 0
                                Text = tensionCalculada
                            Else
                                'si no cumple lo de arriba volvemos a iterar
                                epsilon1 = epsilon2
                                epsilon2 = nuevoEpsilon2
                                f1 = f2
                                iteraciones = iteraciones + 1
                            End If

                        End While
                    End If

                End With
            End If

            ' The returned tension comes from the last stage that ran. Tint and Text are not reset
            ' on failure, so callers should check for -1 before using them.
            If resuelto = True Then
                Return tensionCalculada
            Else
                ' nuevoEpsilon2 is also set to -1 so the caller can detect failure from either
                ' output.
                nuevoEpsilon2 = -1
                Return -1
            End If

        End Function

#End Region

    End Class


End Module
