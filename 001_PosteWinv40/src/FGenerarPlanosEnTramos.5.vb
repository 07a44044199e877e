' Draws the plan view into the PlanoGUI drawing control: supports with their labels, catenaries,
' and any stored entity, all converted by DibujarEntidadPlanta into control calls. Every drawn
' entity's Y is shifted by desplazamientoYEnPlanta, which ObtenerCoordenadasDesplazamientoEnPlanta
' sets from the lowest Y of all plan layers, so the drawing methods depend on that value being
' computed first. Drawn entity IDs are grouped per stretch in the shared listasTmp collections,
' keyed by stretch index, and angle supports mark where one stretch ends and the next begins.
' Option Compare Text makes the Select Case matches on entity type strings case-insensitive.
Option Compare Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports AxVECAD_OCXLib
Imports System.Math

Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

#Region "Planta"

    ''' <summary>
    ''' Draws each support and its label in plan, records their IDs per stretch, and rotates each
    ''' support about its plan position to align with its line bisector.
    ''' </summary>
    Private Sub CrearApoyosEnPlanta()
        Dim anguloApoyoEnPlanta As Double
        Dim anguloSexEnPlanta As Double
        Dim apoyo As CApoyo = Nothing
        Dim posicionApoyoEnPlanta As CPunto = Nothing
        Dim idApoyoPlanta As Integer = 0
        Dim idDenominacionApoyoPlanta As Integer = 0
        Dim tmpApoyoPlanta As CPolilinea = Nothing
        Dim indexTramoApoyoPlanta As Integer = 0
        Dim tmp As CEntidadBase = Nothing
        Dim indexDenomApoyoPlanta As Integer = 0

        ' Creates one empty ID list per stretch index, from 0 to the stretch count minus 1, so the
        ' per-stretch lists below can be filled by index.
        For i = 0 To listasTmp.listaIDTramosPlanta.Count - 1
            listasTmp.listaIDApoyosPlanta.Add(i, New List(Of Integer))
        Next

        'PAra cada apoyo 
        For index As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1
            apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(index)
            ' The two angles used for the rotation below come from this call, evaluated at the X
            ' of the support's first node, which is its distance along the route.
            FPlanos.GetPlanta().CalcularAnguloSexDesvioSegunDistancia(apoyo.GetPrimerNodo().GetX(), anguloSexEnPlanta, anguloApoyoEnPlanta)

            ' The support's geometry is taken by position from the layer list, so that list must
            ' be in the same order as the supports list.
            tmpApoyoPlanta = MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Apoyos__ptw_")(index)

            'Dibujamos el apoyo
            PlanoGUI.SetCurLayerByName("Apoyos__ptw_")
            idApoyoPlanta = DibujarEntidadPlanta(tmpApoyoPlanta)
            ' Color 2 overrides whatever color DibujarEntidadPlanta applied from the entity.
            PlanoGUI.EntityPutColor(idApoyoPlanta, 2)

            listasTmp.listaIDApoyosPlanta.Item(indexTramoApoyoPlanta).Add(idApoyoPlanta)

            PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
            tmp = MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Denominación apoyos__ptw_")(index)

            'Dibujamos la denominación
            idDenominacionApoyoPlanta = DibujarEntidadPlanta(tmp)

            ' An angle support other than the first closes one stretch and opens the next, so its
            ' ID is added to both lists; with 3 stretches and angle supports at 4 and 9, support 4
            ' lands in lists 0 and 1, support 9 in 1 and 2, and a further one stays in 2.
            If index <> 0 AndAlso apoyo.EsDeAngulo() AndAlso indexTramoApoyoPlanta < listasTmp.listaIDApoyosPlanta.Count - 1 Then
                indexTramoApoyoPlanta += 1
                listasTmp.listaIDApoyosPlanta.Item(indexTramoApoyoPlanta).Add(idApoyoPlanta)
            End If

            listasTmp.listaIDDenominacionPlanta.Add(idDenominacionApoyoPlanta)
            ' The rotation pivot gets the same Y offset used when drawing, so it sits on the drawn
            ' support.
            posicionApoyoEnPlanta = FPlanos.GetPlanta().CalcularPuntoDistanciaOrigen(apoyo.GetPrimerNodo().GetX(), New CPunto())
            posicionApoyoEnPlanta.SetX((posicionApoyoEnPlanta.GetX()))
            posicionApoyoEnPlanta.SetY((posicionApoyoEnPlanta.GetY()) + desplazamientoYEnPlanta)

            ' Only this support is selected, so SelRotate turns it alone.
            PlanoGUI.SelClear()
            PlanoGUI.SelectEntity(idApoyoPlanta, -1)

            ' Half the difference between the following and preceding angles of the first cable
            ' point, converted from degrees to radians; with 10 and 30 degrees this gives -(10 -
            ' 20) = 10 degrees, about 0.1745.
            Dim anguloBisectriz As Double = -(apoyo.GetVectorPuntosCable(0).GetAnguloAnterior - (apoyo.GetVectorPuntosCable(0).GetAnguloAnterior + apoyo.GetVectorPuntosCable(0).GetAnguloPosterior) / 2) * PI / 180
            If apoyo.EsDeAngulo Then
                ' Reference comparison with the route's last point: angle supports use the other
                ' angle there, just as non-angle supports do.
                If apoyo.GetPuntoTopograficoTrazado IsNot MConfiguracionEjecutable.General.GetTrazadoPerfil().Last Then
                    PlanoGUI.SelRotate(posicionApoyoEnPlanta.GetX(), posicionApoyoEnPlanta.GetY(), posicionApoyoEnPlanta.GetZ(), (anguloSexEnPlanta - anguloBisectriz))
                Else
                    PlanoGUI.SelRotate(posicionApoyoEnPlanta.GetX(), posicionApoyoEnPlanta.GetY(), posicionApoyoEnPlanta.GetZ(), (anguloApoyoEnPlanta - anguloBisectriz))
                End If
            Else
                PlanoGUI.SelRotate(posicionApoyoEnPlanta.GetX(), posicionApoyoEnPlanta.GetY(), posicionApoyoEnPlanta.GetZ(), (anguloApoyoEnPlanta - anguloBisectriz))
            End If
        Next

        ' Leaves nothing selected after the last rotation.
        PlanoGUI.SelClear()
    End Sub

    ''' <summary>
    ''' Draws the lower and upper plan entities of the catenaries of every odd-indexed support,
    ''' filing their IDs under the stretch they belong to.
    ''' </summary>
    Private Sub DibujarCatenariasApoyoEnPlanta()
        Dim apoyoTmp As CApoyo = Nothing
        Dim lista_Eliminados_TbcCatIzq As New List(Of Integer)
        Dim lista_Eliminados_TbcCatDer As New List(Of Integer)

        Dim indexPuntoAnguloPerfil As Integer = 0

        For i = 0 To listasTmp.listaIDTramosPlanta.Count - 1
            listasTmp.listaIDCatenariasPlanta.Add(i, New List(Of Integer))
        Next

        PlanoGUI.SetCurLayerByName("Catenarias planta__ptw_")

        ' Visits supports 1, 3, 5 and so on; each even support before them is only checked for a
        ' stretch change.
        For i = 1 To MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1 Step 2
            'incrementar index
            If MConfiguracionEjecutable.General.GetListadoApoyos(i - 1).GetPuntoTopograficoTrazado IsNot Nothing AndAlso listasTmp.listaPuntosAngulosYUltimoPerfil.Item(indexPuntoAnguloPerfil) Is MConfiguracionEjecutable.General.GetListadoApoyos(i - 1).GetPuntoTopograficoTrazado().GetCoordenadas Then
                indexPuntoAnguloPerfil += 1
            End If

            apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos(i)

            For Each catenaria In apoyoTmp.GetCatenariasIZQ
                If catenaria IsNot Nothing Then
                    If catenaria.GetEntidadCatInferiorEnPlanta IsNot Nothing Then
                        listasTmp.listaIDEntidadesPlanta.Add(DibujarEntidadPlanta(catenaria.GetEntidadCatInferiorEnPlanta))
                        listasTmp.listaIDCatenariasPlanta.Item(indexPuntoAnguloPerfil).Add(listasTmp.listaIDEntidadesPlanta.Last)
                    End If

                    If catenaria.GetEntidadCatSuperiorEnPlanta IsNot Nothing Then
                        listasTmp.listaIDEntidadesPlanta.Add(DibujarEntidadPlanta(catenaria.GetEntidadCatSuperiorEnPlanta))
                        listasTmp.listaIDCatenariasPlanta.Item(indexPuntoAnguloPerfil).Add(listasTmp.listaIDEntidadesPlanta.Last)
                    End If
                End If
            Next

            ' Left catenaries stay in the current stretch; at an angle support the right ones are
            ' filed under the next stretch.
            If apoyoTmp.EsDeAngulo Then indexPuntoAnguloPerfil += 1


            For Each catenaria In apoyoTmp.GetCatenariasDER
                If catenaria IsNot Nothing Then
                    If catenaria.GetEntidadCatInferiorEnPlanta IsNot Nothing Then
                        listasTmp.listaIDEntidadesPlanta.Add(DibujarEntidadPlanta(catenaria.GetEntidadCatInferiorEnPlanta))
                        listasTmp.listaIDCatenariasPlanta.Item(indexPuntoAnguloPerfil).Add(listasTmp.listaIDEntidadesPlanta.Last)
                    End If

                    If catenaria.GetEntidadCatSuperiorEnPlanta IsNot Nothing Then
                        listasTmp.listaIDEntidadesPlanta.Add(DibujarEntidadPlanta(catenaria.GetEntidadCatSuperiorEnPlanta))
                        listasTmp.listaIDCatenariasPlanta.Item(indexPuntoAnguloPerfil).Add(listasTmp.listaIDEntidadesPlanta.Last)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Converts a stored entity into the matching control call, scaling X and Y and optionally
    ''' adding the plan Y offset, and returns the new entity ID, or -1 when the type is not handled
    ''' or the block is not found.
    ''' </summary>
    Private Function DibujarEntidadPlanta(ByRef entityPlanta As CEntidadBase, Optional conDesplazamiento As Boolean = True) As Integer
        ' Both statics are reset on each call, so no value carries over between calls.
        Static idEntity As Integer = -1
        Static desplazamiento As Double
        desplazamiento = If(conDesplazamiento, desplazamientoYEnPlanta, 0)
        idEntity = -1

        ' The entity's linetype is made current before creation and reset to Continuous at the end
        ' so later drawing is not affected.
        PlanoGUI.SetCurLinetypeByName(entityPlanta.GetTipoLinea)

        Select Case entityPlanta.GetTipo
            Case "[LWPOLYLINE]", "[POLYLINE]"
                Dim tmp As CPolilinea = entityPlanta
                For Each punto As CPunto In DirectCast(entityPlanta, CPolilinea).GetListaPuntos
                    ' The offset is added to the raw Y before scaling, like every Y below.
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(punto.GetX), CoordenadaYSegunEscala((punto.GetY + desplazamiento)), 0)
                Next
                idEntity = PlanoGUI.AddPolyline(0, tmp.GetCerrado)
                ' Empties the vertex buffer so the next polyline does not start with these points.
                PlanoGUI.ClearVertices()
            Case "[LINE]"
                Dim tmp As CLinea = entityPlanta
                idEntity = PlanoGUI.AddLine(CoordenadaXSegunEscala((tmp.GetPuntoInicial.GetX)), CoordenadaYSegunEscala(tmp.GetPuntoInicial.GetY() + desplazamiento), 0, CoordenadaXSegunEscala((tmp.GetPuntoFinal.GetX())), CoordenadaYSegunEscala((tmp.GetPuntoFinal.GetY() + desplazamiento)), 0)
            Case "[ARC]"
                Dim tmp As CArco = entityPlanta
                idEntity = PlanoGUI.AddArcCSE(CoordenadaXSegunEscala(tmp.GetCentro.GetX), CoordenadaYSegunEscala(tmp.GetCentro.GetY() + desplazamiento), 0, CoordenadaXSegunEscala(tmp.GetPuntoInicio.GetX()), CoordenadaYSegunEscala((tmp.GetPuntoInicio.GetY() + desplazamiento)), CoordenadaXSegunEscala((tmp.GetPuntoFinal.GetX())), CoordenadaYSegunEscala((tmp.GetPuntoFinal.GetY() + desplazamiento)), -1)
            Case "[CIRCLE]"
                Dim tmp As CCirculo = entityPlanta
                idEntity = PlanoGUI.AddCircle(CoordenadaXSegunEscala(tmp.GetCentro().GetX()), CoordenadaYSegunEscala(tmp.GetCentro.GetY() + desplazamiento), 0, tmp.GetRadio())
                PlanoGUI.EntityPutFilled(idEntity, tmp.GetRelleno())
            Case "[TEXT]"
                Dim tmp As CTexto = entityPlanta
                'Texttostring Ins.x Ins.y Depth alto_texto ancho_texto angulo_giro angulo_oblicuo
                idEntity = PlanoGUI.AddText2((tmp.GetTexto()), CoordenadaXSegunEscala((tmp.GetPosicion.GetX)), CoordenadaYSegunEscala((tmp.GetPosicion.GetY() + desplazamiento)), 0, 0, CoordenadaYSegunEscala(tmp.GetAltoTexto()), CoordenadaXSegunEscala(tmp.GetAnchoTexto()), tmp.GetAnguloRotacion(), tmp.GetAnguloObliquo())
                PlanoGUI.TextPutAlign(idEntity, tmp.GetAlineacion)
            Case "[MTEXT]"
                Dim tmp As CMTexto = entityPlanta
                'Texttostring ancho_rectangulo ins.x ins.y Depth alineacion angulo_giro
                idEntity = PlanoGUI.AddMText((tmp.GetTexto()), CoordenadaXSegunEscala((tmp.GetAnchoRectangulo)), CoordenadaXSegunEscala((tmp.GetPosicion.GetX())), CoordenadaYSegunEscala((tmp.GetPosicion().GetY + desplazamiento)), 0, (tmp.GetAlineacion()), (tmp.GetAnguloRotacion()))
            Case "[INSERT]"
                Dim tmp As CReferenciaBloque = entityPlanta
                'Parametros idbloqueRef, InsX, InsY, InsZ, Escala, angulo_rotacion
                Dim bloque As Object = ObtenerBloqueSegunNombre(tmp.GetNombreBloque())
                If bloque IsNot Nothing Then
                    ' The reference is first inserted at scale 1, and the three axis scales are
                    ' then set one by one.
                    idEntity = PlanoGUI.AddInsBlock(PlanoGUI.BlockGetID(bloque.getId), CoordenadaXSegunEscala((tmp.GetPuntoInserccion.GetX)), CoordenadaYSegunEscala(tmp.GetPuntoInserccion().GetY() + desplazamiento), 0, 1, tmp.GetAnguloRotacion())
                    PlanoGUI.InsBlockPutScaleX(idEntity, tmp.GetEscala().GetX())
                    PlanoGUI.InsBlockPutScaleY(idEntity, tmp.GetEscala().GetY())
                    PlanoGUI.InsBlockPutScaleZ(idEntity, tmp.GetEscala().GetZ())
                End If
        End Select

        ' Every color index except these two is copied unchanged; an ID of -1 reaches this call
        ' too.
        If entityPlanta.GetColor() = 248 OrElse entityPlanta.GetColor() = 249 Then
            'Modificación en el caso de que el color sea 249 o 248, ponemos blanco
            PlanoGUI.EntityPutColor(idEntity, 7)
        Else    ' else hay que cambiar el color del que provenga
            PlanoGUI.EntityPutColor(idEntity, (entityPlanta.GetColor()))
        End If
        PlanoGUI.SetCurLinetypeByName("Continuous")
        Return idEntity
    End Function

    ''' <summary>
    ''' Returns the first block whose name exactly matches, or Nothing; String.Equals here stays
    ''' case-sensitive despite Option Compare Text.
    ''' </summary>
    Private Function ObtenerBloqueSegunNombre(nombreBloque As String)
        For Each bloque In MConfiguracionEjecutable.General.GetListadoBloques
            If bloque.GetNombre.ToString.Equals(nombreBloque) Then
                Return bloque
            End If
        Next
        Return Nothing
    End Function
    Private Sub PlanoGUI_MouseDownEvent(sender As Object, e As _DVecadEvents_MouseDownEvent) Handles PlanoGUI.MouseDownEvent
        If (e.button <> 4) Then ' 1 = zoom inmediato; 4 = normal
            PlanoGUI.SetReturnInt(1)
        End If
    End Sub

    Private Sub PlanoGUI_EntSelect(sender As Object, e As _DVecadEvents_EntSelectEvent) Handles PlanoGUI.EntSelect
        ' Any entity the user selects is deselected at once.
        PlanoGUI.SelClear()
    End Sub

    ''' <summary>
    ''' Only lowers minYPlanta, so its starting value must be at least as large as any plan Y for
    ''' the result to be the true minimum.
    ''' </summary>
    Private Sub ObtenerCoordenadasMaxMinEnPunto(ByRef punto As CPunto)
        If (punto.GetY) < minYPlanta Then minYPlanta = punto.GetY
    End Sub

    ''' <summary>
    ''' Finds the lowest Y over all plan layers and sets the two offsets used when drawing; circles
    ''' count only their center and inserted blocks are not scanned.
    ''' </summary>
    Private Sub ObtenerCoordenadasDesplazamientoEnPlanta()
        'Busca la y minima
        For Each capa As String In MConfiguracionEjecutable.General.GetListadoCapasPlanta.Keys
            ' Every layer value is treated as a list of base entities.
            For Each entidad As CEntidadBase In CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta.Item(capa), IList(Of CEntidadBase))
                Select Case entidad.GetTipo()
                    Case "[LWPOLYLINE]", "[POLYLINE]"
                        For Each punto As CPunto In DirectCast(entidad, CPolilinea).GetListaPuntos
                            ObtenerCoordenadasMaxMinEnPunto(punto)
                        Next
                    Case "[LINE]"
                        Dim linea As CLinea = entidad
                        ObtenerCoordenadasMaxMinEnPunto(linea.GetPuntoInicial)
                        ObtenerCoordenadasMaxMinEnPunto(linea.GetPuntoFinal)
                    Case "[ARC]"
                        Dim arco As CArco = entidad
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetPuntoInicio)
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetCentro)
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetPuntoFinal)
                    Case "[CIRCLE]"
                        Dim circulo As CCirculo = entidad
                        ObtenerCoordenadasMaxMinEnPunto(circulo.GetCentro)
                    Case "[TEXT]"
                        Dim texto As CTexto = entidad
                        ObtenerCoordenadasMaxMinEnPunto(texto.GetPosicion)
                    Case "[MTEXT]"
                        Dim mtexto As CMTexto = entidad
                        ObtenerCoordenadasMaxMinEnPunto(mtexto.GetPosicion)
                End Select
            Next
        Next

        'Desplaza las entidades en la Y
        desplazamientoYEnTramosPlanta = CoordenadaZSegunEscala(alturaMaximaDenomApoyoPerfil) + If(dibujarTablasTendidos, 100, 0) + 200
        ' The lowest point ends up 5000 above the stretch offset before scaling; with minYPlanta
        ' -300 and a stretch offset of 1200 this gives 6500, moving Y -300 to 6200.
        desplazamientoYEnPlanta = desplazamientoYEnTramosPlanta - minYPlanta + 5000
    End Sub
#End Region
End Class
