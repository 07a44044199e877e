' Computes geometry and state values for a support (pole) in a line design, working on the
' support's cable points and on the conductors listed in the general line data. Cable points carry
' the indices of their previous, next and, on special supports, derivation conductors, with -1
' meaning none; most methods here filter or measure those points by that rule. A group of members
' handles the chosen catalogue support: a selection table plus a row index, with the useful height
' saved before the choice so that it can be restored on reset. SincronizarCatenariasConAbaniqueo
' must run with the previous support so that its right catenaries and this support's left
' catenaries end up holding the same objects.
Option Compare Text

Imports System.Xml.XPath
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Linq
Imports PosteWin_v4._0.clases_CD_Catalogo_XML


Partial Public Module MClases_Genericas
#Region "Apoyos"
    Partial Public Class CApoyo
        ''' <summary>Función del apoyo: posición en MConfiguracion.FUNCIONES_APOYOS (GetIndexFuncion).</summary>
        Public Enum EFuncionApoyo
            SUSPENSION = 0
            AMARRE = 1
            ANCLAJE = 2
            FIN_DE_LINEA = 3
            ESPECIAL = 4
            EXISTENTE = 5
        End Enum

        ''' <summary>
        ''' Returns the longest insulator among the conductors attached to cable points whose type
        ''' index is 0, using suspension insulators when funcion is 0 and tension insulators for any
        ''' other function; for example, a previous conductor with 0.6 and a next one with 0.8 give
        ''' 0.8, and no attached conductor gives 0.
        ''' </summary>
        Friend Function CalcularLongitudMaximaAislador()
            Dim lSuspMax As Double = 0
            ' Both branches check the previous and next conductor separately, so a point joining
            ' two different conductors counts the longer of the two.
            If funcion = 0 Then
                For Each pc In vectorPuntosCable
                    If pc.GetIndexTipo() = 0 Then
                        If (pc.GetPosConductorAnterior > -1 AndAlso General.GetListadoConductoresEnLinea()(pc.GetPosConductorAnterior).GetAisladorSuspension().GetLongitud() > lSuspMax) Then
                            lSuspMax = General.GetListadoConductoresEnLinea()(pc.GetPosConductorAnterior).GetAisladorSuspension().GetLongitud()
                        End If
                        If (pc.GetPosConductorPosterior > -1 AndAlso General.GetListadoConductoresEnLinea()(pc.GetPosConductorPosterior).GetAisladorSuspension().GetLongitud() > lSuspMax) Then
                            lSuspMax = General.GetListadoConductoresEnLinea()(pc.GetPosConductorPosterior).GetAisladorSuspension().GetLongitud()
                        End If
                    End If
                Next
            Else
                For Each pc In vectorPuntosCable
                    If pc.GetIndexTipo() = 0 Then
                        If (pc.GetPosConductorAnterior > -1 AndAlso General.GetListadoConductoresEnLinea()(pc.GetPosConductorAnterior).GetAisladorAmarre().GetLongitud() > lSuspMax) Then
                            lSuspMax = General.GetListadoConductoresEnLinea()(pc.GetPosConductorAnterior).GetAisladorAmarre().GetLongitud()
                        End If
                        If (pc.GetPosConductorPosterior > -1 AndAlso General.GetListadoConductoresEnLinea()(pc.GetPosConductorPosterior).GetAisladorAmarre().GetLongitud() > lSuspMax) Then
                            lSuspMax = General.GetListadoConductoresEnLinea()(pc.GetPosConductorPosterior).GetAisladorAmarre().GetLongitud()
                        End If
                    End If
                Next
            End If
            Return lSuspMax
        End Function

        ''' <summary>
        ''' Sizes the percentage vector and returns it; ReDim without Preserve discards any earlier
        ''' contents, so callers must fill it again afterwards.
        ''' </summary>
        Public Function RedimesionarVectorPorcentajes() As Double()
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                ' Outside NL mode there are always five slots, indices 0 to 4.
                ReDim vectorPorcentajes(4)
            Else
                ' In NL mode there is one slot per stress entry across all projections of the
                ' first cable point, so that point must exist; projections holding 3 and 4 entries
                ' give 7 slots, indices 0 to 6, and no entries give an empty array.
                Dim cantDeProyecciones As Integer = 0
                For Each proyeccion As String In vectorPuntosCable(0).GetEsfuerzosNL.Keys
                    cantDeProyecciones += vectorPuntosCable(0).GetEsfuerzosNL(proyeccion).count
                Next
                ReDim vectorPorcentajes(0 To cantDeProyecciones - 1)
            End If
            Return vectorPorcentajes
        End Function


        ''' <summary>
        ''' Clears the chosen catalogue support and, when asked, restores the working height from
        ''' the useful height saved before the choice.
        ''' </summary>
        Friend Sub ResetearApoyosElegidos(Optional restaurarAltura As Boolean = True)
            ' An index of -1 together with a missing table is what GetHayApoyoSeleccionado reads
            ' as no selection.
            indexApoyoSeleccionado = -1
            If dataTableApoyosSeleccionados IsNot Nothing Then
                dataTableApoyosSeleccionados.Dispose()
                dataTableApoyosSeleccionados = Nothing
                datosTemporalesApoyoElegido = Nothing
                ' The height is only restored when a table existed and a starting height was
                ' saved; for example, a saved useful height of 12 and a maximum suspension length
                ' of 0.8 give altura 11.2.
                If (restaurarAltura AndAlso alturaUtilInicialApoyoElegido <> 0) Then
                    altura = alturaUtilInicialApoyoElegido - GetLSuspMaxima(False)
                End If
            End If
            ' The saved height is cleared even when no table existed, so a second reset never
            ' restores it again.
            alturaUtilInicialApoyoElegido = 0
            ' Raises the phase distance to the general minimum when it is smaller; it is never
            ' lowered here.
            If distMinFases < General.GetDatosGenerales().GetDistMinFases() Then distMinFases = General.GetDatosGenerales().GetDistMinFases()
        End Sub

        ''' <summary>
        ''' Returns a signed horizontal offset chosen by predominant circuit, arrangement and cable
        ''' point position; the fallback branches read the cable point vector directly, so
        ''' posPuntoCable must be a valid index there.
        ''' </summary>
        Friend Function CalcularDistanciaEntrePuntoCableYApoyo(ByVal posPuntoCable As Integer, Optional ByVal indexOtroArmado As Integer = -1) As Double
            'Funcion que calcula la distancia del apoyo al punto cable segun el punto cable en el armado del apoyo.
            'Si se trata de un circuito predominante o un apoyo especial no se realiza el cálculo.
            'Se utiliza para verificar que el punto cable se encuentra dentro de los limites del armado para reposicionarlo prioritariamente
            'En otra funcion

            Select Case GetIndexCircuitoPredominante()
                ' For a single circuit, arrangements 0 and 5 flip the sign of the C, G and A
                ' offsets when the direction index is not 0, while arrangements 1 to 4 use fixed
                ' signs.
                Case 0
                    Select Case If(indexOtroArmado = -1, GetIndexArmado(), indexOtroArmado)
                        Case 0
                            Select Case posPuntoCable
                                Case 0 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (GetC())
                                    Else
                                        Return (-GetC())
                                    End If
                                Case 1 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (-GetG())
                                    Else
                                        Return (GetG())
                                    End If
                                Case 2 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (GetA())
                                    Else
                                        Return (-GetA())
                                    End If
                                Case 3 '+─d/2
                                    Return (GetJ() / 2)
                                Case 4 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        ' Only positions 0, 2, 3 and 4 have offsets in these arrangements;
                        ' position 1 and any other position give 0.
                        Case 1, 2, 3, 4
                            Select Case posPuntoCable
                                Case 0 'En C o G o A
                                    Return (GetA())
                                Case 2 'En C o G o A
                                    Return (-GetA())
                                Case 3 '+─d/2
                                    Return (GetJ() / 2)
                                Case 4 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        Case 5 'triangular
                            Select Case posPuntoCable
                                Case 0 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (GetC())
                                    Else
                                        Return (-GetC())
                                    End If
                                Case 1 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (GetG())
                                    Else
                                        Return (-GetG())
                                    End If
                                Case 2 'En C o G o A
                                    If (GetIndexSentido() = 0) Then
                                        Return (GetA())
                                    Else
                                        Return (-GetA())
                                    End If
                                Case 3 '+─d/2
                                    Return (GetJ() / 2)
                                Case 4 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        ' For an arrangement without a fixed layout the offset is the negated X of
                        ' the cable point, unless the point sits on a 180º crossarm (crossarm
                        ' position other than 0), which gives 0.
                        Case Else
                            If (GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial Is Nothing OrElse GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial.GetPosCruceta = 0) Then
                                Return (-GetVectorPuntosCable()(posPuntoCable).GetX)
                            Else
                                Return 0
                            End If
                    End Select
                Case 1
                    Select Case If(indexOtroArmado = -1, GetIndexArmado(), indexOtroArmado)
                        ' For a double circuit, positions 0 to 2 are the positive side and 3 to 5
                        ' mirror them with a negative sign, with 6 and 7 at plus and minus half of
                        ' J.
                        Case 0, 1
                            Select Case posPuntoCable
                                Case 0 'En C
                                    Return (GetC())
                                Case 1 'En G
                                    Return (GetG())
                                Case 2 'En A
                                    Return (GetA())
                                Case 3 'En C
                                    Return (-GetC())
                                Case 4 'En G
                                    Return (-GetG())
                                Case 5 'En A
                                    Return (-GetA())
                                Case 6 '+─d/2
                                    Return (GetJ() / 2)
                                Case 7 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        ' The offsets are multiples of A shifted by A/2; with A = 1.0, positions
                        ' 0, 1 and 2 give 2.5, 1.5 and 0.5, and positions 3 to 5 give the same
                        ' values negated.
                        Case 2
                            Select Case posPuntoCable
                                Case 0 'En 2A
                                    Return (2 * GetA() + GetA() / 2)
                                Case 1 'En 1A
                                    Return (GetA() + GetA() / 2)
                                Case 2 'En A/2
                                    Return (GetA() / 2)
                                Case 3 'En 2A
                                    Return (-(2 * GetA() + GetA() / 2))
                                Case 4 'En 1A
                                    Return (-(GetA() + GetA() / 2))
                                Case 5 'En A/2
                                    Return (-GetA() / 2)
                                Case 6 '+─d/2
                                    Return (GetJ() / 2)
                                Case 7 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        Case 3
                            ' The selector is shifted down by one, so posPuntoCable 1 and 2 give
                            ' A, 3 and 4 give -A, 6 gives J/2, 7 gives -J/2, and 0 or 5 give 0.
                            Select Case posPuntoCable - 1
                                Case 0 'En A
                                    Return (GetA())
                                Case 1 'En A
                                    Return (GetA())
                                Case 2 'En A
                                    Return (-GetA())
                                Case 3 'En A
                                    Return (-GetA())
                                Case 5 '+─d/2
                                    Return (GetJ() / 2)
                                Case 6 '-─d/2
                                    Return (-GetJ() / 2)
                                Case Else
                                    Return (0)
                            End Select
                        Case Else
                            If (GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial Is Nothing OrElse GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial.GetPosCruceta = 0) Then
                                Return (-GetVectorPuntosCable()(posPuntoCable).GetX)
                            Else
                                Return 0
                            End If
                    End Select
                ' Any other predominant circuit index uses the same X-based rule as the
                ' arrangements without a fixed layout.
                Case Else
                    If (GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial Is Nothing OrElse GetVectorPuntosCable()(posPuntoCable).GetCamposApoyoEspecial.GetPosCruceta = 0) Then
                        Return (-GetVectorPuntosCable()(posPuntoCable).GetX)
                    Else
                        Return 0
                    End If
            End Select
        End Function

#Region "Apoyo Elegido"
        Public Function GetAnchoCabeza() As Double
            Return anchoCabeza
        End Function
        Public Sub SetAnchoCabeza(ancho As Double)
            anchoCabeza = ancho
        End Sub


        Public Function GetAlturaUtilInicialApoyoElegido() As Double
            Return alturaUtilInicialApoyoElegido
        End Function

        Public Sub SetAlturaUtilInicialApoyoElegido(ByVal alturaInicialTmpApoyoElegido As Double)
            alturaUtilInicialApoyoElegido = alturaInicialTmpApoyoElegido
        End Sub

        ''' <summary>
        ''' A selection needs both a table and a non-negative row index; GetApoyoSeleccionado relies
        ''' on this being true before it is called.
        ''' </summary>
        Public Function GetHayApoyoSeleccionado() As Boolean
            If (dataTableApoyosSeleccionados Is Nothing OrElse indexApoyoSeleccionado < 0) Then
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Only special poles are checked, and only points on a 180º crossarm (pos 1). Left means
        ''' negative X. A cable point with no special-pole fields is skipped.
        ''' </summary>
        Public Function ExistePuntoCableContraLinea(ByVal sentidoIzquierdo As Boolean)
            ' A cable point at X = 0 counts on neither side.
            If EsApoyoEspecial() Then
                If sentidoIzquierdo Then
                    For Each pc In vectorPuntosCable
                        If pc.GetCamposApoyoEspecial IsNot Nothing AndAlso pc.GetCamposApoyoEspecial.GetPosCruceta = 1 AndAlso pc.GetX < 0 Then Return True
                    Next
                Else
                    For Each pc In vectorPuntosCable
                        If pc.GetCamposApoyoEspecial IsNot Nothing AndAlso pc.GetCamposApoyoEspecial.GetPosCruceta = 1 AndAlso pc.GetX > 0 Then Return True
                    Next
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' Non-special supports use the point's own previous and next conductor indices; special
        ''' supports use the special-pole fields instead, where a derivation conductor also counts
        ''' and missing fields mean no cables.
        ''' </summary>
        Public Function TieneCablesEnPuntoCableSegunNivel(ByRef puntoCable As CPuntoCable)
            If (Not EsApoyoEspecial()) Then
                Return (puntoCable.GetPosConductorAnterior() <> -1 OrElse puntoCable.GetPosConductorPosterior() <> -1)
            Else
                If (puntoCable.GetCamposApoyoEspecial() IsNot Nothing) Then
                    With puntoCable.GetCamposApoyoEspecial()
                        Return (.GetPosConductorAnterior() <> -1 OrElse .GetposConductorPosterior() <> -1 OrElse .GetPosConductorDerivacion <> -1)
                    End With
                Else
                    Return False
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns the largest absolute X on the requested side among the points at the given level
        ''' that carry cables, or 0 when there are none; for example, points at X -1.2, -0.8 and 1.5
        ''' give 1.2 for the left and 1.5 for the right.
        ''' </summary>
        Public Function GetDistanciaCrucetaSegunNivel(ByVal nivelSeleccionado As Integer, ByVal esCrucetaIzquierda As Boolean)
            Dim cruceta As Double = 0
            For Each pc In vectorPuntosCable
                ' Filtering through TieneCablesEnPuntoCableSegunNivel keeps empty cable points
                ' from widening the crossarm.
                If (pc.GetNivel() = nivelSeleccionado AndAlso TieneCablesEnPuntoCableSegunNivel(pc)) Then
                    If esCrucetaIzquierda Then
                        If pc.GetX < 0 Then cruceta = MaxDouble(cruceta, Math.Abs(pc.GetX))
                    Else
                        If pc.GetX > 0 Then cruceta = MaxDouble(cruceta, pc.GetX)
                    End If
                End If
            Next
            Return cruceta
        End Function

        ''' <summary>
        ''' Same side-wise maximum as GetDistanciaCrucetaSegunNivel, but it keeps only in-line
        ''' crossarm points (position 0) or only 180º crossarm points (position 1), depending on
        ''' esCrucetaLinea.
        ''' </summary>
        Public Function GetDistanciaCrucetaApoyoEspecialSegunNivel(ByVal nivelSeleccionado As Integer, esCrucetaLinea As Boolean, esSentidoNegativo As Boolean)
            Dim cruceta As Double = 0
            For Each pc In vectorPuntosCable
                If (pc.GetNivel() = nivelSeleccionado AndAlso TieneCablesEnPuntoCableSegunNivel(pc)) Then
                    ' Points with any other crossarm position are skipped in both modes.
                    If esCrucetaLinea AndAlso pc.GetCamposApoyoEspecial.GetPosCruceta = 0 Then
                        'Crucetas en linea
                        If esSentidoNegativo Then
                            If pc.GetX < 0 Then cruceta = MaxDouble(cruceta, Math.Abs(pc.GetX))
                        Else
                            If pc.GetX > 0 Then cruceta = MaxDouble(cruceta, pc.GetX)
                        End If
                    ElseIf Not esCrucetaLinea AndAlso pc.GetCamposApoyoEspecial.GetPosCruceta = 1 Then
                        'crucetas a 180º
                        If esSentidoNegativo Then
                            If pc.GetX < 0 Then cruceta = MaxDouble(cruceta, Math.Abs(pc.GetX))
                        Else
                            If pc.GetX > 0 Then cruceta = MaxDouble(cruceta, pc.GetX)
                        End If
                    End If
                End If
            Next
            Return cruceta
        End Function

        ''' <summary>
        ''' Sets the drawing colour of the support entity from its function; in NL mode only the
        ''' special, end-of-line and tension checks are used, and every other support gets the
        ''' default code 5.
        ''' </summary>
        Public Sub EstablecerColorApoyo()
            If (General.EsModoNL()) Then
                If (EsApoyoEspecial()) Then
                    entidadApoyo.SetColor((222))
                Else
                    If (EsApoyoFinDeLinea()) Then
                        entidadApoyo.SetColor((244))
                    ElseIf (funcion = 1) Then
                        ' Tension supports take the same code as end-of-line supports when they
                        ' are angle supports, and a separate code otherwise.
                        If (EsDeAngulo()) Then
                            entidadApoyo.SetColor((244))
                        Else
                            entidadApoyo.SetColor((88))
                        End If
                    Else
                        entidadApoyo.SetColor((5))
                    End If
                End If
            Else
                ' Outside NL mode the choice follows the EFuncionApoyo values, where tension and
                ' anchor share the angle test and any value beyond 5 falls back to code 5.
                Select Case funcion
                    Case 1, 2
                        If (EsDeAngulo()) Then
                            entidadApoyo.SetColor((244))
                        Else
                            entidadApoyo.SetColor((88))
                        End If
                    Case 3
                        entidadApoyo.SetColor((244))
                    Case 4
                        entidadApoyo.SetColor((222))
                    Case 5
                        entidadApoyo.SetColor((124))
                    Case Else
                        entidadApoyo.SetColor((5))
                End Select
            End If
        End Sub

        ''' <summary>
        ''' The total height is the working height plus the head height, so it follows any restore
        ''' done by ResetearApoyosElegidos.
        ''' </summary>
        Public Function GetAlturaTotal() As Double
            Return altura + AlturaCabeza()
        End Function

        ''' <summary>
        ''' Valid only while GetHayApoyoSeleccionado returns True; otherwise there is no table or
        ''' row to read.
        ''' </summary>
        Public Function GetApoyoSeleccionado() As DataRow
            Return (dataTableApoyosSeleccionados.AsEnumerable()(indexApoyoSeleccionado))
        End Function

        ''' <summary>
        ''' Counts each connected conductor slot (previous, next and derivation) on the cable points
        ''' of a special support; a point with a previous and a derivation conductor adds 2, and
        ''' non-special supports give 0.
        ''' </summary>
        Public Function CantidadDeRoturas() As Integer
            Dim cant As Integer = 0
            If EsApoyoEspecial() Then
                For i As Integer = 0 To vectorPuntosCable.Count - 1
                    If vectorPuntosCable(i).GetCamposApoyoEspecial() Is Nothing Then Continue For
                    If vectorPuntosCable(i).GetCamposApoyoEspecial().GetPosConductorAnterior <> -1 Then cant += 1
                    If vectorPuntosCable(i).GetCamposApoyoEspecial().GetposConductorPosterior <> -1 Then cant += 1
                    If vectorPuntosCable(i).GetCamposApoyoEspecial().GetPosConductorDerivacion <> -1 Then cant += 1
                Next
            End If
            Return cant
        End Function
        ''' <summary>
        ''' The catenary arrays hold Nothing in unused slots, so only filled slots are counted, not
        ''' the array length.
        ''' </summary>
        Public Function CantidadDeCatenariasDER() As Integer
            Dim cant As Integer = 0
            If catenariasDER IsNot Nothing Then
                For Each c As CCatenaria In catenariasDER
                    If Not c Is Nothing Then cant += 1
                Next
            End If
            Return cant
        End Function
        Public Function CantidadDeCatenariasIZQ() As Integer
            Dim cant As Integer = 0
            If catenariasIZQ IsNot Nothing Then
                For Each c As CCatenaria In catenariasIZQ
                    If Not c Is Nothing Then cant += 1
                Next
            End If
            Return cant
        End Function

        ''' <summary>
        ''' Rebuilds this support's left catenaries from the previous support's right catenaries by
        ''' following the previous support's fan-out vector, then writes them back to that support
        ''' so that both sides hold the same objects.
        ''' </summary>
        Public Sub SincronizarCatenariasConAbaniqueo(ByRef apoyoAnt As CApoyo)
            Dim abaniqueoAnt As Integer() = apoyoAnt.GetVectorAbaniqueo()
            ' Every left slot is cleared first, so slots that receive no catenary stay empty.
            For i As Integer = 0 To catenariasIZQ.Count - 1
                catenariasIZQ(i) = Nothing
            Next

            Try
                Dim indexApoyoAnt = 0
                ' Each non-null right catenary takes the next fan-out entry that is not -1, and
                ' that entry gives its left slot; with fan-out {2, -1, 0} and two catenaries, the
                ' first goes to left slot 2 and the second, after skipping -1, to left slot 0.
                For Each c As CCatenaria In apoyoAnt.GetCatenariasDER()
                    If c IsNot Nothing Then
                        While (abaniqueoAnt(indexApoyoAnt) = -1)
                            indexApoyoAnt += 1
                        End While
                        catenariasIZQ(abaniqueoAnt(indexApoyoAnt)) = c
                        indexApoyoAnt += 1
                    End If
                Next
            Catch ex As Exception
                For i As Integer = 0 To catenariasIZQ.Count - 1
                    catenariasIZQ(i) = Nothing
                Next
                ' The fan-out is reset to identity for the first GetTotalCables entries and to -1
                ' for the rest, so catenary k goes to left slot k.
                For i = 0 To General.GetDatosGenerales.GetTotalCables() - 1
                    abaniqueoAnt(i) = i
                Next
                For i = General.GetDatosGenerales.GetTotalCables() To abaniqueoAnt.Length - 1
                    abaniqueoAnt(i) = -1
                Next
                ' The user is told which previous support had its fan-out changed.
                MessageBox.Show($"Se ha cambiado el abaniqueo del apoyo '{apoyoAnt.GetDenominacion}' porque hace referencia a un punto cable inexistente !")
                Dim p = 0
                For Each c As CCatenaria In apoyoAnt.GetCatenariasDER()
                    If c IsNot Nothing Then
                        While (abaniqueoAnt(p) = -1)
                            p += 1
                        End While
                        catenariasIZQ(abaniqueoAnt(p)) = c
                        p += 1
                    End If
                Next
            End Try
            ' The write-back runs over every fan-out position: a -1 entry empties that right slot,
            ' and any other entry stores the catenary found in the left slot it names.
            For i As Integer = 0 To abaniqueoAnt.Count - 1
                If (abaniqueoAnt(i) = -1) Then
                    apoyoAnt.SetCatenariaDER(Nothing, i)
                Else
                    apoyoAnt.SetCatenariaDER(catenariasIZQ(abaniqueoAnt(i)), i)
                End If
            Next
        End Sub

#End Region

    End Class

#End Region

End Module
