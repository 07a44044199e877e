Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL
Imports Xunit

''' <summary>Cálculo de la línea en la versión universal (NL) y las reglas en que descansa.</summary>
Public Class CalculoLineaNLTests

    <Fact>
    Public Sub CalcularLineaNLDaLaCatenariaDelCriterioDeTraccion()
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Dim ventana As Form = VentanaPrincipal()
        Invocar(ventana, "BCalcularLineaNL_Click", ventana, EventArgs.Empty)

        Assert.True(general.GetCalculosRealizados)
        ' Con el clima EDS el cable está a la tensión de su criterio: K = T / p (T en kg).
        Dim kCriterio As Double = TENSE_TENDIDO / 0.981 / PESO_NL
        For Each apoyo As CApoyo In general.GetListadoApoyos.Take(2)
            For cable As Integer = 0 To 2
                Assert.Equal(kCriterio, apoyo.GetCatenariaDER(cable).GetKMaxima, 3)
                Assert.InRange(apoyo.GetCatenariaDER(cable).GetKMinima, 0.5 * kCriterio, 0.99 * kCriterio)
            Next
        Next
    End Sub

    <Fact>
    Public Sub CadaCantonTomaLosCriteriosDeTraccionDeSuZona()
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Dim condicion As CCondicionesCablesEnLineaNL = general.GetListadoCantonesNL.Single().GetListadoCondicionesCablesEnLinea.Single()
        Dim conductor As CConductorNL = general.GetListadoConductoresEnLinea(0)
        ' El criterio en % de la carga de rotura da la tensión de tendido.
        Assert.Equal(ETiposDeTense.PORCENTAJE_CARGA_ROTURA, condicion.GetTipoTense)
        Assert.Equal(TENSE_TENDIDO, condicion.CalcularTenseCriterio(conductor), 6)

        ' Un criterio de constante de catenaria máxima da esa constante por la sobrecarga del cable en su clima;
        ' uno de otro cable no entra.
        general.GetCriteriosTraccionNL(0)(0).SetCargaRotura(0)
        general.GetCriteriosTraccionNL(0)(0).SetMaximaCteCatenaria(1200)
        Dim otro As New CCriterioTraccionNL()
        otro.SetCargaRotura(50)
        otro.SetCable(New CConductorNL("LA-110", 2))
        general.GetCriteriosTraccionNL(0).Add(otro)
        general.ObtenerCondicionesConductoresEnLineaEnCantonesNL()
        condicion = general.GetListadoCantonesNL.Single().GetListadoCondicionesCablesEnLinea.Single()
        Assert.Equal(ETiposDeTense.MAXIMA_CTE_CATENARIA, condicion.GetTipoTense)
        Dim sobrecarga As Double = conductor.CalcularSobreCarga(general.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable(), condicion.GetCondicionClima)
        Assert.Equal(1200.0 * sobrecarga, condicion.CalcularTenseCriterio(conductor), 6)
    End Sub

    <Fact>
    Public Sub CadaHipotesisDeCargaSobreEstructurasSeCompruebaConSusEsfuerzos()
        PrepararConfiguracion()
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Dim p As CParametrosDeCalculoNL = general.GetParametrosDeCalculo
        ' Dos hipótesis de cargas sobre estructuras con el clima EDS para el tipo de los apoyos; la segunda con el doble de carga longitudinal.
        For Each factor As Double In {1, 2}
            Dim carga As New CCargaEstructuraNL()
            carga.SetDescripcion("Tendido x" & factor)
            carga.SetCondicionClima(p.GetCondicionesClimasNL.GetListadoClimas()(0)(0))
            carga.SetFactorCargaFuerzasVerticales(1) : carga.SetFactorCargaFuerzasSegunViento(1)
            carga.SetFactorCargaLongitudinalSegunTension(factor) : carga.SetFactorCargaTransversalSegunTension(1)
            carga.SetCoeficienteSeguridadTorre(1)
            carga.GetListadoTiposTorreAplicados().Add(p.GetTiposYFuncionesApoyosNL()(0))
            p.GetCargasSobreEstructurasNL()(0).Add(carga)
        Next
        Invocar(VentanaPrincipal(), "CalcularLineaNL", False)
        Dim apoyo As CApoyo = general.GetListadoApoyos(0)
        general.CalcularApoyo("C2000_12_BH175.dat", apoyo)
        Dim segunda As Double = apoyo.GetVectorPorcentajes()(1)

        ' La segunda hipótesis da el mismo % de uso que sola.
        p.GetCargasSobreEstructurasNL()(0).RemoveAt(0)
        general.CalcularEsfuerzos()
        general.CalcularApoyo("C2000_12_BH175.dat", apoyo)
        Assert.Equal(apoyo.GetVectorPorcentajes().Single(), segunda, 6)
    End Sub

End Class
