Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL
Imports Xunit
Imports Xunit.Abstractions
Public Class Scratch3
    Private ReadOnly o As ITestOutputHelper
    Public Sub New(o As ITestOutputHelper)
        Me.o = o
    End Sub
    <Fact>
    Public Sub NL()
        Dim planos As Form = Formulario("FPlanos")
        Dim ventana = VentanaPrincipal()
        Dim general As New CGeneralNL()
        MConfiguracionEjecutable.General = general
        general.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        general.ResetearCriteriosTraccion()
        general.ActualizarCablesEnCargasEstructuras()
        Dim p As CParametrosDeCalculoNL = general.GetParametrosDeCalculo
        Dim eds As New CCondicionClimaNL() : eds.SetDescripcion("EDS") : eds.SetTemperatura(15)
        Dim calor As New CCondicionClimaNL() : calor.SetDescripcion("TMAX") : calor.SetTemperatura(50)
        p.GetCondicionesClimasNL.GetListadoClimas()(0).Add(eds)
        p.GetCondicionesClimasNL.GetListadoClimas()(0).Add(calor)
        p.GetCondicionesFlechaMaximaNL(0).GetCondicionesFlecha()(0).SetCondicionDeClima(calor)
        p.GetCondicionesFlechaMinimaNL(0).GetCondicionesFlecha()(0).SetCondicionDeClima(eds)

        Dim aislador As New CAislador("U70BS")
        aislador.SetLongitud(1.0) : aislador.SetPeso(5) : aislador.SetSuperficieExpuesta(0.1)
        Dim c As New CConductorNL("LA-56", 1)
        c.SetSeccion(54.6) : c.SetDiametroExterior(9.45) : c.SetPesoUnitario(0.189 * 0.981) : c.SetCargaDeRotura(1640) : c.SetTemperaturaReferencia(15)
        c.SetHilosExt_ModuloElast(7900) : c.SetHilosExt_CoefDilTerm(0.0000191) : c.SetEsLineal(True) : c.SetNumCables(3) : c.SetIndexFuncionCable(0)
        c.SetAisladorSuspension(aislador) : c.SetAisladorAmarre(aislador)
        DirectCast(general.GetListadoConductoresEnLinea, List(Of CConductorNL)).Add(c)
        Dim criterio As New CCriterioTraccionNL()
        criterio.setCondicionClima(eds) : criterio.GetCondicionCable(ETipoCondicionesCable.INICIAL) : criterio.SetMaximaTension(0) : criterio.SetCargaRotura(300 / 1640 * 100)
        criterio.SetCable(Nothing) : criterio.SetTipoDeCable(ETipoDeCable.TODOS)
        general.GetCriteriosTraccionNL(0).Add(criterio)

        Dim traza As New CPolilinea("[LWPOLYLINE]")
        traza.InsertarPunto(New CPunto(0, 0, 0)) : traza.InsertarPunto(New CPunto(250, 0, 0))
        general.SetNombreCapaTrazado("Trazado")
        general.GetListadoCapasPlanta.Add("Trazado", New List(Of CEntidadBase) From {traza})
        Dim xs() As Double = {0, 100, 250}
        Dim zs() As Double = {200, 205, 200}
        Dim planta As Object = Llamar(planos, "GetPlanta")
        For i As Integer = 0 To 2
            general.GetTrazadoPerfil.Add(New CPuntoTopografico(CStr(i + 1), New CPunto(xs(i), 0, zs(i))))
            general.GetListadoApoyos.Add(New CApoyo(New CPunto(xs(i), 0, zs(i)), 14, 0, False, Nothing, 0, 0, 0, 0, 0, CStr(i + 1), 0))
            Llamar(planta, "InsertarApoyo", i, False)
        Next
        For i As Integer = 1 To 2
            Dim catenaria As New CCatenaria(0)
            catenaria.SetEsPreferente(True)
            catenaria.SetVano(xs(i) - xs(i - 1)) : catenaria.SetDesnivel(zs(i) - zs(i - 1)) : catenaria.SetIndexZona(0) : catenaria.CalcularB()
            general.GetListadoApoyos(i - 1).SetCatenariaDER(catenaria, 0)
            general.GetListadoApoyos(i).SetCatenariaIZQ(catenaria, 0)
        Next
        general.CalcularCantones()
        o.WriteLine("cantones " & general.GetListadoCantonesNL.Count & " conds " & general.GetListadoCantonesNL(0).GetListadoCondicionesCablesEnLinea.Count)
        general.SetHayQueCalcularCantones(False)
        general.CalcularPuntosCable()
        o.WriteLine("puntos ok")
        Llamar(ventana, "CalcularLineaNL", False)
        o.WriteLine("calc ok " & general.GetCalculosRealizados & " kmax " & general.GetListadoApoyos(0).GetCatenariaDER(0).GetKMaxima & " kmin " & general.GetListadoApoyos(0).GetCatenariaDER(0).GetKMinima)
    End Sub
End Class
