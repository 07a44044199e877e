' Draws the profile part of a plan split into sections through the PlanoGUI drawing object:
' layers, the terrain outline, vertical reference lines, the minimum-clearance line, crossings,
' and support labels in plan view. The profile methods keep a running X offset that grows by
' DESP_X_APOYO_ANG_PLANO_GEN at each point of listasTmp.listaPuntosAngulosYUltimoPerfil, so the
' terrain is cut at angle supports and every later element lines up with the shifted sections.
' CrearCapas creates the layers that the other methods select by name. Option Compare Text makes
' string comparisons here, such as the entity type tags, case-insensitive.
Option Compare Text

Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Draws each crossing on its own layer, shifted horizontally to match the section it falls in,
    ''' with its label and, for some types, its circles; crossings that span an angle point are
    ''' drawn a second time in the next section.
    ''' </summary>
    Private Sub DibujarCruzamientosPerfil()
        Dim desplazamientoXPerf As Double = 0
        Dim denominacionCruz As CMTexto
        Dim colorInicialDenominacion As Integer

        For Each cruz As Object In General.GetListadoCruzamientos()
            'Si existe en el tramo, se añade en la capa correspondiente
            PlanoGUI.SetCurLayerByName(TIPOS_CRUZAMIENTOS(cruz.GetTipoCruzamiento).Replace(",", "").Replace(".", ""))
            ' The offset is derived from the X of the first vertex of the crossing's profile
            ' polyline, so that polyline must have at least one point.
            desplazamientoXPerf = CalcularDesplazamientoX(CType(cruz.GetEntidadPolilineaPerfil.GetListaPuntos, List(Of CPunto)).First.GetX)
            ' Hatching is requested only when the crossing has a positive minimum vertical
            ' distance.
            DibujarEntidadPerfil(cruz.GetEntidadPolilineaPerfil, cruz.GetDistMinVert > 0,
                                 desplazamientoXPerf)
            'Dibujamos su denominación.
            denominacionCruz = cruz.GetDenominacionGUI
            ' The label is forced to colour 7 just for drawing and then given back its own colour,
            ' so the stored label object is left as it was.
            colorInicialDenominacion = denominacionCruz.GetColor
            denominacionCruz.SetColor(7)
            DibujarEntidadPerfil(denominacionCruz, , desplazamientoXPerf)
            denominacionCruz.SetColor(colorInicialDenominacion)
            'Si llevan círculos, los dibujamos.
            Select Case cruz.GetTipoCruzamiento
                ' Only crossing types 0, 1, 5 and 6 carry circles in the profile.
                Case 0, 1, 5, 6
                    For Each circulo As CCirculo In cruz.GetListadoEntidadesCirculosPerfil
                        DibujarEntidadPerfil(circulo, , desplazamientoXPerf)
                    Next
            End Select
            'Buscamos si existe cambio de ángulo. En cuyo caso, debemos dibujar el otro cruzamiento.
            If ExisteCruzamientoEnCambioDeAngulo(cruz) Then
                ' The copy in the following section is shifted one more DESP_X_APOYO_ANG_PLANO_GEN
                ' and is always hatched, whatever the minimum vertical distance.
                DibujarEntidadPerfil(cruz.GetEntidadPolilineaPerfil, True,
                                     desplazamientoXPerf + DESP_X_APOYO_ANG_PLANO_GEN)
                'Dibujamos los círculos
                Select Case cruz.GetTipoCruzamiento
                    Case 0, 1, 5
                        For Each circulo As CCirculo In cruz.GetListadoEntidadesCirculosPerfil
                            DibujarEntidadPerfil(circulo, , desplazamientoXPerf + DESP_X_APOYO_ANG_PLANO_GEN)
                        Next
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only for type 9 crossings whose span along the route strictly contains a point
    ''' of the angle list; every other type returns False without checking.
    ''' </summary>
    Private Function ExisteCruzamientoEnCambioDeAngulo(ByRef cruz As CCruzMadre)
        'Sólo comprobamos cruzamientos genéricos.
        If cruz.GetTipoCruzamiento = 9 Then
            'si el punto del cruzamiento está comprendido entre un cambio de apoyo, es porque es el segundo lado del cruz.
            'sino el primer lado.
            For Each punto As CPunto In listasTmp.listaPuntosAngulosYUltimoPerfil
                ' Example: origin 100 and width 20 give True for an angle point at X 110, but
                ' False at X 100 or 120, since both bounds are strict.
                If cruz.GetDistanciaPuntoOrigen < punto.GetX AndAlso
                 punto.GetX < cruz.GetDistanciaPuntoOrigen + CType(cruz, CCruzGenerico).GetAnchuraCruzEnTrazado Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Converts one stored entity to the matching PlanoGUI primitive, adding desplazamientoX to
    ''' every X before scaling, then optionally hatches it and applies the entity's colour. The
    ''' offset parameter is an Integer, so a Double passed in is rounded to a whole number.
    ''' </summary>
    Private Sub DibujarEntidadPerfil(ByRef entityPerfil As CEntidadBase,
                                     Optional ByVal llevaHatch As Boolean = False,
                                     Optional ByVal desplazamientoX As Integer = 0)
        ' An unrecognised type tag leaves this handle at -1, and that value is what the final
        ' colour call receives.
        Dim bandera As Integer = -1
        ' Clears any pending vertices so a polyline or hatch is built only from this entity's
        ' points.
        PlanoGUI.ClearVertices()
        Select Case entityPerfil.GetTipo
            Case "[PUNTO]"
                Dim punto As CPuntoGUI = CType(entityPerfil, CPuntoGUI)

                ' Route distance X maps to drawing X and elevation Z maps to drawing Y, each
                ' through its own scale function.
                bandera = PlanoGUI.AddPoint(CoordenadaXSegunEscala(punto.GetCoordenadas.GetX + desplazamientoX), CoordenadaZSegunEscala(punto.GetCoordenadas.GetZ), 0)
            Case "[LWPOLYLINE]", "[POLYLINE]"
                Dim polilinea As CPolilinea = CType(entityPerfil, CPolilinea)
                ' Vertices are collected first and then consumed by AddPolyline, which also takes
                ' the closed flag, line width and fill from the entity.
                For Each punto As CPunto In CType(entityPerfil, CPolilinea).GetListaPuntos()
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(punto.GetX + desplazamientoX),
                                       CoordenadaZSegunEscala(punto.GetZ), 0)
                Next
                bandera = PlanoGUI.AddPolyline(0, polilinea.GetCerrado)
                PlanoGUI.PlinePutWidth(bandera, polilinea.GetGrosorLinea)
                PlanoGUI.EntityPutFilled(bandera, polilinea.GetConRelleno)
            Case "[LINE]"
                Dim linea As CLinea = CType(entityPerfil, CLinea)
                bandera = PlanoGUI.AddLine(CoordenadaXSegunEscala(linea.GetPuntoInicial.GetX + desplazamientoX), CoordenadaZSegunEscala(linea.GetPuntoInicial.GetZ), -1,
                                           CoordenadaXSegunEscala(linea.GetPuntoFinal.GetX + desplazamientoX), CoordenadaZSegunEscala(linea.GetPuntoFinal.GetZ), 0)
            Case "[ARC]"
                Dim arco As CArco = CType(entityPerfil, CArco)
                bandera = PlanoGUI.AddArcCSE(CoordenadaXSegunEscala(arco.GetCentro.GetX + desplazamientoX), CoordenadaZSegunEscala(arco.GetCentro.GetZ), 0,
                                             CoordenadaXSegunEscala(arco.GetPuntoInicio.GetX + desplazamientoX), CoordenadaZSegunEscala(arco.GetPuntoInicio.GetZ),
                                             CoordenadaXSegunEscala(arco.GetPuntoFinal.GetX + desplazamientoX), CoordenadaZSegunEscala(arco.GetPuntoFinal.GetZ), -1)
            Case "[ELLIPSE]"
                Dim elipse As CElipse = CType(entityPerfil, CElipse)
                ' Both radii are scaled, the horizontal one with the X scale and the vertical one
                ' with the Z scale.
                bandera = PlanoGUI.AddEllipse(CoordenadaXSegunEscala(elipse.GetCentro.GetX + desplazamientoX), CoordenadaZSegunEscala(elipse.GetCentro.GetZ), 0,
                                              CoordenadaXSegunEscala(elipse.GetRadioHorizontal), CoordenadaZSegunEscala(elipse.GetRadioVertical), elipse.GetAnguloRotacion)
            Case "[CIRCLE]"
                Dim circulo As CCirculo = CType(entityPerfil, CCirculo)
                ' Unlike the ellipse radii, the circle radius is passed without scaling.
                bandera = PlanoGUI.AddCircle(CoordenadaXSegunEscala(circulo.GetCentro.GetX + desplazamientoX), CoordenadaZSegunEscala(circulo.GetCentro.GetZ), 0, circulo.GetRadio)
                PlanoGUI.EntityPutFilled(bandera, circulo.GetRelleno)
            Case "[TEXT]"
                Dim texto As CTexto = CType(entityPerfil, CTexto)
                ' Text height uses the Z scale and text width uses the X scale.
                bandera = PlanoGUI.AddText2(texto.GetTexto, CoordenadaXSegunEscala(texto.GetPosicion.GetX + desplazamientoX), CoordenadaZSegunEscala(texto.GetPosicion.GetZ), 0,
                                            0, CoordenadaZSegunEscala(texto.GetAltoTexto), CoordenadaXSegunEscala(texto.GetAnchoTexto), texto.GetAnguloRotacion, texto.GetAnguloObliquo)
                PlanoGUI.TextPutAlign(bandera, texto.GetAlineacion)
            Case "[MTEXT]"
                Dim texto As CMTexto = CType(entityPerfil, CMTexto)
                bandera = PlanoGUI.AddMText(texto.GetTexto, CoordenadaXSegunEscala(texto.GetAnchoRectangulo),
                                            CoordenadaXSegunEscala(texto.GetPosicion.GetX + desplazamientoX), CoordenadaZSegunEscala(texto.GetPosicion.GetZ), 0, texto.GetAlineacion, texto.GetAnguloRotacion)
        End Select

        ' Hatching applies only to polylines: the last point is added once more to the pending
        ' vertices and the area is filled with the ANSI31 pattern at scale 50 and angle 0, after
        ' setting current colour 1.
        If llevaHatch AndAlso (entityPerfil.GetTipo() = "[LWPOLYLINE]" OrElse entityPerfil.GetTipo() = "[POLYLINE]") Then
            PlanoGUI.SetCurColor(1)
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(CType(entityPerfil, CPolilinea).GetListaPuntos.Last.GetX + desplazamientoX),
                               CoordenadaZSegunEscala(CType(entityPerfil, CPolilinea).GetListaPuntos.Last.GetZ), 0)
            PlanoGUI.AddHatch("Hatches.pat", "ANSI31", 50, 0)
        End If

        PlanoGUI.EntityPutColor(bandera, entityPerfil.GetColor)
    End Sub

    ''' <summary>
    ''' Places every support label in plan view at a fixed height above that support's farthest
    ''' cable, and adds a second, shifted label for intermediate angle supports.
    ''' </summary>
    Private Sub CrearDenominacionApoyoPlantaEnTramos()
        Dim desplazamientoMinXEnTram As Double = 0
        Dim distMaxY As Double
        Dim distMaxX As Double
        Dim denominacionApoyo As CMTexto = Nothing
        Dim tmpPuntoDenominacion As CPunto = Nothing
        Dim apoyo As CApoyo = Nothing

        PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
        For i As Integer = 0 To General.GetListadoApoyos.Count - 1
            apoyo = General.GetListadoApoyos.Item(i)
            'Clonamos la denominación del apoyo
            denominacionApoyo = apoyo.GetDenominacionGUI.Clonar
            'Obtenemos la posición
            tmpPuntoDenominacion = denominacionApoyo.GetPosicion
            ' Labels are moved right by the offset built up from earlier angle supports.
            tmpPuntoDenominacion.SetX(tmpPuntoDenominacion.GetX + desplazamientoMinXEnTram)
            'transladamos la denominación.
            FPlanos.GetPlanta.CalcularMaximasDistanciasEnPuntosCables(i, distMaxX, distMaxY)
            ' The label sits 3 units above the largest cable distance found for support i,
            ' measured from the section's base Y.
            tmpPuntoDenominacion.SetY(desplazamientoYEnTramosPlanta + distMaxY + 3)
            DibujarEntidadPlanta(denominacionApoyo, False)

            'Si el apoyo es de ángulo y no es el primero o el último (tmp), debemos dibujar
            'la denominación adicional
            If apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo Then
                ' The offset grows after this support's first label is drawn, so it moves only the
                ' duplicate label and the supports that follow; after two intermediate angle
                ' supports, later labels are shifted by twice the constant.
                desplazamientoMinXEnTram += DESP_X_APOYO_ANG_PLANO_GEN
                tmpPuntoDenominacion.SetX(tmpPuntoDenominacion.GetX + DESP_X_APOYO_ANG_PLANO_GEN)
                DibujarEntidadPlanta(denominacionApoyo, False)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Draws the terrain as one closed outline per section, each cut at an angle point and dropped
    ''' to 20 below the lowest terrain elevation, then adds the vertical lines down to that same
    ''' level.
    ''' </summary>
    Private Sub DibujarTrazaPerfil()
        'cogemos el primer punto del eje
        Dim primerPuntoPerfil As CPunto = General.GetTrazadoPerfil.First.GetCoordenadas().Clonar
        Dim cambioDeApoyo As Integer = -1
        Dim alturaSuelo As Double
        Dim puntoAuxX As Double = 0
        Dim siguientePunto As New CPunto

        PlanoGUI.SetCurLayerByName("Perfil__ptw_")
        'Buscamos la cota mínima del perfil
        cotaMinimaPerfil = primerPuntoPerfil.GetZ
        ' First pass finds the lowest elevation, stored in the shared cotaMinimaPerfil field,
        ' before anything is drawn.
        For Each puntoPerfil As CPuntoTopografico In General.GetTrazadoPerfil()
            If puntoPerfil.GetCoordenadas.GetZ < cotaMinimaPerfil Then
                cotaMinimaPerfil = puntoPerfil.GetCoordenadas.GetZ
            End If
        Next
        'Recorremos los puntos
        For Each puntoPerfil As CPuntoTopografico In General.GetTrazadoPerfil()
            ' A reused point holds the current terrain point moved right by the offset collected
            ' so far.
            siguientePunto.CopiarDe(puntoPerfil.GetCoordenadas)
            siguientePunto.SetX(siguientePunto.GetX + puntoAuxX)
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(siguientePunto.GetX()), CoordenadaZSegunEscala(siguientePunto.GetZ()), siguientePunto.GetY())
            'Si el punto es un punto compartido, dibujamos la línea vertical.
            If listasTmp.listaPuntosAngulosYUltimoPerfil.Contains(puntoPerfil.GetCoordenadas) Then
                ' This reduces to cotaMinimaPerfil minus 20: a point at 350 with a minimum of 300
                ' gives 280.
                alturaSuelo = siguientePunto.GetZ - (siguientePunto.GetZ - cotaMinimaPerfil) - 20
                PlanoGUI.AddVertex(CoordenadaXSegunEscala(siguientePunto.GetX), CoordenadaZSegunEscala(alturaSuelo), siguientePunto.GetY)
                PlanoGUI.AddVertex(CoordenadaXSegunEscala(primerPuntoPerfil.GetX), CoordenadaZSegunEscala(alturaSuelo), primerPuntoPerfil.GetY)
                ' The section is closed through its two bottom corners, under the current point
                ' and under the section start, and drawn with border colour 7 and width 0.6.
                cambioDeApoyo = PlanoGUI.AddPolygon(32, True)
                PlanoGUI.EntityPutBordColor(cambioDeApoyo, 7)
                PlanoGUI.PlinePutWidth(cambioDeApoyo, 0.6)
                ' Vertices are cleared before the next section so its outline does not reuse this
                ' one's points.
                PlanoGUI.ClearVertices()
                puntoAuxX += DESP_X_APOYO_ANG_PLANO_GEN
                If puntoPerfil.GetCoordenadas IsNot listasTmp.listaPuntosAngulosYUltimoPerfil.Last Then
                    'generamos otra polilinea
                    siguientePunto.SetX(siguientePunto.GetX + DESP_X_APOYO_ANG_PLANO_GEN)
                    ' The next section starts with the same angle point moved right, and that
                    ' point also becomes the bottom-left corner for its outline.
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(siguientePunto.GetX()), CoordenadaZSegunEscala(siguientePunto.GetZ()), siguientePunto.GetY())
                    primerPuntoPerfil.CopiarDe(siguientePunto)
                End If
            End If

        Next

        'Dibujamos las líneas verticales desde el punto hasta la cota mínima -20m.
        DibujarLineasVerticales(alturaSuelo)
    End Sub

    Private Function CantidadPuntosTopograficos() As Integer
        Return General.GetTrazadoPerfil.Count
    End Function

    ''' <summary>
    ''' Draws a vertical line from each intermediate terrain point down to cotaSubSuelo, skipping
    ''' angle points, which already form section edges.
    ''' </summary>
    Private Sub DibujarLineasVerticales(ByVal cotaSubSuelo As Double)
        Dim puntoAuxX As Double = 0
        Dim punto As New CPunto

        ' The first and last terrain points are skipped, so fewer than three points draw nothing.
        For i As Integer = 1 To CantidadPuntosTopograficos() - 2

            PlanoGUI.ClearVertices()
            'Solo proceso los que no son puntos angulos.
            If Not listasTmp.listaPuntosAngulosYUltimoPerfil.Contains(General.GetTrazadoPerfil.Item(i).GetCoordenadas) Then
                punto = General.GetTrazadoPerfil.Item(i).GetCoordenadas
                'Dibujamos la línea vertical desde el punto 'punto' hasta la cota sub suelo.
                PlanoGUI.EntityPutColor(PlanoGUI.AddLine(CoordenadaXSegunEscala(punto.GetX + puntoAuxX), CoordenadaZSegunEscala(punto.GetZ), punto.GetY,
                                 CoordenadaXSegunEscala(punto.GetX + puntoAuxX), CoordenadaZSegunEscala(cotaSubSuelo), punto.GetY), 7)
            Else
                ' Angle points draw no line but move every later line right, matching the sections
                ' drawn by DibujarTrazaPerfil.
                puntoAuxX += DESP_X_APOYO_ANG_PLANO_GEN
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws a dashed red line following the terrain raised by the minimum conductor-to-ground
    ''' distance, broken into one polyline per section.
    ''' </summary>
    Private Sub DibujarDistMinCondTerreno()
        Dim x As Double
        ' Held as Object, so the additions below are resolved when they run.
        Dim distMinLinea As Object = General.GetParametrosDeCalculo.GetDistMinCondTerreno

        x = 0
        PlanoGUI.SetCurLayerByName("Linea mínima distancia__ptw_")
        PlanoGUI.ClearVertices()
        PlanoGUI.SetCurLinetypeByName("TRAZOSX2")
        For Each pto As CPuntoTopografico In General.GetTrazadoPerfil
            ' Example: terrain at 200 with a minimum distance of 7 gives a vertex at 207.
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(pto.GetCoordenadas.GetX + x), CoordenadaZSegunEscala(pto.GetCoordenadas.GetZ + distMinLinea), 0)
            If listasTmp.listaPuntosAngulosYUltimoPerfil.Contains(pto.GetCoordenadas) Then
                x += DESP_X_APOYO_ANG_PLANO_GEN
                ' A polyline is emitted only when a listed angle point is reached; the next one
                ' starts at that same point, already shifted by the larger offset.
                PlanoGUI.EntityPutColor(PlanoGUI.AddPolyline(0, False), P3DColorLinea.ROJO)
                PlanoGUI.ClearVertices()
                ' No restart vertex is added after the last terrain point.
                If pto IsNot General.GetTrazadoPerfil.Last Then
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(pto.GetCoordenadas.GetX + x), CoordenadaZSegunEscala(pto.GetCoordenadas.GetZ + distMinLinea), 0)
                End If
            End If
        Next
        ' The linetype is set back to Continuous so later entities are not dashed.
        PlanoGUI.SetCurLinetypeByName("Continuous")
    End Sub

    ''' <summary>
    ''' Creates every layer the plan drawing uses; crossing layers are added only for names with
    ''' entities and get the colour matching their crossing type.
    ''' </summary>
    Private Sub CrearCapas()
        Dim indiceCruz As Integer

        ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(1), 2)

        'Se metería aquí una capa por cada tipo de cruzamiento, incluidos hormigon.
        PlanoGUI.AddLayer("Perfil__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Guitarra__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        ' The spans table layer exists only when tables are being drawn.
        If Me.dibujarTablasTendidos Then
            PlanoGUI.AddLayer("Tablas tendidos__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        End If
        PlanoGUI.AddLayer("Catenarias perfil__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Catenarias planta__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("K catenarias__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Altura minima__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Apoyos__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Denominación apoyos__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Linea mínima distancia__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        'Capa traza de apoyos en PLANTA
        PlanoGUI.AddLayer("Traza Planta__ptw_", P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)

        'Capas de cruzamientos.
        'A cada cruzamiento le asignamos un color.
        For Each nombreCruz As String In General.GetListadoCapasPlanta.Keys
            ' Crossing names with an empty entity list get no layer.
            If CType(General.GetListadoCapasPlanta.Item(nombreCruz), IList(Of CEntidadBase)).Count > 0 Then
                ' The colour index is looked up with the unmodified name, before the commas and
                ' dots are removed.
                indiceCruz = Array.IndexOf(TIPOS_CRUZAMIENTOS, nombreCruz)
                nombreCruz = nombreCruz.Replace(",", "").Replace(".", "")
                If indiceCruz >= 0 Then
                    PlanoGUI.AddLayer(nombreCruz, COLORES_CRUZAMIENTOS(indiceCruz), PlanoGUI.GetLinetypeByName("Continuous"), 0)
                Else
                    ' Names that are not a known crossing type get the black/white colour.
                    PlanoGUI.AddLayer(nombreCruz, P3DColorLinea.BLANCO_NEGRO, PlanoGUI.GetLinetypeByName("Continuous"), 0)
                End If
            End If
        Next

        ' The type 9 layer is added separately so that generic crossings, which
        ' DibujarCruzamientosPerfil selects by type name, have a layer.
        If ExisteCruzamientoGenerico() Then
            PlanoGUI.AddLayer(TIPOS_CRUZAMIENTOS(9).Replace(",", "").Replace(".", ""), COLORES_CRUZAMIENTOS(9), PlanoGUI.GetLinetypeByName("Continuous"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first type 9 crossing; an empty list gives False.
    ''' </summary>
    Private Function ExisteCruzamientoGenerico() As Boolean
        For Each cruz As CCruzMadre In General.GetListadoCruzamientos
            If cruz.GetTipoCruzamiento = 9 Then
                Return True
            End If
        Next
        Return False
    End Function
#End Region

End Class
