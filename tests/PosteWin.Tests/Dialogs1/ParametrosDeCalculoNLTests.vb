Imports System.Windows.Forms

''' <summary>
''' The NL menu's Parámetros de cálculo and the dialogs it opens, on a project in NL mode with the
''' parameters the program starts with when no saved ones exist.
''' </summary>
<Collection("Ventanas")>
Public Class ParametrosDeCalculoNLTests

    ''' <summary>
    ''' Every test starts from a new CGeneralNL whose NL parameters come from
    ''' CParametrosDeCalculoNL(True); the assertions below rely on it holding one zone named "Zona
    ''' 1", one support type named "Tipo 1", a sag-table distance to terrain of 8.0, a protection
    ''' angle of 0.0, and no climates in the first zone.
    ''' </summary>
    Public Sub New()
        MConfiguracionEjecutable.General = New CGeneralNL()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        ' The traction criteria and the structure loads are rebuilt after the new parameters are
        ' set, so their per-zone lists, read below as GetCriteriosTraccionNL()(0), line up with
        ' this test's single zone.
        MConfiguracionEjecutable.General.ResetearCriteriosTraccion()
        MConfiguracionEjecutable.General.ActualizarCablesEnCargasEstructuras()
    End Sub

    Private ReadOnly Property Parametros As CParametrosDeCalculoNL
        Get
            ' Read again on every access instead of being kept in a field, so a test always sees
            ' the object stored in General at that moment; CancelarDejaLosParametrosComoEstaban
            ' compares it by identity with Assert.Same.
            Return MConfiguracionEjecutable.General.GetParametrosDeCalculo
        End Get
    End Property

    ''' <summary>Opens the dialog behind boton, lets usar work it (and close it), then accepts the parameters.</summary>
    Private Function Abrir(Of T As Form)(boton As String, usar As Action(Of T)) As Usuario
        ' Three steps run in order: press boton on the parameters dialog, let usar work the
        ' sub-dialog of type T (usar must close it itself), then press BAceptar on the parameters
        ' dialog once it is active again.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar(boton)) _
                             .Luego(Of T)(usar) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))
        ' Asserts OK here, so a test that calls Abrir only needs to check the stored values, or
        ' the messages in the returned Usuario.
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200)))
        Return u
    End Function

    <Fact>
    Public Sub AceptarGuardaDistanciaAlTerrenoYAnguloDeProteccion()
        ' One value is typed in the parameters dialog and another in its protection-angle
        ' sub-dialog; the assertions show that both are kept once the outer dialog is accepted.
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
        ' The reference is captured before opening; after the outer Cancel the same object is
        ' still stored, still holding 8.0 and 0.0, even though the sub-dialog was accepted with
        ' 30.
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
        ' A non-numeric angle followed by Cancel on the sub-dialog; Abrir still accepts the outer
        ' dialog, and the angle stays at 0.0.
        Dim u = Abrir(Of FAnguloProteccion_NL)("BAnguloProteccion", Sub(f)
                                                                        f.Escribir("TBAngulo", "x")
                                                                        f.Pulsar("BCancelar")
                                                                    End Sub)
        Assert.Equal({"Valor inválido: El campo modificado no admite dicho valor, introduce un valor numérico."}, u.Mensajes)
        Assert.Equal(0.0, Parametros.GetAnguloProteccionHiloTierra)
    End Sub

    <Fact>
    Public Sub CalculoDeDistancias_EspañaAbreSuConfiguracion()
        ' Choosing Spain and accepting the distances dialog is what brings up FConfigEspania_NL,
        ' which is why it is the third step in the chain.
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
        ' Adding one zone makes every per-zone table hold two entries, including the traction
        ' criteria, which are kept in General rather than in the parameters.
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
    Public Sub Zonas_UnaZonaSinNombreSeRechazaConSuMensaje()
        ' Row 1 is the zone just added; clearing its name makes Aceptar refuse with one message,
        ' and Cancel then closes the dialog with the original single zone kept.
        Dim u = Abrir(Of FZonas_NL)("BZonasNL", Sub(f)
                                                    f.Pulsar("BAgregarNuevaZona")
                                                    f.Buscar(Of DataGridView)("DGVZonas").Escribir(1, 0, "")
                                                    f.Pulsar("BAceptar")
                                                    f.Pulsar("BCancelar")
                                                End Sub)
        Assert.Single(u.Mensajes)
        Assert.StartsWith("Dato incompleto: El campo '", u.Mensajes(0))
        Assert.Single(Parametros.GetZonasNL)
    End Sub

    <Fact>
    Public Sub Climas_UnClimaNuevoQuedaEnSuZona()
        ' The eleven values fill columns 0 to 10 of the new row in order; the assertions tie
        ' column 2 ("45") to GetPresionVientoConductorDmayor and column 10 ("-5") to
        ' GetTemperatura.
        Abrir(Of FCondicionesClima_NL)("BCondicionesClimaNL", Sub(f)
                                                                  f.Pulsar("BAgregarNuevoClima")
                                                                  Dim dgv = f.Buscar(Of DataGridView)("DGVClima")
                                                                  Dim valores() As String = {"Viento 120", "50", "45", "60", "40", "0", "0", "0", "900", "0", "-5"}
                                                                  ' Writes to the row the grid leaves current after
                                                                  ' BAgregarNuevoClima, not to a fixed row index.
                                                                  Dim fila = dgv.CurrentRow.Index
                                                                  For i As Integer = 0 To valores.Length - 1
                                                                      dgv.Escribir(fila, i, valores(i))
                                                                  Next
                                                                  f.Pulsar("BAceptar")
                                                              End Sub)
        ' Index 0 of the climate listing is the first zone's list of climates.
        Dim climas = Parametros.GetCondicionesClimasNL.GetListadoClimas()(0)
        Dim clima = climas.Single(Function(c) c.GetDescripcion = "Viento 120")
        Assert.Equal(45.0, clima.GetPresionVientoConductorDmayor)
        Assert.Equal(-5.0, clima.GetTemperatura)
    End Sub

    <Fact>
    Public Sub Climas_UnClimaSinDescripcionSeRechazaConSuMensaje()
        ' A climate added and accepted without any description gives exactly one message, and the
        ' first zone's list stays empty after Cancel.
        Dim u = Abrir(Of FCondicionesClima_NL)("BCondicionesClimaNL", Sub(f)
                                                                          f.Pulsar("BAgregarNuevoClima")
                                                                          f.Pulsar("BAceptar")
                                                                          f.Pulsar("BCancelar")
                                                                      End Sub)
        Assert.Equal({"Dato incompleto: El campo 'Descripción' ha de contener algún valor."}, u.Mensajes)
        Assert.Empty(Parametros.GetCondicionesClimasNL.GetListadoClimas()(0))
    End Sub

    ''' <summary>A climate of the first zone, as the climates dialog leaves it.</summary>
    Private Sub AgregarClima(descripcion As String)
        ' Puts the climate straight into the model, without the climates dialog, so the dialogs
        ' opened afterwards have a climate to offer; as the only climate of the first zone, the
        ' combo boxes below pick it with SelectedIndex 0.
        Dim clima As New CCondicionClimaNL()
        clima.SetDescripcion(descripcion)
        Parametros.GetCondicionesClimasNL.GetListadoClimas()(0).Add(clima)
    End Sub

    <Fact>
    Public Sub AnguloDeDesvioEnPlanta()
        AgregarClima("Viento medio")
        ' Assert.Same shows that the stored condition refers to the very climate object held in
        ' the first zone, not to an equal one.
        Abrir(Of FAnguloDesvioPlanta_NL)("BAnguloDesvioPlanta", Sub(f)
                                                                    f.Buscar(Of ComboBox)("CBCondClima").SelectedIndex = 0
                                                                    ' The enum value is used as a combo index, which
                                                                    ' relies on the combo listing cable states in the
                                                                    ' order of ETipoCondicionesCable.
                                                                    f.Buscar(Of ComboBox)("CBCondCable").SelectedIndex = ETipoCondicionesCable.DESPUES_DE_CARGA
                                                                    f.Pulsar("BAceptar")
                                                                End Sub)
        With Parametros.GetCondAnguloDesvioPlantaNL()(0)
            Assert.Same(Parametros.GetCondicionesClimasNL.GetListadoClimas()(0)(0), .GetCondicionDeClima)
            Assert.Equal(ETipoCondicionesCable.DESPUES_DE_CARGA, .GetCondicionCable)
        End With
    End Sub

    <Fact>
    Public Sub FlechaMaxima()
        AgregarClima("Calor")
        ' Row 1 takes the climate by its description in column 1 and the cable state by its text
        ' in column 2; "Despues de fluencia" must map to DESPUES_DE_FLUENCIA.
        Abrir(Of FCondicionesFlecha_NL)("BCondFlechaMax", Sub(f)
                                                              Dim dgv = f.Buscar(Of DataGridView)("DGVCondFlecha")
                                                              dgv.Escribir(1, 1, "Calor")
                                                              dgv.Escribir(1, 2, "Despues de fluencia")
                                                              f.Pulsar("BAceptar")
                                                          End Sub)
        With Parametros.GetCondicionesFlechaMaximaNL()(0).GetCondicionesFlecha()(1)
            Assert.Equal("Calor", .GetCondicionDeClima.GetDescripcion)
            Assert.Equal(ETipoCondicionesCable.DESPUES_DE_FLUENCIA, .GetCondicionCable)
        End With
        ' The same row of the minimum-sag table stays without a climate, so editing the
        ' maximum-sag table leaves the minimum one untouched.
        Assert.Null(Parametros.GetCondicionesFlechaMinimaNL()(0).GetCondicionesFlecha()(1).GetCondicionDeClima)
    End Sub

    ''' <summary>A climate with no cable state is refused on Aceptar with its message (Mono's grid raises no RowValidating).</summary>
    <Theory>
    <InlineData("BCondFlechaMin", 1)>
    <InlineData("BCondTablaTendPlanos", 0)>
    Public Sub UnClimaSinEstadoDelCableSeRechazaConSuMensaje(boton As String, columnaClima As Integer)
        ' columnaClima picks both the grid and the dialog type: climate in column 1 of
        ' DGVCondFlecha for the minimum sag, and in column 0 of DGVTablaTendidos for the laying
        ' table.
        AgregarClima("Calor")
        Dim intentar = Sub(f As Form)
                           Dim dgv = f.Buscar(Of DataGridView)(If(columnaClima = 1, "DGVCondFlecha", "DGVTablaTendidos"))
                           dgv.Escribir(2, columnaClima, "Calor")
                           ' The climate is written to row 2 with no cable state, and the current
                           ' cell then moves to row 3, leaving the incomplete row before Aceptar.
                           dgv.CurrentCell = dgv.Rows(3).Cells(1)
                           f.Pulsar("BAceptar")
                           f.Pulsar("BCancelar")
                       End Sub
        ' Abrir needs its type argument fixed in each branch, and the small lambdas adapt
        ' intentar, which takes a Form, to the Action(Of T) each branch expects.
        Dim u = If(columnaClima = 1, Abrir(Of FCondicionesFlecha_NL)(boton, Sub(f) intentar(f)), Abrir(Of FCondicionesTablaTendidosPlanos_NL)(boton, Sub(f) intentar(f)))

        Assert.Single(u.Mensajes)
        Assert.StartsWith("Dato incompleto: El campo '", u.Mensajes(0))
    End Sub

    <Fact>
    Public Sub TablaDeTendidosPlanos()
        ' Row 4 of the laying table gets the climate in column 0 and the state "Inicial" in column
        ' 1; the assertion reads row 4 back.
        AgregarClima("Frío")
        Abrir(Of FCondicionesTablaTendidosPlanos_NL)("BCondTablaTendPlanos", Sub(f)
                                                                                 Dim dgv = f.Buscar(Of DataGridView)("DGVTablaTendidos")
                                                                                 dgv.Escribir(4, 0, "Frío")
                                                                                 dgv.Escribir(4, 1, "Inicial")
                                                                                 f.Pulsar("BAceptar")
                                                                             End Sub)
        Assert.Equal("Frío", Parametros.GetCondicionesTablaTendidosPlanosNL()(0).GetCondicionesFlecha()(4).GetCondicionDeClima.GetDescripcion)
    End Sub

    <Fact>
    Public Sub TiposYFuncionesDeApoyos_UnTipoNuevoQuedaEnLaLista()
        ' The new type lands in row 1, after the default "Tipo 1" in row 0, and takes the name
        ' written there.
        Abrir(Of FTiposYFuncionesApoyos_NL)("BTiposDeApoyosNL", Sub(f)
                                                                    f.Pulsar("BAgregarNuevoTipoDeApoyo")
                                                                    Dim dgv = f.Buscar(Of DataGridView)("DGVTiposApoyos")
                                                                    dgv.Escribir(1, 0, "Amarre fin")
                                                                    f.Pulsar("BAceptar")
                                                                End Sub)
        Assert.Equal({"Tipo 1", "Amarre fin"}, Parametros.GetTiposYFuncionesApoyosNL.Select(Function(t) t.GetDenominacion()))
    End Sub

    <Fact>
    Public Sub ZonasYTiposDeApoyos_LoEscritoTrasAgregarNombraLaFilaNueva()
        ' Tras "Agregar" se escribe sin elegir celda: lo escrito va a la fila que el cuadro deja en edición.
        Abrir(Of FZonas_NL)("BZonasNL", Sub(f)
                                            f.Pulsar("BAgregarNuevaZona")
                                            Dim dgv = f.Buscar(Of DataGridView)("DGVZonas")
                                            ' Column 0 of the row the grid left current holds the
                                            ' name, in the zones grid here and in the support
                                            ' types grid below.
                                            dgv.Escribir(dgv.CurrentCell.RowIndex, 0, "Norte")
                                            f.Pulsar("BAceptar")
                                        End Sub)
        Abrir(Of FTiposYFuncionesApoyos_NL)("BTiposDeApoyosNL", Sub(f)
                                                                    f.Pulsar("BAgregarNuevoTipoDeApoyo")
                                                                    Dim dgv = f.Buscar(Of DataGridView)("DGVTiposApoyos")
                                                                    dgv.Escribir(dgv.CurrentCell.RowIndex, 0, "Fin")
                                                                    f.Pulsar("BAceptar")
                                                                End Sub)
        ' The names come back in list order, so the new zone and the new type follow the single
        ' defaults.
        Assert.Equal({"Zona 1", "Norte"}, Parametros.GetZonasNL.Select(Function(z) z.GetDenominacion()))
        Assert.Equal({"Tipo 1", "Fin"}, Parametros.GetTiposYFuncionesApoyosNL.Select(Function(t) t.GetDenominacion()))
    End Sub

    <Fact>
    Public Sub CriteriosDeTraccion_UnCriterioNuevoQuedaEnSuZona()
        AgregarClima("Viento")
        ' The traction criteria dialog is opened directly, not through the parameters dialog,
        ' because the criteria are kept in General.
        Dim u = New Usuario().Luego(Of FCriteriosTraccion_NL)(Sub(f)
                                                                  f.Pulsar("BAgregarTraccion")
                                                                  Dim dgv = f.Buscar(Of DataGridView)("DGVTraccion")
                                                                  ' 25 goes to column 2, which the assertion reads
                                                                  ' back as GetCargaRotura; columns 3 and 4 are set to
                                                                  ' 0, and no climate cell is written, yet the
                                                                  ' criterion is expected to carry "Viento", the
                                                                  ' zone's only climate.
                                                                  dgv.Escribir(0, 2, "25")
                                                                  dgv.Escribir(0, 3, "0")
                                                                  dgv.Escribir(0, 4, "0")
                                                                  f.Pulsar("BAceptar")
                                                              End Sub)
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FCriteriosTraccion_NL().ShowDialog()))

        Dim criterio = MConfiguracionEjecutable.General.GetCriteriosTraccionNL()(0).Single()
        Assert.Equal("Viento", criterio.GetCondicionClima.GetDescripcion)
        Assert.Equal(25.0, criterio.GetCargaRotura)
    End Sub

    <Fact>
    Public Sub CriteriosDeTraccion_SoloUnLimitePorCriterio()
        AgregarClima("Viento")
        ' Same row as above but with 1500 in column 3 alongside 25 in column 2, so two limits are
        ' set at once.
        Dim u = New Usuario().Luego(Of FCriteriosTraccion_NL)(Sub(f)
                                                                  f.Pulsar("BAgregarTraccion")
                                                                  Dim dgv = f.Buscar(Of DataGridView)("DGVTraccion")
                                                                  dgv.Escribir(0, 2, "25")
                                                                  dgv.Escribir(0, 3, "1500")
                                                                  dgv.Escribir(0, 4, "0")
                                                                  f.Pulsar("BAceptar")
                                                                  f.Pulsar("BCancelar")
                                                              End Sub)
        u.Ejecutar(Function() New FCriteriosTraccion_NL().ShowDialog())

        Assert.Single(u.Mensajes)
        ' Aceptar refuses the row with one conflict message, and after Cancel the first zone has
        ' no criteria.
        Assert.StartsWith("Conflicto en campos: Sólo se puede poner el '", u.Mensajes(0))
        Assert.Empty(MConfiguracionEjecutable.General.GetCriteriosTraccionNL()(0))
    End Sub

    <Fact>
    Public Sub AnguloDeDesvioDeCadena()
        AgregarClima("Viento fuerte")
        ' Both check boxes are ticked, so the stored condition is expected to be flagged as a
        ' tense condition and as a maximum-angle condition, with 60 as the angle.
        Abrir(Of FAnguloDesvioCadena_NL)("BAnguloDesvioCadena", Sub(f)
                                                                    f.Buscar(Of CheckBox)("CBCondTense").Checked = True
                                                                    f.Buscar(Of CheckBox)("CBAngMax").Checked = True
                                                                    f.Buscar(Of TextBox)("TBAngMax").Text = "60"
                                                                    f.Buscar(Of ComboBox)("CBCondClima").SelectedIndex = 0
                                                                    f.Buscar(Of ComboBox)("CBCondCable").SelectedIndex = ETipoCondicionesCable.DESPUES_DE_FLUENCIA
                                                                    f.Pulsar("BAceptar")
                                                                End Sub)
        With Parametros.GetAnguloDesvioCadenaNL()(0)
            Assert.True(.EsCondicionDelTense)
            Assert.Equal("Viento fuerte", .GetCondicionDeClima.GetDescripcion)
            Assert.Equal(ETipoCondicionesCable.DESPUES_DE_FLUENCIA, .GetCondicionCable)
            Assert.True(.EsCondicionAnguloMaximo)
            Assert.Equal(60.0, .GetAnguloMaximo)
        End With
    End Sub

    <Fact>
    Public Sub CalculoDeDistancias_ChileConOtraCondicion()
        AgregarClima("Viento")
        ' Choosing Chile brings up FConfigChile_NL; the "other condition" radio button makes its
        ' climate and cable-state combos the ones stored in GetOtrasCondiciones.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCalculoDistancias")) _
                             .Luego(Of FCalculosDistancias_NL)(Sub(f)
                                                                   f.Buscar(Of RadioButton)("RBChile").Checked = True
                                                                   f.Pulsar("BAceptar")
                                                               End Sub) _
                             .Luego(Of FConfigChile_NL)(Sub(f)
                                                            f.Buscar(Of RadioButton)("RBOtraCondicion").Checked = True
                                                            f.Buscar(Of ComboBox)("CBCondClima").SelectedIndex = 0
                                                            f.Buscar(Of ComboBox)("CBCondCable").SelectedIndex = ETipoCondicionesCable.DESPUES_DE_CARGA
                                                            f.Pulsar("BContinuar")
                                                        End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))
        u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200))

        With Parametros.GetCalculosDistanciasNL
            Assert.Equal(EIdPais.Chile, .GetIdPais)
            Assert.False(.GetConfigChile.GetEsCondicionSegunReglamento)
            ' condCable is converted with CType before being compared with the enum value chosen
            ' through the combo.
            Assert.Equal("Viento", .GetConfigChile.GetOtrasCondiciones()(0).condClima.GetDescripcion)
            Assert.Equal(ETipoCondicionesCable.DESPUES_DE_CARGA, CType(.GetConfigChile.GetOtrasCondiciones()(0).condCable, ETipoCondicionesCable))
        End With
    End Sub

    <Fact>
    Public Sub CalculoDeDistancias_ChileSinClimaSeRechaza()
        ' Chile with "other condition" and no climate chosen: BContinuar refuses with a message,
        ' so the step closes the window itself and the outer dialog is cancelled.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCalculoDistancias")) _
                             .Luego(Of FCalculosDistancias_NL)(Sub(f)
                                                                   f.Buscar(Of RadioButton)("RBChile").Checked = True
                                                                   f.Pulsar("BAceptar")
                                                               End Sub) _
                             .Luego(Of FConfigChile_NL)(Sub(f)
                                                            f.Buscar(Of RadioButton)("RBOtraCondicion").Checked = True
                                                            f.Pulsar("BContinuar")
                                                            ' Needed because the refused BContinuar leaves
                                                            ' FConfigChile_NL open; without closing it, the next
                                                            ' step in the chain would not reach the parameters
                                                            ' dialog.
                                                            f.Close()
                                                        End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCancelar"))
        u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200))

        Assert.Equal({"Datos incompletos: Faltan datos por rellenar o innecesarios, revisar campos en las distintas zonas ..."}, u.Mensajes)
        ' After the refusal the Chile settings still follow the regulation, the state
        ' CParametrosDeCalculoNL(True) starts with.
        Assert.True(Parametros.GetCalculosDistanciasNL.GetConfigChile.GetEsCondicionSegunReglamento)
    End Sub

    <Fact>
    Public Sub ClimasParaFluenciaYCarga()
        AgregarClima("Viento")
        ' Index 1 of the slow-creep combo is the entry that gives back "Viento", the only climate
        ' added; the after-load grid takes the climate by its description in row 0, column 0.
        Abrir(Of FCondicionesClimaFluenciaYCarga_NL)("BCondicionesDeClimaParaFluenciaYCargaNL", Sub(f)
                                                                                                    f.Buscar(Of ComboBox)("CBCasosClimaFluenciaLenta").SelectedIndex = 1
                                                                                                    f.Buscar(Of DataGridView)("DGVCondClimaDespuesCarga").Escribir(0, 0, "Viento")
                                                                                                    f.Pulsar("BAceptar")
                                                                                                End Sub)
        With Parametros.GetCondicionesClimaFluenciaCargaNL()(0)
            Assert.Equal("Viento", .GetClimaParaFluenciaLenta.GetDescripcion)
            Assert.Equal("Viento", .GetClimasParaDespuesDeCarga()(0).GetDescripcion)
        End With
    End Sub

    <Fact>
    Public Sub CriteriosDeCargasSobreEstructuras_UnaCargaNuevaQuedaEnSuZona()
        AgregarClima("Viento")
        ' The load is given a description in column 0 only; the assertions expect its climate to
        ' be "Viento", the zone's only climate.
        Dim u = Abrir(Of FCriteriosCargasEstructuras_NL)("BCriteriosCargasSobreEstructuras", Sub(f)
                                                                                                 f.Pulsar("BInsertarCargaEstructura")
                                                                                                 Dim dgv = f.Buscar(Of DataGridView)("DGVCargasEstructuras")
                                                                                                 dgv.Escribir(0, 0, "Viento transversal")
                                                                                                 ' The support types it applies to, as the selection window writes them.
                                                                                                 dgv.Rows(0).Cells(10).Value = "Tipo 1"
                                                                                                 f.Pulsar("BAceptar")
                                                                                             End Sub)
        ' Assert.Same shows the load refers to the support type object in the list, found from the
        ' text "Tipo 1" set in cell 10.
        Dim carga = Parametros.GetCargasSobreEstructurasNL()(0).Single()
        Assert.Equal("Viento transversal", carga.GetDescripcion)
        Assert.Equal("Viento", carga.GetCondicionClima.GetDescripcion)
        Assert.Same(Parametros.GetTiposYFuncionesApoyosNL()(0), carga.GetListadoTiposTorreAplicados.Single())
    End Sub

    <Fact>
    Public Sub CriteriosDeCargasSobreEstructuras_UnaCargaSinDescripcionSeRechazaConSuMensaje()
        AgregarClima("Viento")
        ' A load inserted and accepted without a description gives exactly one message, and the
        ' first zone has no loads after Cancel.
        Dim u = Abrir(Of FCriteriosCargasEstructuras_NL)("BCriteriosCargasSobreEstructuras", Sub(f)
                                                                                                 f.Pulsar("BInsertarCargaEstructura")
                                                                                                 f.Pulsar("BAceptar")
                                                                                                 f.Pulsar("BCancelar")
                                                                                             End Sub)
        Assert.Equal({"Dato incompleto: El campo 'Descripción' ha de contener algún valor."}, u.Mensajes)
        Assert.Empty(Parametros.GetCargasSobreEstructurasNL()(0))
    End Sub

    <Fact>
    Public Sub TiposYFuncionesDeApoyos_UnNombreRepetidoSeRechaza()
        ' "tipo 1 " differs from the existing "Tipo 1" only in letter case and a trailing space,
        ' and is still refused.
        Dim u = Abrir(Of FTiposYFuncionesApoyos_NL)("BTiposDeApoyosNL", Sub(f)
                                                                            f.Pulsar("BAgregarNuevoTipoDeApoyo")
                                                                            f.Buscar(Of DataGridView)("DGVTiposApoyos").Escribir(1, 0, "tipo 1 ")
                                                                            f.Pulsar("BAceptar")
                                                                            f.Pulsar("BCancelar")
                                                                        End Sub)
        ' The message quotes the stored name "Tipo 1", not the text that was typed.
        Assert.Equal({"Denominación duplicada: El campo 'denominación' ha de ser único. Valor 'Tipo 1' duplicado."}, u.Mensajes)
        Assert.Single(Parametros.GetTiposYFuncionesApoyosNL)
    End Sub

    ''' <summary>Each per-zone table opens twice in a session, and moves between the zones' tabs.</summary>
    <Fact>
    Public Sub TablasPorZonas_SeAbrenDosVecesEnUnaSesion()
        ' A second zone is added first, in the same session, so tab index 1 exists; each per-zone
        ' dialog then switches to that tab and back to the first before writing into the first
        ' zone's grid.
        AgregarClima("Viento")
        Dim fluencia = Sub(f As FCondicionesClimaFluenciaYCarga_NL)
                           f.Buscar(Of TabControl)("TCControlZonas").SelectedIndex = 1
                           f.Buscar(Of TabControl)("TCControlZonas").SelectedIndex = 0
                           f.Buscar(Of DataGridView)("DGVCondClimaDespuesCarga").Escribir(0, 0, "Viento")
                           f.Pulsar("BAceptar")
                       End Sub
        Dim tendidos = Sub(f As FCondicionesTablaTendidosPlanos_NL)
                           f.Buscar(Of TabControl)("TCControlZonas").SelectedIndex = 1
                           f.Buscar(Of TabControl)("TCControlZonas").SelectedIndex = 0
                           Dim dgv = f.Buscar(Of DataGridView)("DGVTablaTendidos")
                           dgv.Escribir(4, 0, "Viento")
                           dgv.Escribir(4, 1, "Inicial")
                           f.Pulsar("BAceptar")
                       End Sub
        ' Steps run in the order the windows appear: the zones, then each per-zone dialog twice,
        ' with the parameters dialog in between each time, and BAceptar on the parameters dialog
        ' last.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BZonasNL")) _
                             .Luego(Of FZonas_NL)(Sub(f)
                                                      f.Pulsar("BAgregarNuevaZona")
                                                      f.Pulsar("BAceptar")
                                                  End Sub) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCondicionesDeClimaParaFluenciaYCargaNL")).Luego(fluencia) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCondicionesDeClimaParaFluenciaYCargaNL")).Luego(fluencia) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCondTablaTendPlanos")).Luego(tendidos) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCondTablaTendPlanos")).Luego(tendidos) _
                             .Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BAceptar"))
        ' Both assertions read the first zone, the tab each step returns to before writing.
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200)))

        Assert.Equal("Viento", Parametros.GetCondicionesClimaFluenciaCargaNL()(0).GetClimasParaDespuesDeCarga()(0).GetDescripcion)
        Assert.Equal("Viento", Parametros.GetCondicionesTablaTendidosPlanosNL()(0).GetCondicionesFlecha()(4).GetCondicionDeClima.GetDescripcion)
    End Sub
End Class
