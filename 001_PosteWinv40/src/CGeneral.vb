' Computes a minimum distance value for every cable point of a support (CApoyo) and stores it on
' that point through SetDistanciaMinimaMasa. CalcularDistanciaMinimaMasaLineaTodosApoyos runs
' InicializarAnchoCabezaTodosApoyos once, then calls CalcularDistanciaMinimaMasaEnApoyo on each
' entry of listadoApoyos, so head widths are set before any formula reads them. The per-support
' routine picks a formula from the support's function index. End-of-line supports in NL mode are
' forced onto the case 3 branch. The formulas read insulator lengths from
' GetListadoConductoresEnLinea and a coefficient derived from the nominal tension held in
' datosGenerales.
Partial Public Module MClases_Genericas
    Partial Public Class CGeneral
        ''' <summary>
        ''' Supplies the nominal tension that CalcularDel turns into the coefficient at the start of
        ''' each per-support calculation.
        ''' </summary>
        Protected datosGenerales As CDatosGenerales
        ''' <summary>
        ''' Supports are walked in list order by CalcularDistanciaMinimaMasaLineaTodosApoyos, and
        ''' each support's cable points are overwritten in place.
        ''' </summary>
        Protected listadoApoyos As List(Of CApoyo)
        ''' <summary>
        ''' Writes one value per entry of apoyo.GetVectorPuntosCable and returns nothing. apoyo is
        ''' never reassigned, so ByRef does not change the caller's variable. An empty point array
        ''' leaves the support untouched.
        ''' </summary>
        Public Sub CalcularDistanciaMinimaMasaEnApoyo(ByRef apoyo As CApoyo)
            'Dato utilizado: coeficiente de sobrecarga inicial
            Dim coefSobrecargaInicial As Double = CalcularDel(datosGenerales.GetTensionNominal)
            Dim anchoCabeza As Double = apoyo.GetAnchoCabeza
            ' Despite their names, distanciaMinimaMasaSeno and distanciaMinimaMasaCoseno hold
            ' angles returned by GradosARadianes, not distances. temporalX is only scratch space
            ' for the swaps.
            Dim distanciaMinimaMasaSeno, distanciaMinimaMasaCoseno, temporalX, angVec3 As Double

            Dim funcionApoyo As Integer = apoyo.GetIndexFuncion
            Dim XConductorAnterior As Double
            Dim XCatenariaIzquierda As Double
            Dim XCondPosterior As Double
            Dim distanciaMinimaMasaV3Seno As Double
            Dim distanciaMinimaMasaV3Cos, distanciaMinimaMasaV3Mayor, anguloResultanteTractoresVector3Seno, VMayorPorSenoAnguloRes As Double
            Dim puntoMasaMinimaSeno As Double
            Dim puntoMasaMinimaCoseno As Double
            Dim puntoMasaMinima As Double
            Dim puntoCable As CPuntoCable
            Dim apoyoFinDeLinea As Boolean
            ' Both conditions are needed; outside NL mode an end-of-line support keeps its own
            ' function index.
            apoyoFinDeLinea = MConfiguracionEjecutable.General.EsModoNL AndAlso apoyo.EsApoyoFinDeLinea

            If apoyoFinDeLinea Then
                funcionApoyo = 3
            End If

            ' Index 0 uses the suspension-insulator formula and indexes 1 and 2 the two-sided
            ' formula. Index 3 uses the same two-sided formula with missing sides zeroed, and any
            ' other index stores 0.
            Select Case funcionApoyo

                Case 0
                    Dim vectorPuntosCable As CPuntoCable() = apoyo.GetVectorPuntosCable
                    Dim index As Integer = 0
                    While index < vectorPuntosCable.Length
                        puntoCable = vectorPuntosCable(index)
                        distanciaMinimaMasaSeno = GradosARadianes(Math.Abs(puntoCable.GetAnguloAnterior), True)
                        XConductorAnterior = GetListadoConductoresEnLinea(puntoCable.GetPosConductorAnterior).GetAisladorSuspension.GetLongitud
                        angVec3 = GradosARadianes(puntoCable.GetAnguloDesvioCadena, True)

                        ' Value = k·cos a + tan a·(k·sin a + w/2) + L·sin b / cos a. Here a is the
                        ' converted absolute previous angle, b the converted chain deviation
                        ' angle, w the head width and L the suspension insulator length. With a
                        ' and b both zero every sine and tangent term drops out and the result is
                        ' exactly k. As cos a nears zero the last two terms grow without bound.
                        puntoCable.SetDistanciaMinimaMasa(coefSobrecargaInicial * Math.Cos(distanciaMinimaMasaSeno) + Math.Tan(distanciaMinimaMasaSeno) * (coefSobrecargaInicial * Math.Sin(distanciaMinimaMasaSeno) + anchoCabeza / 2) + XConductorAnterior * Math.Sin(angVec3) / Math.Cos(distanciaMinimaMasaSeno))
                        index += 1
                    End While

                Case 1, 2 'Apoyos de amarre
                    Dim vectorPuntosCable As CPuntoCable() = apoyo.GetVectorPuntosCable
                    Dim index As Integer = 0
                    While index < vectorPuntosCable.Length
                        puntoCable = vectorPuntosCable(index)
                        'Actualizar el vector 3
                        XCatenariaIzquierda = GetListadoConductoresEnLinea(puntoCable.GetPosConductorAnterior).GetAisladorAmarre.GetLongitud
                        XCondPosterior = GetListadoConductoresEnLinea(puntoCable.GetPosConductorPosterior).GetAisladorAmarre.GetLongitud

                        ' Points with negative X get both angles negated, which mirrors the two
                        ' sides so the same formula serves both halves of the head.
                        If puntoCable.GetX < 0 Then
                            distanciaMinimaMasaSeno = -GradosARadianes(puntoCable.GetAnguloAnterior, True)
                            distanciaMinimaMasaCoseno = -GradosARadianes(puntoCable.GetAnguloPosterior, True)
                        Else
                            distanciaMinimaMasaSeno = GradosARadianes(puntoCable.GetAnguloAnterior, True)
                            distanciaMinimaMasaCoseno = GradosARadianes(puntoCable.GetAnguloPosterior, True)
                        End If
                        ' After this step the first angle (a1) is never smaller than the second
                        ' (a2), and each insulator length is swapped with its angle so the pairs
                        ' stay matched.
                        If distanciaMinimaMasaSeno < distanciaMinimaMasaCoseno Then
                            temporalX = distanciaMinimaMasaSeno
                            distanciaMinimaMasaSeno = distanciaMinimaMasaCoseno
                            distanciaMinimaMasaCoseno = temporalX

                            temporalX = XCatenariaIzquierda
                            XCatenariaIzquierda = XCondPosterior
                            XCondPosterior = temporalX
                        End If

                        ' si el sin del angulo es 0 v por sin apha = infinito
                        anguloResultanteTractoresVector3Seno = Math.Atan2(XCatenariaIzquierda * Math.Sin(distanciaMinimaMasaSeno) - XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno), XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) + XCondPosterior * Math.Cos(distanciaMinimaMasaCoseno))

                        ' The resultant angle ar is Atan2 of L1·sin a1 − L2·sin a2 over L1·cos a1
                        ' + L2·cos a2. Atan2 gives exactly π when the vertical part is +0 and the
                        ' horizontal part is negative, and that result is folded back to 0 here.
                        If anguloResultanteTractoresVector3Seno = 3.141592653589793 Then
                            anguloResultanteTractoresVector3Seno = 0.0
                        End If
                        'Ar en la formula
                        ' Temporales
                        distanciaMinimaMasaV3Seno = coefSobrecargaInicial * Math.Cos(distanciaMinimaMasaSeno)
                        ' The seno candidate's terms are k·cos a1 and (w/2 + k·cos a1·tan ar)·tan
                        ' ar; when ar is 0 the second term vanishes.
                        distanciaMinimaMasaV3Cos = (anchoCabeza / 2 + coefSobrecargaInicial * Math.Cos(distanciaMinimaMasaSeno) * Math.Tan(anguloResultanteTractoresVector3Seno)) * Math.Tan(anguloResultanteTractoresVector3Seno)
                        'la variable distanciaMinimaMasaV3Mayor la utilizaremos para la comparación de "Ca" en la fórmula
                        If Math.Round(Math.Sin(anguloResultanteTractoresVector3Seno), 2) <> 0 Then
                            ' The length term is divided by cos ar only when sin ar, rounded to
                            ' two decimals, is not zero. Angles with |sin ar| under about 0.005
                            ' therefore use the plain half-sum of lengths times the sine of the
                            ' converted 15 value.
                            distanciaMinimaMasaV3Mayor = (XCatenariaIzquierda + XCondPosterior) / 2 * Math.Sin(GradosARadianes(15, True)) / Math.Cos(anguloResultanteTractoresVector3Seno)
                        Else
                            distanciaMinimaMasaV3Mayor = (XCatenariaIzquierda + XCondPosterior) / 2 * Math.Sin(GradosARadianes(15, True))
                        End If

                        ' Equals L2·sin a2 + (L1·sin a1 − L2·sin a2)·L1·cos a1 / (L1·cos a1 +
                        ' L2·cos a2). The denominator is the same horizontal sum fed to Atan2, so
                        ' when that sum is zero the ratio is not finite.
                        VMayorPorSenoAnguloRes = XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno) + (XCatenariaIzquierda * Math.Sin(distanciaMinimaMasaSeno) - XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno)) * (XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) / (XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) + XCondPosterior * Math.Cos(distanciaMinimaMasaCoseno)))
                        puntoMasaMinimaSeno = distanciaMinimaMasaV3Seno + distanciaMinimaMasaV3Cos + distanciaMinimaMasaV3Mayor + VMayorPorSenoAnguloRes

                        ' Recalculamos las variables temporales
                        ' Temporales para el caso del coseno
                        distanciaMinimaMasaV3Seno = coefSobrecargaInicial * Math.Cos(anguloResultanteTractoresVector3Seno)
                        ' The coseno candidate repeats the terms with cos ar in place of cos a1,
                        ' and reuses the length term and VMayorPorSenoAnguloRes from above.
                        distanciaMinimaMasaV3Cos = (anchoCabeza / 2 + coefSobrecargaInicial * Math.Cos(anguloResultanteTractoresVector3Seno) * Math.Tan(anguloResultanteTractoresVector3Seno)) * Math.Tan(anguloResultanteTractoresVector3Seno)
                        puntoMasaMinimaCoseno = distanciaMinimaMasaV3Seno + distanciaMinimaMasaV3Cos + distanciaMinimaMasaV3Mayor + VMayorPorSenoAnguloRes

                        ' Worked case: L1 = L2 = 1 and a1 = a2 = θ with cos θ > 0 give ar = 0 and
                        ' VMayorPorSenoAnguloRes = sin θ. The seno candidate is then k·cos θ + C +
                        ' sin θ and the coseno candidate k + C + sin θ, with C the length term, so
                        ' the maximum is the coseno one.
                        puntoMasaMinima = Math.Max(puntoMasaMinimaSeno, puntoMasaMinimaCoseno)

                        puntoCable.SetDistanciaMinimaMasa(puntoMasaMinima)

                        index += 1
                    End While

                Case 3
                    Dim vectorPuntosCable As CPuntoCable() = apoyo.GetVectorPuntosCable
                    Dim index As Integer = 0
                    While index < vectorPuntosCable.Length
                        puntoCable = vectorPuntosCable(index)
                        ' Calculamos Xv1 y Xv2
                        If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                            XCondPosterior = GetListadoConductoresEnLinea(puntoCable.GetPosConductorPosterior).GetAisladorAmarre.GetLongitud
                        Else
                            XCondPosterior = 0.0
                        End If
                        If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                            XCatenariaIzquierda = GetListadoConductoresEnLinea(puntoCable.GetPosConductorAnterior).GetAisladorAmarre.GetLongitud
                        Else
                            XCatenariaIzquierda = 0.0
                        End If
                        'Comprobamos si la x del apoyo es menor que cero, ya que los angulos se comportan de manera diferente


                        If puntoCable.GetX < 0 Then
                            distanciaMinimaMasaSeno = -GradosARadianes(puntoCable.GetAnguloAnterior, True)
                            distanciaMinimaMasaCoseno = -GradosARadianes(puntoCable.GetAnguloPosterior, True)
                        Else
                            distanciaMinimaMasaSeno = GradosARadianes(puntoCable.GetAnguloAnterior, True)
                            distanciaMinimaMasaCoseno = GradosARadianes(puntoCable.GetAnguloPosterior, True)
                        End If
                        ' The swap runs after the zeroing, so a zero length follows its angle.
                        ' Example: with only the left side present, L2 = 0 and no swap, ar = a1
                        ' when cos a1 > 0, and VMayorPorSenoAnguloRes = L1·sin a1.
                        If distanciaMinimaMasaSeno < distanciaMinimaMasaCoseno Then
                            temporalX = distanciaMinimaMasaSeno
                            distanciaMinimaMasaSeno = distanciaMinimaMasaCoseno
                            distanciaMinimaMasaCoseno = temporalX

                            temporalX = XCatenariaIzquierda
                            XCatenariaIzquierda = XCondPosterior
                            XCondPosterior = temporalX
                        End If

                        ' si el sin del angulo es 0 v por sin apha = infinito
                        anguloResultanteTractoresVector3Seno = Math.Atan2(XCatenariaIzquierda * Math.Sin(distanciaMinimaMasaSeno) - XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno), XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) + XCondPosterior * Math.Cos(distanciaMinimaMasaCoseno))

                        If anguloResultanteTractoresVector3Seno = 3.141592653589793 Then
                            anguloResultanteTractoresVector3Seno = 0.0
                        End If

                        'Ar en la formula
                        ' Temporales
                        distanciaMinimaMasaV3Seno = coefSobrecargaInicial * Math.Cos(distanciaMinimaMasaSeno)
                        distanciaMinimaMasaV3Cos = (anchoCabeza / 2 + coefSobrecargaInicial * Math.Cos(distanciaMinimaMasaSeno) * Math.Tan(anguloResultanteTractoresVector3Seno)) * Math.Tan(anguloResultanteTractoresVector3Seno)
                        'la variable distanciaMinimaMasaV3Mayor la utilizaremos para la comparación de "Ca" en la fórmula
                        If Math.Round(Math.Sin(anguloResultanteTractoresVector3Seno), 2) <> 0 Then
                            distanciaMinimaMasaV3Mayor = (XCatenariaIzquierda + XCondPosterior) / 2 * Math.Sin(GradosARadianes(15, True)) / Math.Cos(anguloResultanteTractoresVector3Seno)
                        Else
                            distanciaMinimaMasaV3Mayor = (XCatenariaIzquierda + XCondPosterior) / 2 * Math.Sin(GradosARadianes(15, True))
                        End If

                        ' With no catenary on either side both lengths are 0. Atan2(0, 0) is 0,
                        ' but this ratio becomes 0/0, so NaN flows through Math.Max and is the
                        ' value stored.
                        VMayorPorSenoAnguloRes = XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno) + (XCatenariaIzquierda * Math.Sin(distanciaMinimaMasaSeno) - XCondPosterior * Math.Sin(distanciaMinimaMasaCoseno)) * (XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) / (XCatenariaIzquierda * Math.Cos(distanciaMinimaMasaSeno) + XCondPosterior * Math.Cos(distanciaMinimaMasaCoseno)))
                        puntoMasaMinimaSeno = distanciaMinimaMasaV3Seno + distanciaMinimaMasaV3Cos + distanciaMinimaMasaV3Mayor + VMayorPorSenoAnguloRes

                        ' Recalculamos las variables temporales
                        ' Temporales para el caso del coseno
                        distanciaMinimaMasaV3Seno = coefSobrecargaInicial * Math.Cos(anguloResultanteTractoresVector3Seno)
                        'Ar en la formula
                        distanciaMinimaMasaV3Cos = (anchoCabeza / 2 + coefSobrecargaInicial * Math.Cos(anguloResultanteTractoresVector3Seno) * Math.Tan(anguloResultanteTractoresVector3Seno)) * Math.Tan(anguloResultanteTractoresVector3Seno)
                        puntoMasaMinimaCoseno = distanciaMinimaMasaV3Seno + distanciaMinimaMasaV3Cos + distanciaMinimaMasaV3Mayor + VMayorPorSenoAnguloRes

                        puntoMasaMinima = Math.Max(puntoMasaMinimaSeno, puntoMasaMinimaCoseno)

                        puntoCable.SetDistanciaMinimaMasa(puntoMasaMinima)

                        index += 1
                    End While
                ' Function indices outside 0 to 3 store a distance of 0 on every cable point.
                Case Else
                    Dim vectorPuntosCable As CPuntoCable() = apoyo.GetVectorPuntosCable
                    Dim index As Integer = 0
                    While index < vectorPuntosCable.Length
                        puntoCable = vectorPuntosCable(index)
                        puntoCable.SetDistanciaMinimaMasa(0)
                        index += 1
                    End While
            End Select
        End Sub
        ''' <summary>
        ''' Overridable entry point for the whole line, so a derived class can replace this
        ''' sequence.
        ''' </summary>
        Public Overridable Sub CalcularDistanciaMinimaMasaLineaTodosApoyos()
            Dim apoyo As CApoyo
            ' Runs before the loop so that each support's head width, read through GetAnchoCabeza,
            ' is initialised first.
            InicializarAnchoCabezaTodosApoyos()
            ' Supports are processed one after another. An exception on one stops the loop and
            ' leaves later supports with their previous values.
            For Each apoyo In listadoApoyos
                CalcularDistanciaMinimaMasaEnApoyo(apoyo)
            Next
        End Sub

    End Class
End Module
