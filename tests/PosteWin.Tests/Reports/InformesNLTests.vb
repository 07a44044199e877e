Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL

Namespace Reports

    ''' <summary>
    ''' The reports of the universal (NL) version: each viewer writes its HTML page and shows it in
    ''' its browser, here on the core's small NL line calculated from the main window.
    ''' </summary>
    Public Class InformesNLTests

        Private Shared Function LineaNLCalculada(Optional editar As Action(Of CParametrosDeCalculoNL) = Nothing) As CGeneralNL
            Globalization.CultureInfo.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            ' The viewers write their pages into the "www" folder beside the running program (here the test host).
            IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "www"))
            Dim general As CGeneralNL = CrearLineaTresApoyosNL()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            If editar IsNot Nothing Then editar(general.GetParametrosDeCalculo())
            Invocar(VentanaPrincipal(), "CalcularLineaNL", False)
            Assert.True(general.GetCalculosRealizados)
            Return general
        End Function

        ''' <summary>Lets the viewer's Shown handler write and load its page, then hands back the page's text.</summary>
        Private Shared Function PaginaMostrada(visor As Form) As String
            For i As Integer = 1 To 20
                Application.DoEvents()
            Next
            Return CType(visor.Controls.Find("navegadorWeb", True)(0), Gecko.GeckoWebBrowser).PageText
        End Function

        <Fact>
        Public Sub TablaTendidosNL_MuestraLaTensionDelCriterioEnCadaVano()
            LineaNLCalculada()

            Using visor As New FVisorInformeTendidos_NL()
                visor.Show(1, 0)
                Dim pagina As String = PaginaMostrada(visor)

                Assert.Contains("LA-56 {1}", pagina)
                ' Each span: span, ruling span, then under the EDS climate the criterion's tension.
                Assert.Matches("\b100\t132\.3\tT\s+F\s+Cs\t" & TENSE_TENDIDO & "\s", pagina)
                Assert.Matches("\b150\t132\.3\tT\s+F\s+Cs\t" & TENSE_TENDIDO & "\s", pagina)
                visor.Close()
            End Using
        End Sub

        <Fact>
        Public Sub TablaTendidosNL_TerminaParaUnConductorNoLinealDelCatalogo()
            ' The line's LA-56 as the program adds it from the shipped catalogue: "No lineal", with its curves.
            PrepararConfiguracion()
            LineaNLCalculada(
                Sub(p)
                    Dim enLinea As CConductorNL = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(0)
                    Using seleccion As New FSeleccionarCables_NL()
                        Invocar(seleccion, "FSeleccionarCables_Load", seleccion, EventArgs.Empty)
                        Dim catalogo As CConductorNL = Invocar(seleccion, "ObtenerCableDisponible", "LA-56")
                        catalogo.SetNumeroReferencia(1) : catalogo.SetNumCables(3)
                        catalogo.SetAisladorSuspension(enLinea.GetAisladorSuspension) : catalogo.SetAisladorAmarre(enLinea.GetAisladorAmarre)
                        catalogo.Clonar(enLinea)
                    End Using
                    Assert.False(enLinea.GetEsLineal)
                    ' The zone's creep and after-load climate: the EDS one.
                    Dim eds As CCondicionClimaNL = p.GetCondicionesClimasNL.GetListadoClimas()(0)(0)
                    p.GetCondicionesClimaFluenciaCargaNL()(0).setClimaParaFluenciaLenta(eds)
                    p.GetCondicionesClimaFluenciaCargaNL()(0).GetClimasParaDespuesDeCarga()(0) = eds
                End Sub)

            Using visor As New FVisorInformeTendidos_NL()
                visor.Show(1, 0)
                Dim pagina As String = PaginaMostrada(visor)

                Assert.Contains("Tabla Despues de Fluencia", pagina)
                Assert.Contains("Tabla Despues de Carga", pagina)
                visor.Close()
            End Using
        End Sub

        <Fact>
        Public Sub TablaLN_MuestraUnaFilaPorApoyoConSusVanos()
            LineaNLCalculada()

            Using visor As New FVisorInformeTablaLN_NL()
                visor.Show(2)
                Dim pagina As String = PaginaMostrada(visor)

                ' Pole, zone, type, angle, useful height, span before and after, slope before and after.
                Assert.Matches(" 1\tZona 1\tTipo 1\t\S+\t15\t- - -\t100\t- - -\t5\t", pagina)
                Assert.Matches(" 2\tZona 1\tTipo 1\t\S+\t15\t100\t150\t5\t-5\t", pagina)
                Assert.Matches(" 3\tZona 1\tTipo 1\t\S+\t15\t150\t- - -\t-5\t- - -\t", pagina)
                visor.Close()
            End Using
        End Sub

        <Fact>
        Public Sub DistanciasNL_MuestraUnaFilaPorApoyo()
            Dim general As CGeneralNL = LineaNLCalculada()

            Using visor As New FVisorInformeDistancias_NL()
                visor.Show(3)
                Dim pagina As String = PaginaMostrada(visor)

                For Each apoyo As CApoyo In general.GetListadoApoyos
                    Assert.Matches(" " & apoyo.GetDenominacion & "\tTipo 1\t", pagina)
                Next
                visor.Close()
            End Using
        End Sub

        <Fact>
        Public Sub ApoyosSeleccionadosNL_MuestraLosDatosDeLaLineaYUnaFilaPorApoyo()
            LineaNLCalculada()

            Using visor As New FVisorInformeApoyosSeleccionados_NL()
                visor.Show(4)
                Dim pagina As String = PaginaMostrada(visor)

                Assert.Contains("Nº Conductores:" & vbTab & "3", pagina)
                Assert.Equal(3, Regex.Matches(pagina, "\r\n \d\s+15\tTipo 1").Count)
                visor.Close()
            End Using
        End Sub

        <Fact>
        Public Sub EsfuerzosNL_MuestraUnApoyoPorPaginaYPasaAlSiguiente()
            ' A load criterion on the structures with the EDS climate, unfactored, for the line's support type.
            Dim general As CGeneralNL = LineaNLCalculada(
                Sub(p)
                    Dim carga As New CCargaEstructuraNL()
                    carga.SetDescripcion("Tendido")
                    carga.SetCondicionClima(p.GetCondicionesClimasNL.GetListadoClimas()(0)(0))
                    carga.SetFactorCargaFuerzasVerticales(1) : carga.SetFactorCargaFuerzasSegunViento(1)
                    carga.SetFactorCargaLongitudinalSegunTension(1) : carga.SetFactorCargaTransversalSegunTension(1)
                    carga.GetListadoTiposTorreAplicados().Add(p.GetTiposYFuncionesApoyosNL()(0))
                    p.GetCargasSobreEstructurasNL()(0).Add(carga)
                End Sub)

            Using visor As New FVisorInformeEsfuerzos_NL()
                visor.Show(5)
                Dim pagina As String = PaginaMostrada(visor)
                Assert.Contains("Apoyo 1" & vbCrLf & "( Tipo 1 - 15 m. u. )", pagina)
                ' The hypothesis' vertical, transversal and longitudinal loads on each of the three cable points:
                ' the end pole takes the cable's tension.
                Dim v As Double = Math.Round(general.GetListadoApoyos(0).GetVectorPuntosCable(0).GetEsfuerzosNL("Zona 1")(0).GetEsfuerzoVertical)
                Assert.True(v > 0)
                Assert.Matches("Tendido\tV\s+T\s+L(\t" & v & "\s+0\s+" & TENSE_TENDIDO & "){3}\t", pagina)

                CType(visor.Controls.Find("navigator", True)(0), BindingNavigator).BindingSource.MoveNext()
                Assert.Contains("Apoyo 2", PaginaMostrada(visor))
                visor.Close()
            End Using
        End Sub


        <Fact>
        Public Sub CondicionesDeCalculoNL_MuestraLasZonasYClimasDelProyecto()
            Dim general As CGeneralNL = LineaNLCalculada()
            Dim parametros As CParametrosDeCalculoNL = general.GetParametrosDeCalculo()

            Using visor As New FVisorInformeCondCalculo_NL()
                visor.Show(6)
                Dim pagina As String = PaginaMostrada(visor)

                Assert.Contains("CONDICIONES DE CÁLCULO", pagina)
                Assert.NotEmpty(parametros.GetZonasNL())
                For Each zona In parametros.GetZonasNL()
                    Assert.Contains(zona.GetDenominacion() & vbTab & zona.GetDescripcion(), pagina)
                Next
                Assert.Contains("EDS", pagina)
                Assert.Contains("TMAX", pagina)
                visor.Close()
            End Using
        End Sub

    End Class

End Namespace
