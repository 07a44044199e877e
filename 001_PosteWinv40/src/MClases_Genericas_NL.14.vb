' Turns one load adjustment and one support into a list of RoturaAjuste entries, one for each
' cable point and span side that the adjustment targets. The adjustment's GetSeAplicaA value picks
' which sides count: previous, next, branch, the side chosen by the least- or most-tensioned
' helper, or previous plus next together. On special supports the conductor positions come from
' each point's GetCamposApoyoEspecial; on other supports they come from the point itself. Every
' candidate position is checked against the shared line conductor list in
' MConfiguracionEjecutable.General, and every entry carries the adjustment's GetValor1_Porcentaje
' unchanged.
Imports PosteWin_v4._0.MClases_Genericas

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral

        ''' <summary>
        ''' Walks every point in apoyo.GetVectorPuntosCable and adds an entry for each selected side
        ''' whose conductor position is non-negative and whose item in the line conductor list
        ''' reports EsConductor. Neither ByRef argument is reassigned or changed here. The result is
        ''' a new list, and it is empty when the support has no cable points, when no side passes
        ''' the check, or when GetSeAplicaA holds a value not handled by the Select Case.
        ''' </summary>
        Private Function CalcularIteraccionesRoturaAjusteConConductores(ByRef ajuste As CAjusteCargaEstructuraNL, ByRef apoyo As CApoyo) As List(Of RoturaAjuste)
            ' Entries are appended in cable-point order, and within one point in the order
            ' previous, next, branch, so callers receive them in that sequence.
            Dim lista As New List(Of RoturaAjuste)
            Dim cable As CPuntoCable

            ' Only one case runs per call, so a single adjustment never mixes two selection rules.
            Select Case ajuste.GetSeAplicaA
                Case ETipoSeAplicaAEnAjusteCarga.AnterioresConductores
                    ' Special supports keep their span positions in GetCamposApoyoEspecial rather
                    ' than on the point itself. Every case below repeats this split, so a new case
                    ' must read both sources.
                    If apoyo.EsApoyoEspecial Then
                        For Each cable In apoyo.GetVectorPuntosCable
                            ' AndAlso short-circuits, so a negative position is rejected before
                            ' ElementAtOrDefault is reached. The lookup therefore only runs with a
                            ' non-negative index, and the entry is added only if that list item
                            ' reports EsConductor.
                            If cable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorAnterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    Else
                        ' Same test as the special branch, but the previous-side position is read
                        ' directly from the cable point.
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetPosConductorAnterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorAnterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    End If

                ' Mirrors the previous-side case, using next-side positions and tagging entries
                ' VANO_POSTERIOR.
                Case ETipoSeAplicaAEnAjusteCarga.PosterioresConductores
                    If apoyo.EsApoyoEspecial Then
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetposConductorPosterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    Else
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetPosConductorPosterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorPosterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    End If

                ' Branch positions are only read on special supports. There is no Else here, so an
                ' ordinary support returns an empty list for this setting.
                Case ETipoSeAplicaAEnAjusteCarga.DerivacionConductores
                    If apoyo.EsApoyoEspecial Then
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    End If

                ' The helper is called once per point, with True on special supports. Its result
                ' picks the side: 1 gives previous, 2 gives next and 3 gives branch. Any other
                ' value adds nothing, so each point yields at most one entry.
                Case ETipoSeAplicaAEnAjusteCarga.MenosTensadoConductores
                    If apoyo.EsApoyoEspecial Then
                        For Each cable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(cable, True)
                                Case 1
                                    If cable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorAnterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                ' The next side is added only when the helper returned 2 and the
                                ' position passes the same conductor check.
                                Case 2
                                    If cable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetposConductorPosterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                Case 3
                                    If cable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))

                                    End If
                            End Select
                        Next
                    Else
                        ' On ordinary supports the helper is called with False, and only results 1
                        ' and 2 are handled. A result of 3, or any other value, adds nothing for
                        ' that point.
                        For Each cable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(cable, False)
                                Case 1
                                    If cable.GetPosConductorAnterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorAnterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                Case 2
                                    If cable.GetPosConductorPosterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorPosterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                            End Select
                        Next
                    End If

                ' Same structure as the least-tensioned case, but the side comes from
                ' ObtenerTenseMasTensadoEnPuntoCable. Each point still contributes at most one
                ' entry.
                Case ETipoSeAplicaAEnAjusteCarga.MasTensadoConductores
                    If apoyo.EsApoyoEspecial Then
                        For Each cable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(cable, True)
                                Case 1
                                    If cable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorAnterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                Case 2
                                    If cable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetposConductorPosterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                Case 3
                                    If cable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))

                                    End If
                            End Select
                        Next
                    Else
                        For Each cable In apoyo.GetVectorPuntosCable
                            ' Ordinary supports again handle only results 1 and 2, so no branch
                            ' entry can come from this path.
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(cable, False)
                                Case 1
                                    If cable.GetPosConductorAnterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorAnterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                                Case 2
                                    If cable.GetPosConductorPosterior >= 0 AndAlso _
                                       MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorPosterior).EsConductor Then

                                        lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                                    End If
                            End Select
                        Next
                    End If

                ' Unlike the helper-chosen cases, every qualifying side of a point is added, so
                ' one point can produce several entries.
                Case ETipoSeAplicaAEnAjusteCarga.AnterioresPosterioresConductores
                    If apoyo.EsApoyoEspecial Then
                        ' On special supports the branch side is checked as well. For example,
                        ' three points that each have valid previous and next conductor positions
                        ' and a branch position of -1 give six entries: previous then next for
                        ' point 1, then the same for point 2, then for point 3.
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorAnterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If

                            If cable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetposConductorPosterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                            End If

                            ' This third check runs independently of the two above, so a point
                            ' whose three sides all qualify adds three entries.
                            If cable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    Else
                        ' Ordinary supports add at most a previous and a next entry per point,
                        ' because branch positions are not read on this path.
                        For Each cable In apoyo.GetVectorPuntosCable
                            If cable.GetPosConductorAnterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorAnterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If

                            If cable.GetPosConductorPosterior >= 0 AndAlso _
                               MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cable.GetPosConductorPosterior).EsConductor Then

                                lista.Add(New RoturaAjuste(cable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                        Next
                    End If
            End Select
            ' The list is returned even when empty, and callers receive a new list on every call.
            Return lista
        End Function

    End Class

End Module
