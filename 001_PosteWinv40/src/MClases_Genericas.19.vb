' Extends the CApoyo support class with its spacing and classification logic. It widens the
' cross-arm dimensions a and b until the phases are far enough apart for the circuit type and
' arrangement, then recomputes the cable points. It picks cable points by their level, matched
' through vectorAbaniqueo to points on the following support. It summarises the per-point chain
' swing angles and minimum ground distances. Stored indexes (funcion, armado,
' circuitoPredominante, cota, seguridad) become texts from MConfiguracion tables, and several
' answers depend on whether NL mode is on, where the NL support-type table decides.
Option Strict Off
Option Explicit On
Option Compare Text

Imports System.Linq
Imports sysWindowsForm = System.Windows.Forms
Imports System.Numerics
Imports MapWinGIS

Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MCapas
Imports PosteWin_v4._0.MDTMs
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MEnumeraciones
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MOpciones
Imports PosteWin_v4._0.MReports
Imports PosteWin_v4._0.MVariables_Globales
Imports PosteWin_v4._0.MCapas_Shapes

Imports PosteWin_v4._0.MHojasCalculo

Partial Module MClases_Genericas

    Partial Public Class CApoyo

        ''' <summary>
        ''' Only raises a and b, never lowers them, except where an arrangement forces b to 0 or
        ''' 0.5. A distanciaEntreFasesMaxima of -1 makes every branch fall back to
        ''' distanciaEntreFasesMaxHor for a or distanciaEntreFasesMaxVer for b.
        ''' </summary>
        Public Sub EstablecerDistanciaEntreFasesMaxima()
            ' Called before any branch below reads distanciaEntreFasesMaxima and its horizontal
            ' and vertical fallbacks.
            Call CalcularDistanciaEntreFasesMaximas()

            Select Case Me.circuitoPredominante
                Case 0    'Circuito de línea de Baja Tensión

                    Select Case Me.armado
                        Case 0 'Ninguno
                            ' With no cross-arm, the distance acts as a half-spacing on b: a
                            ' required 0.8 lifts b to at least 0.4.
                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                If b < (distanciaEntreFasesMaxima / 2) Then
                                    b = distanciaEntreFasesMaxima / 2
                                End If
                            Else
                                If b < distanciaEntreFasesMaxVer / 2 Then
                                    b = distanciaEntreFasesMaxVer / 2
                                End If

                            End If


                        Case 1 'Brazo con 2 travesaños
                                ' The phases are set side by side along a, so a is raised to the
                                ' required distance and b is cleared.
                                If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente

                                    If a > distanciaEntreFasesMaxima Then
                                        a = a
                                    Else
                                        a = distanciaEntreFasesMaxima
                                    End If

                                    b = 0

                                Else

                                    If a > distanciaEntreFasesMaxHor Then
                                        a = a
                                    Else
                                        a = distanciaEntreFasesMaxHor
                                    End If

                                    b = 0

                                End If

                        Case 2 'Triangular con fleje (una sola fase con fleje)

                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                ' If the diagonal made by a and b is shorter than required, b is
                                ' pinned to 0.5 and a is solved so the diagonal matches. Because
                                ' 0.5 / 2 equals 0.5 squared (0.25), sqrt(a² + 0.25) equals the
                                ' distance. For example, 0.8 gives a = sqrt(0.64 - 0.25) ≈ 0.6245.
                                ' The distance must be at least 0.5 for the square root to be a
                                ' real number.
                                If Math.Sqrt((a ^ 2) + (b ^ 2)) < distanciaEntreFasesMaxima Then
                                    a = Math.Sqrt((distanciaEntreFasesMaxima ^ 2) - 0.5 / 2)
                                    b = 0.5
                                Else
                                    b = 0.5
                                End If
                            Else
                                ' With no required distance, a takes the horizontal fallback
                                ' outright, even when it is smaller than the current a.
                                a = distanciaEntreFasesMaxHor
                                b = 0.5
                            End If

                        Case 3 'Bajo st 2 fases y neutro
                                If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente

                                    If a > distanciaEntreFasesMaxima Then
                                        a = a
                                    Else
                                        a = distanciaEntreFasesMaxima
                                    End If

                                    b = 0

                                Else

                                    If a > distanciaEntreFasesMaxHor Then
                                        a = a
                                    Else
                                        a = distanciaEntreFasesMaxHor
                                    End If

                                    b = 0

                                End If

                        Case 4 'Horizontal
                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                If Math.Sqrt((a ^ 2) + (b ^ 2)) < distanciaEntreFasesMaxima Then
                                    a = Math.Sqrt((distanciaEntreFasesMaxima ^ 2) - 0.5 / 2)
                                    b = 0.5
                                Else
                                    b = 0.5
                                End If

                            Else
                                a = distanciaEntreFasesMaxHor
                                b = 0.5
                            End If

                        Case Else

                            ' Arrangements from 5 upward treat the distance as a vertical spacing,
                            ' so b must reach at least the full distance.
                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                If b < distanciaEntreFasesMaxima Then
                                    b = distanciaEntreFasesMaxima
                                End If
                            Else
                                If b < distanciaEntreFasesMaxVer Then
                                    b = distanciaEntreFasesMaxVer
                                End If
                            End If

                    End Select

                Case 1 'Circuito de línea de Alta Tensión-

                    Select Case Me.armado
                        ' In this circuit only arrangement 2 spreads the phases along a. Every
                        ' other arrangement raises b instead.
                        Case 2 'Triangular (una sola fase)
                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                If a > distanciaEntreFasesMaxima Then
                                    a = a
                                Else
                                    a = distanciaEntreFasesMaxima
                                End If
                                b = 0
                            Else
                                If a > distanciaEntreFasesMaxHor Then
                                    a = a
                                Else
                                    a = distanciaEntreFasesMaxHor
                                End If
                                b = 0
                            End If

                        Case Else
                            If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                                If b < distanciaEntreFasesMaxima Then
                                    b = distanciaEntreFasesMaxima
                                End If
                            Else
                                If b < distanciaEntreFasesMaxVer Then
                                    b = distanciaEntreFasesMaxVer
                                End If
                            End If
                    End Select


                ' Any other circuit type ignores the arrangement and only raises b.
                Case Else

                    If distanciaEntreFasesMaxima <> -1 Then 'Quiere decir que hay aislador de baja tensión y una distancia entre fases para el apoyo correspondiente
                        If b < distanciaEntreFasesMaxima Then
                            b = distanciaEntreFasesMaxima
                        End If
                    Else
                        If b < distanciaEntreFasesMaxVer Then
                            b = distanciaEntreFasesMaxVer
                        End If
                    End If
            End Select

            ' Called once a and b have their final values, so it works with the adjusted spacing.
            Call Me.ActualizarCoordenadasPuntosCables(False)

        End Sub

        ''' <summary>
        ''' Functión que devuelve el Vector con las Distancias Entre Fases
        ''' </summary>
        ''' <returns>Vector con las Distancias Entre Fases</returns>
        Public Function GetVectorDistanciasEntreFasesIZQ() As Double()
            Return Me.vectorDistanciasEntreFasesIZQ
        End Function

        ''' <summary>
        ''' ByRef with an array stores the caller's own array, not a copy. Later edits through
        ''' either reference are seen by both, and the same holds for each vector setter below.
        ''' </summary>
        Public Sub SetVectorDistanciasEntreFasesIZQ(ByRef vectorDistanciasEntreFasesIZQ() As Double)
            Me.vectorDistanciasEntreFasesIZQ = vectorDistanciasEntreFasesIZQ
        End Sub

        Public Sub SetVectorDistanciasEntreFasesDer(ByRef vectorDistanciasEntreFasesDER() As Double)
            Me.vectorDistanciasEntreFasesDER = vectorDistanciasEntreFasesDER
        End Sub


        Public Function GetVectorDistanciasEntreFasesDER() As Double()
            Return Me.vectorDistanciasEntreFasesDER
        End Function



        ''' <summary>
        ''' Functión que devuelve el Vector con las Distancias Entre Fases
        ''' </summary>
        ''' <returns>Vector con las Distancias Entre Fases</returns>
        Public Function GetVectorDistanciasEntreFasesHorIZQ() As Double()
            Return Me.vectorDistanciasEntreFasesHorIZQ
        End Function

        Public Sub SetVectorDistanciasEntreFasesHorIZQ(ByRef vectorDistanciasEntreFasesHorIZQ() As Double)
            Me.vectorDistanciasEntreFasesHorIZQ = vectorDistanciasEntreFasesHorIZQ
        End Sub

        Public Function GetVectorDistanciasEntreFasesHorDER() As Double()
            Return Me.vectorDistanciasEntreFasesHorDER
        End Function

        Public Sub SetVectorDistanciasEntreFasesHorDER(ByRef vectorDistanciasEntreFasesHorDER() As Double)
            Me.vectorDistanciasEntreFasesHorDER = vectorDistanciasEntreFasesHorDER
        End Sub

        Public Function GetVectorDistanciasEntreFasesVerIZQ() As Double()
            Return Me.vectorDistanciasEntreFasesVerIZQ
        End Function

        Public Sub SetVectorDistanciasEntreFasesVerIZQ(ByRef vectorDistanciasEntreFasesVerIZQ() As Double)
            Me.vectorDistanciasEntreFasesVerIZQ = vectorDistanciasEntreFasesVerIZQ
        End Sub


        Public Function GetVectorDistanciasEntreFasesVerDER() As Double()
            Return Me.vectorDistanciasEntreFasesVerDER
        End Function

        Public Sub SetVectorDistanciasEntreFasesVerDER(ByRef vectorDistanciasEntreFasesVerDER() As Double)
            Me.vectorDistanciasEntreFasesVerDER = vectorDistanciasEntreFasesVerDER
        End Sub

        ''' <summary>
        ''' Returns cota, the same index GetTextZona uses outside NL mode to look up ZONAS_COTA.
        ''' </summary>
        Public Function GetIndexZona() As Integer
            Return Me.cota
        End Function

        Public Function GetSigmaTerreno() As Double
            Return Me.sigmaTerreno
        End Function
        Public Sub SetSigmaTerreno(ByVal sigmaTerreno As Double)
            Me.sigmaTerreno = sigmaTerreno
        End Sub

        Public Function GetAlfaTerreno() As Double
            Return Me.alfaTerreno
        End Function
        Public Sub SetAlfaTerreno(ByVal alfaTerreno As Double)
            Me.alfaTerreno = alfaTerreno
        End Sub

        ''' <summary>
        ''' Works in three passes. First it collects the indexes of this support's fan-mapped points
        ''' (vectorAbaniqueo not -1) that share the lowest level. Next it finds the lowest level
        ''' their mapped points reach on apoyoSig. Then it drops the ones whose mapped point is
        ''' higher. At least one point must have a mapping other than -1, or posPuntosCable stays
        ''' Nothing and posPuntosCable(0) raises an exception.
        ''' </summary>
        Public Function GetPosPuntosCablesNivelMinimoSegunAbaniqueo(ByRef apoyoSig As CApoyo) As Integer()
            Dim posPuntosCable() As Integer = Nothing
            Dim recolocado() As Integer = Nothing

            Dim indexPuntoCableActual As Integer = 0

            For index = 0 To Me.vectorPuntosCable.Count - 1

                If Me.vectorAbaniqueo(index) <> -1 Then

                    Dim puntoCable As CPuntoCable = vectorPuntosCable(index)

                    ' Each point is compared with the last index kept, which always holds the
                    ' current lowest level. A strictly lower level restarts the list with this
                    ' index alone, because ReDim Preserve to bound 0 keeps a single slot that is
                    ' then overwritten.
                    If (posPuntosCable Is Nothing) OrElse (puntoCable.GetNivel < Me.vectorPuntosCable(posPuntosCable.Last).GetNivel) Then '5.4.7 antes índice era 0
                        'elimino los anteriores del abaniqueo que recopilé antes
                        ReDim Preserve posPuntosCable(0)
                        posPuntosCable(0) = index
                    ElseIf puntoCable.GetNivel = Me.vectorPuntosCable(posPuntosCable.Last).GetNivel Then
                        'Meto el punto cable en la lista de abaniqueo mínimo ya que tienen el mismo punto de
                        ReDim Preserve posPuntosCable(posPuntosCable.Count)
                        posPuntosCable(posPuntosCable.Count - 1) = index
                    End If

                End If
            Next index

            'Si algun punto tiene un nivel más bajo en su apoyo siguiente, evito que alguno tenga un punto abaniqueado a con nivel más
            'alto que otro igual a este

            Dim nivelMinimo As Integer = apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(posPuntosCable(0))).GetNivel()
            For Each item As Integer In posPuntosCable
                If (apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(item)).GetNivel < nivelMinimo) Then
                    nivelMinimo = apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(item)).GetNivel
                End If
            Next


            Dim idX As Integer = 0
            ' idX only advances when a point stays, because a removal shifts the next element into
            ' slot idX. Example: this support's levels [2,1,1,3] keep indexes [1,2]. If their
            ' mapped levels on apoyoSig are 4 and 3, the minimum is 3 and the result is [2]. The
            ' point that set the minimum always survives, so the result is never empty.
            Do While idX < posPuntosCable.Count
                If (apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(posPuntosCable(idX))).GetNivel <> nivelMinimo) Then
                    'Eliminamos el punto porque no es el más bajo
                    ReDim recolocado(posPuntosCable.Count - 1 - 1)
                    Array.Copy(posPuntosCable, 0, recolocado, 0, idX) ' hasta idx (sin incluir el punto que se quiere eliminar) , metemos lo que hay (indices [0.. idx -1])
                    Array.Copy(posPuntosCable, idX + 1, recolocado, idX, posPuntosCable.Count - idX - 1) ' arranco metiendo el punto siguiente al que se va a eliminar (idX +1)
                    'Escribimos desde el hueco idx y copiamos hasta el final del valor despues del punto (POS - idx -1 )

                    posPuntosCable = recolocado
                Else
                    idX += 1
                End If
            Loop

            Return posPuntosCable

        End Function


        ''' <summary>
        ''' Mirrors the minimum search with every comparison reversed: it keeps the highest-level
        ''' fan-mapped points, then only those whose mapped point on apoyoSig is also highest. It
        ''' has the same requirement of at least one mapped point.
        ''' </summary>
        Public Function GetPosPuntosCablesNivelMaximoSegunAbaniqueo(ByRef apoyoSig As CApoyo) As Integer()
            Dim posPuntosCable() As Integer = Nothing
            Dim recolocado() As Integer = Nothing

            Dim indexPuntoCableActual As Integer = 0

            For index = 0 To Me.vectorPuntosCable.Count - 1

                If Me.vectorAbaniqueo(index) <> -1 Then

                    Dim puntoCable As CPuntoCable = vectorPuntosCable(index)

                    ' A strictly higher level restarts the list with this index alone. An equal
                    ' level is appended below.
                    If (posPuntosCable Is Nothing) OrElse (puntoCable.GetNivel > Me.vectorPuntosCable(posPuntosCable.Last).GetNivel) Then
                        'elimino los anteriores del abaniqueo que recopilé antes
                        ReDim Preserve posPuntosCable(0)
                        posPuntosCable(0) = index
                    ElseIf puntoCable.GetNivel = Me.vectorPuntosCable(posPuntosCable.Last).GetNivel Then
                        'Meto el punto cable en la lista de abaniqueo máximo ya que tienen el mismo punto de
                        ReDim Preserve posPuntosCable(posPuntosCable.Count)
                        posPuntosCable(posPuntosCable.Count - 1) = index
                    End If

                End If
            Next index

            'Si algun punto tiene un nivel más alto en su apoyo siguiente, evito que alguno tenga un punto abaniqueado a con nivel más
            'bajo que otro igual a este

            Dim nivelMinimo As Integer = apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(posPuntosCable(0))).GetNivel()
            For Each item As Integer In posPuntosCable
                If (apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(item)).GetNivel > nivelMinimo) Then
                    nivelMinimo = apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(item)).GetNivel
                End If
            Next


            Dim idX As Integer = 0
            ' Same removal loop as the minimum search: a point whose mapped level is not the
            ' highest is cut out, and idX stays put after each cut.
            Do While idX < posPuntosCable.Count
                If (apoyoSig.GetVectorPuntosCable()(Me.vectorAbaniqueo(posPuntosCable(idX))).GetNivel <> nivelMinimo) Then
                    'Eliminamos el punto porque no es el más alto
                    ReDim recolocado(posPuntosCable.Count - 1 - 1)
                    Array.Copy(posPuntosCable, 0, recolocado, 0, idX) ' hasta idx (sin incluir el punto que se quiere eliminar) , metemos lo que hay (indices [0.. idx -1])
                    Array.Copy(posPuntosCable, idX + 1, recolocado, idX, posPuntosCable.Count - idX - 1) ' arranco metiendo el punto siguiente al que se va a eliminar (idX +1)
                    'Escribimos desde el hueco idx y copiamos hasta el final del valor despues del punto (POS - idx -1 )

                    posPuntosCable = recolocado
                Else
                    idX += 1
                End If
            Loop

            Return posPuntosCable

        End Function

        ''' <summary>
        ''' The result starts from the first point's swing angle whatever its type, and later points
        ''' count only when GetIndexTipo is 0. For angles [12, 8, 15] with types [1, 0, 0] it
        ''' returns 15. First throws on an empty vector.
        ''' </summary>
        Public Function GetMayorAnguloDesvioCadena() As Double

            Dim retorno As Double = Me.vectorPuntosCable.First.GetAnguloDesvioCadena
            Dim puntoCableAux As CPuntoCable = Nothing

            For index = 1 To Me.vectorPuntosCable.Count - 1

                puntoCableAux = vectorPuntosCable(index)

                If puntoCableAux.GetIndexTipo = 0 AndAlso vectorPuntosCable(index).GetAnguloDesvioCadena > retorno Then
                    retorno = vectorPuntosCable(index).GetAnguloDesvioCadena
                End If
            Next

            Return retorno

        End Function

        ''' <summary>
        ''' Only support function 0 (suspension) can be flagged. It returns True as soon as any
        ''' type-0 point's swing angle exceeds that point's own maximum, and False for every other
        ''' function.
        ''' </summary>
        Public Function ComprobarAhorcado() As Boolean

            Dim retorno As Boolean = False

            If Me.GetIndexFuncion = 0 Then 'Suspensión

                Dim puntoCableAux As CPuntoCable = Nothing

                For Each puntoCableAux In Me.GetVectorPuntosCable

                    If puntoCableAux.GetIndexTipo = 0 Then
                        If puntoCableAux.GetAnguloDesvioCadena > puntoCableAux.GetAnguloMaximoDesvioCadena Then
                            retorno = True
                            Exit For
                        End If
                    End If
                Next
            End If

            Return retorno

        End Function

        ''' <summary>
        ''' Pushes the same distance to every cable point, whatever its type, while
        ''' GetDistanciaMinimaMasa reads back only type-0 points after the first.
        ''' </summary>
        Public Sub SetDistanciaMinimaMasaPuntosCables(ByVal distMinMasa As Double)

            Dim puntoCableAux As CPuntoCable = Nothing

            For Each puntoCableAux In Me.vectorPuntosCable
                puntoCableAux.SetDistanciaMinimaMasa(distMinMasa)
            Next

        End Sub


        ''' <summary>
        ''' Returns the largest of the per-point minimum ground distances, seeded from the first
        ''' point whatever its type. For [0.4, 0.6, 0.5] with all points of type 0 it gives 0.6.
        ''' </summary>
        Public Function GetDistanciaMinimaMasa() As Double

            Dim retorno As Double = Me.vectorPuntosCable.First.GetDistanciaMinimaMasa
            Dim puntoCableAux As CPuntoCable = Nothing

            For index = 1 To Me.vectorPuntosCable.Count - 1

                puntoCableAux = vectorPuntosCable(index)

                If puntoCableAux.GetIndexTipo = 0 AndAlso puntoCableAux.GetDistanciaMinimaMasa > retorno Then
                    retorno = vectorPuntosCable(index).GetDistanciaMinimaMasa
                End If
            Next

            Return retorno

        End Function

        Public Function GetN() As Double
            Return Me.N
        End Function
        Public Sub SetN(ByVal N As Double)
            Me.N = N
        End Sub

        Public Function GetDistMinFases() As Double
            Return Me.distMinFases
        End Function
        Public Sub SetDistMinFases(ByVal distMinFases As Double)
            Me.distMinFases = distMinFases
        End Sub

        Public Function GetIndexCircuitoPredominante() As Integer
            Return Me.circuitoPredominante
        End Function
        Public Function GetTextCircuitoPredominante() As String
            ' circuitoPredominante is used directly as an array index, so a value outside
            ' CIRCUITO_PREDOMINANTE raises an exception. K_TERRENO below behaves the same way.
            Return MConfiguracion.CIRCUITO_PREDOMINANTE(Me.circuitoPredominante)
        End Function

        Public Sub SetIndexCircuitoPredominante(ByVal circuitoPredominante As Integer)
            Me.circuitoPredominante = circuitoPredominante
        End Sub

        Public Function GetIndexKTerreno() As Integer
            Return Me.kTerreno
        End Function
        Public Function GetTextKTerreno() As String
            Return MConfiguracion.K_TERRENO(Me.kTerreno)
        End Function

        Public Sub SetIndexKTerreno(ByVal kTerreno As Integer)
            Me.kTerreno = kTerreno
        End Sub

        ''' <summary>
        ''' In NL mode the answer comes from the NL support-type entry at indexTipoFuncionNL.
        ''' Otherwise only function 4 counts as special.
        ''' </summary>
        Public Function EsApoyoEspecial() As Boolean

            If MConfiguracionEjecutable.General.EsModoNL Then
                Return DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(Me.indexTipoFuncionNL), MClases_Genericas_NL.CTipoFuncionApoyoNL).GetEsApoyoEspecial
            Else
                Return (funcion = 4)
            End If

        End Function

        ''' <summary>
        ''' Follows the same NL or function-code rule as EsApoyoEspecial, with function 3 standing
        ''' for start or end of line outside NL mode.
        ''' </summary>
        Public Function EsApoyoFinDeLinea() As Boolean

            If MConfiguracionEjecutable.General.EsModoNL Then
                Return DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(Me.indexTipoFuncionNL), MClases_Genericas_NL.CTipoFuncionApoyoNL).GetEsInicioFinDeLinea
            Else
                Return (funcion = 3)
            End If

        End Function

        ''' <summary>
        ''' Entry 11 is the fallback text that GetTextArmado returns for an arrangement out of
        ''' range. IndexOf reports the first equal entry, so this is True only when that text does
        ''' not also appear at a lower index.
        ''' </summary>
        Public Function EsArmadoNingunoAnteriores() As Boolean

            If Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, Me.GetTextArmado) = 11 Then
                Return True
            Else
                Return False
            End If

        End Function

        Public Function GetIndexArmado() As Integer
            Return Me.armado
        End Function

        Public Sub SetAbaniqueoAutomatico(ByVal abaniqueoAutomatico As Boolean)
            Me.abaniqueoAutomatico = abaniqueoAutomatico
        End Sub

        Public Function GetAbaniqueoAutomatico() As Boolean
            Return Me.abaniqueoAutomatico
        End Function

        Public Sub SetH(ByVal h As Double)
            Me.h = h
        End Sub
        Public Function GetH() As Double
            Return Me.h
        End Function

        Public Sub SetJ(ByVal j As Double)
            Me.j = j
        End Sub
        Public Function GetJ() As Double
            Return Me.j
        End Function

        Public Sub SetA(ByVal a As Double)
            Me.a = a
        End Sub
        Public Function GetA() As Double
            Return Me.a
        End Function

        Public Sub SetB(ByVal b As Double)
            Me.b = b
        End Sub
        Public Function GetB() As Double
            Return Me.b
        End Function

        Public Sub SetC(ByVal c As Double)
            Me.c = c
        End Sub
        Public Function GetC() As Double
            Return Me.c
        End Function

        Public Sub SetG(ByVal g As Double)
            Me.g = g
        End Sub
        Public Function GetG() As Double
            Return Me.g
        End Function

        ''' <summary>
        ''' Maps the circuit type and armado to a CRUCETA_PREDOMINANTE entry, falling back to entry
        ''' 11. Low voltage allows armado 0 to 9 on special supports and 0 to 5 otherwise. High
        ''' voltage shifts 0 to 3 onto entries 6 to 9, so armado 2 gives entry 8. Type 2 accepts
        ''' only armado 0, which gives entry 10. Any other type uses the phase count: 3 allows 0 to
        ''' 5, 6 allows 0 to 8, 9 allows 0 to 10, and any other count gives entry 11.
        ''' </summary>
        Public Function GetTextArmado() As String

            'Dependiendo de la topologia del apoyo se va a elegir sus vector de crucetas predominantes
            'Se buscará en los apoyos del abaniqueo si se van a usar Horizontal, Tresbolillo o Vertical

            Select Case Me.circuitoPredominante
                Case 0 'Baja Tensión
                    If Me.EsApoyoEspecial Then
                        If Me.armado < 10 Then
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(Me.armado)
                        Else
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                        End If
                    Else
                        If Me.armado < 6 Then
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(Me.armado)
                        Else
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                        End If
                    End If

                Case 1 '' Se quedan ninguno para simplificar

                    Select Case Me.armado
                        Case 0
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(6)
                        Case 1
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(7)
                        Case 2
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(8)
                        Case 3
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(9)
                        Case Else
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                    End Select

                Case 2
                    Select Case Me.armado
                        Case 0
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(10)
                        Case Else
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                    End Select


                Case Else

                    Select Case MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases
                        Case 3
                            If Me.armado < 6 Then
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(Me.armado)
                            Else
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                            End If
                        Case 6
                            If Me.armado < 9 Then
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(Me.armado)
                            Else
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                            End If
                        Case 9
                            If Me.armado < 11 Then
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(Me.armado)
                            Else
                                Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                            End If

                        Case Else
                            Return MConfiguracion.CRUCETA_PREDOMINANTE(11)
                    End Select

            End Select


        End Function

        Public Sub SetIndexArmado(ByVal armado As Integer)
            Me.armado = armado
        End Sub

        ''' <summary>
        ''' No return type is declared, so under Option Strict Off it returns the Boolean boxed as
        ''' Object. Function 5 is the only value counted.
        ''' </summary>
        Public Function EsExistente()
            Return (Me.funcion = 5)
        End Function

        ''' <summary>
        ''' In NL mode the text depends on the catenaries on each side. If there are no NL zones or
        ''' neither side has a catenary, it returns "". If only one side has one, it returns that
        ''' side's zone name. If both sides share a zone, it returns that name once, and if they
        ''' differ it returns both as "left - right". Outside NL mode it looks cota up in
        ''' ZONAS_COTA.
        ''' </summary>
        Public Function GetTextZona() As String

            If MConfiguracionEjecutable.General.EsModoNL Then
                If (MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL.Count = 0) OrElse ((Me.GetCatenariaIZQ(-2) Is Nothing) AndAlso (Me.GetCatenariaDER(-2) Is Nothing)) Then
                    Return ""
                End If

                With MConfiguracionEjecutable.General.GetParametrosDeCalculo

                    If (Me.GetCatenariaIZQ(-2) Is Nothing) AndAlso (Me.GetCatenariaDER(-2) IsNot Nothing) Then
                        Return .GetNombreZonaNL(Me.GetCatenariaDER(-2).GetIndexZona)
                    ElseIf (Me.GetCatenariaIZQ(-2) IsNot Nothing) AndAlso (Me.GetCatenariaDER(-2) Is Nothing) Then
                        Return .GetNombreZonaNL(Me.GetCatenariaIZQ(-2).GetIndexZona)
                    Else

                        If Me.GetCatenariaIZQ(-2).GetIndexZona = Me.GetCatenariaDER(-2).GetIndexZona Then
                            Return .GetNombreZonaNL(Me.GetCatenariaIZQ(-2).GetIndexZona)
                        Else
                            Return (.GetNombreZonaNL(Me.GetCatenariaIZQ(-2).GetIndexZona) & " - " & .GetNombreZonaNL(Me.GetCatenariaDER(-2).GetIndexZona))
                        End If
                    End If
                End With
            Else
                Return MConfiguracion.ZONAS_COTA(Me.cota)
            End If

        End Function

        Public Sub SetIndexSeguridad(ByVal seguridad As Integer)
            ' MaxDouble turns any negative value into 0, so -3 is stored as 0. Positive values are
            ' stored unchanged, and the result converts implicitly back to Integer under Option
            ' Strict Off.
            Me.seguridad = MFuncionesGenericas.MaxDouble(seguridad, 0)
        End Sub
        Public Function GetIndexSeguridad() As Integer
            Return Me.seguridad
        End Function
        Public Function GetTextSeguridad() As String
            ' Only values that are too large can fall outside the table once the setter has
            ' clamped negatives. Those get SIN_VALOR instead of an exception.
            If seguridad >= 0 AndAlso seguridad < MConfiguracion.SEGURIDAD_APOYOS.Count Then
                Return MConfiguracion.SEGURIDAD_APOYOS(Me.seguridad)
            Else
                Return MConfiguracion.SIN_VALOR
            End If
        End Function

        Public Sub SetIndexFuncion(ByVal funcion As Integer)
            Me.funcion = funcion
        End Sub
        Public Function GetIndexFuncion() As Integer
            Return Me.funcion
        End Function

        Public Function GetIndexTipoYFuncionApoyoNL() As Integer
            Return Me.indexTipoFuncionNL
        End Function
        ''' <summary>
        ''' Also overwrites funcion with the NL type's function. The function-based checks
        ''' (EsExistente, ComprobarAhorcado, and the non-NL branches) then follow the NL type unless
        ''' SetIndexFuncion is called afterwards.
        ''' </summary>
        Public Sub SetIndexTipoYFuncionApoyoNL(ByVal indexTipoFuncionNL As Integer)
            Me.indexTipoFuncionNL = indexTipoFuncionNL
            Me.funcion = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexTipoFuncionNL).GetFuncion
        End Sub

        Public Function GetTipoFuncionNL() As String
            ' The index is not range-checked here, so an indexTipoFuncionNL outside the NL table
            ' fails the lookup.
            Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexTipoFuncionNL).GetDenominacion
        End Function



    End Class


End Module
