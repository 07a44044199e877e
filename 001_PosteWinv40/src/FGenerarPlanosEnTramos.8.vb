' Draws the guitarra (the data band under the profile) by canton. For each span it writes the span
' number, length and height difference. When a canton ends it adds a summary: canton number,
' minimum K, support range and the distinct conductors. It can also build a block table of tension
' and sag for each condition and conductor. An X shift grows at each interior angle support and
' applies to everything drawn after it, so supports must be walked in index order, and kilometre
' marks are added last.
Option Compare Text

Imports PosteWin_v4._0.FGenerarPlanos

Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every row is placed at a fixed distance below puntoBase.GetY(): 130 to 165 for span and
    ''' canton rows, 35 to 40 for kilometre marks. puntoBase is passed ByRef but is only read. With
    ''' no supports, no canton data is drawn and the kilometre pass has zero iterations.
    ''' </summary>
    Private Sub RellenarGuitarraYDatosConductores(ByRef puntoBase As MClases_Genericas.CPunto)

        Dim apoyo As MClases_Genericas.CApoyo = Nothing
        Dim condicion As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
        ' Created once per call and passed to every NL tension calculation, so the same instance
        ' is shared across all conductors, conditions and spans drawn here.
        Dim condicionMasDesfavorable As New MClases_Genericas_NL.CondicionMasDesfavorable
        Dim condicionFlechaNL As MClases_Genericas_NL.CCondicionFlechaNL = Nothing
        Dim otroConductor As Object = Nothing
        Dim nombres As String = ""
        Dim auxVanoTotal As Double
        Dim auxTense As Double
        Dim auxSC As Double
        Dim auxfuerzaAscendente As Double
        Dim auxAlturaBanderaDenomimacion As Double
        Dim auxPosicionX As Double
        Dim numRegsTmp As Integer
        Dim i As Integer, k As Integer
        ' Running X shift added to span texts, canton texts and support data. It starts at 0, is
        ' never reset between cantons and only grows, by DESP_X_APOYO_ANG_PLANO_GEN at each
        ' interior angle support.
        Dim desplazamientoXPuntoBase As Double
        Dim posicionMarcador As New MClases_Genericas.CPunto
        ' numFilas later holds a block handle, not a row count. numColumnas is the table width in
        ' 23-unit columns and is later reused as the loop counter over those columns.
        Dim numFilas As Integer, numColumnas As Integer
        Dim nConductores As Integer
        Dim catenaria As MClases_Genericas.CCatenaria
        ' Distinct conductors of the current canton in order of first appearance, rebuilt for
        ' every canton. Index 0 feeds the first table column group and each later index feeds one
        ' further group.
        Dim auxListadoConductoresNuevo() As Object
        Dim puntosCable() As MClases_Genericas.CPuntoCable = Nothing

        '+++Texto en guitarra
        Dim posX As Double
        Dim posXCanton As Double
        Dim canton As Object

        '++++Pintar la guitarra
        ActualizarProgreso(MMensajes.PASOS_GENERANDO_PLANOS_EN_TRAMOS(11), 95)
        ' Item 0 of the support list opens the band and every canton index points into this list,
        ' so at least one support is required.
        If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then 'Habra apoyos?
            ' Opening vertical separator at the first support, spanning the canton rows 145 to 165
            ' below the base. No shift is added because none has accumulated yet.
            PlanoGUI.AddLine(MConfiguracionEjecutable.General.GetListadoApoyos().Item(0).GetPrimerNodo.GetX(), _
                                            puntoBase.GetY() - 145, _
                                            0, _
                                            MConfiguracionEjecutable.General.GetListadoApoyos().Item(0).GetPrimerNodo.GetX(), _
                                            puntoBase.GetY() - 165, _
                                            0)
            ' Picks the NL canton list in NL mode and the ordinary list otherwise. canton is
            ' declared As Object, so GetIndexApoyoInicial, GetIndexApoyoFinal and
            ' GetVanoRegulacion are late-bound and must exist on both canton types.
            For Each canton In If(MConfiguracionEjecutable.General.EsModoNL(), _
                                   MConfiguracionEjecutable.General.GetListadoCantonesNL(), _
                                   MConfiguracionEjecutable.General.GetListadoCantones())
                ' Conductors are taken from the cable points of the canton's final support. Each
                ' point's GetPosConductorAnterior indexes the line's conductor list, and point 0
                ' must exist because it seeds the list.
                puntosCable = MConfiguracionEjecutable.General.GetListadoApoyos().Item(canton.GetIndexApoyoFinal()).GetVectorPuntosCable()
                ReDim auxListadoConductoresNuevo(0)
                auxListadoConductoresNuevo(0) = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(puntosCable(0).GetPosConductorAnterior())
                For i = 1 To puntosCable.Count - 1
                    otroConductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(puntosCable(i).GetPosConductorAnterior())
                    ' Array.IndexOf compares with Equals, so points that resolve to the same
                    ' conductor entry collapse to one. For example, points mapping to A, B, A
                    ' yield the list A, B.
                    If Array.IndexOf(auxListadoConductoresNuevo, otroConductor) < 0 Then   'En el cable entre 2 apoyos solo se cuenta 1 vez el conductor
                        ' ReDim Preserve grows the array by one slot and keeps the earlier
                        ' entries; the new conductor goes into that last slot.
                        ReDim Preserve auxListadoConductoresNuevo(auxListadoConductoresNuevo.Length)
                        auxListadoConductoresNuevo(auxListadoConductoresNuevo.Length - 1) = otroConductor
                    End If
                Next
                ' apoyo is Nothing only for the first canton, so every later canton skips its
                ' start index. For consecutive cantons 0–4 and 4–9, k runs 0..4 and then 5..9, so
                ' the shared support 4 is drawn once.
                For k = (canton.GetIndexApoyoInicial() + (If(apoyo Is Nothing, 0, 1))) To canton.GetIndexApoyoFinal()
                    apoyo = MConfiguracionEjecutable.General.GetListadoApoyos().Item(k)
                    ' Support 0 has no predecessor, so its span is 0. Otherwise the span is the
                    ' difference of the two distances from the origin, e.g. 350.0 − 220.0 = 130.0.
                    If k = 0 Then
                        auxVanoTotal = 0
                    Else
                        auxVanoTotal = apoyo.GetDistanciaOrigen() - MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDistanciaOrigen()
                    End If
                    ' Support data is drawn with the angle flag False at the shift accumulated so
                    ' far. Any angle shift belonging to this support is applied only after its
                    ' span texts have been placed.
                    DibujarDatosApoyoEnGuitarra(k, puntoBase, auxVanoTotal, False, desplazamientoXPuntoBase)
                    With apoyo
                        ' Span and table output happens only when the support returns a left
                        ' catenary for -2. The code below reads support k - 1, so this branch
                        ' relies on k being at least 1.
                        If (Not (.GetCatenariaIZQ(-2)) Is Nothing) Then ' >> Dibujar Largo del Canton
                            catenaria = .GetCatenariaIZQ(-2)
                            ' The span label is centred on the catenary's horizontal extent plus
                            ' the current shift. For example, XMinIZQ 100 and XMaxDER 300 with a
                            ' shift of 20 give posX 220.
                            posX = (catenaria.GetXMaxDER.GetX + catenaria.GetXMinIZQ.GetX) / 2 + desplazamientoXPuntoBase
                            ' Span rows sit 5 units apart at 130, 135 and 140 below the base, and
                            ' each text is lowered a further 1.3. In NL mode the span number is
                            ' followed by the denomination of the catenary's zone in parentheses.
                            PlanoGUI.AddMText($"Nº {k}" & _
                                                If(MConfiguracionEjecutable.General.EsModoNL(), _
                                                    " (" & (MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL(catenaria.GetIndexZona).GetDenominacion()) & ")", _
                                                    ""), _
                                                    0, _
                                                    posX, _
                                                    puntoBase.GetY() - 130 - 1.3, _
                                                    0, _
                                                    7, _
                                                    0)
                            ' Span length as reported by the catenary, rounded to 2 decimals; the
                            ' rounded Double is passed directly as the text.
                            PlanoGUI.AddMText(System.Math.Round(catenaria.GetVano(), 2), _
                                                0, _
                                                posX, _
                                                puntoBase.GetY() - 135 - 1.3, _
                                                0, _
                                                7, _
                                                0)
                            ' Height difference of the span, rounded to 2 decimals, on the third
                            ' span row.
                            PlanoGUI.AddMText(System.Math.Round(catenaria.GetDesnivel(), 2), _
                                                0, _
                                                posX, _
                                                 puntoBase.GetY() - 140 - 1.3, _
                                                0, _
                                                7, _
                                                0)
                            ' The canton summary and closing line are written only when k reaches
                            ' the canton's final support. If that support has no left catenary,
                            ' the summary is not drawn.
                            If (k = canton.GetIndexApoyoFinal()) Then
                                ' Centre of the canton, taken as the midpoint of its first and
                                ' last support nodes plus the shift current at the final support.
                                ' For example, X 0 and 800 with a shift of 20 give 420.
                                posXCanton = (MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoInicial()).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoFinal()).GetPrimerNodo.GetX) / 2 + desplazamientoXPuntoBase
                                ' The canton number is shown as GetPosicionCanton() + 1, so
                                ' position 0 prints Nº 1.
                                PlanoGUI.AddMText($"Nº {catenaria.GetPosicionCanton() + 1}", _
                                                    0, _
                                                    posXCanton, _
                                                    puntoBase.GetY() - 145 - 1.3, _
                                                    0, _
                                                    7, _
                                                    0)
                                ' Minimum K of the catenary of the canton's final span, rounded to
                                ' a whole number.
                                PlanoGUI.AddMText($"K= {System.Math.Round(catenaria.GetKMinima(), 0)}", _
                                                    0, _
                                                    posXCanton, _
                                                    puntoBase.GetY() - 150 - 1.3, _
                                                    0, _
                                                    7, _
                                                    0)
                                ' Support range of the canton by denomination, initial then final,
                                ' on the row 155 below the base.
                                PlanoGUI.AddMText($"Nº {MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoInicial()).GetDenominacion()} - Nº {MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoFinal()).GetDenominacion()}", _
                                                    0, _
                                                    posXCanton, _
                                                    puntoBase.GetY() - 155 - 1.3, _
                                                    0, _
                                                    7, _
                                                    0)
                                ' Conductor labels are joined as "name (reference)" separated by "
                                ' - ". For example, A (1) and B (2) give "A (1) - B (2)". The list
                                ' has at least one entry because point 0 always seeds it.
                                nombres = auxListadoConductoresNuevo(0).GetNombre() & " (" & auxListadoConductoresNuevo(0).GetNumeroReferencia & ")"
                                For j As Integer = 1 To (auxListadoConductoresNuevo.Count - 1)
                                    otroConductor = auxListadoConductoresNuevo(j)
                                    nombres &= " - " & otroConductor.GetNombre & " (" & otroConductor.GetNumeroReferencia & ")"
                                Next
                                PlanoGUI.AddMText(nombres, _
                                                    0, _
                                                    posXCanton, _
                                                    puntoBase.GetY() - 160 - 1.3, _
                                                    0, _
                                                    7, _
                                                    0)
                                ' >> Linea vertical del final
                                PlanoGUI.AddLine(apoyo.GetPrimerNodo().GetX() + desplazamientoXPuntoBase, _
                                                    puntoBase.GetY() - 145, _
                                                    0, _
                                                    apoyo.GetPrimerNodo().GetX() + desplazamientoXPuntoBase, _
                                                    puntoBase.GetY() - 165, _
                                                    0)
                            End If
                            ' One condition column plus two columns (tension, sag) per distinct
                            ' conductor. For example, 1 conductor gives 3 columns and 2 conductors
                            ' give 5.
                            numColumnas = 1 + (2 * (auxListadoConductoresNuevo.Length)) '-> Columnas
                            ' The table is centred on the span label. For example, 5 columns give
                            ' a width of 115, so the left edge is posX − 57.5.
                            posicionMarcador.SetX(posX - ((numColumnas * 23) / 2))
                            ' Table height follows the taller label at the two ends of the span.
                            ' Each end uses its banner text height when a banner exists and its
                            ' denomination height otherwise.
                            If Not (MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetBanderaTextoGUI Is Nothing) Then
                                auxAlturaBanderaDenomimacion = MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetBanderaTextoGUI.GetPosicion.GetZ
                            Else
                                auxAlturaBanderaDenomimacion = MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDenominacionGUI.GetPosicion().GetZ()
                            End If
                            If Not (apoyo.GetBanderaTextoGUI() Is Nothing) Then
                                ' MaxDouble keeps the larger of the previous support's height and
                                ' this support's height.
                                auxAlturaBanderaDenomimacion = MFuncionesGenericas.MaxDouble(auxAlturaBanderaDenomimacion, apoyo.GetBanderaTextoGUI.GetPosicion.GetZ)
                            Else
                                auxAlturaBanderaDenomimacion = MFuncionesGenericas.MaxDouble(auxAlturaBanderaDenomimacion, apoyo.GetDenominacionGUI.GetPosicion().GetZ())
                            End If
                            ' The table top is placed at the scaled label height + 10 + 90. The
                            ' table is 90 tall, so its bottom sits 10 above the label. For
                            ' example, a scaled Z of 50 gives a top at 150 and a bottom at 60.
                            posicionMarcador.SetY(MFuncionesGenericas.CoordenadaZSegunEscala(auxAlturaBanderaDenomimacion) + 10 + 90)
                            ' Tables are drawn only when dibujarTablasTendidos is set; the span
                            ' texts above are drawn either way.
                            If dibujarTablasTendidos Then
                                ' Table entities are created while this layer is current.
                                PlanoGUI.SetCurLayerByName("Tablas tendidos__ptw_")
                                ' The block name includes both support denominations, giving one
                                ' block per span. When AddBlock returns 0, the handle is looked up
                                ' by that same name instead.
                                numFilas = PlanoGUI.AddBlock($"Tabla de tendidos ({MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDenominacion()}-{apoyo.GetDenominacion()})", _
                                                                0, _
                                                                0, _
                                                                0)
                                If numFilas = 0 Then
                                    numFilas = PlanoGUI.GetBlockByName($"Tabla de tendidos ({MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDenominacion()}-{apoyo.GetDenominacion()})")
                                End If
                                ' The block is inserted at the origin with scale 1; its entities
                                ' carry absolute coordinates.
                                PlanoGUI.AddInsBlock(PlanoGUI.BlockGetID(numFilas), 0, 0, 0, 1, 0)

                                ' Horizontal rules at 5 × j below the top, skipping j = 1, 3 and
                                ' 5. This gives lines at 0, 10, 20, 30, 35 … 90, so the title,
                                ' tramo and conductor rows are merged bands and each condition row
                                ' is 5 tall.
                                For j As Integer = 0 To 18
                                    If (j <> 1) And (j <> 3) And (j <> 5) Then
                                        PlanoGUI.BlockAddEntity(numFilas, _
                                                                PlanoGUI.AddLine(posicionMarcador.GetX(), _
                                                                                posicionMarcador.GetY() - (j * 5), _
                                                                                0, _
                                                                                posicionMarcador.GetX() + (numColumnas * 23), _
                                                                                posicionMarcador.GetY() - (j * 5), _
                                                                                0))
                                    End If
                                Next

                                ' Index into auxListadoConductoresNuevo; it stays 0 for the first
                                ' group and advances at each later odd column.
                                nConductores = 0
                                ' The column count is reused as the counter. The upper bound is
                                ' evaluated once when the loop starts, so it runs 0 to the count,
                                ' inclusive.
                                For numColumnas = 0 To numColumnas
                                    ' Column 0 draws the whole first group: left border, headings
                                    ' and the condition, tension and sag columns for the first
                                    ' conductor.
                                    If numColumnas = 0 Then
                                        otroConductor = auxListadoConductoresNuevo(nConductores)

                                        ' Full-height left border, running from the table top to
                                        ' 90 below it.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddLine(posicionMarcador.GetX() + (numColumnas * 23), _
                                                                                            posicionMarcador.GetY(), _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (numColumnas * 23), _
                                                                                            posicionMarcador.GetY() - (90), _
                                                                                            0))
                                        'Tablas
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("Tabla tensiones-flechas", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (34.5), _
                                                                                            posicionMarcador.GetY() - (0) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Tramo label built from the previous and current
                                        ' supports, centred over the first three columns at 34.5.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText($"Tramo {MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDenominacion()}-{MConfiguracionEjecutable.General.GetListadoApoyos().Item(k).GetDenominacion()}", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (34.5), _
                                                                                            posicionMarcador.GetY() - (5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' The first conductor's label carries the prefix; later
                                        ' conductors show only "name (reference)".
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText($"Conductor/es : {otroConductor.GetNombre()} ({otroConductor.GetNumeroReferencia})", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (34.5), _
                                                                                            posicionMarcador.GetY() - (12.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Header row at 22.5. The x offsets 11.5, 34.5 and 57.5
                                        ' are the centres of columns 0, 1 and 2, each 23 wide.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("Condición", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (11.5), _
                                                                                            posicionMarcador.GetY() - (22.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("Ten. (daN)", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (34.5), _
                                                                                            posicionMarcador.GetY() - (22.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("F (m)", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (57.5), _
                                                                                            posicionMarcador.GetY() - (22.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Condiciones / Flechas 
                                        For i = 0 To 11
                                            ' Twelve condition rows, i = 0..11, each placed at (i
                                            ' + 6) × 5 below the top. For example, i = 0 sits at
                                            ' 30 and i = 11 at 85, between the rules from 30 to
                                            ' 90.
                                            If MConfiguracionEjecutable.General.EsModoNL Then ' NL
                                                ' In NL mode, flecha condition i comes from the
                                                ' table of the catenary's calculation zone.
                                                condicionFlechaNL = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesTablaTendidosPlanosNL(catenaria.GetIndexZona).GetCondicionesFlecha(i)
                                                ' A flecha condition with no climate condition
                                                ' leaves the row empty: no description, tension or
                                                ' sag is written.
                                                If Not (condicionFlechaNL.GetCondicionDeClima Is Nothing) Then
                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(condicionFlechaNL.GetCondicionDeClima.GetDescripcion(), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + (11.5), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))
                                                    ' The NL overload is computed from the configured
                                                    ' cable-diameter cut value and the climate
                                                    ' condition, then reused for both tension and sag.
                                                    auxSC = otroConductor.CalcularSobreCarga( _
                                                                                        MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetValorCorteDiametroCable(), _
                                                                                        condicionFlechaNL.GetCondicionDeClima())
                                                    ' The NL tension for this conductor and condition
                                                    ' uses the catenary's own span, the canton's
                                                    ' regulation span and the height difference. The
                                                    ' shared condicionMasDesfavorable is passed in, and
                                                    ' the three trailing zeros are passed as given.
                                                    auxTense = MConfiguracionEjecutable.General.CalcularTense(condicionFlechaNL.GetCondicionDeClima.GetTemperatura(), _
                                                                                                condicionFlechaNL.GetCondicionCable, _
                                                                                                catenaria.GetIndexZona(), _
                                                                                                catenaria.GetVano(), _
                                                                                                canton.GetVanoRegulacion(), _
                                                                                                catenaria.GetDesnivel(), _
                                                                                                auxSC, _
                                                                                                otroConductor, _
                                                                                                condicionMasDesfavorable, _
                                                                                                canton, 0, 0, 0)
                                                    ' Tension is printed rounded to whole units,
                                                    ' matching the daN header.
                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(CStr(System.Math.Round(auxTense, 0)), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + (34.5), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))
                                                    ' Sag is derived from the just-computed tension and
                                                    ' overload over auxVanoTotal and the height
                                                    ' difference, rounded to 2 decimals.
                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(System.Math.Round(MConfiguracionEjecutable.General.CalcularFlecha(auxTense, auxSC, _
                                                                                                                                                                    auxVanoTotal, catenaria.GetDesnivel()), 2), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + (57.5), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))
                                                End If
                                            Else ' Normal
                                                ' In normal mode, condition i is read from the
                                                ' shared list of stringing conditions, independent
                                                ' of zone. Its label is built by RellenarCondicion.
                                                condicion = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesTendidosPlanos(i)
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(RellenarCondicion(condicion), _
                                                                                                    0, _
                                                                                                    posicionMarcador.GetX() + (11.5), _
                                                                                                    posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                    0, _
                                                                                                    7, _
                                                                                                    0))
                                                ' The normal tension takes temperature, wind and ice
                                                ' from the condition, along with the catenary's
                                                ' zone, auxVanoTotal, the regulation span and the
                                                ' height difference. auxfuerzaAscendente is passed
                                                ' without being set in this method.
                                                auxTense = MConfiguracionEjecutable.General.CalcularTense(condicion.GetTemperatura, condicion.GetViento, _
                                                                                                            condicion.GetHielo, catenaria.GetIndexZona, _
                                                                                                            auxVanoTotal, canton.GetVanoRegulacion(), _
                                                                                                            catenaria.GetDesnivel, otroConductor, auxfuerzaAscendente, _
                                                                                                            canton)
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(CStr(System.Math.Round(auxTense, 0)), _
                                                                                                    0, _
                                                                                                    posicionMarcador.GetX() + (34.5), _
                                                                                                    posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                    0, _
                                                                                                    7, _
                                                                                                    0))
                                                ' The overload for the sag is computed inline from
                                                ' the condition's wind and ice for the catenary's
                                                ' zone, instead of being stored beforehand.
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(System.Math.Round(MConfiguracionEjecutable.General.CalcularFlecha(auxTense, _
                                                                                                                                                        otroConductor.CalcularSobreCarga(condicion.GetViento, condicion.GetHielo, catenaria.GetIndexZona), _
                                                                                                                                                        auxVanoTotal, catenaria.GetDesnivel), 2), _
                                                0, _
                                            posicionMarcador.GetX() + (57.5), _
                                            posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                            0, _
                                            7, _
                                            0))
                                            End If
                                        Next

                                    ElseIf numColumnas = 3 Then
                                        ' Column 3 is the full-height separator that closes the
                                        ' first conductor's group; for a single conductor it is
                                        ' also the right border.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddLine(posicionMarcador.GetX() + (numColumnas * 23), _
                                                                                            posicionMarcador.GetY(), _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + (numColumnas * 23), _
                                                                                            posicionMarcador.GetY() - (90), _
                                                                                            0))

                                    ElseIf numColumnas > 3 And ((numColumnas Mod 2) = 1) Then
                                        ' Each further conductor owns the two columns that end at
                                        ' an odd index. Index 5 covers columns 3–4 for conductor 1
                                        ' and index 7 covers 5–6 for conductor 2. The last index
                                        ' equals the column count, so nConductores reaches the
                                        ' final entry.
                                        nConductores += 1
                                        otroConductor = auxListadoConductoresNuevo(nConductores)

                                        ' Full-height line at the right edge of this conductor's
                                        ' group; for the last group it is the table's right
                                        ' border.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddLine(posicionMarcador.GetX() + (numColumnas * 23), _
                                                                posicionMarcador.GetY(), _
                                                                0, _
                                                                posicionMarcador.GetX() + (numColumnas * 23), _
                                                                posicionMarcador.GetY() - (90), _
                                                                0))

                                        'Tablas
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("Tabla tensiones-flechas", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + ((numColumnas - 1) * 23), _
                                                                                            posicionMarcador.GetY() - (0) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))

                                        ' Group headings are centred at (numColumnas − 1) × 23,
                                        ' the boundary between the group's two columns. For
                                        ' example, index 5 places them at 92.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText($"Tramo {MConfiguracionEjecutable.General.GetListadoApoyos().Item(k - 1).GetDenominacion()}-{MConfiguracionEjecutable.General.GetListadoApoyos().Item(k).GetDenominacion()}", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + ((numColumnas - 1) * 23), _
                                                                                            posicionMarcador.GetY() - (5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(otroConductor.GetNombre() & " (" & otroConductor.GetNumeroReferencia & ")", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + ((numColumnas - 1) * 23), _
                                                                                            posicionMarcador.GetY() - (12.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Tension header centred at (numColumnas − 1.5) × 23, e.g.
                                        ' 80.5 for index 5, which is the centre of column 3.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("Ten. (daN)", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + ((numColumnas - 1.5) * 23), _
                                                                                            posicionMarcador.GetY() - (22.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Sag header centred at (numColumnas − 0.5) × 23, e.g.
                                        ' 103.5 for index 5, which is the centre of column 4.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText("F (m)", _
                                                                                            0, _
                                                                                            posicionMarcador.GetX() + ((numColumnas - 0.5) * 23), _
                                                                                            posicionMarcador.GetY() - (22.5) - 1.3, _
                                                                                            0, _
                                                                                            7, _
                                                                                            0))
                                        ' Condiciones / Flechas 
                                        For i = 0 To 11
                                            ' Same NL rows as for the first conductor, but tension
                                            ' and sag go into this group's two columns; the
                                            ' description is again placed at column 0.
                                            If MConfiguracionEjecutable.General.EsModoNL Then ' NL
                                                condicionFlechaNL = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesTablaTendidosPlanosNL(catenaria.GetIndexZona).GetCondicionesFlecha(i)
                                                If Not (condicionFlechaNL.GetCondicionDeClima Is Nothing) Then
                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(condicionFlechaNL.GetCondicionDeClima.GetDescripcion(), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + (11.5), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))
                                                    ' The overload is recomputed for this conductor, so
                                                    ' each group reflects its own cable under the same
                                                    ' climate condition.
                                                    auxSC = otroConductor.CalcularSobreCarga( _
                                                                                        MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetValorCorteDiametroCable(), _
                                                                                        condicionFlechaNL.GetCondicionDeClima())
                                                    auxTense = MConfiguracionEjecutable.General.CalcularTense(condicionFlechaNL.GetCondicionDeClima.GetTemperatura(), _
                                                                                                condicionFlechaNL.GetCondicionCable, _
                                                                                                catenaria.GetIndexZona(), _
                                                                                                catenaria.GetVano(), _
                                                                                                canton.GetVanoRegulacion(), _
                                                                                                catenaria.GetDesnivel(), _
                                                                                                auxSC, _
                                                                                                otroConductor, _
                                                                                                condicionMasDesfavorable, _
                                                                                                canton, 0, 0, 0)

                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(CStr(System.Math.Round(auxTense, 0)), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + ((numColumnas - 1.5) * 23), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))

                                                    PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(System.Math.Round(MConfiguracionEjecutable.General.CalcularFlecha(auxTense, auxSC, _
                                                                                                                                                                    auxVanoTotal, catenaria.GetDesnivel()), 2), _
                                                                                                        0, _
                                                                                                        posicionMarcador.GetX() + ((numColumnas - 0.5) * 23), _
                                                                                                        posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                        0, _
                                                                                                        7, _
                                                                                                        0))
                                                End If
                                            Else
                                                ' The normal-mode rows repeat the condition lookup
                                                ' per conductor, so row i refers to the same
                                                ' condition in every group.
                                                condicion = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesTendidosPlanos(i)
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(RellenarCondicion(condicion), _
                                                                                                    0, _
                                                                                                    posicionMarcador.GetX() + (11.5), _
                                                                                                    posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                    0, _
                                                                                                    7, _
                                                                                                    0))
                                                auxTense = MConfiguracionEjecutable.General.CalcularTense(condicion.GetTemperatura, condicion.GetViento, _
                                                                                                            condicion.GetHielo, catenaria.GetIndexZona(), _
                                                                                                            auxVanoTotal, canton.GetVanoRegulacion(), _
                                                                                                            catenaria.GetDesnivel, otroConductor, auxfuerzaAscendente, _
                                                                                                            canton)
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(CStr(System.Math.Round(auxTense, 0)), _
                                                                                                    0, _
                                                                                                    posicionMarcador.GetX() + ((numColumnas - 1.5) * 23), _
                                                                                                    posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                    0, _
                                                                                                    7, _
                                                                                                    0))
                                                ' Here the zone index is passed through CInt before
                                                ' the overload is computed for this conductor.
                                                PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddMText(System.Math.Round(MConfiguracionEjecutable.General.CalcularFlecha(auxTense, _
                                                                                                                                                        otroConductor.CalcularSobreCarga(condicion.GetViento, condicion.GetHielo, CInt(catenaria.GetIndexZona)), _
                                                                                                                                                        auxVanoTotal, catenaria.GetDesnivel), 2), _
                                                                                                    0, _
                                                                                                    posicionMarcador.GetX() + ((numColumnas - 0.5) * 23), _
                                                                                                    posicionMarcador.GetY() - ((i + 6) * 5) - 1.3, _
                                                                                                    0, _
                                                                                                    7, _
                                                                                                    0))
                                            End If
                                        Next
                                    Else
                                        ' Inner dividers (columns 1 and 2, and the even columns
                                        ' after 3) start 20 below the top. This lets the title,
                                        ' tramo and conductor rows span the whole group.
                                        PlanoGUI.BlockAddEntity(numFilas, PlanoGUI.AddLine(posicionMarcador.GetX() + (numColumnas * 23), _
                                                posicionMarcador.GetY() - (20), _
                                                0, _
                                                posicionMarcador.GetX() + (numColumnas * 23), _
                                                posicionMarcador.GetY() - (90), _
                                                0))
                                    End If
                                Next
                            End If ' Tablas tendidos
                            ' Cleared so that a later support without a left catenary cannot reuse
                            ' this span's catenary.
                            catenaria = Nothing
                        End If
                        ' An interior angle support is one whose trazado point coordinates appear
                        ' in listaPuntosAngulosYUltimoPerfil. The first and last supports never
                        ' qualify, and a support without a trazado point is skipped before
                        ' Contains is evaluated.
                        If ((Not (.GetPuntoTopograficoTrazado) Is Nothing) AndAlso (listasTmp.listaPuntosAngulosYUltimoPerfil.Contains(apoyo.GetPuntoTopograficoTrazado.GetCoordenadas()))) AndAlso Not apoyo.EsPrimerOUltimoApoyo() Then
                            ' The shift grows after this support's span texts are placed, so only
                            ' later spans and supports move right. Because the shift is never
                            ' reset, every following canton carries it as well.
                            desplazamientoXPuntoBase += DESP_X_APOYO_ANG_PLANO_GEN ' Desplazar PuntoBase
                            ' Support data is drawn a second time with the angle flag True, at the
                            ' newly increased shift.
                            DibujarDatosApoyoEnGuitarra(k, puntoBase, auxVanoTotal, True, desplazamientoXPuntoBase)
                        End If
                    End With
                Next
            Next
        End If

        '++++Rellenar numeros de apoyos cada kilometro
        PlanoGUI.SetCurLayerByName("Guitarra__ptw_")
        ' Number of whole kilometres up to the last support's X. For example, 3750 gives
        ' Truncate(3.75) = 3 markers; the count is 0 when there are no supports.
        numRegsTmp = If(MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0, System.Math.Truncate(CDbl(MConfiguracionEjecutable.General.GetListadoApoyos.Last.GetPrimerNodo.GetX() / 1000)), 0)
        ' Assigning Nothing to a Double sets it to 0.
        auxPosicionX = Nothing
        For i = 1 To numRegsTmp
            auxPosicionX = CDbl(i * 1000)
            ' The shift is recomputed from the marker's X by CalcularDesplazamientoX rather than
            ' taken from the running value above, which at this point holds the shift after the
            ' last support.
            desplazamientoXPuntoBase = CalcularDesplazamientoX(CDbl(auxPosicionX))
            ' Short vertical tick from 35 to 40 below the base at the shifted kilometre position.
            PlanoGUI.AddLine(auxPosicionX + desplazamientoXPuntoBase, puntoBase.GetY() - 35, 0, auxPosicionX + desplazamientoXPuntoBase, puntoBase.GetY() - 40, 0)
            ' Horizontal cross-bar 4 units wide, centred on the tick at 37.5 below the base.
            PlanoGUI.AddLine(auxPosicionX - 2 + desplazamientoXPuntoBase, puntoBase.GetY() - 37.5, 0, auxPosicionX + desplazamientoXPuntoBase + 2, puntoBase.GetY() - 37.5, 0)
            ' The label is placed 2 units right of the tick, with text size 6, smaller than the 7
            ' used in the span rows.
            PlanoGUI.AddMText($"Km. {i}", 0, auxPosicionX + desplazamientoXPuntoBase + 2, puntoBase.GetY() - 35 - 1.3, 0, 6, 0)
            ' Filled circle of radius 1 at the tick's centre, marking the kilometre point.
            PlanoGUI.EntityPutFilled(PlanoGUI.AddCircle(auxPosicionX + desplazamientoXPuntoBase, puntoBase.GetY() - 37.5, 0, 1), -1)
        Next
    End Sub

End Class
