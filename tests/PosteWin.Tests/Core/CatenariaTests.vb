Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL
Imports Xunit

''' <summary>Constante K de la catenaria (FKCatenaria, botón de la ventana de planos) y flechas que se visualizan
''' (FVisualizarFlechasCatenarias), sobre una línea calculada.</summary>
Public Class CatenariaTests

    ''' <summary>
    ''' Calculates the line, then opens the K dialog from the plans window. In the dialog the user
    ''' types a 200 m span, calculates, reads the zone A K, picks zone A and accepts. Assert.Empty
    ''' passes only if that dialog opened and no other modal window had to be cancelled.
    ''' </summary>
    <Fact>
    Public Sub LaKDeLaZonaElegidaQuedaComoKElegida()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Invocar(VentanaPrincipal(), "CalcularLinea", False)
        Dim planos As Form = FormularioPrograma("FPlanos")
        ' Set inside the dialog callback, which ConCuadro runs through BeginInvoke while the
        ' dialog is open, so it holds the zone A text once ConCuadro returns.
        Dim zonaA As String = Nothing
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   cuadro.Controls.Find("TBVano", True)(0).Text = "200"
                                   CType(cuadro.Controls.Find("BCalcular", True)(0), Button).PerformClick()
                                   zonaA = cuadro.Controls.Find("TBZonaA", True)(0).Text
                                   CType(cuadro.Controls.Find("RBZonaA", True)(0), RadioButton).Checked = True
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(planos, "BKCatenaria_Click", planos, EventArgs.Empty)))

        ' La K de la zona A es la del cable a 50 ºC (su condición de flecha máxima): más abierta que la del tendido a 15 ºC.
        Dim kTendido As Double = TENSE_TENDIDO / 0.981 / PESO
        ' With 300 daN and 0.189 kg/m, kTendido = 300 / 0.981 / 0.189 ≈ 1618. Zone A's K must
        ' therefore fall between about 809 and 1602: below the stringing K, but within half of it.
        Assert.InRange(CDbl(zonaA), 0.5 * kTendido, 0.99 * kTendido)
        ' Accepting must store exactly the number the dialog showed as the chosen K.
        Assert.Equal(CDbl(zonaA), general.GetKElegida)
    End Sub

    ''' <summary>
    ''' The dialog is given the first canton's regulation span, so its result can be compared with
    ''' the K of the first span's right catenary. That K is already computed by
    ''' BCalcularLineaNL_Click, and the comparison is rounded to a whole number.
    ''' </summary>
    <Fact>
    Public Sub EnLaVersionUniversalLaKDelVanoDeRegulacionEsLaDeLaFlechaMaxima()
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Invocar(VentanaPrincipal(), "BCalcularLineaNL_Click", Nothing, EventArgs.Empty)
        Dim planos As Form = FormularioPrograma("FPlanos")
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   cuadro.Controls.Find("TBVano", True)(0).Text = general.GetListadoCantonesNL(0).GetVanoRegulacion.ToString()
                                   CType(cuadro.Controls.Find("BCalcular", True)(0), Button).PerformClick()
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(planos, "BKCatenaria_Click", planos, EventArgs.Empty)))

        ' La del cable a 50 ºC en el vano de regulación, la de la línea calculada (la tensión pasada a kg).
        Assert.Equal(Math.Round(general.GetListadoApoyos(0).GetCatenariaDER(0).GetKMinima), general.GetKElegida)
    End Sub

    ''' <summary>
    ''' Untick the default maximum-sag condition and set 30 ºC with no ice. After accepting, the
    ''' first span's catenary K must follow that condition instead of the 50 ºC one.
    ''' </summary>
    <Fact>
    Public Sub LaFlechaMaximaSeVeALaTemperaturaElegida()
        ' Points the databases and configuration at a fresh copy, so anything the dialog writes
        ' stays out of the delivered Config folder.
        PrepararConfiguracion()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Dim ventana As Form = VentanaPrincipal()
        Invocar(ventana, "BCalcularLinea_Click", ventana, EventArgs.Empty)
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   CType(cuadro.Controls.Find("CBFlechaMaxima", True)(0), CheckBox).Checked = False
                                   cuadro.Controls.Find("TBCondTempFlechaMaxima", True)(0).Text = "30"
                                   cuadro.Controls.Find("TBCondHieloFlechaMaxima", True)(0).Text = "0"
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(ventana, "BVisualizaciónFlechasCatenarias_Click", ventana, EventArgs.Empty)))

        ' La catenaria de flecha máxima es ahora la del cable a 30 ºC en vez de a 50 ºC: K = T(30 ºC) / p (T en kg).
        Dim canton As CCanton = general.GetListadoCantones(0)
        ' Recomputes the tension at 30 ºC over the first canton's regulation span. Dividing by
        ' 0.981 gives kg, and dividing by PESO gives K, which is compared to 3 decimals.
        Dim t30 As Double = general.CalcularTense(30, 0, 0, 0, 100, canton.GetVanoRegulacion, 5, general.GetListadoConductoresEnLinea(0), 0, canton)
        Assert.Equal(t30 / 0.981 / PESO, general.GetListadoApoyos(0).GetCatenariaDER(0).GetKMinima, 3)
    End Sub

    ''' <summary>
    ''' In the universal version the maximum-sag condition is chosen by climate and cable state
    ''' rather than by temperature.
    ''' </summary>
    <Fact>
    Public Sub EnLaVersionUniversalLaFlechaMaximaSeVeConElClimaElegido()
        PrepararConfiguracion()
        ' The criterion is 300 / 1640 × 100 ≈ 18.3 % of breaking load at EDS, which is 300 daN.
        ' The expected K is then 300 / 0.981 / 0.185409 ≈ 1649.4.
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Dim ventana As Form = VentanaPrincipal()
        Invocar(ventana, "BCalcularLineaNL_Click", ventana, EventArgs.Empty)
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   CType(cuadro.Controls.Find("CBFlechaMaxima", True)(0), CheckBox).Checked = False
                                   cuadro.Controls.Find("CBCondClimaFlechaMaxima", True)(0).Text = "EDS"
                                   ' SelectedIndex takes the enum value directly, so the combo's
                                   ' items must follow the order of ETipoCondicionesCable.
                                   CType(cuadro.Controls.Find("CBCondCableFlechaMaxima", True)(0), ComboBox).SelectedIndex = ETipoCondicionesCable.INICIAL
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(ventana, "BVisualizarCondFlechasCatenariasNL_Click", ventana, EventArgs.Empty)))

        ' Con el clima EDS el cable está a la tensión de su criterio: la catenaria de flecha máxima es la del criterio.
        Assert.Equal(TENSE_TENDIDO / 0.981 / PESO_NL, general.GetListadoApoyos(0).GetCatenariaDER(0).GetKMinima, 3)
    End Sub

    ''' <summary>
    ''' Opening the display dialog and accepting without changes must keep both maximum and minimum
    ''' sag selected, both in the boxes and in the saved settings.
    ''' </summary>
    <Fact>
    Public Sub EnLaVersionUniversalAbrirYAceptarDejaLasFlechasComoEstaban()
        PrepararConfiguracion()
        Dim general As CGeneralNL = CrearLineaTresApoyosNL()
        Dim ventana As Form = VentanaPrincipal()
        Invocar(ventana, "BCalcularLineaNL_Click", ventana, EventArgs.Empty)
        Dim marcadas As Boolean() = Nothing
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   ' Read before Aceptar, so this captures what the dialog loaded
                                   ' rather than what it saved.
                                   marcadas = {CType(cuadro.Controls.Find("CBFlechaMaxima", True)(0), CheckBox).Checked,
                                               CType(cuadro.Controls.Find("CBFlechaMinima", True)(0), CheckBox).Checked}
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(ventana, "BVisualizarCondFlechasCatenariasNL_Click", ventana, EventArgs.Empty)))

        Dim guardada As CVisualizacionFlechasCatenariasNL = CType(general.GetParametrosDeCalculo(), CParametrosDeCalculoNL).GetVisualizacionFlechasCatenariasNL()(0)
        Assert.Equal({True, True}, marcadas)
        Assert.Equal({True, True}, {guardada.GetSelFlechaMaxima, guardada.GetSelFlechaMinima})
    End Sub

End Class
