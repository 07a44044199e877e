' Draws the "guitarra", the ruled data table placed beneath the longitudinal profile, onto the
' Guitarra__ptw_ layer of PlanoGUI. DibujarGuitarra sizes the table from the profile's traced
' length and the number of plan segments. It rules a grid 33 rows of 5 units tall and writes the
' same row captions in a 75-unit label block at each end, mirrored so the vertical section titles
' sit on the outer edge. Progress is reported at three points while drawing. Once the empty grid
' is in place, RellenarGuitarraYDatosConductores receives the same origin point, and the drawing
' is refreshed only at the very end.
Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form





    'GUITARRA'
    Private Sub DibujarGuitarra()

        ' The width of the data area is the profile's traced length plus one
        ' DESP_X_APOYO_ANG_PLANO_GEN offset for each joint between plan segments (segment count
        ' minus one).
        Dim largoPerfil As Double = FPlanos.GetPerfil.GetLongitudTrazado
        ' The +125 - 75 nets +50, so largoGuitarra is the x where the right label block starts and
        ' the grid runs from x = -125 to largoGuitarra + 75. For example, a 1000-unit profile with
        ' a single segment gives 1000 + 0 + 50 = 1050, so the right block spans 1050 to 1125 and
        ' the left block spans -125 to -50.
        Dim largoGuitarra As Double = largoPerfil + (listasTmp.listaIDTramosPlanta.Count - 1) * DESP_X_APOYO_ANG_PLANO_GEN + 125 - 75

        Dim msgEstTerrTmp As String = ""
        ' This is the top-left corner of the table. x = -125 leaves room for the 75-wide left
        ' label block, and the top edge sits at the drawing Y of an elevation 20 below
        ' cotaMinimaPerfil, so the table starts under the lowest point of the profile. Every line
        ' and caption below is positioned relative to this point.
        Dim puntoGuitarra As CPunto = New CPunto(-125, CoordenadaZSegunEscala(cotaMinimaPerfil - 20) - 0, 0)

        ' This is the first progress report, at 83%. The later reports at 88 and 92 mark the end
        ' of the ruling and of the left-hand captions.
        Call ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(10), 83)

        ' Layer and colour are set before any entity is added, so every line and text of the table
        ' is created on this layer with this colour.
        PlanoGUI.SetCurLayerByName("Guitarra__ptw_")
        PlanoGUI.SetCurColor(VECAD_PLANO.COLOR.BLANCO) 'Color continuo con los guiones


        ' Rows are 5 units apart, so i from 0 to 33 gives 34 horizontal lines and a table 165
        ' units tall. How far each line reaches decides which cells merge.
        For i As Integer = 0 To 33
            Select Case i
                ' These lines run the full width, through the 10-wide title strips, to close the
                ' five sections: rows 0–9, 9–19, 19–26, 26–29 and 29–33, matching the five
                ' vertical titles.
                Case 0, 9, 19, 26, 29, 33
                    PlanoGUI.AddLine(puntoGuitarra.GetX, puntoGuitarra.GetY - i * 5, 0, largoGuitarra + 75, puntoGuitarra.GetY - i * 5, 0)
                ' This line is drawn only from x+40 inward, so the Distancias caption keeps one
                ' cell over rows 1–5 while Parciales and Al Origen get separate cells.
                Case 3
                    PlanoGUI.AddLine(puntoGuitarra.GetX + 40, puntoGuitarra.GetY - i * 5, 0, largoGuitarra + 75 - 40, puntoGuitarra.GetY - i * 5, 0)
                ' No line is drawn here, which makes the cells 1–3, 3–5 and 5–7 two rows high.
                ' Removing a number from this case splits that cell.
                Case 2, 4, 6
                ' Ordinary row lines stop 10 units short of each end, leaving an unbroken strip
                ' for the vertical section titles.
                Case Else
                    PlanoGUI.AddLine(puntoGuitarra.GetX + 10, puntoGuitarra.GetY - i * 5, 0, largoGuitarra + 75 - 10, puntoGuitarra.GetY - i * 5, 0)
            End Select
        Next

        ' The left block has three verticals, each 165 tall: the outer border at x, the
        ' title-strip edge at x+10, and the inner edge at x+75 (x = -50) where the data area
        ' begins.
        PlanoGUI.AddLine(puntoGuitarra.GetX, puntoGuitarra.GetY, 0, puntoGuitarra.GetX, puntoGuitarra.GetY - 165, 0)
        PlanoGUI.AddLine(puntoGuitarra.GetX + 10, puntoGuitarra.GetY, 0, puntoGuitarra.GetX + 10, puntoGuitarra.GetY - 165, 0)
        ' This short divider between rows 1 and 5 separates the Distancias caption from its
        ' Parciales and Al Origen cells.
        PlanoGUI.AddLine(puntoGuitarra.GetX + 40, puntoGuitarra.GetY - 5, 0, puntoGuitarra.GetX + 40, puntoGuitarra.GetY - 25, 0)
        PlanoGUI.AddLine(puntoGuitarra.GetX + 75, puntoGuitarra.GetY - 0, 0, puntoGuitarra.GetX + 75, puntoGuitarra.GetY - 165, 0)

        ' The right block mirrors the left: its inner edge is at largoGuitarra, the Distancias
        ' divider 35 in, the title-strip edge 65 in and the outer border 75 in.
        PlanoGUI.AddLine(largoGuitarra, puntoGuitarra.GetY, 0, largoGuitarra, puntoGuitarra.GetY - 165, 0)
        PlanoGUI.AddLine(largoGuitarra + 75 - 40, puntoGuitarra.GetY - 5, 0, largoGuitarra + 75 - 40, puntoGuitarra.GetY - 25, 0)
        PlanoGUI.AddLine(largoGuitarra + 75 - 10, puntoGuitarra.GetY - 0, 0, largoGuitarra + 75 - 10, puntoGuitarra.GetY - 165, 0)
        PlanoGUI.AddLine(largoGuitarra + 75, puntoGuitarra.GetY - 0, 0, largoGuitarra + 75, puntoGuitarra.GetY - 165, 0)


        Call ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(10), 88)

        ' Each caption sits 1.3 below the top line of its row and 5 past the title strip. The
        ' multiplier k in k*5 is the same row index as the loop's i, so captions must move
        ' together with the ruling above.
        PlanoGUI.AddMText("Estaciones", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Distancias", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 5 * 2.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' These two captions start at x+45, right of the divider at x+40. At 1.5 and 3.5 rows down
        ' they fall inside cells 1–3 and 3–5.
        PlanoGUI.AddMText("Parciales (m)", 0, puntoGuitarra.GetX + 40 + 5, puntoGuitarra.GetY - 5 * 1.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Al Origen (m)", 0, puntoGuitarra.GetX + 40 + 5, puntoGuitarra.GetY - 5 * 3.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' At 5.5 rows down this caption lands inside the double-height cell 5–7.
        PlanoGUI.AddMText("Cotas del terreno (m)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 5 * 5.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Longitud de la línea en Km.", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 7 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Num y long. de las parcelas", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 8 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 9 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' The angle caption follows the current general configuration: the unit (sexagesimal or
        ' centesimal) and the angle type (deviation or included). For example, sexagesimal with
        ' deviation gives "Ángulo (Sex. , Desvio)".
        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
            msgEstTerrTmp = "Ángulo (Sex. , "
        Else
            msgEstTerrTmp = "Ángulo (Cent. , "
        End If

        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio Then
            msgEstTerrTmp &= "Desvio)"
        Else
            msgEstTerrTmp &= "Comprendido)"
        End If
        PlanoGUI.AddMText(msgEstTerrTmp, 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 10 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Tipo", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 11 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Función", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 12 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Montaje", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 13 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación de fases", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 14 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Longitud de crucetas", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 15 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación crucetas", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 16 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Altura útil cruceta inferior", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 17 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Tipo de cadena - elementos", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 18 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Tipo", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 19 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Lado/diámetro (a/d)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 20 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Profundidad (H)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 21 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Altura zapata (h)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 22 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Lado/diámetro zapata (b/D)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 23 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación entre patas (c)", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 24 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Excavación", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 25 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 26 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Longitud", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 27 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Desnivel", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 28 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 29 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Const. catenaria", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 30 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Apoyo inicial y final", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 31 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Conductor utilizado", 0, puntoGuitarra.GetX + 10 + 5, puntoGuitarra.GetY - 32 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' Section titles are rotated by π/2 so they read vertically inside the 10-wide strip, 3.5
        ' in from the border. Each title has its own fixed Y inside its section.
        PlanoGUI.AddMText("Datos topográficos", 0, puntoGuitarra.GetX + 3.5, puntoGuitarra.GetY - 42.5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Apoyos", 0, puntoGuitarra.GetX + 3.5, puntoGuitarra.GetY - 8 * 10 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Cimentación", 0, puntoGuitarra.GetX + 3.5, puntoGuitarra.GetY - 25 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Vanos", 0, puntoGuitarra.GetX + 3.5, puntoGuitarra.GetY - 29 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        ' The ruling-span title is split over two vertical lines of text at x+7/6 and x+5.25, both
        ' starting 2 above the table bottom (33 rows down).
        PlanoGUI.AddMText("Vano de", 0, puntoGuitarra.GetX + 7 / 6, puntoGuitarra.GetY - 33 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("regulac.", 0, puntoGuitarra.GetX + 5.25, puntoGuitarra.GetY - 33 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)

        ' This third and last progress report comes before the right-hand captions.
        Call ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(10), 92)

        ' Right-hand captions repeat the left ones at largoGuitarra+5. Distancias, however, moves
        ' to largoGuitarra+40, right of the divider at +35, because the split column is mirrored
        ' on this side.
        PlanoGUI.AddMText("Estaciones", 0, largoGuitarra + 5, puntoGuitarra.GetY - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Distancias", 0, largoGuitarra + 40, puntoGuitarra.GetY - 5 * 2.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Parciales (m)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 5 * 1.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Al Origen (m)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 5 * 3.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Cotas del terreno (m)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 5 * 5.5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Longitud de la línea en Km.", 0, largoGuitarra + 5, puntoGuitarra.GetY - 7 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Num y long. de las parcelas", 0, largoGuitarra + 5, puntoGuitarra.GetY - 8 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, largoGuitarra + 5, puntoGuitarra.GetY - 9 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' The angle caption is rebuilt from the same configuration flags, so both ends of the
        ' table show the same text.
        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
            msgEstTerrTmp = "Ángulo (Sex. , "
        Else
            msgEstTerrTmp = "Ángulo (Cent. , "
        End If

        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio Then
            msgEstTerrTmp &= "Desvio)"
        Else
            msgEstTerrTmp &= "Comprendido)"
        End If
        PlanoGUI.AddMText(msgEstTerrTmp, 0, largoGuitarra + 5, puntoGuitarra.GetY - 10 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        PlanoGUI.AddMText("Tipo", 0, largoGuitarra + 5, puntoGuitarra.GetY - 11 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Función", 0, largoGuitarra + 5, puntoGuitarra.GetY - 12 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Montaje", 0, largoGuitarra + 5, puntoGuitarra.GetY - 13 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación de fases", 0, largoGuitarra + 5, puntoGuitarra.GetY - 14 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Longitud de crucetas", 0, largoGuitarra + 5, puntoGuitarra.GetY - 15 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación crucetas", 0, largoGuitarra + 5, puntoGuitarra.GetY - 16 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Altura útil cruceta inferior", 0, largoGuitarra + 5, puntoGuitarra.GetY - 17 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Tipo de cadena - elementos", 0, largoGuitarra + 5, puntoGuitarra.GetY - 18 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Tipo", 0, largoGuitarra + 5, puntoGuitarra.GetY - 19 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Lado/diámetro (a/d)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 20 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Profundidad (H)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 21 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Altura zapata (h)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 22 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Lado/diámetro zapata (b/D)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 23 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Separación entre patas (c)", 0, largoGuitarra + 5, puntoGuitarra.GetY - 24 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Excavación", 0, largoGuitarra + 5, puntoGuitarra.GetY - 25 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, largoGuitarra + 5, puntoGuitarra.GetY - 26 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Longitud", 0, largoGuitarra + 5, puntoGuitarra.GetY - 27 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Desnivel", 0, largoGuitarra + 5, puntoGuitarra.GetY - 28 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Número", 0, largoGuitarra + 5, puntoGuitarra.GetY - 29 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Const. catenaria", 0, largoGuitarra + 5, puntoGuitarra.GetY - 30 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Apoyo inicial y final", 0, largoGuitarra + 5, puntoGuitarra.GetY - 31 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)
        PlanoGUI.AddMText("Conductor utilizado", 0, largoGuitarra + 5, puntoGuitarra.GetY - 32 * 5 - 1.3, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda)

        ' Right-hand titles start from largoGuitarra+65, the inner edge of the outer strip, and
        ' use the same 3.5, 7/6 and 5.25 offsets as on the left.
        PlanoGUI.AddMText("Datos topográficos", 0, largoGuitarra + 75 - 10 + 3.5, puntoGuitarra.GetY - 42.5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Apoyos", 0, largoGuitarra + 75 - 10 + 3.5, puntoGuitarra.GetY - 8 * 10 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Cimentación", 0, largoGuitarra + 75 - 10 + 3.5, puntoGuitarra.GetY - 25 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Vanos", 0, largoGuitarra + 75 - 10 + 3.5, puntoGuitarra.GetY - 29 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("Vano de", 0, largoGuitarra + 75 - 10 + 7 / 6, puntoGuitarra.GetY - 33 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)
        PlanoGUI.AddMText("regulac.", 0, largoGuitarra + 75 - 10 + 5.25, puntoGuitarra.GetY - 33 * 5 + 2, 0, VECAD_PLANO.JUSTIFICACION.MediaIzquierda, Math.PI / 2)

        ' The grid and captions are complete at this point. The cell contents are handed to
        ' RellenarGuitarraYDatosConductores along with the same origin point used for the ruling.
        Call RellenarGuitarraYDatosConductores(puntoGuitarra)

        ' The drawing is refreshed once, after every line and text of the table and its contents
        ' has been added.
        PlanoGUI.Update()

    End Sub

End Class
