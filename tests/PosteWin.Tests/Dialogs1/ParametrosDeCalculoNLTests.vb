Imports System.Windows.Forms

''' <summary>
''' The NL menu's Parámetros de cálculo and the dialogs it opens, on a project in NL mode with the
''' parameters the program starts with when no saved ones exist.
''' </summary>
<Collection("Ventanas")>
Public Class ParametrosDeCalculoNLTests

    Public Sub New()
        MConfiguracionEjecutable.General = New CGeneralNL()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        MConfiguracionEjecutable.General.ResetearCriteriosTraccion()
        MConfiguracionEjecutable.General.ActualizarCablesEnCargasEstructuras()
    End Sub

    Private ReadOnly Property Parametros As CParametrosDeCalculoNL
        Get
            Return MConfiguracionEjecutable.General.GetParametrosDeCalculo
        End Get
    End Property

    ''' <summary>Opens the dialog behind boton, lets usar work it (and close it), then accepts the parameters.</summary>
    Private Function Abrir(Of T As Form)(boton As String, usar As Action(Of T)) As Usuario
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar(boton)) _
                             .Luego(Of T)(usar) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200)))
        Return u
    End Function

    <Fact>
    Public Sub AceptarGuardaDistanciaAlTerrenoYAnguloDeProteccion()
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f)
                                                                   f.Buscar(Of TextBox)("TBDistMinCondTerreno").Text = "6,5"
                                                                   f.Pulsar("BAnguloProteccion")
                                                               End Sub) _
                             .Luego(Of FAnguloProteccion_NL)(Sub(f)
                                                                 f.Buscar(Of TextBox)("TBAngulo").Text = "30"
                                                                 f.Pulsar("BAceptar")
                                                             End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))

        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200)))

        Assert.Equal(6.5, Parametros.GetDistMinCondTerreno)
        Assert.Equal(30.0, Parametros.GetAnguloProteccionHiloTierra)
    End Sub

    <Fact>
    Public Sub CancelarDejaLosParametrosComoEstaban()
        Dim previos = Parametros
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f)
                                                                   f.Buscar(Of TextBox)("TBDistMinCondTerreno").Text = "3"
                                                                   f.Pulsar("BAnguloProteccion")
                                                               End Sub) _
                             .Luego(Of FAnguloProteccion_NL)(Sub(f)
                                                                 f.Buscar(Of TextBox)("TBAngulo").Text = "30"
                                                                 f.Pulsar("BAceptar")
                                                             End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCancelar"))

        Assert.Equal(DialogResult.Cancel, u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200)))

        Assert.Same(previos, Parametros)
        Assert.Equal(8.0, Parametros.GetDistMinCondTerreno)
        Assert.Equal(0.0, Parametros.GetAnguloProteccionHiloTierra)
    End Sub

    <Fact>
    Public Sub AnguloDeProteccionNoNumericoSeRechazaConSuMensaje()
        Dim u = Abrir(Of FAnguloProteccion_NL)("BAnguloProteccion", Sub(f)
                                                                        f.Escribir("TBAngulo", "x")
                                                                        f.Pulsar("BCancelar")
                                                                    End Sub)
        Assert.Equal({"Valor inválido: El campo modificado no admite dicho valor, introduce un valor numérico."}, u.Mensajes)
        Assert.Equal(0.0, Parametros.GetAnguloProteccionHiloTierra)
    End Sub

    <Fact>
    Public Sub CalculoDeDistancias_EspañaAbreSuConfiguracion()
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCalculoDistancias")) _
                             .Luego(Of FCalculosDistancias_NL)(Sub(f)
                                                                   f.Buscar(Of RadioButton)("RBEspania").Checked = True
                                                                   f.Pulsar("BAceptar")
                                                               End Sub) _
                             .Luego(Of FConfigEspania_NL)(Sub(f)
                                                              f.Buscar(Of CheckBox)("CBEsLineaCategoriaEspecial").Checked = True
                                                              f.Pulsar("BContinuar")
                                                          End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))
        u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200))

        Assert.Equal(EIdPais.Espania, Parametros.GetCalculosDistanciasNL.GetIdPais)
        Assert.True(Parametros.GetCalculosDistanciasNL.GetConfigEspania.GetEsLineaCatEspecial)
    End Sub

    <Fact>
    Public Sub Zonas_UnaZonaNuevaTieneSusCondicionesEnCadaTabla()
        Abrir(Of FZonas_NL)("BZonasNL", Sub(f)
                                            f.Pulsar("BAgregarNuevaZona")
                                            f.Pulsar("BAceptar")
                                        End Sub)

        Assert.Equal({"Zona 1", "Zona 2"}, Parametros.GetZonasNL.Select(Function(z) z.GetDenominacion()))
        Assert.Equal(2, Parametros.GetCondicionesFlechaMaximaNL.Count)
        Assert.Equal(2, Parametros.GetCondicionesClimasNL.GetListadoClimas.Count)
        Assert.Equal(2, Parametros.GetCalculosDistanciasNL.GetConfigPeru.GetCondiciones.Count)
        Assert.Equal(2, MConfiguracionEjecutable.General.GetCriteriosTraccionNL.Count)
    End Sub

    <Fact>
    Public Sub Climas_UnClimaNuevoQuedaEnSuZona()
        Abrir(Of FCondicionesClima_NL)("BCondicionesClimaNL", Sub(f)
                                                                  f.Pulsar("BAgregarNuevoClima")
                                                                  Dim dgv = f.Buscar(Of DataGridView)("DGVClima")
                                                                  Dim valores() As String = {"Viento 120", "50", "45", "60", "40", "0", "0", "0", "900", "0", "-5"}
                                                                  For i As Integer = 0 To valores.Length - 1
                                                                      dgv.CurrentRow.Cells(i).Value = valores(i)
                                                                  Next
                                                                  f.Pulsar("BAceptar")
                                                              End Sub)
        Dim climas = Parametros.GetCondicionesClimasNL.GetListadoClimas()(0)
        Dim clima = climas.Single(Function(c) c.GetDescripcion = "Viento 120")
        Assert.Equal(45.0, clima.GetPresionVientoConductorDmayor)
        Assert.Equal(-5.0, clima.GetTemperatura)
    End Sub

    <Fact>
    Public Sub Climas_UnClimaIncompletoSeRechazaConSuMensaje()
        Dim u = Abrir(Of FCondicionesClima_NL)("BCondicionesClimaNL", Sub(f)
                                                                          f.Pulsar("BAgregarNuevoClima")
                                                                          f.Buscar(Of DataGridView)("DGVClima").CurrentRow.Cells(0).Value = "Hielo"
                                                                          f.Pulsar("BAceptar")
                                                                          f.Pulsar("BCancelar")
                                                                      End Sub)
        Assert.Single(u.Mensajes)
        Assert.StartsWith("Dato incompleto: El campo '", u.Mensajes(0))
        Assert.DoesNotContain(Parametros.GetCondicionesClimasNL.GetListadoClimas()(0), Function(c) c.GetDescripcion = "Hielo")
    End Sub
End Class
