' Option Compare Text makes string comparisons in this file case-insensitive. The code works span
' by span: support i and support i+1 from General.GetListadoApoyos. For each span it marks one
' right-side catenary as preferred, the one with the lowest minimum K. It marks another as the
' maximum-K one and refreshes the fanning between neighbouring supports. The all-supports methods
' loop over the single-support ones and redraw once at the end. A separate helper draws a
' support's comment entity.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MPerfil.CPerfil

Partial Module MPerfil

    Partial Class CPerfil
#Region "--------Abaniqueo-------------"

        Public Sub ActualizarCatenariaPreferenteYKMaximaEnApoyo(posapoyo As Integer, Optional actualizarDistMin As Boolean = False, Optional representar As Boolean = False)
            Dim indiceApoyo1 As Integer
            ' Only a support with a following support has a span, so the last index and
            ' out-of-range values change nothing. indiceApoyo1 holds 1 or 0 and is tested as a
            ' Boolean below.
            If (posapoyo >= 0 AndAlso posapoyo < General.GetListadoApoyos().Count - 1) Then
                indiceApoyo1 = 1
            Else
                indiceApoyo1 = 0
            End If

            If indiceApoyo1 Then
                Dim posFinal As Integer
                Dim apoyo1 As CApoyo
                Dim apoyo2 As CApoyo
                Dim posicionesPC As Integer()
                Dim posicionesPCMAx As Integer()
                Dim posKMaxima As Integer
                Dim i As Integer

                apoyo1 = General.GetListadoApoyos(posapoyo)
                apoyo2 = General.GetListadoApoyos(posapoyo + 1)
                posicionesPC = Nothing
                posFinal = Nothing
                posicionesPCMAx = Nothing
                posKMaxima = -1
                ' Work is done only when the support has exactly one right catenary per cable
                ' counted in the general data.
                If apoyo1.CantidadDeCatenariasDER() = General.GetDatosGenerales().GetTotalCables Then
                    posicionesPC = apoyo1.GetPosPuntosCablesNivelMinimoSegunAbaniqueo(apoyo2)
                    posicionesPCMAx = apoyo1.GetPosPuntosCablesNivelMaximoSegunAbaniqueo(apoyo2)
                    If apoyo1.GetCatenariaDER(-2) IsNot Nothing Then
                        apoyo1.GetCatenariaDER(-2).SetEsPreferente(False)
                    End If
                    posFinal = posicionesPC(0)
                    ' Keeps the candidate with the smallest KMinima. For example, positions
                    ' {3,5,7} with values 1.2, 0.9 and 1.0 give posFinal 5. On ties the earlier
                    ' position wins.
                    For i = 1 To posicionesPC.Count - 1
                        If apoyo1.GetCatenariaDER(posicionesPC(i)).GetKMinima() < apoyo1.GetCatenariaDER(posFinal).GetKMinima() Then
                            posFinal = posicionesPC(i)
                        End If
                    Next
                    apoyo1.GetCatenariaDER(posFinal).SetEsPreferente(True)

                    ' Every non-null catenary is first flagged as K-minimum. Below, at most one
                    ' flag is switched off to single out the maximum-K catenary.
                    For Each uncatenaria In apoyo1.GetCatenariasDER()
                        If uncatenaria IsNot Nothing Then
                            uncatenaria.SetEsKMinima(True)
                        End If
                    Next

                    If apoyo1.CantidadDeCatenariasDER() > 1 Then
                        If posicionesPCMAx.Count = 1 Then
                            If Not apoyo1.GetCatenariaDER(posicionesPCMAx(0)).GetEsPreferente Then
                                posKMaxima = posicionesPCMAx(0)
                            End If
                        Else
                            ' The starting candidate must not be the preferred catenary, so the
                            ' second max-level position is used when the first one is preferred.
                            If Not apoyo1.GetCatenariaDER(posicionesPCMAx(0)).GetEsPreferente Then
                                posKMaxima = posicionesPCMAx(0)
                            Else
                                posKMaxima = posicionesPCMAx(1)
                            End If

                            For i = 1 To posicionesPCMAx.Count - 1
                                ' Moves to a later candidate only when its KMaxima is strictly
                                ' larger and it is not preferred, so ties keep the earlier one.
                                If apoyo1.GetCatenariaDER(posicionesPCMAx(i)).GetKMaxima() > apoyo1.GetCatenariaDER(posKMaxima).GetKMaxima() And Not apoyo1.GetCatenariaDER(posicionesPCMAx(i)).GetEsPreferente Then
                                    posKMaxima = posicionesPCMAx(i)
                                End If
                            Next
                        End If
                        ' posKMaxima stays -1 when the only max-level candidate is the preferred
                        ' catenary, and then no flag changes.
                        If posKMaxima <> -1 Then
                            apoyo1.GetCatenariaDER(posKMaxima).SetEsKMinima(False)
                        End If
                    End If
                    If actualizarDistMin Then
                        ActualizarDistMinCatenariaDerechaApoyo(posapoyo, True, representar)
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' An end support refreshes its single span by calling the later support with the earlier
        ''' one as argument. An intermediate support refreshes the span after it first, then the
        ''' span before it.
        ''' </summary>
        Friend Sub ActualizarAbaniqueoApoyo(posApoyo As Integer)
            If posApoyo = 0 Then
                General.GetListadoApoyos()(1).ActualizarAbaniqueoEnApoyoAnterior(General.GetListadoApoyos.First, True)
            ElseIf posApoyo = General.GetListadoApoyos().Count - 1 Then
                General.GetListadoApoyos.Last.ActualizarAbaniqueoEnApoyoAnterior(General.GetListadoApoyos(General.GetListadoApoyos().Count - 2), True)
            Else
                'Ocurre en apoyos intermedios.
                General.GetListadoApoyos(posApoyo + 1).ActualizarAbaniqueoEnApoyoAnterior(General.GetListadoApoyos(posApoyo), True)
                General.GetListadoApoyos(posApoyo).ActualizarAbaniqueoEnApoyoAnterior(General.GetListadoApoyos(posApoyo - 1), True)
            End If
        End Sub
        Friend Sub ActualizarAbaniqueoTodosApoyos()
            ' The loop starts at 1, so index 0 is never passed. The first span is still refreshed
            ' as the span before support 1.
            For i = 1 To General.GetListadoApoyos().Count - 1
                ActualizarAbaniqueoApoyo(i)
            Next
        End Sub
        Friend Sub ActualizarCatenariaPreferenteYKMaximaTodosApoyos(Optional calcularDistMin As Boolean = False, Optional representar As Boolean = False)
            Dim i As Integer

            For i = 0 To General.GetListadoApoyos().Count - 2
                ' Redrawing is turned off for each span and done once after the loop when
                ' representar is set.
                ActualizarCatenariaPreferenteYKMaximaEnApoyo(i, calcularDistMin, False)
            Next

            If representar Then
                GUI.Update()
            End If
        End Sub
#End Region

        ''' <summary>
        ''' A support without a comment entity is skipped. GUI.Update runs only when inmediato is
        ''' set, so callers can batch several drawings into one refresh.
        ''' </summary>
        Friend Sub DibujarComentarioApoyo(ByRef apoyo As CApoyo, Optional inmediato As Boolean = True)
            If apoyo.GetComentarioGUI() IsNot Nothing Then
                DibujarEntidad(apoyo.GetComentarioGUI, False)
                If inmediato Then GUI.Update()
            End If
        End Sub
    End Class

End Module
