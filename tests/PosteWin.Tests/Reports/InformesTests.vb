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
        Private Shared Function LineaCalculada() As CGeneral
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            general.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5, 0, 0)
            Invocar(VentanaPrincipal(), "CalcularLinea", False)
            Assert.True(general.GetCalculosRealizados)
            Return general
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
