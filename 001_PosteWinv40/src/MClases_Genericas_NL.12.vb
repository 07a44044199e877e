' Splits a load hypothesis of a support into one effort entry for each combination of broken
' cables, then reduces each entry by the loads of the cables broken in it.
' CalcularAjusteCargaRoturaHipotesis asks CalcularIteraccionesRoturaHipotesis for the
' combinations. That function builds them from the hypothesis' breakage adjustments and uses
' ExisteRoturaEnLista so a cable point and span appear only once per combination. The caller then
' clones the hypothesis' effort entry in every cable point so the combinations get consecutive
' slots, and CalcularRoturas writes the reductions into those slots. Slot order and combination
' order must match, because combination k is written to the entry k places after the original.
Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas
Partial Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral
#Region "Calcular AjustesCarga"

        ''' <summary>
        ''' Only acts when the hypothesis yields at least one breakage combination; otherwise the
        ''' support's effort lists are left untouched.
        ''' </summary>
        Private Sub CalcularAjusteCargaRoturaHipotesis(ByVal posZona As Integer, ByVal posHipotesis As Integer, ByRef apoyo As CApoyo)

            Dim hipotesis As CCargaEstructuraNL = parametrosCalculoNL.GetCargasSobreEstructurasNL(posZona)(posHipotesis)
            Dim listaCombinacionesAjustes As List(Of List(Of RoturaAjuste)) = CalcularIteraccionesRoturaHipotesis(hipotesis, apoyo)

            If (listaCombinacionesAjustes IsNot Nothing AndAlso listaCombinacionesAjustes.Count > 0) Then
                Dim denominadorZona As String = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL(posZona).getDenominacion
                Dim esfuerzoHipotesis As CEsfuerzosNL = Nothing
                Dim listaEsfuerzos As List(Of CEsfuerzosNL) = Nothing
                ' An Integer set to Nothing is 0, so if no entry in the search below matches
                ' posHipotesis, slot 0 is the one expanded.
                Dim posEsfuerzoHipOrigin As Integer = Nothing
                ' The index is searched only in the first cable point's list and then used for
                ' every cable point, so all cable points must keep their zone entries in the same
                ' order.
                For i As Integer = 0 To apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL().item(denominadorZona).count - 1
                    If (apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL().item(denominadorZona)(i).GetPosHipotesis = posHipotesis) Then
                        posEsfuerzoHipOrigin = i
                        Exit For
                    End If
                Next
                Dim puntoCable As CPuntoCable
                For Each puntoCable In apoyo.GetVectorPuntosCable
                    listaEsfuerzos = puntoCable.GetEsfuerzosNL().item(denominadorZona)
                    ' Combination 1 reuses the original entry, so only Count - 1 clones are added.
                    ' For example, with 3 combinations and the original "H" at index 4, the result
                    ' is 4 "H - 1", 5 "H - 2", 6 "H - 3".
                    For i = 1 To listaCombinacionesAjustes.Count - 1
                        ' Each clone is inserted after the original, so the original stays at
                        ' posEsfuerzoHipOrigin and every clone copies its unreduced values.
                        esfuerzoHipotesis = listaEsfuerzos.Item(posEsfuerzoHipOrigin).Clonar
                        esfuerzoHipotesis.SetNombreHipotesis(esfuerzoHipotesis.GetNombreHipotesis + " - " + CStr(i + 1))
                        listaEsfuerzos.Insert(posEsfuerzoHipOrigin + i, esfuerzoHipotesis)
                    Next
                    ' The original is renamed only after cloning, so the clones' names don't carry
                    ' the " - 1" suffix.
                    listaEsfuerzos.Item(posEsfuerzoHipOrigin).SetNombreHipotesis(listaEsfuerzos.Item(posEsfuerzoHipOrigin).GetNombreHipotesis + " - 1")
                Next
                ' calculo de la carga de rotura
                CalcularRoturas(denominadorZona, apoyo, listaCombinacionesAjustes, posEsfuerzoHipOrigin)
            End If
        End Sub

#Region "Rotura"

        ''' <summary>
        ''' Returns Nothing when the hypothesis has no load adjustments or none of them produces
        ''' candidates. Otherwise it returns the product of the combinations of every breakage
        ''' adjustment, each inner list being the breaks applied together in one resulting entry.
        ''' </summary>
        Private Function CalcularIteraccionesRoturaHipotesis(ByRef hipotesis As CCargaEstructuraNL, ByRef apoyo As CApoyo) As List(Of List(Of RoturaAjuste))
            Dim listaCombinacionesAjustes As List(Of List(Of RoturaAjuste)) = Nothing
            If (hipotesis.GetSeAjustanCargas) Then
                Dim listaRoturaAjuste As List(Of RoturaAjuste) = Nothing
                Dim listaRoturaNueva As List(Of RoturaAjuste) = Nothing
                For Each ajuste As CAjusteCargaEstructuraNL In hipotesis.GetAjustesCargas
                    ' Reset on each pass so that an adjustment that is not a conductor breakage,
                    ' or an unmatched cable type, adds nothing and leaves the earlier combinations
                    ' as they are.
                    listaRoturaAjuste = Nothing
                    If (ajuste.GetTipo = ETipoEnAjusteCarga.ROTURA_CONDUCTOR) Then
                        Select Case ajuste.GetTipoDeCable

                            Case ETipoDeCable.CABLE_ESPECIFICADO
                                listaRoturaAjuste = CalcularIteraccionesRoturaAjusteConCableEspecifico(ajuste, apoyo)
                            Case ETipoDeCable.CONDUCTOR
                                listaRoturaAjuste = CalcularIteraccionesRoturaAjusteConConductores(ajuste, apoyo)
                            Case ETipoDeCable.HILO_TIERRA
                                listaRoturaAjuste = CalcularIteraccionesRoturaAjusteConHilosTierras(ajuste, apoyo)
                            Case ETipoDeCable.TODOS
                                listaRoturaAjuste = CalcularIteraccionesRoturaAjusteConTodos(ajuste, apoyo)

                        End Select
                    End If

                    If (listaRoturaAjuste IsNot Nothing AndAlso listaRoturaAjuste.Count > 0) Then
                        Dim listaCombinacionesNuevas As List(Of List(Of RoturaAjuste)) = New List(Of List(Of RoturaAjuste))
                        ' The quantity selects the size of each combination: 1 gives single
                        ' breaks, 2 gives every unordered pair and 3 every unordered triple. Any
                        ' other value leaves the new list empty.
                        Select Case ajuste.GetValor2_Cantidad - 1
                            Case 0
                                For Each rotura In listaRoturaAjuste
                                    listaRoturaNueva = New List(Of RoturaAjuste)
                                    listaRoturaNueva.Add(rotura)
                                    listaCombinacionesNuevas.Add(listaRoturaNueva)
                                Next
                            Case 1
                                ' Every pair is taken once with comb1 < comb2. For example, 4
                                ' candidates give 6 pairs.
                                For comb1 = 0 To listaRoturaAjuste.Count - 2
                                    For comb2 = comb1 + 1 To listaRoturaAjuste.Count - 1
                                        listaRoturaNueva = New List(Of RoturaAjuste)
                                        listaRoturaNueva.Add(listaRoturaAjuste(comb1))
                                        listaRoturaNueva.Add(listaRoturaAjuste(comb2))
                                        listaCombinacionesNuevas.Add(listaRoturaNueva)
                                    Next
                                Next
                            Case 2
                                ' If there are fewer candidates than the quantity, these loops
                                ' don't run and the new list stays empty. That makes the product
                                ' below empty too.
                                For comb1 = 0 To listaRoturaAjuste.Count - 3
                                    For comb2 = comb1 + 1 To listaRoturaAjuste.Count - 2
                                        For comb3 = comb2 + 1 To listaRoturaAjuste.Count - 1
                                            listaRoturaNueva = New List(Of RoturaAjuste)
                                            listaRoturaNueva.Add(listaRoturaAjuste(comb1))
                                            listaRoturaNueva.Add(listaRoturaAjuste(comb2))
                                            listaRoturaNueva.Add(listaRoturaAjuste(comb3))
                                            listaCombinacionesNuevas.Add(listaRoturaNueva)
                                        Next
                                    Next
                                Next
                        End Select
                        ' The first adjustment that gives candidates starts the list. Each later
                        ' one is combined with it.
                        If (listaCombinacionesAjustes Is Nothing) Then
                            listaCombinacionesAjustes = listaCombinacionesNuevas
                        Else
                            ' combianmos todos los posibles casos
                            Dim listaCombinacionesAnteriores As List(Of List(Of RoturaAjuste)) = listaCombinacionesAjustes
                            ' Every earlier combination is joined with every new one, so the count
                            ' multiplies: 2 earlier and 6 new give 12 combinations.
                            listaCombinacionesAjustes = New List(Of List(Of RoturaAjuste))
                            For i = 0 To listaCombinacionesAnteriores.Count - 1
                                For j = 0 To listaCombinacionesNuevas.Count - 1
                                    listaRoturaNueva = New List(Of RoturaAjuste)
                                    For Each rot In listaCombinacionesAnteriores.Item(i)
                                        ' Duplicates are skipped, so when both sides contain the
                                        ' same cable point and span, the earlier entry (with its
                                        ' porcentaje) is kept.
                                        If (Not (ExisteRoturaEnLista(listaRoturaNueva, rot))) Then
                                            listaRoturaNueva.Add(rot)
                                        End If
                                    Next
                                    For Each rot In listaCombinacionesNuevas.Item(j)
                                        If (Not (ExisteRoturaEnLista(listaRoturaNueva, rot))) Then
                                            listaRoturaNueva.Add(rot)
                                        End If
                                    Next
                                    listaCombinacionesAjustes.Add(listaRoturaNueva)
                                Next
                            Next
                        End If
                    End If
                Next
            End If
            Return listaCombinacionesAjustes
        End Function

        ''' <summary>
        ''' Two breaks count as the same when their span type is equal and they refer to the same
        ''' cable point object, not just an equal one.
        ''' </summary>
        Private Function ExisteRoturaEnLista(ByRef listaRoturas As List(Of RoturaAjuste), ByRef roturaAComparar As RoturaAjuste) As Boolean
            For Each rot In listaRoturas
                If (rot.tipoVano = roturaAComparar.tipoVano AndAlso rot.puntoCable Is roturaAComparar.puntoCable) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Applies combination k to entry posEsfuerzoBaseIni + k of each broken cable point, which
        ''' are the slots prepared by CalcularAjusteCargaRoturaHipotesis. Cable points not broken in
        ''' a combination keep the values copied from the original.
        ''' </summary>
        Private Sub CalcularRoturas(ByVal denomZona As String, ByRef apoyo As CApoyo, ByRef listaCombinacionesAjustes As List(Of List(Of RoturaAjuste)), ByVal posEsfuerzoBaseIni As Integer)
            Dim longitudFija As Double
            Dim transversalFija As Double
            Dim verticalFija As Double
            Dim puntoCable As CPuntoCable
            For Each listaRotura As List(Of RoturaAjuste) In listaCombinacionesAjustes
                Dim esfuerzoAjuste As CEsfuerzosNL
                For Each rotura As RoturaAjuste In listaRotura
                    puntoCable = rotura.puntoCable
                    ' Reset for each break, so the loads of one broken span never carry over to
                    ' the next.
                    longitudFija = 0
                    transversalFija = 0
                    verticalFija = 0
                    ' calculamos las fijas de la iteracion con ajuste
                    Select Case rotura.tipoVano
                        ' Each fixed load is the calculated load of the chosen major span plus its
                        ' increment. A span type not listed here leaves all three at zero, and the
                        ' entry is left unchanged.
                        Case ETiposVanosPuntosCables.MAYOR_ANTERIOR
                            longitudFija += puntoCable.GetCargasLTVCalculo.cargaLongitudinalMayAnterior + puntoCable.GetIncrementosCalculo.incrementoCargaLongitudinalAnterior
                            transversalFija += puntoCable.GetCargasLTVCalculo.cargaTransversalMayAnterior + puntoCable.GetIncrementosCalculo.incrementoCargaTransversalAnterior
                            verticalFija += puntoCable.GetCargasLTVCalculo.cargaVerticalMayAnterior + puntoCable.GetIncrementosCalculo.incrementoCargaVerticalAnterior
                        Case ETiposVanosPuntosCables.MAYOR_POSTERIOR
                            longitudFija += puntoCable.GetCargasLTVCalculo.cargaLongitudinalMayPosterior + puntoCable.GetIncrementosCalculo.incrementoCargaLongitudinalPosterior
                            transversalFija += puntoCable.GetCargasLTVCalculo.cargaTransversalMayPosterior + puntoCable.GetIncrementosCalculo.incrementoCargaTransversalPosterior
                            verticalFija += puntoCable.GetCargasLTVCalculo.cargaVerticalMayPosterior + puntoCable.GetIncrementosCalculo.incrementoCargaVerticalPosterior
                        Case ETiposVanosPuntosCables.MAYOR_DERIVACION
                            longitudFija += puntoCable.GetCargasLTVCalculo.cargaLongitudinalMayDerivacion + puntoCable.GetIncrementosCalculo.incrementoCargaLongitudinalDerivacion
                            transversalFija += puntoCable.GetCargasLTVCalculo.cargaTransversalMayDerivacion + puntoCable.GetIncrementosCalculo.incrementoCargaTransversalDerivacion
                            verticalFija += puntoCable.GetCargasLTVCalculo.cargaVerticalMayDerivacion + puntoCable.GetIncrementosCalculo.incrementoCargaVerticalDerivacion
                    End Select
                    ' Reads the slot for the current combination in this cable point's list for
                    ' the zone.
                    esfuerzoAjuste = CType(puntoCable.GetEsfuerzosNL().item(denomZona), List(Of CEsfuerzosNL)).Item(posEsfuerzoBaseIni)
                    ' The porcentaje multiplies the fixed load directly. For example, an effort of
                    ' 300, a load of 100 plus an increment of 20 and a porcentaje of 0.5 give 300
                    ' - 0.5 * 120 = 240.
                    esfuerzoAjuste.SetEsfuerzoLongitudinal(esfuerzoAjuste.GetEsfuerzoLongitudinal - rotura.porcentaje * longitudFija)
                    esfuerzoAjuste.SetEsfuerzoTransversal(esfuerzoAjuste.GetEsfuerzoTransversal - rotura.porcentaje * transversalFija)
                    esfuerzoAjuste.SetEsfuerzoVertical(esfuerzoAjuste.GetEsfuerzoVertical - rotura.porcentaje * verticalFija)
                Next
                ' posEsfuerzoBaseIni is passed ByVal, so moving to the next slot here doesn't
                ' change the caller's index.
                posEsfuerzoBaseIni += 1
            Next
        End Sub
#End Region 'Rotura
#End Region 'Calcular AjustesCarga
    End Class

End Module
