' Fills a properties form for one conductor of the line from two sources: the conductor object
' conductorEnLinea, which supplies its names, cable count, cable function and its own condition
' values, and the global calculation parameters in MConfiguracionEjecutable.General, which supply
' the limiting tension condition lists for each elevation zone. CargarCampos first copies the
' plain fields, then makes a fixed grid of twenty RellenarCampo calls, five condition slots for
' each of the zones A, B, C and U. Each call gets the label, text box and second label of one
' cell, the configured condition for that zone and slot, the slot index, the zone's ZONAS_COTA
' entry, the matching cell of matrizEnPorcentaje and the conductor's value for that slot.
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MClases_Genericas

Partial Public Class FPropiedadesConductorSeleccionado
    Inherits Form

    ''' <summary>
    ''' Reads everything fresh on each call, so calling it again overwrites the name, cable count
    ''' and function fields with the conductor's current data, discarding anything typed into them.
    ''' </summary>
    Private Sub CargarCampos()

        TBNombre.Text = conductorEnLinea.GetNombre
        TBNombreUNE.Text = conductorEnLinea.GetNombreUNE
        TBNumCablesLinea.Text = conductorEnLinea.GetNumCables
        ' Setting SelectedIndex raises SelectedIndexChanged, and an index outside the item range
        ' throws, so the conductor's index must follow the order of the items in CBFuncionCable;
        ' -1 clears the selection.
        CBFuncionCable.SelectedIndex = conductorEnLinea.GetIndexFuncionCable
        ' Assigned after the combo box, so any handler fired by the SelectedIndex change above
        ' still sees the previous funcionCable_OLD; this copy of the loaded index stays apart from
        ' the combo box, whose selection the user can change afterwards.
        funcionCable_OLD = conductorEnLinea.GetIndexFuncionCable

#Region "ZONAS DE COTA"
        ' ZONA A
        RellenarCampo(LZonaACond1, TBZonaACond1, LZonaACond1_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA(0),
                                       0, ZONAS_COTA(0),
                                        matrizEnPorcentaje(0, 0), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(0))
        ' Slot index 1 appears three times, in the configured list, as the explicit argument and
        ' as the column of matrizEnPorcentaje, and all three must agree with controls ending in 2,
        ' because control names count from 1 and indices from 0.
        RellenarCampo(LZonaACond2, TBZonaACond2, LZonaACond2_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA(1),
                                        1, ZONAS_COTA(0),
                                        matrizEnPorcentaje(0, 1), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(1))
        RellenarCampo(LZonaACond3, TBZonaACond3, LZonaACond3_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA(2),
                                        2, ZONAS_COTA(0),
                                        matrizEnPorcentaje(0, 2), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(2))
        RellenarCampo(LZonaACond4, TBZonaACond4, LZonaACond4_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA(3),
                                        3, ZONAS_COTA(0),
                                        matrizEnPorcentaje(0, 3), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(3))
        ' Last slot of zone A; the zone A condition lists are read at indices 0 to 4 and so need
        ' at least five entries each.
        RellenarCampo(LZonaACond5, TBZonaACond5, LZonaACond5_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA(4),
                                        4, ZONAS_COTA(0),
                                        matrizEnPorcentaje(0, 4), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(4))

        ' ZONA B
        RellenarCampo(LZonaBCond1, TBZonaBCond1, LZonaBCond1_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB(0),
                                        0, ZONAS_COTA(1),
                                        matrizEnPorcentaje(1, 0), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(0))
        ' Zone B repeats the pattern with row 1 of matrizEnPorcentaje, ZONAS_COTA(1) and the zone
        ' B getters; pairing a zone B control with a zone A getter would show one zone's
        ' configuration beside another zone's values.
        RellenarCampo(LZonaBCond2, TBZonaBCond2, LZonaBCond2_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB(1),
                                        1, ZONAS_COTA(1),
                                        matrizEnPorcentaje(1, 1), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(1))
        RellenarCampo(LZonaBCond3, TBZonaBCond3, LZonaBCond3_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB(2),
                                        2, ZONAS_COTA(1),
                                        matrizEnPorcentaje(1, 2), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(2))
        RellenarCampo(LZonaBCond4, TBZonaBCond4, LZonaBCond4_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB(3),
                                        3, ZONAS_COTA(1),
                                        matrizEnPorcentaje(1, 3), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(3))
        ' Fifth slot of zone B, cell (1, 4) of matrizEnPorcentaje.
        RellenarCampo(LZonaBCond5, TBZonaBCond5, LZonaBCond5_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB(4),
                                        4, ZONAS_COTA(1),
                                        matrizEnPorcentaje(1, 4), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(4))

        ' ZONA C
        RellenarCampo(LZonaCCond1, TBZonaCCond1, LZonaCCond1_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC(0),
                                        0, ZONAS_COTA(2),
                                        matrizEnPorcentaje(2, 0), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(0))
        ' Zone C takes row 2 of matrizEnPorcentaje and ZONAS_COTA(2); this is its second slot,
        ' cell (2, 1).
        RellenarCampo(LZonaCCond2, TBZonaCCond2, LZonaCCond2_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC(1),
                                        1, ZONAS_COTA(2),
                                        matrizEnPorcentaje(2, 1), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(1))
        RellenarCampo(LZonaCCond3, TBZonaCCond3, LZonaCCond3_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC(2),
                                        2, ZONAS_COTA(2),
                                        matrizEnPorcentaje(2, 2), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(2))
        RellenarCampo(LZonaCCond4, TBZonaCCond4, LZonaCCond4_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC(3),
                                        3, ZONAS_COTA(2),
                                        matrizEnPorcentaje(2, 3), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(3))
        ' Fifth slot of zone C, cell (2, 4).
        RellenarCampo(LZonaCCond5, TBZonaCCond5, LZonaCCond5_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC(4),
                                        4, ZONAS_COTA(2),
                                        matrizEnPorcentaje(2, 4), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(4))

        ' ZONA U
        RellenarCampo(LZonaUCond1, TBZonaUcond1, LZonaUCond1_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU(0),
                                        0, ZONAS_COTA(3),
                                        matrizEnPorcentaje(3, 0), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(0))
        ' Zone U is the fourth zone and takes row 3 and ZONAS_COTA(3), so ZONAS_COTA needs at
        ' least four entries and matrizEnPorcentaje at least four rows of five columns.
        RellenarCampo(LZonaUCond2, TBZonaUcond2, LZonaUCond2_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU(1),
                                        1, ZONAS_COTA(3),
                                        matrizEnPorcentaje(3, 1), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(1))
        RellenarCampo(LZonaUCond3, TBZonaUcond3, LZonaUCond3_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU(2),
                                        2, ZONAS_COTA(3),
                                        matrizEnPorcentaje(3, 2), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(2))
        RellenarCampo(LZonaUCond4, TBZonaUcond4, LZonaUCond4_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU(3),
                                        3, ZONAS_COTA(3),
                                        matrizEnPorcentaje(3, 3), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(3))
        ' Final cell of the grid, matrizEnPorcentaje(3, 4); because the grid is written out call
        ' by call rather than looped, another zone or condition slot needs its own controls and
        ' its own RellenarCampo call here.
        RellenarCampo(LZonaUCond5, TBZonaUcond5, LZonaUCond5_, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU(4),
                                        4, ZONAS_COTA(3),
                                        matrizEnPorcentaje(3, 4), conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(4))
#End Region

    End Sub

End Class
