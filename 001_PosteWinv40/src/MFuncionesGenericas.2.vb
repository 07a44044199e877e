' Draws with GDI+ a schematic side view of one support for a chosen conductor level. The view
' shows the pole, crossarms, numbered conductor circles, ground-wire circles, dimension bars with
' letter labels, and an arrow beside the row that holds the chosen level. DibujarImagenPerfilNivel
' either hands the whole picture to DibujarImagenPerfilNivelCasosParticulares, or paints the
' background and picks one hard-coded layout from the position of the support's armado text in
' CRUCETA_PREDOMINANTE. Each layout sets two integers, factor_cruceta and nivel_prueba, which the
' shared ground-wire and arrow code after the Select reads, so a new layout must set both. All
' positions are fractions of the ancho by alto canvas, and the DrawLine extension at the top lets
' those Double coordinates go straight to Graphics. Option Compare Text only changes VB string
' operators; the Array.IndexOf lookup uses .NET equality, so the armado text must match an entry
' exactly, case included.
Option Compare Text

Partial Public Module MFuncionesGenericas

    ''' <summary>
    ''' Línea con coordenadas que mezclan enteros y reales, como hace Graphics.DrawLine con reales.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Friend Sub DrawLine(ByVal grafico As Graphics, ByVal lapiz As Pen, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        ' CSng narrows each coordinate to the nearest Single, not to a whole pixel. For alto =
        ' 601, 5.5 * alto / 6 = 550.9166... keeps its fraction, and GDI+ decides how the line
        ' lands on the pixel grid.
        grafico.DrawLine(lapiz, CSng(x1), CSng(y1), CSng(x2), CSng(y2))
    End Sub


    ''' <summary>
    ''' Función que se encarga de imprimir la imagen del perfil vertical de un apoyo para un determinado nivel
    ''' </summary>
    Friend Sub DibujarImagenPerfilNivel( _
    ByRef grafico As System.Drawing.Graphics, _
    ByRef apoyo As CApoyo, _
    ByVal ancho As Integer, _
    ByVal alto As Integer, _
    ByVal nivelSeleccionado As Double, _
    ByVal colorFondo() As Integer, _
    ByVal grosorLinea As Integer, _
    ByVal tamanioTexto As Integer, _
    ByVal radioCirculo As Integer, _
    ByRef colorLineaNomenclatura As Brush, _
    ByRef colorFuenteNomenclatura As Brush)

        ' The size is tamanioTexto in points, the Font default unit, so text size follows the
        ' resolution of grafico rather than the ancho by alto canvas. Every letter and number
        ' drawn below shares this font and the black brush created next.
        Dim fuente As New Font("Times New Roman", tamanioTexto)
        ' Every DrawString in this routine uses this black brush. The colorLineaNomenclatura brush
        ' is used only to build pens for the dimension bars.
        Dim fuenteCoordenadas As New SolidBrush(Color.Black)
        Dim r As Rectangle
        Dim dif As Integer  'diferencia del numero de niveles seleccionado respecto al fisico distinto del anterior
        ' Offset from a layout's own level numbering to the shared row numbering used by the
        ' arrow: 0 lower row, 1 middle, 2 upper. Three-row layouts set 0, two-row layouts set 1
        ' and single-row layouts set 2. The value -1 marks an armado that was not found in
        ' CRUCETA_PREDOMINANTE.
        Dim factor_cruceta As Integer
        ' Holds nivelSeleccionado shifted by factor_cruceta, which is the shared row where the
        ' level arrow at the end is drawn.
        Dim resultados As Double        'nivel seleccionado
        ' Level number that stands for the ground wire. Each layout sets it to its count of
        ' conductor levels (3, 2 or 1), one past its top conductor level, so nivelSeleccionado
        ' equal to it lights the ground-wire circles.
        Dim nivel_prueba As Integer
        Dim sentido As Integer
        Dim diametro_circulo As Integer

        ' Each circle is filled in a diametro_circulo square whose corner is the centre minus
        ' radioCirculo, which centres it on the target point. With radioCirculo = 4, a conductor
        ' centred at (50, 400) fills the 8 by 8 square starting at (46, 396).
        diametro_circulo = 2 * radioCirculo
        ' The condition reduces to EsArmadoNingunoAnteriores() OrElse GetIndexCircuitoPredominante
        ' = 2. In either case the whole picture, background included, is left to
        ' DibujarImagenPerfilNivelCasosParticulares, and nothing in the Else branch runs. That
        ' routine is not given the two nomenclature brushes.
        If Not (Not apoyo.EsArmadoNingunoAnteriores() AndAlso apoyo.GetIndexCircuitoPredominante <> 2) Then
            Call DibujarImagenPerfilNivelCasosParticulares(grafico, apoyo, ancho, alto, nivelSeleccionado, colorFondo, grosorLinea, tamanioTexto, radioCirculo)
        Else
            ' Both values start at 0. A path that assigns neither, such as a GetIndexSentido value
            ' other than 0 or 1 in the cases that switch on it, still reaches the shared code with
            ' factor_cruceta 0. That path draws the ground wire and arrow but no conductors.
            factor_cruceta = 0
            nivel_prueba = 0
            ' The whole canvas is painted first so everything after draws on top of it. colorFondo
            ' must hold at least three entries, read as red, green and blue, each 0 to 255, or
            ' FromArgb throws ArgumentException; fewer than three entries throw
            ' IndexOutOfRangeException.
            Call grafico.FillRectangle(New SolidBrush(Color.FromArgb(colorFondo(0), colorFondo(1), colorFondo(2))), 0, 0, ancho, alto)
            ' Array.IndexOf gives the zero-based position of the armado text in
            ' CRUCETA_PREDOMINANTE, or -1 when it is absent, which falls to Case Else. Each Case
            ' number is tied to the order of that array. All cases share one grid; with ancho =
            ' 300 and alto = 600, columns sit at x = 50, 150, 250 and rows at y = 100, 200, 300,
            ' 400, with the pole foot at 5.5*alto/6 = 550.
            Select Case Array.IndexOf(CRUCETA_PREDOMINANTE, apoyo.GetTextArmado())
                Case 0
                    ' Sentido picks the mirror image. In 0 the lower and upper conductors go on
                    ' the left column and the middle one on the right; 1 swaps every side. Only
                    ' the values 0 and 1 draw anything here.
                    Select Case apoyo.GetIndexSentido()
                        Case 0
                            'lineas que salen del apoyo 
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto \ 3) '1 a 2/3
                            ' The pole was drawn just above, from its foot up to alto\3. These
                            ' three arms leave it at 2*alto/3, alto\2 and alto\3, going left,
                            ' right and left, and their ends are where the conductor circles below
                            ' are placed.
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 2 * alto / 3, ancho / 6, 2 * (alto / 3)) '2/3 a 1/3
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 5 * ancho / 6, alto \ 2)   'de centro a derecha 
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 3, ancho / 6, alto \ 3) '2/3 a 1/3 inferior
                            'c
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, ancho / 6, 4.6 * (alto / 6))
                            ' Each dimension is a bar 0.1 of alto/6 below a row, running from the
                            ' pole to the arm end and closed by two ticks 0.2 of alto/6 tall. With
                            ' alto = 600 the 'c' bar sits at y = 460 and its ticks run from 450 to
                            ' 470.
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho / 6, 4.5 * alto / 6, ancho / 6, 4.7 * (alto / 6))
                            ' The letter goes at 2*(ancho/6), halfway between the pole and the
                            ' left column. CInt rounds to the nearest whole pixel, with .5 going
                            ' to even.
                            Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(4.6 * (alto / 6)))

                            'a
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho / 6, 2.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho / 6, 2.5 * alto / 6, ancho / 6, 2.7 * (alto / 6))
                            ' The 'a' bar repeats the pattern under the upper arm, at 2.6*alto/6,
                            ' over the same pole-to-left-column span.
                            Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                            'g
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 5 * ancho \ 6, 3.6 * (alto / 6))
                            ' The 'g' bar measures the middle arm, which goes right, so its label
                            ' sits at 2*ancho/3, between the pole and 5*ancho/6.
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho \ 6, 3.5 * alto / 6, 5 * ancho \ 6, 3.7 * (alto / 6))
                            Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(2 * ancho / 3), CInt(3.6 * (alto / 6)))

                            'b
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 2, 0.7 * ancho \ 6, 4 * (alto / 6))
                            ' The vertical 'b' bars show the spacing between rows along x =
                            ' 0.7*ancho\6. In that expression * binds before \, and the Double
                            ' product is rounded to a whole number before the integer division:
                            ' ancho = 301 gives 210.7, rounded to 211, then 211 \ 6 = 35. The
                            ' ticks run from (0.6*ancho)\6 to 0.8*ancho/6, that is 30 to 40 for
                            ' ancho = 300.
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 4 * alto \ 6, 0.8 * ancho / 6, 4 * alto \ 6)
                            ' DrawString places the text's top-left corner here, left of the bar
                            ' at 0.4*ancho/6 and at 3.3*alto/6, a little above the bar midpoint at
                            ' 3.5*alto/6.
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(3.3 * (alto / 6)))

                            ' A second 'b' bar covers the upper gap, from alto\2 up to 2*alto/6.
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                            'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(ancho / 6) - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            ' Each number is drawn with its top-left corner at the circle's left
                            ' edge and one radius below the centre, so it sits under the circle.
                            ' Circles compare the Double nivelSeleccionado exactly with their
                            ' level, counted from the bottom row up; a fractional value matches no
                            ' circle.
                            Call grafico.DrawString("1", fuente, fuenteCoordenadas, CInt(ancho / 6) - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)
                            ' The middle conductor sits on the right column at alto\2 and tests
                            ' level 1. With nivelSeleccionado = 1, only this circle, labelled 2,
                            ' is filled with COLOR_CONDUCTOR_EN_LINEA.
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(5 * ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("2", fuente, fuenteCoordenadas, 5 * ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                            ' Three conductor rows starting at the lower row need no offset, and
                            ' the ground wire becomes level 3.
                            factor_cruceta = 0
                            nivel_prueba = 3 'nivel que le sumamos al real para saber si hay alguna diferencia respecto al anterior
                        Case 1
                            'lineas que salen del apoyo 
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto \ 3) '1 a 2/3
                            ' Mirror of sentido 0: the arms at 2*alto/3 and alto\3 go right and
                            ' the middle arm goes left. Every dimension bar and circle below moves
                            ' to the opposite column to match.
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 2 * alto / 3, 5 * (ancho / 6), 2 * (alto / 3)) '2/3 a 1/3
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, ancho \ 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 3, 5 * ancho / 6, alto \ 3) '2/3 a 1/3 inferior
                            'c
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, 5 * (ancho / 6), 4.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 4.5 * alto / 6, 5 * ancho / 6, 4.7 * (alto / 6))
                            ' The label sits at 4*(ancho/6), the midpoint between the pole at
                            ' ancho/2 and the right column at 5*ancho/6.
                            Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(4.6 * (alto / 6)))

                            'a
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                            Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                            'g
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho \ 6, 3.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.5 * alto / 6, ancho \ 6, 3.7 * (alto / 6))
                            Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(ancho / 3), CInt(3.6 * (alto / 6)))

                            'b
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 2, 0.7 * ancho \ 6, 4 * (alto / 6))
                            ' The 'b' bars stay on the left edge in both sentidos; only the arms,
                            ' the bars measured from the pole and the circles move.
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 4 * alto \ 6, 0.8 * ancho / 6, 4 * alto \ 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(3.3 * (alto / 6)))

                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                            ' Mirroring does not change the numbering. The lower right circle is
                            ' still level 0 with label 1, the middle left one level 1, and the
                            ' upper right one level 2.
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("1", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                            ' The rows used are the same as in sentido 0, so the offsets are the
                            ' same.
                            factor_cruceta = 0
                            nivel_prueba = 3 'nivel que le sumamos al real para saber si hay alguna diferencia respecto al anterior
                    End Select

                ' A single crossarm at alto/3 spans both outer columns. It carries three
                ' conductors, all on level 0, and two 'a' bars at 2.6*alto/6 measure the pole to
                ' each end.
                Case 1
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto / 3)
                    ' One arm runs from ancho\6 to 5*ancho/6 at the height where the pole stops.
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, 2 * alto / 6, 5 * ancho / 6, alto / 3)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 6, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.5 * alto / 6, ancho \ 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, ancho \ 3, CInt(2.6 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    ' Every circle in this layout tests nivelSeleccionado <> 0. Level 0 therefore
                    ' lights all three at once, while level 1, the ground wire here, lights none
                    ' of them.
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    ' The centre label is moved right of the circle so it does not lie on the pole
                    ' line. diametro_circulo / 2 is a Double equal to radioCirculo.
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 2 + diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    ' With one row at the upper height, adding 2 maps level 0 to shared row 2 and
                    ' level 1, the ground wire, to 3.
                    factor_cruceta = 2
                    nivel_prueba = 1
                ' A crossarm at alto\2 has a level 0 conductor at each end, and the pole top at
                ' 2*alto\6 carries a third conductor on level 1. 'a' bars at 3.6*alto/6 measure
                ' the pole to each end, and one 'b' bar measures the height from the arm to the
                ' pole top.
                Case 2
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6)
                    ' This arm spans the full width between the two outer columns at alto\2, so
                    ' its ends coincide with the outer circles below.
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto \ 2, 5 * ancho \ 6, alto \ 2)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 5 * (ancho / 6), 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 3.5 * alto / 6, 5 * ancho / 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(3.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho \ 6, 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.5 * alto / 6, ancho \ 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(ancho / 3), CInt(3.6 * (alto / 6)))

                    'b
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)
                    ' The circle at the pole top is the only level 1 conductor in this layout. Its
                    ' label is pushed right of the pole by ancho\2 + radioCirculo.
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 2 + radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    ' With two rows starting at the middle, adding 1 maps level 0 to shared row 1
                    ' and level 1 to row 2. The ground wire is level 2.
                    factor_cruceta = 1
                    nivel_prueba = 2 'nivel que le sumamos al real para saber si hay alguna diferencia respecto al anterior
                ' The pole stops at alto\2, and two struts rise from there to (2*ancho/6,
                ' 2*alto\6) and (4*ancho/6, 2*alto\6). Above them a full-width arm at 2*alto/6
                ' carries three level 0 conductors.
                Case 3
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto \ 2)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 2 * ancho / 6, 2 * alto \ 6)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 4 * ancho / 6, 2 * alto \ 6)
                    ' 2 * alto \ 6 evaluates as (2*alto)\6 and is truncated, while 2 * alto / 6
                    ' keeps the fraction. For alto = 601 these give 200 and 200.33, so ends
                    ' written the two ways can differ by a fraction of a pixel.
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, 2 * alto / 6, 5 * ancho \ 6, 2 * alto \ 6)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 6, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.5 * alto / 6, ancho \ 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, ancho \ 3, CInt(2.6 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    ' Unlike the other centre labels, this one starts one radius left of the
                    ' centre, so it overlaps the pole line below the circle.
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    ' This is the same one-row shape as the earlier single-arm case, so it uses
                    ' offset 2 and ground level 1.
                    factor_cruceta = 2
                    nivel_prueba = 1
                ' The pole goes up to alto\2. Two sloping members then form an apex at (ancho\2,
                ' 2*alto\6), with their outer ends back down at alto\2. The outer conductors at
                ' alto\2 are level 0 and the apex conductor is level 1.
                Case 4
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto \ 2)   'de 1 a 2/3 (superior)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto \ 2, ancho \ 2, 2 * alto \ 6) ' 1 suj des
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 2 * alto \ 6, 5 * ancho / 6, alto \ 2)   ' de c a dcha arriba
                    ' Two short struts from the pole top reach (2*ancho/6) and (4*ancho/6) at
                    ' 2.5*alto\6. The product 2.5*alto is rounded before the integer division:
                    ' alto = 600 gives 1500 \ 6 = 250.
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 2 * ancho / 6, 2.5 * alto \ 6)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 4 * ancho / 6, 2.5 * alto \ 6)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    ' These 'a' bars slope from the apex side at 2.6*alto/6 down to 3.6*alto/6 at
                    ' the outer columns, following the sloping members. The outer ticks span 3.5
                    ' to 3.7 of alto/6 at their own end height.
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * (ancho / 6), 3.5 * (alto / 6), 5 * (ancho / 6), 3.7 * (alto / 6))
                    ' The label sits at 3.3*alto/6, about halfway along the sloping bar.
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(3.3 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 6, 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.5 * (alto / 6), ancho \ 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(3.3 * (alto / 6)))

                    'b
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 2 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    ' Two rows starting at the middle, as in the earlier two-row layouts.
                    factor_cruceta = 1
                    nivel_prueba = 2
                ' All three arms go to one side of the pole, chosen by sentido: 0 puts them left,
                ' 1 puts them right. The conductors share one column on rows 4*alto/6, alto\2 and
                ' 2*alto/6, with levels 0, 1 and 2, and each row has its own bar from the pole (c,
                ' g, a).
                Case 5
                    Select Case apoyo.GetIndexSentido()
                        Case 0
                            'lineas que salen del apoyo 
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6) '1 a 2/3
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 4 * (alto / 6), ancho / 6, 4 * (alto / 6)) '2/3 a 1/3
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 2 * alto / 6, ancho / 6, 2 * alto / 6) '2/3 a 1/3 inferior
                            'c
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, ancho / 6, 4.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho / 6, 4.5 * alto / 6, ancho / 6, 4.7 * (alto / 6))
                            Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(4.6 * (alto / 6)))

                            'g
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho / 6, 3.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho / 6, 3.5 * alto / 6, ancho / 6, 3.7 * (alto / 6))
                            Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(3.6 * (alto / 6)))

                            'a
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho / 6, 2.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho / 6, 2.5 * alto / 6, ancho / 6, 2.7 * (alto / 6))
                            Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(2 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                            'b
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 2, 0.7 * ancho \ 6, 4 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 4 * alto \ 6, 0.8 * ancho / 6, 4 * alto \ 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(3.3 * (alto / 6)))

                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                            'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(ancho / 6) - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            ' 1 * (ancho / 6) is the same column as the ancho / 6 used for the
                            ' circle, so each number lines up under its circle.
                            Call grafico.DrawString("1", fuente, fuenteCoordenadas, CInt(1 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(ancho / 6) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("2", fuente, fuenteCoordenadas, CInt(1 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(1 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                            ' Three rows starting at the lower row.
                            factor_cruceta = 0
                            nivel_prueba = 3
                        Case 1
                            'lineas que salen del apoyo 
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6) '1 a 2/3
                            ' Sentido 1 draws the same three arms toward 5*ancho/6, and every bar
                            ' and circle below uses that column.
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 4 * (alto / 6), 5 * (ancho / 6), 4 * (alto / 6)) '2/3 a 1/3
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 2, 5 * ancho / 6, alto \ 2)   'de centro a derecha
                            Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 2 * alto / 6, 5 * ancho / 6, 2 * alto / 6) '2/3 a 1/3 inferior
                            'c
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, 5 * (ancho / 6), 4.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 4.5 * alto / 6, 5 * ancho / 6, 4.7 * (alto / 6))
                            Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(4.6 * (alto / 6)))

                            'g
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 5 * (ancho / 6), 3.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 3.5 * alto / 6, 5 * ancho / 6, 3.7 * (alto / 6))
                            Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(3.6 * (alto / 6)))

                            'a
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                            Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                            'b
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 2, 0.7 * ancho \ 6, 4 * (alto / 6))
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 4 * alto \ 6, 0.8 * ancho / 6, 4 * alto \ 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(3.3 * (alto / 6)))

                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                            Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                            Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                            Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("1", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("2", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)
                            Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                                     New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                            Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)
                            factor_cruceta = 0
                            nivel_prueba = 3 ' nivel que le sumamos al real para saber si hay alguna diferencia respecto al anterior
                    End Select

                ' Three full-width arms at 4*alto/6, alto\2 and 2*alto/6 carry a conductor at each
                ' end, six in all. Each row has a dimension bar on both sides of the pole, and two
                ' 'b' bars give the spacing between rows.
                Case 6
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, 4 * alto / 6, 5 * (ancho / 6), 4 * (alto / 6)) '2/3 a 1/3
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto \ 2, 5 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, 2 * alto / 6, 5 * ancho / 6, 2 * alto / 6) '2/3 a 1/3 inferior
                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                    'g
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 5 * (ancho / 6), 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 3.5 * alto / 6, 5 * ancho / 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(2 * ancho / 3), CInt(3.6 * (alto / 6)))

                    'c
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, 5 * (ancho / 6), 4.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 4.5 * alto / 6, 5 * ancho / 6, 4.7 * (alto / 6))
                    Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(2 * ancho / 3), CInt(4.6 * (alto / 6)))

                    'a inferior
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.6 * alto / 6, ancho \ 2, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.5 * alto / 6, ancho \ 6, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(ancho / 3), CInt(2.6 * (alto / 6)))
                    'c inferior
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.6 * alto / 6, ancho \ 6, 4.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4.5 * alto / 6, ancho \ 2, 4.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 4.5 * alto / 6, ancho \ 6, 4.7 * (alto / 6))
                    Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(ancho / 3), CInt(4.6 * (alto / 6)))

                    'g inferior
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho \ 6, 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.5 * alto / 6, ancho \ 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(ancho / 3), CInt(3.6 * (alto / 6)))

                    'b
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 2, 0.7 * ancho \ 6, 2 * (alto / 3))  'a la izq
                    ' 2 * (alto / 3) equals 4*alto/6, so this 'b' bar spans the gap between the
                    ' lower and middle arms.
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 3, 0.8 * ancho / 6, 2 * alto / 3)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(3.3 * (alto / 6)))

                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 6 - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("4", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(4 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 2, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("5", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("6", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    ' Three rows starting at the lower row.
                    factor_cruceta = 0
                    nivel_prueba = 3
                ' A full-width arm at alto\2 plus a shorter arm at 2*alto/6, from 2*ancho\6 to
                ' 4*ancho/6 at the pole top. Four level 0 conductors sit on the lower arm at 1, 2,
                ' 4 and 5 sixths of ancho, and two level 1 conductors sit at the short arm's ends.
                Case 7
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6)

                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto \ 2, 5 * ancho / 6, alto \ 2)

                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 2 * ancho \ 6, 2 * alto / 6, 4 * ancho / 6, 2 * alto / 6)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 4 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 4 * ancho / 6, 2.5 * alto / 6, 4 * ancho / 6, 2.7 * (alto / 6))
                    ' The label sits at 3.5*(ancho/6), halfway between the pole and the short
                    ' arm's end at 4*ancho/6.
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(3.5 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                    'g
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 4 * (ancho / 6), 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 4 * ancho / 6, 3.5 * alto / 6, 4 * ancho / 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(3.5 * (ancho / 6)), CInt(3.6 * (alto / 6)))

                    'c inferior
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4 * alto / 6, 5 * (ancho / 6), 4 * (alto / 6))
                    ' This 'c' bar sits at 4*alto/6, below the lower arm, with ticks from 3.9 to
                    ' 4.1 of alto/6. It spans the pole to the outer column, while the 'a' and 'g'
                    ' bars above stop at 4*ancho/6.
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.9 * alto / 6, ancho \ 2, 4.1 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 3.9 * alto / 6, 5 * ancho / 6, 4.1 * (alto / 6))
                    Call grafico.DrawString("c", fuente, fuenteCoordenadas, CInt(2 * ancho / 3), CInt(4 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 3, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 3, 2.5 * alto / 6, ancho \ 3, 2.7 * (alto / 6))
                    ' ancho \ 3 is the short arm's left end, so the label at 2.5*ancho/6 is
                    ' halfway between it and the pole.
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(2.5 * ancho / 6), CInt(2.6 * (alto / 6)))

                    'c inferior
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 4 * alto / 6, ancho \ 6, 4 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.9 * alto / 6, ancho \ 2, 4.1 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.9 * alto / 6, ancho \ 6, 4.1 * (alto / 6))
                    Call grafico.DrawString("c", fuente, fuenteCoordenadas, 2 * ancho \ 6, CInt(4 * (alto / 6)))

                    'g
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho \ 3, 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 3, 3.5 * alto / 6, ancho \ 3, 3.7 * (alto / 6))
                    Call grafico.DrawString("g", fuente, fuenteCoordenadas, CInt(2.5 * ancho / 6), CInt(3.6 * (alto / 6)))

                    'b
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(2 * ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, 2 * ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)

                    ' The two circles at 2*alto\6 are the only level 1 conductors. They sit one
                    ' column in from the outer ones, at the short arm's ends.
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(2 * ancho \ 6 - radioCirculo, 2 * alto \ 6 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, 2 * ancho \ 6 - radioCirculo, 2 * alto \ 6 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("4", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(4 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("5", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(4 * (ancho / 6)) - radioCirculo, 2 * alto \ 6 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("6", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)) - radioCirculo, 2 * alto \ 6 + radioCirculo)

                    ' Two rows starting at the middle.
                    factor_cruceta = 1
                    nivel_prueba = 2
                ' One arm at alto/3 spans the full width and carries six evenly spaced level 0
                ' conductors at 1, 1.8, 2.6, 3.4, 4.2 and 5 sixths of ancho. With ancho = 600 they
                ' fall at 100, 180, 260, 340, 420 and 500, 80 apart, and the pole at 300 is 40
                ' from each inner one. This matches the 'a / 2' label on the inner spans and 'a'
                ' on the others.
                Case 8
                    'lineas que salen del apoyo
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, alto / 3)
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto / 3, 5 * ancho / 6, alto / 3)

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    ' In this layout the labels are drawn at 2.7*alto/6, just below the bar at
                    ' 2.6, and each one sits over its own segment between ticks.
                    Call grafico.DrawString("a / 2", fuente, fuenteCoordenadas, CInt(3.1 * (ancho / 6)), CInt(2.7 * (alto / 6)))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 3.4 * ancho / 6, 2.5 * alto / 6, 3.4 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(3.8 * (ancho / 6)), CInt(2.7 * (alto / 6)))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 4.2 * ancho / 6, 2.5 * alto / 6, 4.2 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4.6 * (ancho / 6)), CInt(2.7 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 6, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.5 * alto / 6, ancho \ 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a / 2", fuente, fuenteCoordenadas, CInt(2.6 * ancho / 6), CInt(2.7 * (alto / 6)))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 2.6 * ancho / 6, 2.5 * alto / 6, 2.6 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(2.1 * ancho / 6), CInt(2.7 * (alto / 6)))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 1.8 * ancho / 6, 2.5 * alto / 6, 1.8 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(1.3 * ancho / 6), CInt(2.7 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(1.8 * ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    ' diametro_circulo / 2 equals radioCirculo, so these labels start at the
                    ' circle's left edge like the others.
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, CInt(1.8 * ancho / 6) - diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(2.6 * ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, CInt(2.6 * ancho / 6) - diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(3.4 * ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("4", fuente, fuenteCoordenadas, CInt(3.4 * ancho / 6) - diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(4.2 * ancho / 6) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("5", fuente, fuenteCoordenadas, CInt(4.2 * ancho / 6) - diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, CInt(2 * (alto / 6)) - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("6", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - diametro_circulo / 2, CInt(2 * (alto / 6)) + radioCirculo)

                    ' With one row at the upper height, the offset is 2 and the ground wire is
                    ' level 1.
                    factor_cruceta = 2
                    nivel_prueba = 1
                ' Two full-width arms at alto\2 and 2*alto/6 each carry conductors at the left,
                ' centre and right. The lower three are level 0 and the upper three are level 1,
                ' and 'a' bars on both sides of the pole measure each arm.
                Case 9
                    'lineas que salen del apoyo 
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, 5.5 * alto / 6, ancho \ 2, 2 * alto \ 6)

                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, alto \ 2, 5 * ancho / 6, alto \ 2)

                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 6, 2 * alto / 6, 5 * ancho / 6, 2 * alto / 6)
                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, 5 * (ancho / 6), 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 2.5 * alto / 6, 5 * ancho / 6, 2.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(2.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, 5 * (ancho / 6), 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 5 * ancho / 6, 3.5 * alto / 6, 5 * ancho / 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, CInt(4 * (ancho / 6)), CInt(3.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.6 * alto / 6, ancho \ 6, 2.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 2.5 * alto / 6, ancho \ 2, 2.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 2.5 * alto / 6, ancho \ 6, 2.7 * (alto / 6))
                    ' ancho / 3 is a Double passed where DrawString takes a Single. It places the
                    ' label halfway between the pole and the left column.
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, ancho / 3, CInt(2.6 * (alto / 6)))

                    'a
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.6 * alto / 6, ancho \ 6, 3.6 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, 3.5 * alto / 6, ancho \ 2, 3.7 * (alto / 6))
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 6, 3.5 * alto / 6, ancho \ 6, 3.7 * (alto / 6))
                    Call grafico.DrawString("a", fuente, fuenteCoordenadas, ancho / 3, CInt(3.6 * (alto / 6)))

                    'b
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, 2 * alto / 6, 0.7 * ancho \ 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 2, 0.8 * ancho / 6, alto \ 2)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, 2 * alto / 6, 0.8 * ancho / 6, 2 * alto / 6)
                    Call grafico.DrawString("b", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(2.3 * (alto / 6)))

                    'conductores apoyo: trocero, 1 puente inferior y 1 puente superior
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("2", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 2 + radioCirculo)

                    ' This call uses the FillEllipse overload that takes x, y, width and height
                    ' directly; it fills the same centred square a Rectangle would give.
                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             ancho \ 2 - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo)
                    ' The centre labels on both arms are moved right of the pole by ancho\2 +
                    ' radioCirculo.
                    Call grafico.DrawString("1", fuente, fuenteCoordenadas, ancho \ 2 + radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 0, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("4", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 2 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 6 - radioCirculo, alto \ 3 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("3", fuente, fuenteCoordenadas, ancho \ 6 - radioCirculo, alto \ 3 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(ancho \ 2 - radioCirculo, alto \ 3 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("6", fuente, fuenteCoordenadas, ancho \ 2 + radioCirculo, alto \ 3 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado <> 1, COLOR_CONDUCTOR, COLOR_CONDUCTOR_EN_LINEA), _
                                             New Rectangle(CInt(5 * (ancho / 6)) - radioCirculo, alto \ 3 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString("5", fuente, fuenteCoordenadas, CInt(5 * (ancho / 6)) - radioCirculo, alto \ 3 + radioCirculo)

                    ' Two rows starting at the middle.
                    factor_cruceta = 1
                    nivel_prueba = 2
                Case Else
                    ' An armado not in CRUCETA_PREDOMINANTE leaves only the background on the
                    ' canvas, because -1 skips all of the shared drawing below.
                    factor_cruceta = -1
            End Select '(fin select c. los apoyos ya definidos)

            ' Everything from here on is shared by all listed layouts and reads the factor_cruceta
            ' and nivel_prueba set by the chosen case.
            If factor_cruceta <> -1 Then 'si factor_cruceta = -1 es que no hay circuito: casos especiales

                'CABLE DE TIERRA
                If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                    'circulo cable de tierra
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), ancho \ 2, alto \ 6, ancho \ 2, 2 * alto / 6)
                    ' A single ground wire sits on a mast extension from 2*alto/6 up to alto\6.
                    ' The test is reversed from the conductors: the circle uses
                    ' COLOR_CONDUCTOR_EN_LINEA only when nivelSeleccionado equals nivel_prueba,
                    ' and COLOR_HILO_TIERRA_EN_LINEA otherwise.
                    Call grafico.FillEllipse(If(nivelSeleccionado = nivel_prueba, COLOR_CONDUCTOR_EN_LINEA, COLOR_HILO_TIERRA_EN_LINEA), _
                                             New Rectangle(ancho \ 2 - radioCirculo, alto \ 6 - radioCirculo, diametro_circulo, diametro_circulo))
                    ' Ground wires are numbered after the phases, so with GetNumFases = 3 this
                    ' circle is labelled 4. The conductor labels above are fixed strings; only the
                    ' ground-wire numbers come from the configuration.
                    Call grafico.DrawString(CStr(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases + 1), fuente, fuenteCoordenadas, ancho \ 2 + radioCirculo, alto \ 6 + radioCirculo)

                ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                    ' Two ground wires sit on a V whose arms meet the pole at 2*alto/6 and end at
                    ' 2*ancho/6 and 4*ancho/6 on row alto\6, where the circles are drawn.
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 2 * ancho / 6, alto \ 6, ancho \ 2, 2 * alto / 6) ' a nivel de circuito
                    Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 4 * ancho / 6, alto \ 6, ancho \ 2, 2 * alto / 6) ' a nivel de circuito
                    ' The 'j' dimension sits above the ground wires. Ticks from alto\16 to alto\10
                    ' at the left wire, the pole and the right wire are joined by a bar at
                    ' alto\13. With alto = 600 the ticks run from 37 to 60 and the bar is at 46.
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 3, alto \ 10, 2 * ancho \ 6, alto \ 16) 'izq
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 2, alto \ 10, ancho \ 2, alto \ 16)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 4 * ancho \ 6, alto \ 10, 4 * ancho \ 6, alto \ 16)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), ancho \ 3, alto \ 13, 4 * ancho \ 6, alto \ 13)


                    ' There is one 'j' per half, from the pole to each wire, at 2.5 and 3.5 sixths
                    ' of ancho. alto / 12 = 50 for alto = 600, which puts the text just below the
                    ' bar.
                    Call grafico.DrawString("j", fuente, fuenteCoordenadas, CInt(2.5 * ancho / 6), alto / 12)
                    Call grafico.DrawString("j", fuente, fuenteCoordenadas, CInt(3.5 * ancho / 6), alto / 12)

                    ' Both ground-wire circles share the single level nivel_prueba and light
                    ' together.
                    Call grafico.FillEllipse(If(nivelSeleccionado = nivel_prueba, COLOR_CONDUCTOR_EN_LINEA, COLOR_HILO_TIERRA_EN_LINEA), _
                                             New Rectangle(CInt(2 * ancho / 6) - radioCirculo, alto \ 6 - radioCirculo, diametro_circulo, diametro_circulo))
                    Call grafico.DrawString(CStr(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases + 1), fuente, fuenteCoordenadas, CInt(2 * ancho / 6) - radioCirculo, alto \ 6 + radioCirculo)

                    Call grafico.FillEllipse(If(nivelSeleccionado = nivel_prueba, COLOR_CONDUCTOR_EN_LINEA, COLOR_HILO_TIERRA_EN_LINEA), _
                                             New Rectangle(CInt(4 * ancho / 6) - radioCirculo, alto \ 6 - radioCirculo, diametro_circulo, diametro_circulo))
                    ' The second wire takes the next number, GetNumFases + 2.
                    Call grafico.DrawString(CStr(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases + 2), fuente, fuenteCoordenadas, CInt(4 * ancho / 6) - radioCirculo, alto \ 6 + radioCirculo)
                End If

                'circulos conductores
                If nivelSeleccionado <> -1 Then
                    ' nivelSeleccionado = -1 skips the arrow entirely. Otherwise the offset turns
                    ' the layout's level into a shared row; in a two-row layout, level 1 gives 1 +
                    ' 1 = 2, the upper row. For each layout's own values the ground level sums to
                    ' 3 (3 + 0, 2 + 1 or 1 + 2), so it falls to the last branch.
                    resultados = nivelSeleccionado + factor_cruceta
                    ' The arrow sits at the right edge, with its tip at 12.5*ancho/14, a shaft out
                    ' to 13.5*ancho/14, and two barbs back to 12.9*ancho/14, 0.2 of alto/12 above
                    ' and below the row. With ancho = 280 and alto = 600, the lower-row arrow runs
                    ' from x 250 to 270 at y 400, and its barbs end at x 258, y 410 and 390.
                    If resultados = 0 Then
                        'C inferior
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, 4 * alto / 6, 13.5 * (ancho / 14), 8 * (alto / 12))
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, 4 * alto / 6, 12.9 * (ancho / 14), 8.2 * (alto / 12))
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, 4 * alto / 6, 12.9 * (ancho / 14), 7.8 * (alto / 12))
                    ElseIf resultados = 1 Then
                        'C centro
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 2, 13.5 * (ancho / 14), alto \ 2)
                        ' The middle-row arrow sits at alto\2, and its barbs end at 6.2 and 5.8
                        ' twelfths of alto.
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 2, 12.9 * (ancho / 14), 6.2 * (alto / 12))
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 2, 12.9 * (ancho / 14), 5.8 * (alto / 12))
                    ElseIf resultados = 2 Then
                        'C superior
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 3, 13.5 * (ancho / 14), alto \ 3)
                        ' The upper-row arrow sits at alto\3, and its barbs end at 4.2 and 3.8
                        ' twelfths of alto.
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 3, 12.9 * (ancho / 14), 4.2 * (alto / 12))
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 3, 12.9 * (ancho / 14), 3.8 * (alto / 12))
                    Else
                        'C cable tierra
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 6, 13.5 * (ancho / 14), alto \ 6)
                        ' The ground-wire row alto\6 is used for the ground level and for any
                        ' value other than exactly 0, 1, 2 or -1, fractions included.
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 6, 12.9 * (ancho / 14), 2.2 * (alto / 12))
                        Call grafico.DrawLine(New Pen(COLOR_LINEA_PERFIL, grosorLinea), 12.5 * ancho / 14, alto \ 6, 12.9 * (ancho / 14), 1.8 * (alto / 12))

                    End If
                End If

                'b del cable de tierra
                If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                    ' The 'h' bar measures from the ground-wire row alto\6 to the upper row
                    ' alto\3, on the same left-edge column as the 'b' bars. It is drawn for any
                    ' positive ground-wire count, and its label goes at 1.3*alto/6, just above the
                    ' bar midpoint at 1.5.
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.7 * ancho \ 6, alto \ 6, 0.7 * ancho \ 6, alto \ 3)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 6, 0.8 * ancho \ 6, alto \ 6)
                    Call grafico.DrawLine(New Pen(colorLineaNomenclatura, grosorLinea), 0.6 * ancho \ 6, alto \ 3, 0.8 * ancho \ 6, alto \ 3)
                    Call grafico.DrawString("h", fuente, fuenteCoordenadas, CInt(0.4 * ancho / 6), CInt(1.3 * (alto / 6)))
                End If
            End If
        End If
    End Sub

End Module
