Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas

Namespace Reports

    ''' <summary>
    ''' The reports of the "Generar informes" menus, shown by their viewers as the main window shows
    ''' them, from the project that MConfiguracionEjecutable.General holds.
    ''' </summary>
    Partial Public Class InformesTests

        Private Shared Function Buscar(Of T As Control)(visor As Form, nombre As String) As T
            Return CType(visor.Controls.Find(nombre, True)(0), T)
        End Function

        ''' <summary>Lets the viewer's Load and Shown handlers run, then hands back its report.</summary>
        Private Shared Function InformeMostrado(visor As Form) As ReportDocument
            For i As Integer = 1 To 20
                Application.DoEvents()
            Next
            Return CType(Buscar(Of CrystalReportViewer)(visor, "VisorCrystalReport").ReportSource, ReportDocument)
        End Function

        ''' <summary>
        ''' The small line of the core's tests, calculated from the main window, with the general
        ''' settings the program's start leaves and a maximum tension condition in zone A.
        ''' </summary>
        Private Shared Function LineaCalculada(Optional editar As Action(Of CGeneral) = Nothing) As CGeneral
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            If editar IsNot Nothing Then editar(general)
            general.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5, 0, 0)
            Invocar(VentanaPrincipal(), "CalcularLinea", False)
            Assert.True(general.GetCalculosRealizados)
            Return general
        End Function

        ''' <summary>The main window as the program's start shows it: the reports open as its children.</summary>
        Private Shared Function VentanaPrincipalMostrada() As Form
            ConfiguracionJuntoAlPrograma()
            Dim principal As Form = VentanaPrincipal()
            Assert.Empty(ConCuadro(Nothing, Sub()
                                                principal.Show()
                                                Application.DoEvents()
                                            End Sub))
            Return principal
        End Function

        ''' <summary>The lines of a multi-line report cell.</summary>
        Private Shared Function Lineas(celda As Object) As String()
            Return CStr(celda).Replace(vbCr, "").Split(CChar(vbLf))
        End Function

        <Fact>
        Public Sub TablaTendidos_MuestraLasTensionesYFlechasDelCalculo()
            Dim general As CGeneral = LineaCalculada()

            Using visor As New FVisorInformeFlechasYTensiones()
                visor.Show(0)
                Dim tabla As DataTable = InformeMostrado(visor).Tables.Single()

                ' The header row names the twelve temperatures over the sag columns; the tenses
                ' stand fourteen columns to their left.
                Dim col15 As Integer = Enumerable.Range(18, 12).Single(Function(c) CStr(tabla.Rows(0)(c)).Trim() = "15º")
                Dim vano100 As DataRow = tabla.Rows.Cast(Of DataRow)().Single(Function(r) CStr(r(1)).Trim() = "100")
                Assert.Equal(TENSE_TENDIDO, CDbl(vano100(col15 - 14)))
                Assert.Equal(Math.Round(general.CalcularFlecha(TENSE_TENDIDO, PESO, 100, 5), 2), CDbl(vano100(col15)))
            End Using
        End Sub

        <Fact>
        Public Sub Esfuerzos_MuestraUnaFilaPorApoyoConSusCargas()
            Dim general As CGeneral = LineaCalculada()

            Using visor As New FVisorInformeEsfuerzos()
                visor.Show()
                Dim filas As DataRowCollection = InformeMostrado(visor).Tables.Single().Rows

                Assert.Equal(general.GetListadoApoyos.Count, filas.Count)
                For i As Integer = 0 To filas.Count - 1
                    Dim apoyo As CApoyo = general.GetListadoApoyos(i)
                    Assert.Equal(apoyo.GetDenominacion, Lineas(filas(i)(0)).First())
                    Assert.Equal(Math.Round(apoyo.GetAlturaUtil, 2), CDbl(Lineas(filas(i)(0)).Last()))
                    ' One safety coefficient for each hypothesis.
                    Assert.Equal(Lineas(filas(i)(3)).Length, Lineas(filas(i)(4)).Count(Function(l) l <> ""))
                Next
                ' The suspension pole between two spans of one section takes no longitudinal load
                ' in the first three hypotheses; the end poles take the cable's tension.
                Assert.Equal({"0", "0", "0"}, Lineas(filas(1)(5)).Take(3))
                Assert.True(CDbl(Lineas(filas(0)(5)).First()) > 0)
            End Using
        End Sub

        <Fact>
        Public Sub ApoyosSeleccionados_MuestraUnaFilaPorApoyo()
            Dim general As CGeneral = LineaCalculada()

            Using visor As New FVisorInformeApoyosSeleccionados()
                visor.Show()
                Dim informe As ReportDocument = InformeMostrado(visor)
                Dim filas As DataRowCollection = informe.Tables.Single().Rows

                Assert.Equal(general.GetListadoApoyos.Count, filas.Count)
                Assert.Equal({"1", "2", "3"}, filas.Cast(Of DataRow)().Select(Function(r) Lineas(r(0)).First()))
                Assert.Contains("Nº Conductores : " & vbTab & "3", informe.DataDefinition.FormulaFields("datos").Text)
            End Using
        End Sub

        <Fact>
        Public Sub Apoyos_MuestraLosDatosDeCadaApoyoYSusCables()
            Dim general As CGeneral = LineaCalculada()

            Using visor As New FVisorInformeApoyos()
                visor.Show()
                Dim filas As DataRow() = InformeMostrado(visor).Tables.Single().Rows.Cast(Of DataRow)().ToArray()

                ' One row for each cable of each pole.
                Assert.Equal(general.GetListadoApoyos.Count * 3, filas.Length)
                For Each apoyo As CApoyo In general.GetListadoApoyos
                    Dim delApoyo As DataRow() = filas.Where(Function(r) CStr(r(0)) = "Apoyo  " & apoyo.GetDenominacion).ToArray()
                    Assert.Equal(3, delApoyo.Length)
                    Assert.Equal(Math.Round(apoyo.GetAlturaUtil, 2), CDbl(Lineas(delApoyo(0)(1))(0)))
                Next
                Assert.Equal("Suspensión", Lineas(filas(3)(1))(2))
            End Using
        End Sub

        <Fact>
        Public Sub ApoyosEspeciales_MuestraLosCablesYEsfuerzosDelApoyoEspecial()
            ' The user makes the middle pole special in its editor, as FPlanos opens it on a double click.
            Dim general As CGeneral = LineaCalculada(
                Sub(g)
                    Dim editor As Form = FormularioPrograma("FEditarApoyo")
                    Assert.Empty(ConCuadro(Sub(f)
                                               f.Controls.Find("CBFuncion", True)(0).Text = "Especial"
                                               CType(f.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                                           End Sub, Sub() Invocar(editor, "ShowDialog", 1)))
                    Invocar(FormularioPrograma("FPlanos"), "ActualizarApoyosTrasEditarlos", Invocar(editor, "GetListadoApoyosModificados"))
                End Sub)
            Dim especial As CApoyo = general.GetListadoApoyos(1)
            Assert.True(especial.EsApoyoEspecial)

            Dim principal As Form = VentanaPrincipalMostrada()
            Dim visor As Form = FormularioPrograma("FVisorInformeApoyosEspeciales")
            Try
                Invocar(principal, "BGenerarInfApoyosEspeciales_Click", principal, EventArgs.Empty)
                Dim datos As DataSet = CType(InformeMostrado(visor).DataSource, DataSet)

                ' Each cable point holds the conductor of the span behind (A) and of the span ahead (P).
                Dim niveles As DataRow() = datos.Tables("DTDatosApoyoEspNiveles").Rows.Cast(Of DataRow)().ToArray()
                Assert.Equal({"C 1-A", "C 1-P", "C 2-A", "C 2-P", "C 3-A", "C 3-P"}, niveles.Select(Function(r) CStr(r("C3"))))
                Assert.Equal({100.0, 150.0}, niveles.Take(2).Select(Function(r) CDbl(r("C5"))))
                ' A first sheet with a row for each cable point (hypotheses 1 to 3 and the first breakage); the
                ' six breakages add two sheets of a heading row and three cable rows.
                Dim hipotesis As DataRowCollection = datos.Tables("DTDatosApoyoEspHipotesis").Rows
                Assert.Equal(3 + 2 * 4, hipotesis.Count)
                For k As Integer = 0 To 2
                    Dim punto As CPuntoCable = especial.GetVectorPuntosCable(k)
                    Dim esperados As IEnumerable(Of String) =
                        {punto.GetEsfuerzos(0), punto.GetCamposApoyoEspecial.GetEsfuerzosRotura(0)}.SelectMany(
                            Function(e) {e.GetEsfuerzoVertical, e.GetEsfuerzoLongitudinal, e.GetEsfuerzoTransversal}).Select(Function(v) CStr(Math.Round(v, 0)))
                    Assert.Equal(esperados, {"C7", "C8", "C9", "C16", "C17", "C18"}.Select(Function(c) CStr(hipotesis(k)(c))))
                Next
            Finally
                visor.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ImprimirNL_SinImpresoraElVisorDevuelveNadaYLaVentanaQuedaAbierta()
            IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "www"))
            CrearLineaTresApoyosNL().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Invocar(VentanaPrincipal(), "CalcularLineaNL", False)
            Dim principal As Form = VentanaPrincipalMostrada()
            Invocar(principal, "BGenerarInfTablaTendidos_Click", principal, EventArgs.Empty)
            Dim imprimir As Form = FormularioPrograma("FImprimir")

            ' The user puts every report on the list, prints and accepts the print dialog. Under Mono with no
            ' printer installed printing throws: the viewer catches it and hands back no settings, so the
            ' print window stays open with its cursor restored.
            Dim errores As New List(Of String)
            Dim dialogos As Integer = 0
            Dim pulsado As Boolean = False
            Dim quedaAbierta As Boolean = False
            Using reloj As New Timer With {.Interval = 200}
                AddHandler reloj.Tick, Sub()
                                           Dim cuadro As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                           If cuadro Is Nothing OrElse cuadro.DialogResult <> DialogResult.None Then Return
                                           If TypeOf cuadro.AcceptButton Is Button AndAlso cuadro IsNot imprimir Then
                                               dialogos += 1
                                               CType(cuadro.AcceptButton, Button).PerformClick()
                                           ElseIf cuadro IsNot imprimir Then
                                               errores.Add(cuadro.Text)
                                               cuadro.DialogResult = DialogResult.Cancel
                                           ElseIf Not pulsado Then
                                               pulsado = True
                                               cuadro.BeginInvoke(New Action(Sub()
                                                                                 Try
                                                                                     Buscar(Of Button)(imprimir, "BInsertarTodosInformes").PerformClick()
                                                                                     Buscar(Of Button)(imprimir, "BImprimir").PerformClick()
                                                                                     quedaAbierta = imprimir.DialogResult = DialogResult.None AndAlso imprimir.Cursor = Cursors.Default
                                                                                 Catch ex As Exception
                                                                                     errores.Add(ex.ToString())
                                                                                 End Try
                                                                                 imprimir.DialogResult = DialogResult.Cancel
                                                                             End Sub))
                                           End If
                                       End Sub
                reloj.Start()
                Invocar(principal, "BBarraHImprimir_Click", principal, EventArgs.Empty)
            End Using

            Assert.Empty(errores)
            Assert.Equal(1, dialogos)
            Assert.True(quedaAbierta)
        End Sub

        <Fact>
        Public Sub Portada_MuestraLosDatosDeLaLinea()
            Globalization.CultureInfo.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            Dim general As New CGeneral()
            MConfiguracionEjecutable.General = general
            general.GetDatosEstudio().SetNombreProyecto("Línea 20 kV")
            general.GetDatosGenerales().SetTensionNominal(20)
            For Each zona As Integer In {2, 0, 2}
                Dim apoyo As New CApoyo()
                apoyo.RedimensionarCatenarias(0)
                Dim catenaria As New CCatenaria(0, 0, 1000, 100)
                catenaria.SetIndexZona(zona)
                catenaria.SetEsPreferente(True)
                apoyo.SetCatenariaDER(catenaria)
                general.GetListadoApoyos().Add(apoyo)
            Next
            general.GetTrazadoPerfil().Add(New CPuntoTopografico("P1", New CPunto(0, 0, 0)))
            general.GetTrazadoPerfil().Add(New CPuntoTopografico("P2", New CPunto(1234.567, 0, 0)))

            Using visor As New FVisorInformePortada() With {.Text = "Portada"}
                visor.Show()
                Dim informe As ReportDocument = InformeMostrado(visor)

                ' With no project folder the title is the window's text alone.
                Assert.Equal("Portada", informe.SummaryInfo.ReportTitle)
                Dim formulas As FormulaFieldDefinitions = informe.DataDefinition.FormulaFields
                Assert.Equal("'Línea 20 kV'", formulas("NombreProyecto").Text)
                Assert.Equal("'20 kV'", formulas("Tension").Text)
                ' Each zone once, in order.
                Assert.Equal("'A , C'", formulas("Zona").Text)
                Assert.Equal("'3'", formulas("NumeroApoyos").Text)
                Assert.Equal("'1234.57 m'", formulas("LongitudLinea").Text)
            End Using
        End Sub

        <Fact>
        Public Sub CondicionesDeCalculo_MuestraLasCondicionesDeLasZonasDeLaLinea()
            Dim general As CGeneral = LineaCalculada()

            Using visor As New FVisorInformeCondicionesDeCalculo()
                visor.Show()
                Dim informe As ReportDocument = InformeMostrado(visor)

                Assert.Equal(String.Format("'La velocidad del viento para el cálculo es de {0} Km/h.'", general.GetParametrosDeCalculo().GetVelocidadViento()),
                             informe.DataDefinition.FormulaFields("velocidadViento").Text)
                Assert.Equal("'Sin título'", informe.DataDefinition.FormulaFields("nombreProyecto").Text)
                ' Columns label, A, B, C, U: the line is all in zone A, so only that column is filled.
                Dim datos As DataSet = CType(informe.DataSource, DataSet)
                Assert.Equal({"Límite 1", "15º v.a.", "", "", ""}, datos.Tables("Cond. Lim. Tense").Rows(0).ItemArray)
                Assert.Equal({"Cond. 1", "50º", "", "", ""}, datos.Tables("Cond. Flecha Maxima").Rows(0).ItemArray)
                Assert.Equal({"Cond. 1", "-5º", "", "", ""}, datos.Tables("Cond. Traccion Maxima").Rows(0).ItemArray)
                Assert.Equal(5, datos.Tables("Cond. Lim. Tense").Rows.Count)
                ' Four support types with four hypotheses each.
                Assert.Equal(16, datos.Tables("Cond. Hip. Calculo").Rows.Count)
            End Using
        End Sub

    End Class

End Namespace
