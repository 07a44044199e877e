' Builds and displays a Crystal Reports table of the loads on each support (apoyo) of the project,
' with one dataset row per support and one text line per calculation hypothesis inside each cell.
' The viewer's Load event calls RellenarInformeEsfuerzos, which sets the report's headers and
' formula fields and fills DSInformeEsfuerzos. The form's Shown handler then binds that dataset to
' informe and hands it to the viewer while holding FControladorMDI.objSync. Only the first and
' last cable points are written to a row, so VerificarEsfuerzosEnPuntoCables and
' VerificarCargasEnPuntosCable first check that all phase points and all ground-wire points carry
' equal loads in the active hypotheses. The informe object is shared by the fill, Imprimir and the
' close handler, which detaches and disposes it.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine

Public Class FVisorInformeEsfuerzos

    ''''''''''''''''
    '' ATRIBUTOS ''
    ' recogerá las distintas zonas y demás datos necesarios de todos sus apoyos
    Dim DSInformeEsfuerzos As New DSEsfuerzos

    ''' <summary>
    ''' Report instance owned by this form: it is filled by RellenarInformeEsfuerzos, bound in the
    ''' Shown handler, printed by Imprimir, and closed and disposed in FormClosed.
    ''' </summary>
    Dim informe As New CRInformeEsfuerzos

    ' para primera vez en la carga de formularios
    Dim esPrimeraVez As Boolean = True

    ''' <summary>
    ''' Sets up the designer controls, then enables the painting styles.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' DoubleBuffer together with AllPaintingInWmPaint makes WinForms paint into an off-screen
        ' buffer during WM_PAINT, which reduces flicker while the form is drawn.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Only forwards to the base Show; the report content comes from the Load and Shown handlers,
    ''' not from this call.
    ''' </summary>
    Public Overloads Sub Show()
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' rellena cada uno de los apoyos del informe
    ''' </summary>
    Private Sub RellenarInformeEsfuerzos()

        ' numFases and numHilosTierra serve twice: they label the column groups and they multiply
        ' the per-cable totals in the last column.
        Dim numFases As Integer = 0                 ' nº fases (si el apoyo es en FS, solo habra un puntoCables)
        Dim numHilosTierra As Integer = 0           ' nº hilos de tierra
        Dim alturaUtil As Double = 0.0D             ' altura util del apoyo
        Dim cambioParametro As Boolean              ' indica si la hipótesis de cálculo está activa
        Dim indexZonaMasDesfavorable As Integer = 0 ' indice de la zona mas desfavorable del apoyo (zona compartida por 2 cat. la peor entre cat.IZQ y DER)
        Dim pcFASES1 As CPuntoCable = Nothing
        Dim pcFASES2 As CPuntoCable = Nothing
        Dim tFASES1 As String = ""
        Dim tFASES2 As String = ""
        Dim eTOTALFASES1 As Double = 0.0D
        Dim eTOTALFASES2 As Double = 0.0D
        Dim tLongitudinal As String = ""
        Dim tTransversal As String = ""
        Dim tLongitudinalHT As String = ""
        Dim tTransversalHT As String = ""
        Dim tVertical As String = ""
        Dim tVerticalFases As String = ""
        Dim j As Integer
        Dim tHIPOTESIS As String = ""
        Dim data2 As String = ""
        Dim esfuerzos As CEsfuerzos = Nothing
        Dim nombre As String = ""

        ' elimina todo el dataset
        DSInformeEsfuerzos.Clear()

        ' Incremented once per support in the loop below.
        Dim indexApoyoActual As Integer = 1

        ' Both counts come from the general project data, not from each support, so every support
        ' is reported with the same number of phases and ground wires.
        numFases = MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases

        numHilosTierra = MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra

        With informe

            ' The formula field names used here must match those defined in the CRInformeEsfuerzos
            ' report; every text passes through PasarATextoMultilineaCrystalReport before
            ' assignment.
            .DataDefinition.FormulaFields("esfuerzoTotal1").Text = PasarATextoMultilineaCrystalReport("Esfuerzo Total")

            ' Legend of the abbreviations used in the column headers set below.
            .DataDefinition.FormulaFields("nomenclatura").Text = PasarATextoMultilineaCrystalReport("Hu- " + vbTab + "Altura útil del apoyo" + vbNewLine + _
                                                                                                    "L- " + vbTab + "Esfuerzo longitudinal del cable" + vbNewLine + _
                                                                                                    "T- " + vbTab + "Esfuerzo transversal del cable" + vbNewLine + _
                                                                                                    "H- " + vbTab + "Esfuerzo horizontal del cable" + vbNewLine + _
                                                                                                    "V- " + vbTab + "Esfuerzo vertical del cable" + vbNewLine + _
                                                                                                    "d- " + vbTab + "Distancia entre fases" + vbNewLine + _
                                                                                                    "FT- " + vbTab + "Esfuerzo horizontal total" + vbNewLine + _
                                                                                                    "Cs- " + vbTab + "Coeficiente de seguridad" + vbNewLine + _
                                                                                                    "α- " + vbTab + "Ángulo desvio de la cadena" + vbNewLine + _
                                                                                                    "Dm- " + vbTab + "distancia mínima a masa")

            ' Explains the two last rows of each cell: hypothesis 4 is split into 4ªA and 4ªB.
            .DataDefinition.FormulaFields("info").Text = PasarATextoMultilineaCrystalReport("La hipótesis 4ªA refleja las cargas cuando hay rotura de esa fase. La 4ªB las cargas cuando la fase no está rota.")
        End With

        ' título columnas
        CType(informe.ReportDefinition.ReportObjects("encabezado1"), TextObject).Text = "    Poste" + vbNewLine + vbNewLine + "    Hu(m)"
        ' Headers 6 to 9 label the phase-cable columns and 10 to 13 the ground-wire columns, each
        ' as L, T, H and V, in the same order as the strings added to each row.
        CType(informe.ReportDefinition.ReportObjects("encabezado2"), TextObject).Text = "    Función" + vbNewLine + "    Segurid." + vbNewLine + "       Zona"
        ' The angle header changes with the user configuration: the angle type chooses "Desv." or
        ' "Comp." and the unit chooses sexagesimal or centesimal degrees.
        CType(informe.ReportDefinition.ReportObjects("encabezado3"), TextObject).Text = " Ángulo" + vbNewLine + "  " + If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio, "Desv.", "Comp.") + vbNewLine + "  " + If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal, " ºSex.", " ºCen.")
        CType(informe.ReportDefinition.ReportObjects("encabezado4"), TextObject).Text = vbNewLine + "  Hip"
        CType(informe.ReportDefinition.ReportObjects("encabezado5"), TextObject).Text = vbNewLine + "      Cs"
        CType(informe.ReportDefinition.ReportObjects("encabezado6"), TextObject).Text = "  L (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado7"), TextObject).Text = "  T (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado8"), TextObject).Text = "  H (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado9"), TextObject).Text = "  V (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado10"), TextObject).Text = "  L (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado11"), TextObject).Text = "  T (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado12"), TextObject).Text = "  H (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado13"), TextObject).Text = "  V (daN)"
        CType(informe.ReportDefinition.ReportObjects("encabezado14"), TextObject).Text = vbNewLine + "    d (m)"
        CType(informe.ReportDefinition.ReportObjects("encabezado15"), TextObject).Text = "      α(º)" + vbNewLine + vbNewLine + "   Dm(m)"
        CType(informe.ReportDefinition.ReportObjects("encabezado16"), TextObject).Text = "  TOTAL" + vbNewLine + vbNewLine + " FT (daN)"
        ' Example: with 3 phases and 2 conductors per phase the second header line reads "  3
        ' fases  Dúplex"; Calcula_Fases supplies the leading space.
        CType(informe.ReportDefinition.ReportObjects("encabezado17"), TextObject).Text = " F A S E S  " + vbNewLine + "  " + (numFases).ToString + "  fases " + Calcula_Fases()
        CType(informe.ReportDefinition.ReportObjects("encabezado18"), TextObject).Text = "  H I L O     T I E R R A  " + vbNewLine + (numHilosTierra).ToString + "  hilo tierra"

        With informe
            .DataDefinition.FormulaFields("esfuerzoTotal2").Text = PasarATextoMultilineaCrystalReport("Esfuerzo total")
        End With

        ' An empty or Nothing project name is shown as "Sin título".
        If String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto) Then
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport(MConfiguracionEjecutable.General.GetNombreProyecto)
        End If

        ' One row is added to table 0 for each support, in the order of the project's support
        ' list.
        For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            ' The zone label and hypothesis text restart for each support; the zone index also
            ' restarts at 0 before being combined with the zones of both sides.
            nombre = "Zona "
            indexZonaMasDesfavorable = 0
            tHIPOTESIS = ""

            ' Zone label example: left zone "A" and right zone "B" give "Zona A-B"; equal zone
            ' indexes give "Zona A"; with only the right side present it is "Zona B".
            If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                nombre += apoyo.GetCatenariaIZQ(-2).GetTextZona
                ' The zone index used later to look up the hypothesis conditions is combined from
                ' both the left and the right side, so the row reflects both catenaries that meet
                ' at the support.
                indexZonaMasDesfavorable = MaxDouble(indexZonaMasDesfavorable, apoyo.GetCatenariaIZQ(-2).GetIndexZona)
            End If
            If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    If apoyo.GetCatenariaIZQ(-2).GetIndexZona <> apoyo.GetCatenariaDER(-2).GetIndexZona Then
                        ' DER
                        nombre += "-" + apoyo.GetCatenariaDER(-2).GetTextZona
                    Else
                        ' IZQ = DER
                        nombre += ""
                    End If
                Else
                    ' DER
                    nombre += apoyo.GetCatenariaDER(-2).GetTextZona
                End If
                indexZonaMasDesfavorable = MaxDouble(indexZonaMasDesfavorable, apoyo.GetCatenariaDER(-2).GetIndexZona)
            End If

            ''''''''''''''''''''''''''''
            '' comprueba que el apoyo tenga cadena (no es FIN DE LINEA)
            ''''''''''''''''''''''''''''
            If apoyo.GetIndexFuncion <= 3 Then

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '' pasa las cargas a cadenas de strings y las guarda en una tabla
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                If VerificarEsfuerzosEnPuntoCables(apoyo, numFases, numHilosTierra, indexZonaMasDesfavorable) Then
                    ' valores iniciales
                    tLongitudinal = ""
                    ' The per-hypothesis strings are rebuilt for each support; each hypothesis
                    ' appends exactly one line to each string so the lines stay aligned across
                    ' columns.
                    tLongitudinalHT = ""
                    tTransversal = ""
                    tTransversalHT = ""
                    tFASES1 = ""
                    tFASES2 = ""
                    tVertical = ""
                    tVerticalFases = ""
                    data2 = ""
                    tHIPOTESIS = ""
                    eTOTALFASES1 = 0.0D

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '' abre cada una de las distintas hipotesis en que hay que calcular
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    For j = 0 To 4
                        ' j runs over the five report rows: 0 = 1ª, 1 = 2ª, 2 = 3ª, 3 = 4ªA, 4 =
                        ' 4ªB. This first Select only builds the Cs column and runs whether or not
                        ' the hypothesis is active.
                        Select Case j
                            Case 0, 1
                                ' Hypotheses 1 and 2 use the normal coefficient: safety index 0
                                ' selects the normal-safety value and any other index the
                                ' reinforced one.
                                If apoyo.GetIndexSeguridad = 0 Then
                                    tHIPOTESIS &= Math.Round(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal, 3) & vbNewLine
                                Else
                                    tHIPOTESIS &= Math.Round(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada, 3) & vbNewLine
                                End If
                            Case Else
                                ' Hypotheses 3 and later use the abnormal coefficient, except
                                ' hypothesis 3 (j = 2) when GetAplicarRLAT is set, which shows a
                                ' fixed 1.5. Every value is rounded to 3 decimals.
                                tHIPOTESIS &= Math.Round(If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAplicarRLAT() And j = 2, _
                                                            1.5, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal), 3) & vbNewLine
                        End Select

                        Select Case j
                            Case 0, 1, 2, 3
                                ' 4ªB (j = 4) has no condition of its own and takes the active
                                ' flag of condition index 3, so 4ªA and 4ªB are always both active
                                ' or both inactive.
                                cambioParametro = MConfiguracionEjecutable.General.ObtenerCondicionHipotesis(indexZonaMasDesfavorable, apoyo.GetIndexFuncion, j).GetActivo
                            Case 4
                                cambioParametro = MConfiguracionEjecutable.General.ObtenerCondicionHipotesis(indexZonaMasDesfavorable, apoyo.GetIndexFuncion, j - 1).GetActivo
                        End Select

                        ' An active hypothesis writes numbers; an inactive one writes "- - -" in
                        ' every column so the line count of each cell stays at five.
                        If cambioParametro Then

                            ' The first cable point stands for all phases. This relies on
                            ' VerificarEsfuerzosEnPuntoCables having found equal loads on all
                            ' phase points, and on GetEsfuerzos holding at least five entries, one
                            ' per j.
                            esfuerzos = apoyo.GetVectorPuntosCable.First.GetEsfuerzos()(j)

                            ' L and T are shown as absolute values rounded to whole daN, while V
                            ' keeps its sign.
                            tLongitudinal += Math.Abs(Math.Round(esfuerzos.GetEsfuerzoLongitudinal, 0)) & vbNewLine
                            tTransversal += Math.Abs(Math.Round(esfuerzos.GetEsfuerzoTransversal, 0)) & vbNewLine

                            tVertical += Math.Round(esfuerzos.GetEsfuerzoVertical, 0) & vbNewLine

                            If j <> 3 Then
                                ' The H column is |L| + |T|. Example: L = -120 and T = 300 give
                                ' 420. For 4ªA (j = 3) the column shows "- - -" instead.
                                eTOTALFASES1 = Math.Abs(esfuerzos.GetEsfuerzoLongitudinal()) + Math.Abs(esfuerzos.GetEsfuerzoTransversal)
                                tFASES1 += Math.Round(eTOTALFASES1, 0) & vbNewLine
                            Else
                                tFASES1 += "- - -" & vbNewLine
                            End If

                            ' The last cable point stands for the ground wires; when the project
                            ' has no ground wires, that column group is filled with dashes and
                            ' eTOTALFASES2 becomes 0 so it adds nothing to the total.
                            If (MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra <> 0) Then
                                esfuerzos = apoyo.GetVectorPuntosCable.Last.GetEsfuerzos()(j)
                                tLongitudinalHT += Math.Abs(Math.Round(esfuerzos.GetEsfuerzoLongitudinal, 0)) & vbNewLine
                                tTransversalHT += Math.Abs(Math.Round(esfuerzos.GetEsfuerzoTransversal, 0)) & vbNewLine
                                tVerticalFases += Math.Round(esfuerzos.GetEsfuerzoVertical, 0) & vbNewLine
                                If j <> 3 Then
                                    eTOTALFASES2 = Math.Abs(esfuerzos.GetEsfuerzoLongitudinal) + Math.Abs(esfuerzos.GetEsfuerzoTransversal)
                                    tFASES2 += Math.Round(eTOTALFASES2, 0) & vbNewLine
                                Else
                                    tFASES2 += "- - -" & vbNewLine
                                End If
                            Else
                                tLongitudinalHT += "- - -" & vbNewLine
                                tTransversalHT += "- - -" & vbNewLine
                                tFASES2 += "- - -" & vbNewLine
                                tVerticalFases += "- - -" & vbNewLine
                                eTOTALFASES2 = 0.0D
                            End If

                            ' Total FT is only computed for hypotheses 1 to 3. Example:
                            ' eTOTALFASES1 = 420 with 3 phases and eTOTALFASES2 = 50 with 1 ground
                            ' wire gives 3·420 + 1·50 = 1310.
                            If j = 0 Or j = 1 Or j = 2 Then
                                data2 += Math.Round(eTOTALFASES1 * numFases + eTOTALFASES2 * numHilosTierra, 0) & vbNewLine
                            End If
                        Else
                            ' The ground-wire columns get their dashes only when ground wires
                            ' exist; otherwise they stay without a line for this hypothesis.
                            tLongitudinal += "- - -" & vbNewLine
                            tTransversal += "- - -" & vbNewLine
                            tFASES1 += "- - -" & vbNewLine
                            tVertical += "- - -" & vbNewLine
                            data2 += "- - -" & vbNewLine

                            If (MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra <> 0) Then
                                tLongitudinalHT += "- - -" & vbNewLine
                                tTransversalHT += "- - -" & vbNewLine
                                tFASES2 += "- - -" & vbNewLine
                                tVerticalFases += "- - -" & vbNewLine
                            End If
                        End If
                    Next

                    ' Arguments follow the column order of table 0 in DSEsfuerzos, so adding,
                    ' removing or moving a value here has to match that table and the report
                    ' layout. All three Add calls pass 17 values.
                    With DSInformeEsfuerzos.Tables(0).Rows
                        ' The second value stacks the function abbreviation (with "-ANG" for angle
                        ' supports that are not first or last), the safety label and the zone
                        ' label. The angle is shown only for those same supports, converted by
                        ' AnguloFormatoSegunConfigUsuario and rounded to 2 decimals.
                        .Add(apoyo.GetDenominacion + vbNewLine + vbNewLine + vbNewLine + vbNewLine + CStr(Math.Round(apoyo.GetAlturaUtil, 2)), _
                             MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion()) + If((apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo), "-ANG", "") + vbNewLine + vbNewLine + MConfiguracion.SEGURIDAD_APOYOS(apoyo.GetIndexSeguridad) + vbNewLine + vbNewLine + vbNewLine + nombre, _
                             vbNewLine + vbNewLine & If((apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo), Math.Round(AnguloFormatoSegunConfigUsuario(apoyo.GetAnguloSexDesvio), 2), "-"c), _
                             "1ª" & vbNewLine & "2ª" & vbNewLine & "3ª" & vbNewLine & "4ªA" & vbNewLine & "4ªB", _
                             tHIPOTESIS, _
                             tLongitudinal, _
                             tTransversal, _
                             tFASES1, _
                             tVertical, _
                             tLongitudinalHT, _
                             tTransversalHT, _
                             tFASES2, _
                             tVerticalFases, _
                             Math.Round(apoyo.GetDistanciaEntreFasesMaxima, 2), _
                             If(apoyo.GetIndexFuncion = 0, _
                                If(apoyo.GetMayorAnguloDesvioCadena() > MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetAnguloMaximoDesvioCadena(), " ", "") & _
                                Math.Round(apoyo.GetMayorAnguloDesvioCadena, 2), "-") & vbNewLine & vbNewLine & vbNewLine & _
                             Math.Round(apoyo.GetDistanciaMinimaMasa, 2), _
                             data2, _
                             "")
                    End With
                Else

                    ' The loads differ between cable points, so a single pair of values cannot
                    ' represent them. The row keeps the Cs column and the geometry values and
                    ' points the reader to the support's auxiliary table.
                    Dim num As Integer
                    For num = 0 To 4
                        Select Case num
                            Case 0, 1
                                ' Same coefficient selection as in the branch above, repeated so
                                ' that the Cs column is still filled.
                                If apoyo.GetIndexSeguridad = 0 Then
                                    tHIPOTESIS &= Math.Round(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal, 3) & vbNewLine
                                Else
                                    tHIPOTESIS &= Math.Round(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada, 3) & vbNewLine
                                End If
                            Case Else
                                tHIPOTESIS &= Math.Round(If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAplicarRLAT() AndAlso num = 2, _
                                            1.5, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal), 3) & vbNewLine
                        End Select
                    Next

                    With DSInformeEsfuerzos.Tables(0).Rows
                        .Add(apoyo.GetDenominacion + vbNewLine + vbNewLine + vbNewLine + vbNewLine + CStr(Math.Round(apoyo.GetAlturaUtil, 2)), _
                             MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion()) + If((apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo), "-ANG", "") + vbNewLine + vbNewLine + MConfiguracion.SEGURIDAD_APOYOS(apoyo.GetIndexSeguridad) + vbNewLine + vbNewLine + vbNewLine + nombre, _
                             vbNewLine + vbNewLine & If((apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo), Math.Round(AnguloFormatoSegunConfigUsuario(apoyo.GetAnguloSexDesvio), 2), "-"c), _
                             "1ª" & vbNewLine & "2ª" & vbNewLine & "3ª" & vbNewLine & "4ªA" & vbNewLine & "4ªB", _
                             tHIPOTESIS, _
                             "", _
                             "", _
                             "", _
                             "", _
                             "", _
                             "", _
                             "", _
                             "", _
                             Math.Round(apoyo.GetDistanciaEntreFasesMaxima, 2), _
                             If(apoyo.GetIndexFuncion = 0, _
                                If(apoyo.GetMayorAnguloDesvioCadena() > MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesAngDesvioCadena.GetAnguloMaximoDesvioCadena(), " ", "") & _
                                Math.Round(apoyo.GetMayorAnguloDesvioCadena, 2), "-") & vbNewLine & vbNewLine & vbNewLine & _
                             Math.Round(apoyo.GetDistanciaMinimaMasa, 2), _
                             "-"c, _
                             vbNewLine + "VER TABLA AUXILIAR DEL APOYO")
                    End With
                End If

            Else

                ' Supports with a function index above 3 get only their name and function
                ' abbreviation, with "-" in every other column.
                With DSInformeEsfuerzos.Tables(0).Rows
                    .Add(apoyo.GetDenominacion(), _
                         MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion), _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "-"c, _
                         "")
                End With
            End If

            ' Counts the supports processed.
            indexApoyoActual += 1
        Next

    End Sub

    ''' <summary>
    ''' comprueba que en cada una de las hipotesis activas los esfuerzos de todos los puntos de cable de fases, y los de todos los hilos de tierra, sean iguales
    ''' </summary>
    Private Function VerificarEsfuerzosEnPuntoCables(ByRef apoyo As CApoyo, ByVal numPuntoCablesFases As Integer, ByVal numPuntoCablesHT As Integer, ByVal indexZonaMasDesfavorable As Integer) As Boolean

        ' Starts as True, so a support with at most one phase point and at most one ground-wire
        ' point passes without any comparison.
        Dim cambioParametro As Boolean = True   ' vble de retorno, indica si las cargas coinciden
        ' Point 0 is the reference, so comparison starts at index 1. Cable points are laid out as
        ' all phase points first, then all ground-wire points.
        Dim iPuntoCable As Integer = 1              ' indice para recorrer el vector de puntos de cable (0 = 1er punto)
        Dim esfuerzosAnt() As CEsfuerzos = Nothing  ' vector de esfuerzos del punto de cable anterior 
        Dim esfuerzosAct() As CEsfuerzos = Nothing  ' vector de esfuerzos del punto de cable actual
        Dim indexHipot As Integer = 0

        ' fases
        If numPuntoCablesFases > 1 Then
            ' esfuerzosAnt is never moved forward, so every phase point is compared with the first
            ' one, not with its neighbour.
            esfuerzosAnt = apoyo.GetVectorPuntosCable.First.GetEsfuerzos

            ' Stops at the first mismatch. Example: with 3 phases, points 1 and 2 are compared
            ' with point 0, and iPuntoCable ends at 3.
            While cambioParametro And (iPuntoCable < numPuntoCablesFases)
                esfuerzosAct = apoyo.GetVectorPuntosCable()(iPuntoCable).GetEsfuerzos
                indexHipot = 0
                Do While cambioParametro And indexHipot < 4
                    ' Only hypotheses 0 to 3 are checked, and a difference counts only when that
                    ' hypothesis is active for the zone and function. Because "And" is not
                    ' short-circuiting, VerificarCargasEnPuntosCable is called even for inactive
                    ' hypotheses.
                    If MConfiguracionEjecutable.General.ObtenerCondicionHipotesis(indexZonaMasDesfavorable, apoyo.GetIndexFuncion, indexHipot).GetActivo() And Not VerificarCargasEnPuntosCable(esfuerzosAnt(indexHipot), esfuerzosAct(indexHipot)) Then
                        cambioParametro = False
                    Else
                        indexHipot += 1
                    End If
                Loop
                iPuntoCable += 1
            End While
        End If

        ' hilos de tierra
        If cambioParametro AndAlso numPuntoCablesHT > 1 Then
            ' After a complete phase pass, iPuntoCable is the index of the first ground-wire
            ' point, which becomes the reference. With one phase the phase block is skipped and
            ' the index is still 1, which is also that point.
            esfuerzosAnt = apoyo.GetVectorPuntosCable()(iPuntoCable).GetEsfuerzos
            iPuntoCable += 1

            ' Example: with 3 phases and 2 ground wires the reference is point 3 and only point 4
            ' is compared with it.
            While cambioParametro AndAlso (iPuntoCable < numPuntoCablesFases + numPuntoCablesHT)
                esfuerzosAct = apoyo.GetVectorPuntosCable()(iPuntoCable).GetEsfuerzos
                indexHipot = 0

                Do While cambioParametro AndAlso indexHipot < 4
                    If MConfiguracionEjecutable.General.ObtenerCondicionHipotesis(indexZonaMasDesfavorable, apoyo.GetIndexFuncion, indexHipot).GetActivo() And Not VerificarCargasEnPuntosCable(esfuerzosAnt(indexHipot), esfuerzosAct(indexHipot)) Then
                        cambioParametro = False
                    Else
                        indexHipot += 1
                    End If
                Loop
                iPuntoCable += 1
            End While
        End If

        Return cambioParametro

    End Function

    ''' <summary>
    ''' Compares L, T and V with exact equality and no tolerance, so values that differ only in the
    ''' last decimals still count as different and send the support to the "VER TABLA AUXILIAR" row.
    ''' </summary>
    Private Function VerificarCargasEnPuntosCable(ByRef esfuerzoAnt As CEsfuerzos, ByRef esfuerzoSig As CEsfuerzos) As Boolean
        If esfuerzoAnt.GetEsfuerzoLongitudinal <> esfuerzoSig.GetEsfuerzoLongitudinal OrElse _
            esfuerzoAnt.GetEsfuerzoTransversal <> esfuerzoSig.GetEsfuerzoTransversal OrElse _
            esfuerzoAnt.GetEsfuerzoVertical <> esfuerzoSig.GetEsfuerzoVertical Then

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Scales the form only on its first load; the fade-in runs on every load.
    ''' </summary>
    Private Sub FVisorInformeEsfuerzos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez = True Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        Call FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' pasa el report a la impresora del sistema monstrando o no el anterior cuadro de configuracion
    ''' </summary>
    Public Sub Imprimir(ByRef configImpresion As System.Drawing.Printing.PrinterSettings)
        ' Prints the already-filled report on the chosen printer. In PrintToPrinter, a start page
        ' and an end page of 0 print all pages.
        informe.PrintOptions.PrinterName = configImpresion.PrinterName
        informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub


    ' para recuperar el anterior estado de los botones impresora de FControladorMDI
    Private Sub FVisorInformeEsfuerzos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' habilita los botones de la impresora
        FControladorMDI.ComprobarBotonesImpresion(Me)

        ' cierra el informe
        Me.VisorCrystalReport.ReportSource = Nothing
        ' The viewer is detached first, then the report is closed and disposed, so the report is
        ' not used after the form is gone.
        Me.informe.Close()
        Me.informe.Dispose()

    End Sub

    Private Sub FVisorInformeEsfuerzos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Fades the form out before it closes.
        Call FormFade(Me, "out")
    End Sub

    Private Sub FVisorInformeEsfuerzos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The dataset filled during the viewer's Load is bound here. The binding and the
        ' InformeCargado notification happen while objSync is held, so other code locking that
        ' object does not run in between.
        SyncLock FControladorMDI.objSync
            ' asigna el origen de datos al informe
            Me.informe.SetDataSource(DSInformeEsfuerzos)
            Me.VisorCrystalReport.ReportSource = Me.informe
            FControladorMDI.InformeCargado()
        End SyncLock
        ' Example: project "Linea1" gives the report title "Linea1 - " followed by the form
        ' caption; with no project name it is the caption alone.
        informe.SummaryInfo.ReportTitle = If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), MConfiguracionEjecutable.General.GetNombreProyecto + " - ", "") + Me.Text
    End Sub

    ''' <summary>
    ''' The dataset has to be filled here before the Shown handler binds it to the report.
    ''' </summary>
    Private Sub VisorCrystalReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles VisorCrystalReport.Load
        ' rellena el informe de esfuerzos
        RellenarInformeEsfuerzos()
    End Sub

    ''' <summary>
    ''' escribe segun teoria multifases el tipo de fase en el informe de esfuerzos
    ''' </summary>
    ''' <returns>String</returns>
    Private Function Calcula_Fases() As String
        ' Turns the number of conductors per phase into the label appended to the phases header.
        ' Values 1 to 4 have names; any other value, for example 5, gives " 5 con. por fase".
        Dim dato As Integer = 0
        Dim tFase As String = ""
        dato = MConfiguracionEjecutable.General.GetDatosGenerales.GetNumConductoresFase
        Select Case dato
            Case 1
                tFase = " Símplex"
            Case 2
                tFase = " Dúplex"
            Case 3
                tFase = " Tríplex"
            Case 4
                tFase = " Cuádruplex"
            Case Else
                tFase = " " & dato & " con. por fase"
        End Select
        Return tFase
    End Function

End Class
