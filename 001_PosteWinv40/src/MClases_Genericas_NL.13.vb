' Collects the RoturaAjuste entries that one load adjustment produces on one support, keeping only
' the cable points whose conductor is the adjustment's own cable. For each cable point, the code
' reads the conductor index stored for a span side (previous, next or branch) and looks it up in
' the shared line conductor list from MConfiguracionEjecutable.General. An entry is added only
' when that list element is the same object as the adjustment's cable. The adjustment's "applies
' to" setting decides which span sides are checked. For the least- and most-tensioned settings,
' the side is chosen per point by ObtenerTenseMenosTensadoEnPuntoCable or
' ObtenerTenseMasTensadoEnPuntoCable. Every entry carries the adjustment's GetValor1_Porcentaje
' value unchanged.
Option Compare Text

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits MClases_Genericas.CGeneral

        ''' <summary>
        ''' Returns a new list on every call, which may be empty. Neither ByRef argument is
        ''' reassigned here, so callers see no change to their variables. The order of entries
        ''' follows the order of apoyo.GetVectorPuntosCable, and within a point the order is
        ''' previous, next, branch.
        ''' </summary>
        Private Function CalcularIteraccionesRoturaAjusteConCableEspecifico(ByRef ajuste As CAjusteCargaEstructuraNL, ByRef apoyo As CApoyo) As List(Of RoturaAjuste)
            Dim vectorRotura As New List(Of RoturaAjuste)

            Dim cable As CConductorNL
            ' The cable is read once and later compared with Is, which is reference identity: a
            ' different conductor object with the same data does not match.
            cable = ajuste.Getcable()

            ' Any setting not listed below falls through every Case and returns an empty list.
            Select Case ajuste.GetSeAplicaA()
                Case ETipoSeAplicaAEnAjusteCarga.VanoAnterior

                    ' On special supports the conductor indexes are read from the point's
                    ' GetCamposApoyoEspecial fields. Ordinary supports use the point's own
                    ' getters, so each case has two parallel loops.
                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            ' A negative index means no conductor on that span, so the point is
                            ' skipped before the lookup. ElementAtOrDefault returns Nothing for an
                            ' index past the end of the list instead of throwing, so that point
                            ' does not match a set cable either.
                            If punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorAnterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If

                        Next
                    Else
                        ' Same test as the special branch above, but using the index stored
                        ' directly on the point.
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If punto.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorAnterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If

                Case ETipoSeAplicaAEnAjusteCarga.VanoSiguiente

                    ' Same pattern as the previous-span case, checking the next span and tagging
                    ' entries VANO_POSTERIOR.
                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetposConductorPosterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If punto.GetPosConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorPosterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If

                ' The branch span is checked only on special supports. With this setting, an
                ' ordinary support produces no entries.
                Case ETipoSeAplicaAEnAjusteCarga.VanoDerivada

                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If

                ' Only one span per point is considered: the one the helper reports as least
                ' tensioned. For example, if the helper returns VANO_POSTERIOR and the point's
                ' next-span conductor is the cable, one VANO_POSTERIOR entry is added. If instead
                ' only the previous span carries the cable, that point adds nothing.
                Case ETipoSeAplicaAEnAjusteCarga.MenosTensadoVanoAnteriorVanoSiguiente

                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            ' True is passed for special supports, and here the branch span is
                            ' also handled as a possible result. Any other value the helper
                            ' returns is ignored by this Select.
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(punto, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorAnterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If

                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetposConductorPosterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select


                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            ' False is passed for ordinary supports, and only the previous and
                            ' next spans are handled. A VANO_DERIVACION or other result from the
                            ' helper leaves the point without an entry.
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(punto, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If punto.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorAnterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If

                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If punto.GetPosConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorPosterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select


                        Next
                    End If


                ' Mirrors the least-tensioned case above, but picks the side with
                ' ObtenerTenseMasTensadoEnPuntoCable.
                Case ETipoSeAplicaAEnAjusteCarga.MasTensadoVanoAnteriorVanoSiguiente

                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            ' As in the least-tensioned special branch, the returned side decides
                            ' which stored index is checked against the cable.
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(punto, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorAnterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If

                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetposConductorPosterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If

                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select


                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            ' Only the previous and next spans are handled for ordinary supports,
                            ' so any other result the helper returns adds nothing.
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(punto, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If punto.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorAnterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If

                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If punto.GetPosConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorPosterior) Is cable Then
                                        vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select

                        Next

                    End If
                ' Here every span side is tested independently, not just one. A point can
                ' therefore add several entries: up to three on a special support and up to two on
                ' an ordinary one. For example, a special point whose previous and next indexes
                ' both resolve to the cable adds a VANO_ANTERIOR and a VANO_POSTERIOR entry, both
                ' with the same percentage.
                Case ETipoSeAplicaAEnAjusteCarga.PorConductorTramo
                    If apoyo.EsApoyoEspecial Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable

                            If punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorAnterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                            If punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetposConductorPosterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                            ' The branch index is checked only in the special-support loop,
                            ' matching the VanoDerivada case.
                            If punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))

                            End If

                        Next
                    Else
                        ' Ordinary points are checked on the previous and next spans only; no
                        ' branch index is read for them.
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If punto.GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorAnterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))

                            End If
                            If punto.GetPosConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(punto.GetPosConductorPosterior) Is cable Then
                                vectorRotura.Add(New RoturaAjuste(punto, MClases_Genericas_NL.ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If

                        Next
                    End If
            End Select


            ' The list is returned as built, with no deduplication or sorting.
            Return vectorRotura
        End Function

    End Class
End Module
