Imports System.IO
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL

Namespace Reports

    ''' <summary>
    ''' The reports of the "Generar informes" menus, filled by their viewers from the project that
    ''' MConfiguracionEjecutable.General holds.
    ''' </summary>
    <Collection("MConfiguracionEjecutable.General")>
    Public Class InformesTests

        Private Shared Function Campo(objeto As Object, nombre As String) As Object
            Return objeto.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objeto)
        End Function

        Private Shared Sub Llamar(objeto As Object, nombre As String, ParamArray argumentos() As Object)
            objeto.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objeto, argumentos)
        End Sub

        <Fact>
        Public Sub Portada_RellenaLasFormulasConLosDatosDeLaLinea()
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

            Using visor As New FVisorInformePortada()
                Llamar(visor, "RellenarInformePortada")

                Dim formulas As FormulaFieldDefinitions = CType(Campo(visor, "informe"), ReportDocument).DataDefinition.FormulaFields
                Assert.Equal("'Línea 20 kV'", formulas("NombreProyecto").Text)
                Assert.Equal("'20 kV'", formulas("Tension").Text)
                ' Each zone once, in order.
                Assert.Equal("'A , C'", formulas("Zona").Text)
                Assert.Equal("'3'", formulas("NumeroApoyos").Text)
                Assert.Equal("'1234.57 m'", formulas("LongitudLinea").Text)
            End Using
        End Sub

        <Fact>
        Public Sub CondicionesDeCalculo_RellenaElInformeConLosParametrosDelProyecto()
            Dim general As New CGeneral()
            Dim parametros As New CParametrosDeCalculo()
            general.SetParametrosDeCalculo(parametros)
            MConfiguracionEjecutable.General = general

            Using visor As New FVisorInformeCondicionesDeCalculo()
                Llamar(visor, "RellenarInformeCondicionesDeCalculo")

                Dim informe As ReportDocument = Campo(visor, "informe")
                Dim datos As DataSet = Campo(visor, "DSInformeCondicionesDeCalculo")
                Assert.Equal(String.Format("'La velocidad del viento para el cálculo es de {0} Km/h.'", parametros.GetVelocidadViento()),
                             informe.DataDefinition.FormulaFields("velocidadViento").Text)
                Assert.Equal("'Sin título'", informe.DataDefinition.FormulaFields("nombreProyecto").Text)
                Assert.Equal(5, datos.Tables("Cond. Lim. Tense").Rows.Count)
                Assert.Equal("Límite 5", datos.Tables("Cond. Lim. Tense").Rows(4)(0))
                ' Four support types with four hypotheses each.
                Assert.Equal(16, datos.Tables("Cond. Hip. Calculo").Rows.Count)
            End Using
        End Sub

        <Fact>
        Public Sub CondicionesDeCalculoNL_EscribeLaPaginaConLasZonasDelProyecto()
            Dim general As New CGeneralNL()
            Dim parametros As New CParametrosDeCalculoNL(True)
            general.SetParametrosDeCalculo(parametros)
            MConfiguracionEjecutable.General = general
            Dim ruta As String = Path.GetTempFileName()

            Try
                Using visor As New FVisorInformeCondCalculo_NL()
                    Llamar(visor, "CrearPaginaWeb", ruta, False)
                End Using

                Dim pagina As String = File.ReadAllText(ruta, Text.Encoding.GetEncoding("Windows-1252"))
                Assert.Contains("<h2>CONDICIONES DE CÁLCULO</h2>", pagina)
                Assert.NotEmpty(parametros.GetZonasNL())
                For Each zona In parametros.GetZonasNL()
                    Assert.Contains("<td>" & zona.GetDenominacion() & "</td>", pagina)
                Next
            Finally
                File.Delete(ruta)
            End Try
        End Sub

    End Class

End Namespace
