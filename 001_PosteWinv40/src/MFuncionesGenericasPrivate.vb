' Renders a diagram of one support at one selected level onto a Graphics surface supplied by the
' caller. It fills the area with a background colour and outlines a small central square. It then
' walks the support's cable points and, for each point on the chosen level, adds a triangular
' crossarm outline on the matching side plus one line and one text label per attached conductor.
' All geometry comes from the image size and per-level crossarm distances supplied by the support.
' Ordinary and special supports take separate branches, and special ones read their angles and
' conductor slots from an extra fields object. Option Compare Text makes any string comparison in
' this file case-insensitive.
Option Compare Text

Partial Public Module MFuncionesGenericas
    ''' <summary>
    ''' ancho and alto are the pixel size of the area to paint, and longConductor is the pixel
    ''' length given to every conductor line. colorFondo holds red, green and blue in its first
    ''' three entries. textoAmpliado appends an index and role suffix to each label. The four
    ''' colours are only read, to build the pens. imgApoyoPlanta is drawn on but never disposed
    ''' here, so the caller keeps ownership of the surface.
    ''' </summary>
    Public Sub DibujarImagenPlantaNivel(ByRef imgApoyoPlanta As Graphics, ByRef apoyo As MClases_Genericas.CApoyo, ByVal ancho As Integer, ByVal alto As Integer, ByVal longConductor As Double, ByVal nivelSeleccionado As Integer, ByVal textoAmpliado As Boolean, ByVal colorFondo() As Integer, ByVal numCable As Integer, ByVal grosorLinea As Integer, ByVal tamanioTexto As Integer, ByRef colorLineaPlanta As Color, ByRef colorLineaAnterior As Color, ByRef colorLineaDerivacion As Color, ByRef colorLineaPosterior As Color)
        ' The Font constructor throws ArgumentException when tamanioTexto is zero or negative, so
        ' the caller must pass a positive size.
        Dim fontText As New Drawing.Font("Times New Roman", tamanioTexto)
        Dim brushText As New SolidBrush(Color.Black)
        ' colorFondo needs at least three entries, or indexing throws IndexOutOfRangeException.
        ' Each entry must lie between 0 and 255, or Color.FromArgb throws ArgumentException.
        Dim brushFondo As New SolidBrush(Color.FromArgb(colorFondo(0), colorFondo(1), colorFondo(2)))
        ' The "/" operator yields a Double, and assigning it to an Integer rounds to the nearest
        ' whole number, with halves going to even. For example, ancho 600 gives 25 and ancho 500
        ' gives 20.83, which becomes 21. Every vertex and crossarm tip below is a multiple of
        ' these two increments, so the whole drawing scales with the image size.
        Dim incX As Integer = ancho / 24
        Dim incY As Integer = alto / 24
        ' Crossarm tips sit six increments from the centre, while the square's edge is one
        ' increment out, so each crossarm triangle spans five increments. With incY = 25 the upper
        ' tip ends up 150 px above the centre.
        Dim escalaUS As Double = 6
        ' All four pens share grosorLinea. linePlanta draws the square and crossarm outlines, and
        ' the other three draw conductor lines by role. The derivation pen is used only in the
        ' special-support branch.
        Dim linePlanta As New Pen(colorLineaPlanta, grosorLinea)
        Dim lineAnteriorCablePlanta As New Pen(colorLineaAnterior, grosorLinea)
        Dim lineDerivacionCablePlanta As New Pen(colorLineaDerivacion, grosorLinea)
        Dim linePosteriorCablePlanta As New Pen(colorLineaPosterior, grosorLinea)
        ' These points are shared by every iteration of the loops below. Each branch sets both X
        ' and Y of ptinicio and ptfin before using them, so no coordinate carries over from one
        ' cable point to the next.
        Dim ptCentro As New MClases_Genericas.CPunto()
        Dim ptVerticeUpLeft As New MClases_Genericas.CPunto()
        Dim ptVerticeUpRight As New MClases_Genericas.CPunto()
        Dim ptVerticeDownRight As New MClases_Genericas.CPunto()
        Dim ptVerticeDownLeft As New MClases_Genericas.CPunto()
        Dim ptUp As New MClases_Genericas.CPunto()
        Dim ptDown As New MClases_Genericas.CPunto()
        Dim ptLeft As New MClases_Genericas.CPunto()
        Dim ptRigth As New MClases_Genericas.CPunto()
        Dim distPuntIncrementoHoriz, distPuntIncrementoVert As Double
        Dim ptNombre As MClases_Genericas.CPunto
        Dim ptinicio As New MClases_Genericas.CPunto()
        Dim ptfin As New MClases_Genericas.CPunto()
        Dim strFormat As StringFormat
        ' One StringFormat object serves every label. It is passed to
        ' EstablecerFormatoyPosTextoImagenPlanta before each DrawString, so any change made there
        ' also affects the labels drawn after it.
        strFormat = New StringFormat
        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center
        ' Worked example for a 600 by 600 image: the centre is (300,300) with incX = incY = 25.
        ' The square's corners are then (275,275), (325,275), (325,325) and (275,325). On the
        ' drawing surface Y grows downward, so the "up" corners have the smaller Y.
        ptCentro.SetXYZ(ancho / 2, alto / 2, 0)
        ptVerticeUpLeft.SetXYZ(ptCentro.GetXEnInteger - incX, ptCentro.GetYEnInteger - incY, 0)
        ptVerticeUpRight.SetXYZ(ptCentro.GetXEnInteger + incX, ptCentro.GetYEnInteger - incY, 0)
        ptVerticeDownRight.SetXYZ(ptCentro.GetXEnInteger + incX, ptCentro.GetYEnInteger + incY, 0)
        ptVerticeDownLeft.SetXYZ(ptCentro.GetXEnInteger - incX, ptCentro.GetYEnInteger + incY, 0)
        ' The four crossarm tips lie on the centre lines, escalaUS increments away from the
        ' centre. In the 600 by 600 example ptUp is (300,150), ptDown is (300,450), ptLeft is
        ' (150,300) and ptRigth is (450,300).
        ptUp.SetXYZ(ptCentro.GetX, ptCentro.GetY - (escalaUS * incY), 0)
        ptDown.SetXYZ(ptCentro.GetX, ptCentro.GetY + (escalaUS * incY), 0)
        ptLeft.SetXYZ(ptCentro.GetX - (escalaUS * incX), ptCentro.GetY, 0)
        ptRigth.SetXYZ(ptCentro.GetX + (escalaUS * incX), ptCentro.GetY, 0)
        ' Both gaps work out to five increments: (cy - incY) - (cy - 6·incY) = 5·incY, which is
        ' 125 px in the example. They map a cable point's offset, as a fraction of the crossarm
        ' distance, onto the space between the square's edge and the tip.
        distPuntIncrementoVert = ptVerticeUpLeft.GetY - ptUp.GetY 'altura del trapecio
        distPuntIncrementoHoriz = ptVerticeUpLeft.GetX - ptLeft.GetX 'anchura del trapecio

        ' ptNombre starts as Nothing. It is read only after it has been passed to
        ' EstablecerFormatoyPosTextoImagenPlanta, and the label coordinates used by DrawString are
        ' taken from it.
        ptNombre = Nothing

        ' The fill covers the whole ancho by alto area first, so whatever was on the surface
        ' before is hidden. The square outline that follows is drawn for every support, whichever
        ' branch runs afterwards.
        imgApoyoPlanta.FillRectangle(brushFondo, 0, 0, ancho, alto)
        'dibujamos las líneas del apoyo
        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptVerticeUpRight.GetXEnInteger, _
                                ptVerticeUpRight.GetYEnInteger)
        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpRight.GetXEnInteger, ptVerticeUpRight.GetYEnInteger, ptVerticeDownRight.GetXEnInteger, _
                                ptVerticeDownRight.GetYEnInteger)
        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeDownRight.GetXEnInteger, ptVerticeDownRight.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                                ptVerticeDownLeft.GetYEnInteger)
        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeDownLeft.GetXEnInteger, ptVerticeDownLeft.GetYEnInteger, ptVerticeUpLeft.GetXEnInteger, _
                                ptVerticeUpLeft.GetYEnInteger)
        '***************************************************************************************************
        '*dibujar líneas y puntos para que se vea desde que punto arranca cada cable anterior y posterior *
        '****************************************
        '*******************************************************************************************************
        '*comprobamos que no es un apoyo especial en el upper: porque es una + con el corte en forma de banderín*
        '*******************************************************************************************************
        If (apoyo.EsApoyoEspecial = False) Then
            ' In the ordinary branch, the sign of each cable point's X chooses the side. Negative
            ' X draws the upper triangle, zero draws the square's diagonals, and positive X draws
            ' the lower triangle.
            Dim xCVN As Double
            Dim cpcenv As MClases_Genericas.CPuntoCable
            Dim longDistPerpendicular As Double
            Dim longDownPerpendicular As New Double

            ' One distance is fetched for each side. longDistPerpendicular scales points with
            ' negative X toward the upper tip, and longDownPerpendicular scales points with
            ' positive X toward the lower tip. Both divisions below require a non-zero value for
            ' the selected level.
            longDistPerpendicular = apoyo.GetDistanciaCrucetaSegunNivel(nivelSeleccionado, True)
            longDownPerpendicular = apoyo.GetDistanciaCrucetaSegunNivel(nivelSeleccionado, False)
            ' The loop runs over the support's whole cable point vector, not only the selected
            ' level. Because labels use indApoyo + 1, the numbers shown are 1-based positions in
            ' that full vector and can skip values on any one level.
            For indApoyo As Integer = 0 To apoyo.GetVectorPuntosCable.Length - 1
                cpcenv = apoyo.GetVectorPuntosCable()(indApoyo)
                ' Points on other levels are skipped entirely. If several points on this level lie
                ' on the same side, the same crossarm triangle is drawn again over itself with no
                ' visible change.
                If (cpcenv.GetNivel() = nivelSeleccionado) Then
                    'estamos en el nivel seleccionado pintamos
                    xCVN = cpcenv.GetX()

                    ' Negative X gives the upper crossarm: two lines from the upper-left corner to
                    ' ptUp and back down to the upper-right corner.
                    If (xCVN < 0) Then
                        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptUp.GetXEnInteger, _
                            ptUp.GetYEnInteger)
                        imgApoyoPlanta.DrawLine(linePlanta, ptUp.GetXEnInteger, ptUp.GetYEnInteger, ptVerticeUpRight.GetXEnInteger, _
                            ptVerticeUpRight.GetYEnInteger)
                        'dibujamos los cables
                        If (cpcenv.GetPosConductorAnterior >= 0) Then
                            '***************************************************************************************************
                            'cálculos para pintar los cables anteriores y posteriores solo en el caso de configuración suspensión en cruceta       *
                            '***************************************************************************************************
                            ptinicio.SetX(ptCentro.GetX)
                            ' The start point stays on the vertical centre line, and its Y moves
                            ' from the square's top edge toward ptUp in proportion to GetX /
                            ' longDistPerpendicular. Example with top edge 275, gap 125 and
                            ' distance 3: GetX = -1.5 gives 275 + 125·(-0.5) = 212.5, halfway up.
                            ' GetX = -3 gives 150, exactly ptUp.
                            ptinicio.SetY(ptVerticeUpLeft.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDistPerpendicular))
                            ' The anterior conductor adds π to the converted angle, which reverses
                            ' the direction. Its line therefore runs longConductor px in the
                            ' opposite direction to the one the plain angle would give.
                            ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                            ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                            ' The helper receives both ends of the line and the conductor role.
                            ' The label is then placed at the ptNombre it leaves.
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                            ' The label is the conductor's GetNombreConReferencia, looked up by
                            ' the point's anterior slot index, which must lie within the conductor
                            ' list. When textoAmpliado is set, "C n-A" is appended with no
                            ' separator. For example, indApoyo = 2 yields "…C 3-A". IIf evaluates
                            ' both of its arguments, so String.Format runs even when the suffix is
                            ' not used.
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)

                        End If
                        ' A negative slot index means no conductor is attached. In that case no
                        ' line or label is drawn for that role.
                        If (cpcenv.GetPosConductorPosterior >= 0) Then
                            ptinicio.SetX(ptCentro.GetX)
                            ptinicio.SetY(ptVerticeUpLeft.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDistPerpendicular))
                            ' The posterior line negates the angle instead of adding π. Because
                            ' cos(θ+π) = -cos θ and sin(θ+π) = -sin θ, while cos(-θ) = cos θ and
                            ' sin(-θ) = -sin θ, an anterior and a posterior line with equal angles
                            ' share the same vertical component. Their horizontal components are
                            ' opposite, so they mirror each other about the vertical line through
                            ' the start point.
                            ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                            ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                        End If
                    ElseIf (xCVN = 0) Then

                        ' When X is zero, no crossarm is drawn. Both diagonals of the square are
                        ' drawn instead, and the conductor lines start at the centre rather than
                        ' on a crossarm.
                        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptVerticeDownRight.GetXEnInteger, _
                            ptVerticeDownRight.GetYEnInteger)
                        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpRight.GetXEnInteger, ptVerticeUpRight.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                            ptVerticeDownLeft.GetYEnInteger)
                        'dibujamos los cables
                        If (cpcenv.GetPosConductorAnterior >= 0) Then
                            '***************************************************************************************************
                            'cálculos para pintar los cables anteriores y posteriores solo en el caso de configuración suspensión en costado*
                            '***************************************************************************************************

                            ptinicio.SetX(ptCentro.GetX + (longConductor * Math.Cos(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            ' In this branch ptinicio holds the far end of the line, and ptCentro
                            ' is its start. The anterior line still adds π, as on the crossarm
                            ' sides.
                            ptinicio.SetY(ptCentro.GetY + (longConductor * Math.Sin(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptCentro.GetXEnInteger, ptCentro.GetYEnInteger, _
                            ptinicio.GetXEnInteger, ptinicio.GetYEnInteger)
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptCentro, ptinicio, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)

                        End If
                        If (cpcenv.GetPosConductorPosterior >= 0) Then
                            ptinicio.SetX(ptCentro.GetX + (longConductor * Math.Cos(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            ptinicio.SetY(ptCentro.GetY + (longConductor * Math.Sin(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptCentro.GetXEnInteger, ptCentro.GetYEnInteger, _
                            ptinicio.GetXEnInteger, ptinicio.GetYEnInteger)
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptCentro, ptinicio, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                        End If

                    ElseIf (xCVN > 0) Then
                        ' Positive X gives the lower crossarm, running from the lower-right corner
                        ' to ptDown and on to the lower-left corner.
                        imgApoyoPlanta.DrawLine(linePlanta, ptVerticeDownRight.GetXEnInteger, ptVerticeDownRight.GetYEnInteger, ptDown.GetXEnInteger, _
                       ptDown.GetYEnInteger)

                        imgApoyoPlanta.DrawLine(linePlanta, ptDown.GetXEnInteger, ptDown.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                            ptVerticeDownLeft.GetYEnInteger)
                        'dibujamos los cables
                        If (cpcenv.GetPosConductorAnterior >= 0) Then
                            '***************************************************************************************************
                            'cálculos para pintar los cables anteriores y posteriores solo en el caso de configuración suspensión en cruceta       *
                            '***************************************************************************************************
                            ptinicio.SetX(ptCentro.GetX)
                            ' The formula mirrors the upper case but starts from the bottom edge
                            ' and uses longDownPerpendicular. In the example, a GetX equal to that
                            ' distance gives 325 + 125 = 450, exactly ptDown's Y.
                            ptinicio.SetY(ptVerticeDownRight.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDownPerpendicular))
                            ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(cpcenv.GetAnguloAnterior, True) + Math.PI)))
                            imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                            ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)

                        End If
                        'calculos con formula de similitud de triangulos
                        If (cpcenv.GetPosConductorPosterior >= 0) Then
                            ptinicio.SetX(ptCentro.GetX)
                            ' The posterior start point is recomputed with the same formula as the
                            ' anterior one just above, so both lines leave from the same spot on
                            ' the crossarm.
                            ptinicio.SetY(ptVerticeDownRight.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDownPerpendicular))
                            ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-cpcenv.GetAnguloPosterior, True))))
                            imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                            ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                            EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                            imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(cpcenv.GetPosConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                        End If
                    End If
                End If
            Next indApoyo

        Else
            'estamos estudiando apoyo especialel planta de apoyo especial se divide en 9 sobre este innecesario por estar identificado como trapecio
            Dim cpcenv As MClases_Genericas.CPuntoCable
            ' The special-support branch reads angles and conductor slots from a
            ' CCamposPuntoCableApoyoEspecial object rather than from the cable point itself. It
            ' adds a third role, derivation, and can place the crossarm horizontally as well as
            ' vertically.
            Dim camposapesp As MClases_Genericas.CCamposPuntoCableApoyoEspecial
            Dim longDistPerpendicular As Double
            Dim longUpPerpendicular As New Double
            Dim longDownPerpendicular As New Double
            Dim longSexPerpendicular As Double

            ' The variable is cleared before the loop and reassigned for every point on the level.
            ' A point whose fields object is Nothing therefore cannot reuse a previous point's
            ' data.
            camposapesp = Nothing
            ' Four distances are fetched, one per crossarm position. The first two scale the upper
            ' and lower crossarms when GetPosCruceta is 0. The last two scale the left and right
            ' crossarms when it is 1. Each is only a divisor, so the one used for a point's side
            ' must be non-zero.
            longDistPerpendicular = apoyo.GetDistanciaCrucetaApoyoEspecialSegunNivel(nivelSeleccionado, True, True)
            longDownPerpendicular = apoyo.GetDistanciaCrucetaApoyoEspecialSegunNivel(nivelSeleccionado, True, False)
            longSexPerpendicular = apoyo.GetDistanciaCrucetaApoyoEspecialSegunNivel(nivelSeleccionado, False, True)
            longUpPerpendicular = apoyo.GetDistanciaCrucetaApoyoEspecialSegunNivel(nivelSeleccionado, False, False)

            ' The loop is the same as in the ordinary branch. Label numbers are again 1-based
            ' positions in the full cable point vector.
            For indApoyo As Integer = 0 To apoyo.GetVectorPuntosCable.Length - 1
                cpcenv = apoyo.GetVectorPuntosCable()(indApoyo)
                If (nivelSeleccionado = cpcenv.GetNivel) Then
                    camposapesp = cpcenv.GetCamposApoyoEspecial()
                    ' A point on the selected level without special fields is skipped completely,
                    ' so neither its outline nor its conductors appear.
                    If (camposapesp IsNot Nothing) Then
                        With camposapesp

                            ' X of zero is checked before GetPosCruceta, so such a point always
                            ' gets the square's diagonals and centre-based lines, whatever
                            ' crossarm position it reports.
                            If cpcenv.GetX = 0 Then 'nada de crucetas
                                imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptVerticeDownRight.GetXEnInteger, _
                                                        ptVerticeDownRight.GetYEnInteger)
                                imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpRight.GetXEnInteger, ptVerticeUpRight.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                                                        ptVerticeDownLeft.GetYEnInteger)
                                If (.GetPosConductorAnterior >= 0) Then
                                    ' Unlike the ordinary branch, the special branch negates every
                                    ' angle and never adds π, including for the anterior
                                    ' conductor. With equal angle values, the anterior, derivation
                                    ' and posterior lines would therefore point the same way and
                                    ' overlap.
                                    ptinicio.SetX(ptCentro.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                    ptinicio.SetY(ptCentro.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                    imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptCentro.GetXEnInteger, ptCentro.GetYEnInteger, _
                                   ptinicio.GetXEnInteger, ptinicio.GetYEnInteger)
                                    EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptCentro, ptinicio, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                                    imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                End If
                                ' The derivation conductor has its own slot, pen, angle and label
                                ' suffix "D". Like the other roles, it is drawn only when its slot
                                ' index is zero or greater.
                                If (.GetPosConductorDerivacion >= 0) Then
                                    ptinicio.SetX(ptCentro.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                    ptinicio.SetY(ptCentro.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                    imgApoyoPlanta.DrawLine(lineDerivacionCablePlanta, ptCentro.GetXEnInteger, ptCentro.GetYEnInteger, _
                                   ptinicio.GetXEnInteger, ptinicio.GetYEnInteger)
                                    EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptCentro, ptinicio, ptNombre, TipoFormatoTextoImagenPlanta.Derivacion)
                                    imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorDerivacion).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "D"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)

                                End If
                                If (.GetposConductorPosterior >= 0) Then
                                    ptinicio.SetX(ptCentro.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                    ptinicio.SetY(ptCentro.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                    imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptCentro.GetXEnInteger, ptCentro.GetYEnInteger, _
                                   ptinicio.GetXEnInteger, ptinicio.GetYEnInteger)
                                    EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptCentro, ptinicio, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                                    imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetposConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)

                                End If
                            Else

                                ' GetPosCruceta 0 places the crossarm above or below the square,
                                ' and 1 places it to the left or right. Any other value matches no
                                ' Case, so only the square outline drawn earlier represents that
                                ' point.
                                Select Case .GetPosCruceta
                                    Case 0 'cruceta up

                                        ' X of zero was handled above, so the Else part of this
                                        ' test covers only positive X.
                                        If (cpcenv.GetX < 0) Then
                                            'sup'i
                                            imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptUp.GetXEnInteger, _
                                                                 ptUp.GetYEnInteger)
                                            imgApoyoPlanta.DrawLine(linePlanta, ptUp.GetXEnInteger, ptUp.GetYEnInteger, ptVerticeUpRight.GetXEnInteger, _
                                                                 ptVerticeUpRight.GetYEnInteger)
                                            If (.GetPosConductorAnterior >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ' Upper crossarm placement uses the same ratio as
                                                ' the ordinary branch. GetX = -longDistPerpendicular
                                                ' puts the start exactly on ptUp.
                                                ptinicio.SetY(ptVerticeUpLeft.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDistPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                                                ' In this Case the label position is passed as
                                                ' unrounded Double coordinates instead of integers.
                                                ' DrawString therefore takes its floating-point
                                                ' overload, and the text may sit at a fractional
                                                ' pixel.
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                            If (.GetPosConductorDerivacion >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ptinicio.SetY(ptVerticeUpLeft.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDistPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                imgApoyoPlanta.DrawLine(lineDerivacionCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Derivacion)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorDerivacion).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "D"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                            If (.GetposConductorPosterior >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ptinicio.SetY(ptVerticeUpLeft.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDistPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetposConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                        Else
                                            'la crucetaes down 'inf
                                            imgApoyoPlanta.DrawLine(linePlanta, ptVerticeDownRight.GetXEnInteger, ptVerticeDownRight.GetYEnInteger, ptDown.GetXEnInteger, _
                                                                 ptDown.GetYEnInteger)
                                            ' Positive X under GetPosCruceta 0 draws the lower
                                            ' triangle, just as in the ordinary branch.
                                            imgApoyoPlanta.DrawLine(linePlanta, ptDown.GetXEnInteger, ptDown.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                                                                 ptVerticeDownLeft.GetYEnInteger)

                                            If (.GetPosConductorAnterior >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ' The start is scaled from the bottom edge by
                                                ' longDownPerpendicular. GetX equal to that distance
                                                ' reaches ptDown.
                                                ptinicio.SetY(ptVerticeDownRight.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDownPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                            If (.GetPosConductorDerivacion >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ptinicio.SetY(ptVerticeDownRight.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDownPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                imgApoyoPlanta.DrawLine(lineDerivacionCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Derivacion)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorDerivacion).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "D"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                            If (.GetposConductorPosterior >= 0) Then
                                                ptinicio.SetX(ptCentro.GetX)
                                                ptinicio.SetY(ptVerticeDownRight.GetY + (distPuntIncrementoVert * cpcenv.GetX / longDownPerpendicular))
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetposConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetX, ptNombre.GetY + 0, strFormat)
                                            End If
                                        End If

                                    ' For GetPosCruceta 1 the crossarm is horizontal. The start
                                    ' point moves along X, stays at the centre's Y, and is scaled
                                    ' by distPuntIncrementoHoriz instead of the vertical gap.
                                    Case 1 'cruceta en +x

                                        ' Negative X draws the left triangle, from the upper-left
                                        ' corner to ptLeft and down to the lower-left corner.
                                        If (cpcenv.GetX < 0) Then
                                            'crucetaizq
                                            imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpLeft.GetXEnInteger, ptVerticeUpLeft.GetYEnInteger, ptLeft.GetXEnInteger, _
                                                                 ptLeft.GetYEnInteger)
                                            imgApoyoPlanta.DrawLine(linePlanta, ptLeft.GetXEnInteger, ptLeft.GetYEnInteger, ptVerticeDownLeft.GetXEnInteger, _
                                                                 ptVerticeDownLeft.GetYEnInteger)
                                            If (.GetPosConductorAnterior >= 0) Then
                                                ' The start X moves from the square's left edge
                                                ' toward ptLeft in proportion to GetX /
                                                ' longSexPerpendicular. In the example, GetX =
                                                ' -longSexPerpendicular gives 275 - 125 = 150,
                                                ' exactly ptLeft.X, and half that value gives 212.5.
                                                ptinicio.SetX(ptVerticeUpLeft.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longSexPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                            If (.GetPosConductorDerivacion >= 0) Then
                                                ptinicio.SetX(ptVerticeUpLeft.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longSexPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                imgApoyoPlanta.DrawLine(lineDerivacionCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Derivacion)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorDerivacion).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "D"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                            If (.GetposConductorPosterior >= 0) Then
                                                ptinicio.SetX(ptVerticeUpLeft.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longSexPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetposConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                        Else
                                            'derecha

                                            imgApoyoPlanta.DrawLine(linePlanta, ptVerticeUpRight.GetXEnInteger, ptVerticeUpRight.GetYEnInteger, ptRigth.GetXEnInteger, _
                                                                 ptRigth.GetYEnInteger)
                                            ' Otherwise the right triangle is drawn, from the
                                            ' upper-right corner to ptRigth and down to the
                                            ' lower-right corner.
                                            imgApoyoPlanta.DrawLine(linePlanta, ptRigth.GetXEnInteger, ptRigth.GetYEnInteger, ptVerticeDownRight.GetXEnInteger, _
                                                                 ptVerticeDownRight.GetYEnInteger)

                                            If (.GetPosConductorAnterior >= 0) Then
                                                ' The right-hand start is measured from the square's
                                                ' right edge and divided by longUpPerpendicular. In
                                                ' the example, GetX equal to that distance gives 325
                                                ' + 125 = 450, exactly ptRigth.X.
                                                ptinicio.SetX(ptVerticeUpRight.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longUpPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloAnteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(lineAnteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Anterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorAnterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "A"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                            If (.GetPosConductorDerivacion >= 0) Then
                                                ptinicio.SetX(ptVerticeUpRight.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longUpPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloDerivacionSex, True))))
                                                imgApoyoPlanta.DrawLine(lineDerivacionCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Derivacion)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetPosConductorDerivacion).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "D"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                            If (.GetposConductorPosterior >= 0) Then
                                                ptinicio.SetX(ptVerticeUpRight.GetX + (distPuntIncrementoHoriz * cpcenv.GetX / longUpPerpendicular))
                                                ptinicio.SetY(ptCentro.GetY)
                                                ptfin.SetX(ptinicio.GetX + (longConductor * Math.Cos(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                ptfin.SetY(ptinicio.GetY + (longConductor * Math.Sin(GradosARadianes(-.GetAnguloPosteriorSex, True))))
                                                imgApoyoPlanta.DrawLine(linePosteriorCablePlanta, ptinicio.GetXEnInteger, ptinicio.GetYEnInteger, _
                                               ptfin.GetXEnInteger, ptfin.GetYEnInteger)
                                                EstablecerFormatoyPosTextoImagenPlanta(strFormat, ptinicio, ptfin, ptNombre, TipoFormatoTextoImagenPlanta.Posterior)
                                                imgApoyoPlanta.DrawString(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(.GetposConductorPosterior).GetNombreConReferencia & IIf(textoAmpliado, String.Format("C {0}-{1}", indApoyo + 1, "P"), ""), fontText, brushText, ptNombre.GetXEnInteger, ptNombre.GetYEnInteger + 0, strFormat)
                                            End If
                                        End If
                                End Select

                            End If
                        End With
                    End If
                End If
            Next indApoyo
        End If
        ' Every font, brush, pen and format created at the top is released here, after both
        ' branches, while the caller's Graphics is left open. Any new GDI object added to this
        ' method needs a matching Dispose in this block.
        fontText.Dispose()
        brushText.Dispose()
        brushFondo.Dispose()
        linePlanta.Dispose()
        lineAnteriorCablePlanta.Dispose()
        lineDerivacionCablePlanta.Dispose()
        linePosteriorCablePlanta.Dispose()
        strFormat.Dispose()
    End Sub
End Module
