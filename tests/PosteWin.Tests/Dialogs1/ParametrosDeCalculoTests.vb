Imports System.Windows.Forms

''' <summary>
''' Configuración &gt; Parámetros de cálculo and the condition dialogs it opens: what is accepted
''' reaches the parameters the calculation reads, what is cancelled does not.
''' </summary>
<Collection("Ventanas")>
Public Class ParametrosDeCalculoTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this constructor runs before each one and
    ''' replaces the shared static General configuration. Every test therefore starts from the same
    ''' parameters, whatever earlier tests accepted.
    ''' </summary>
    Public Sub New()
        MConfiguracionEjecutable.General = New CGeneral()
        ' As the program leaves them after loading a saved parameter file with its stringing table.
        Dim parametros As New CParametrosDeCalculo()
        parametros.AdaptarAVersion()
        For i As Integer = 0 To 11
            ' Each of the 12 rows gets a temperature of -5 + 5*i with the other two values at 0.
            ' Row 0 is -5 ºC, row 2 is 5 ºC and row 11 is 50 ºC. Later assertions read these
            ' seeded values back to show that a rejected or replaced edit left a row alone.
            parametros.GetCondicionesTendidosPlanos()(i) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5 + 5 * i, 0, 0)
            ' Zones A, B, C and U of the stringing conditions get the same twelve temperatures as
            ' the flat stringing table above.
            For Each zona In {parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(), parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(),
                              parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(), parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()}
                ' Writing through the list returned by each getter only reaches the parameters if
                ' the getter hands out the stored list itself. The later tests that read 50 ºC
                ' from zone B row 11 rely on this.
                zona(i) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5 + 5 * i, 0, 0)
            Next
        Next
        ' The parameters are installed only after they are fully seeded. Each dialog opened by a
        ' test then reads these values and writes into them on acceptance.
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(parametros)
    End Sub

    ''' <summary>
    ''' Reads the shared configuration afresh on every access, so assertions see whatever object the
    ''' dialog stored on Aceptar, even if the dialog replaced it rather than editing it in place.
    ''' </summary>
    Private ReadOnly Property Parametros As CParametrosDeCalculo
        Get
            Return MConfiguracionEjecutable.General.GetParametrosDeCalculo
        End Get
    End Property

    ''' <summary>Opens the condition dialog behind boton, lets editar fill it in and accept it, then accepts the parameters.</summary>
    Private Function AceptarCondicion(Of T As Form)(boton As String, editar As Action(Of T), Optional alturaMinimaApoyos As Double = 200) As Usuario
        ' The scripted user has three steps in order: press boton on the main dialog, edit and
        ' accept the condition dialog of type T, then accept the main dialog. If the type expected
        ' at a step differs from the form that is actually showing, the script no longer matches
        ' the dialogs.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar(boton)) _
                             .Luego(Of T)(Sub(f)
                                              editar(f)
                                              f.Pulsar("BAceptar")
                                          End Sub) _
                             .Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BAceptar"))
        ' The main dialog must return OK. Otherwise, an assertion made afterwards on the
        ' parameters would not show that acceptance carried the value through.
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(alturaMinimaApoyos)))
        Return u
    End Function

    <Fact>
    Public Sub AceptarLlevaVientoEHieloALosParametros()
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f)
                                                                 ' Comparing with 140.0 below shows the text is
                                                                 ' parsed to a number on acceptance.
                                                                 f.Buscar(Of TextBox)("TBVelocidadViento").Text = "140"
                                                                 f.Pulsar("BCondicionesHielo")
                                                             End Sub) _
                             .Luego(Of FCondicionesHielo)(Sub(f)
                                                              f.Buscar(Of TextBox)("TBPesoVolumetricoHielo").Text = "900"
                                                              ' The decimal comma matches how these dialogs write
                                                              ' and read numbers. The box shows "12,35" for 12.35
                                                              ' in the distance test, and "0,18" is stored as
                                                              ' 0.18.
                                                              f.Buscar(Of TextBox)("TBSobreCargaZonaB").Text = "0,18"
                                                              f.Pulsar("BAceptar")
                                                          End Sub) _
                             .Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BAceptar"))

        ' The 200 passed to ShowDialog is the minimum support height. It is far above the values
        ' typed here, so it does not clip anything in this test.
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200)))

        Assert.Equal(140.0, Parametros.GetVelocidadViento)
        Assert.Equal(900.0, Parametros.GetCondicionesHielo.GetPesoVolumetricoHielo)
        Assert.Equal(0.18, Parametros.GetCondicionesHielo.GetSobreCargaZonaB)
    End Sub

    <Fact>
    Public Sub RLAT_MarcarloCargaLosParametrosDelArticulo30YDesmarcarloLosQuita()
        ' Article 30: without the 4th hypothesis (broken conductor) for the first two hypotheses of each zone,
        ' with a mechanical safety coefficient of 3.
        For Each marcar In {True, False}
            Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f)
                                                                     ' Both states run in one test, so the False pass
                                                                     ' starts from the parameters that the True pass
                                                                     ' accepted. This checks that unchecking removes the
                                                                     ' article 30 values rather than just never applying
                                                                     ' them.
                                                                     f.Buscar(Of CheckBox)("CBRLAT").Checked = marcar
                                                                     f.Pulsar("BAceptar")
                                                                 End Sub)
            Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200)))

            Assert.Equal(marcar, Parametros.GetAplicarRLAT)
            ' The mechanical safety coefficient is 3 with the box checked and 2.5 without it.
            Assert.Equal(If(marcar, 3.0, 2.5), Parametros.GetCondicionesLimitanteTense.GetCoeficienteSeguridadMecanica)
            With Parametros.GetcondicionesHipotesis
                For Each zona In {.GetListaHipotesisZonaA(), .GetListaHipotesisZonaB(), .GetListaHipotesisZonaC(), .GetListaHipotesisZonaU()}
                    ' In each of the four zones, entries 0 and 1 have the fourth hypothesis active
                    ' exactly when the box is unchecked.
                    Assert.Equal({Not marcar, Not marcar}, {zona(0).GetCondicion4H.GetActivo, zona(1).GetCondicion4H.GetActivo})
                Next
            End With
        Next
    End Sub

    <Fact>
    Public Sub CancelarDejaLosParametrosComoEstaban()
        ' Captured before the dialog opens, so the comparison below is against the seeded value
        ' and not against anything typed.
        Dim previa = Parametros.GetVelocidadViento
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f)
                                                                 f.Buscar(Of TextBox)("TBVelocidadViento").Text = "10"
                                                                 f.Pulsar("BCondicionesViento")
                                                             End Sub) _
                             .Luego(Of FCondicionesViento)(Sub(f)
                                                               ' This sub-dialog is accepted with 77. Only the
                                                               ' later Cancel on the main dialog stands between
                                                               ' that value and the parameters.
                                                               f.Buscar(Of TextBox)("TBSobreCargaAisladores").Text = "77"
                                                               f.Pulsar("BAceptar")
                                                           End Sub) _
                             .Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BCancelar"))

        ' Cancel on the main dialog must also discard what the wind conditions dialog accepted.
        ' The assertion on 77 below checks exactly that.
        Assert.Equal(DialogResult.Cancel, u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200)))

        Assert.Equal(previa, Parametros.GetVelocidadViento)
        Assert.NotEqual(77.0, Parametros.GetCondicionesViento.GetSobreCargaEnAisladores)
    End Sub

    <Fact>
    Public Sub DistanciaAlTerrenoSeRecortaALaAlturaMinimaDeLosApoyos()
        ' Holds the box text as it looks right after typing, so the assertion can run after the
        ' dialog has closed.
        Dim mostrado As String = Nothing
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f)
                                                                 ' The 15 typed here is above the 12.347 minimum
                                                                 ' support height passed to ShowDialog below.
                                                                 f.Buscar(Of TextBox)("TBDistMinCondTerreno").Text = "15"
                                                                 ' Read in the same step, before Aceptar. Its value
                                                                 ' shows the box rewrites itself as soon as its text
                                                                 ' changes: 15 becomes 12.347, which is shown rounded
                                                                 ' to two decimals as "12,35".
                                                                 mostrado = f.Buscar(Of TextBox)("TBDistMinCondTerreno").Text
                                                                 f.Pulsar("BAceptar")
                                                             End Sub)
        ' The dialog result is not checked here; the test only concerns the clipped distance.
        u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(12.347))

        Assert.Equal("12,35", mostrado)
        ' The stored value is the rounded 12.35, not the raw 12.347, so the rounding reaches the
        ' parameters and not just the display.
        Assert.Equal(12.35, Parametros.GetDistMinCondTerreno)
    End Sub

    <Fact>
    Public Sub ValorNoNumericoSeRechazaConSuMensaje()
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f)
                                                                 ' Emptying the wind speed box is enough to produce
                                                                 ' the message. The test then leaves with Cancel, so
                                                                 ' nothing needs to be accepted.
                                                                 f.Escribir("TBVelocidadViento", "")
                                                                 f.Pulsar("BCancelar")
                                                             End Sub)
        u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200))

        ' Exactly one message must appear, and its text must match word for word.
        Assert.Equal({"Valor inválido: El campo modificado no admite dicho valor, introduce un valor numérico."}, u.Mensajes)
    End Sub

    ''' <summary>Empties a box of the condition dialog behind boton and accepts it: the message, and the dialog stays open until cancelled.</summary>
    Private Sub UnaCajaVaciaSeRechaza(Of T As Form)(boton As String, caja As String)
        ' There are two steps on T. The first empties the box and presses Aceptar; the second
        ' finds the same dialog still showing and cancels it. The main dialog is then cancelled
        ' too, so the shared parameters are left untouched.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar(boton)) _
                             .Luego(Of T)(Sub(f)
                                              f.Buscar(Of TextBox)(caja).Text = ""
                                              f.Pulsar("BAceptar")
                                          End Sub) _
                             .Luego(Of T)(Sub(f) f.Pulsar("BCancelar")) _
                             .Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BCancelar"))
        u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200))

        ' A single message shows the empty box was reported once, and that cancelling afterwards
        ' produced no further message.
        Assert.Equal({"Valor inválido: El campo modificado no admite dicho valor, introduce un valor numérico."}, u.Mensajes)
    End Sub

    <Fact>
    Public Sub UnaCajaVaciaNoSeAceptaEnLasCondiciones()
        ' Covers six condition dialogs, each with one of its text boxes, through the same script.
        UnaCajaVaciaSeRechaza(Of FCondicionesFlechaMinima)("BCondicionesFlechaMinima", "TBTemperaturaZonaB")
        UnaCajaVaciaSeRechaza(Of FCondicionesViento)("BCondicionesViento", "TBSobreCargaAisladores")
        UnaCajaVaciaSeRechaza(Of FCondicionesHielo)("BCondicionesHielo", "TBPesoVolumetricoHielo")
        UnaCajaVaciaSeRechaza(Of FCondicionesContraPeso)("BContraPeso", "TBPeso")
        UnaCajaVaciaSeRechaza(Of FCondicionesAngDesvioPlanta)("BCondicionesAngDesvPlanta", "TBTemperatura")
        UnaCajaVaciaSeRechaza(Of FCondicionesAngDesvioCadena)("BCondicionesAngDesvCadena", "TBAnguloMaxDesvioCadena")
    End Sub

    <Fact>
    Public Sub FlechaMinima()
        ' Zone B's box of the minimum sag dialog ends up in entry 0 of zone B's minimum sag list,
        ' as the assertion below reads it.
        AceptarCondicion(Of FCondicionesFlechaMinima)("BCondicionesFlechaMinima", Sub(f) f.Buscar(Of TextBox)("TBTemperaturaZonaB").Text = "-10")
        Assert.Equal(-10.0, Parametros.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0).GetTemperatura)
    End Sub

    <Fact>
    Public Sub HipotesisDeCalculo()
        AceptarCondicion(Of FCondicionesHipotesisDeCalculo)("BHipotesisCalculoApoyos", Sub(f)
                                                                                            ' Box names are used exactly as the dialog defines
                                                                                            ' them. The comment below gives which list entry and
                                                                                            ' hypothesis each one reaches.
                                                                                            f.Buscar(Of TextBox)("TBZBAMH1T").Text = "-5"
                                                                                            f.Buscar(Of TextBox)("TBZUSH2V").Text = "60"
                                                                                        End Sub)
        With Parametros.GetcondicionesHipotesis
            ' Zone B, support function 1 (amarre), hypothesis 1; zone U, function 0 (suspensión), hypothesis 2.
            Assert.Equal(-5.0, .GetListaHipotesisZonaB()(1).GetCondicion1H.GetTemperatura)
            Assert.Equal(60.0, .GetListaHipotesisZonaU()(0).GetCondicion2H.GetViento)
        End With
    End Sub

    <Fact>
    Public Sub TraccionMaxima()
        AceptarCondicion(Of FCondicionesTraccionMaxima)("BCondicionesTraccionMaxima", Sub(f)
                                                                                           ' Row 0 of zone A's grid has its temperature in
                                                                                           ' column 1. Columns 2 and 3 are filled with 0 so
                                                                                           ' that the row is complete when Aceptar checks it.
                                                                                           Dim fila = f.Buscar(Of DataGridView)("DGVCondTraccionMaximaZonaA").Rows(0)
                                                                                           fila.Cells(1).Value = "-20"
                                                                                           fila.Cells(2).Value = "0"
                                                                                           fila.Cells(3).Value = "0"
                                                                                       End Sub)
        Assert.Equal(-20.0, Parametros.GetCondicionesTraccionMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0).GetTemperatura)
    End Sub

    <Fact>
    Public Sub CoeficientesDeSeguridadDeApoyos()
        ' "1,3" is stored as 1.3, using the same decimal comma as the other boxes.
        AceptarCondicion(Of FCondicionesCoefSeguridadApoyos)("BCoeficienteSeguridadApoyos", Sub(f) f.Buscar(Of TextBox)("TBHipAnormalesCs").Text = "1,3")
        Assert.Equal(1.3, Parametros.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)
    End Sub

    <Fact>
    Public Sub ContraPeso()
        AceptarCondicion(Of FCondicionesContraPeso)("BContraPeso", Sub(f) f.Buscar(Of TextBox)("TBPeso").Text = "50")
        Assert.Equal(50.0, Parametros.GetCondicionesContraPeso.GetPeso)
    End Sub

    <Fact>
    Public Sub AnguloDeDesvioEnPlanta()
        AceptarCondicion(Of FCondicionesAngDesvioPlanta)("BCondicionesAngDesvPlanta", Sub(f) f.Buscar(Of TextBox)("TBTemperatura").Text = "15")
        Assert.Equal(15.0, Parametros.GetCondicionesAngDesvioPlanta.GetTemperatura)
    End Sub

    <Fact>
    Public Sub FlechaMaxima()
        ' The button name is spelled as the dialog defines it. Row 1 of zone C's maximum sag grid
        ' is edited here.
        AceptarCondicion(Of FCondicionesFlechaMaxima)("BCondicionesFlechaMaxim", Sub(f)
                                                                                      Dim fila = f.Buscar(Of DataGridView)("DGVCondFlechaMaximaZonaC").Rows(1)
                                                                                      fila.Cells(1).Value = "50"
                                                                                      fila.Cells(2).Value = "0"
                                                                                      fila.Cells(3).Value = "0"
                                                                                  End Sub)
        Assert.Equal(50.0, Parametros.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(1).GetTemperatura)
    End Sub

    <Fact>
    Public Sub Tendidos()
        AceptarCondicion(Of FCondicionesTendidos)("BCondicionesTendidos", Sub(f)
                                                                               Dim fila = f.Buscar(Of DataGridView)("DGVTendidoZonaA").Rows(3)
                                                                               ' In the stringing grid, column 1 is the temperature
                                                                               ' and column 3 is the ice, as the two assertions
                                                                               ' below read them. Row 3 was seeded at 10 ºC and
                                                                               ' becomes 12 ºC.
                                                                               fila.Cells(1).Value = "12"
                                                                               fila.Cells(2).Value = "0"
                                                                               fila.Cells(3).Value = "0,5"
                                                                           End Sub)
        With Parametros.GetCondicionesTendidos
            Assert.Equal(12.0, .GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(3).GetTemperatura)
            Assert.Equal(0.5, .GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(3).GetHielo)
        End With
    End Sub

    <Fact>
    Public Sub Tendidos_UnaZonaSinSusDoceCondicionesSeRechaza()
        ' Blanking every cell of zone B's last row (row 11) leaves that zone short of its twelve
        ' conditions. Aceptar is refused, the stringing dialog is cancelled, and then the main
        ' dialog is accepted.
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BCondicionesTendidos")) _
                             .Luego(Of FCondicionesTendidos)(Sub(f)
                                                                 Dim fila = f.Buscar(Of DataGridView)("DGVTendidoZonaB").Rows(11)
                                                                 fila.Cells(1).Value = ""
                                                                 fila.Cells(2).Value = ""
                                                                 fila.Cells(3).Value = ""
                                                                 f.Pulsar("BAceptar")
                                                             End Sub) _
                             .Luego(Of FCondicionesTendidos)(Sub(f) f.Pulsar("BCancelar")) _
                             .Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BAceptar"))
        u.Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200))

        Assert.Single(u.Mensajes)
        Assert.StartsWith("Error en nº de condiciones: La zona ", u.Mensajes(0))
        ' The main dialog was accepted, yet row 11 still holds its seeded 50 ºC (-5 + 5*11). The
        ' rejected and cancelled edit never reached the parameters.
        Assert.Equal(50.0, Parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(11).GetTemperatura)
    End Sub

    <Fact>
    Public Sub LimitantesDelTense_LaCondicionNuevaPasaALaTablaDeTendidos()
        ' This is the tense grid's row 0 in zone A. Column 1 is the name, column 2 the temperature
        ' and column 5 the percentage flag, which "Sí" turns on.
        AceptarCondicion(Of FCondicionesLimitantesTense)("BCondicionesLimTense", Sub(f)
                                                                                      f.Buscar(Of CheckBox)("CBLimitarTraccionMaxPuntoAlto").Checked = True
                                                                                      f.Buscar(Of TextBox)("TBCoefSeguridadMecanica").Text = "3"
                                                                                      Dim fila = f.Buscar(Of DataGridView)("DGVCondLimTenseZonaA").Rows(0)
                                                                                      fila.Cells(1).Value = "Frío"
                                                                                      fila.Cells(2).Value = "-15"
                                                                                      fila.Cells(3).Value = "0"
                                                                                      fila.Cells(4).Value = "0"
                                                                                      fila.Cells(5).Value = "Sí"
                                                                                  End Sub)
        With Parametros.GetCondicionesLimitanteTense
            Assert.True(.GetLimitarTraccionMaxPuntoMasAlto)
            Assert.Equal(3.0, .GetCoeficienteSeguridadMecanica)
            Assert.Equal("Frío", .GetListaCondTenseZonaA()(0).GetDenominacion)
            Assert.True(.GetListaCondTenseZonaA()(0).GetTenseEnPorcentaje)
        End With
        ' -15 ºC is not in the stringing table (-5 to 50 ºC), so it takes its first row.
        Assert.Equal(-15.0, Parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0).GetTemperatura)
        ' Row 1 still holds its seeded 0 ºC. So the new -15 ºC replaced the first row's -5 ºC
        ' rather than pushing the table down a row.
        Assert.Equal(0.0, Parametros.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(1).GetTemperatura)
    End Sub

    ''' <summary>
    ''' A zone B row with a temperature and no wind: Aceptar shows the row's message and the dialog stays open
    ''' (Mono's grid raises no RowValidating, so the check runs on Aceptar).
    ''' </summary>
    <Theory>
    <InlineData("BCondicionesTraccionMaxima", "DGVCondTraccionMaximaZonaB", 1)>
    <InlineData("BCondicionesFlechaMaxim", "DGVCondFlechaMaximaZonaB", 1)>
    <InlineData("BCondicionesLimTense", "DGVCondLimTenseZonaB", 2)>
    Public Sub UnaFilaIncompletaSeRechazaConSuMensaje(boton As String, rejilla As String, columnaTemperatura As Integer)
        ' Typed on Form so the one lambda serves all three dialog types. For the two grids whose
        ' temperature is column 1, the "Frío" written first is overwritten by "7". Only the tense
        ' grid keeps a name in column 1.
        Dim intentar = Sub(f As Form)
                           Dim fila = f.Buscar(Of DataGridView)(rejilla).Rows(1)
                           fila.Cells(1).Value = "Frío"
                           fila.Cells(columnaTemperatura).Value = "7"
                           ' Blanking the wind cell that follows the temperature is what makes the
                           ' row incomplete.
                           fila.Cells(columnaTemperatura + 1).Value = ""
                           f.Pulsar("BAceptar")
                       End Sub
        ' Still open after the message, with the row as the user left it.
        Dim seguir = Sub(f As Form)
                         ' The grid still holds 7 in the temperature cell. So the rejected Aceptar
                         ' neither closed the dialog nor cleared the row the user had edited.
                         Assert.Equal(7.0, CDbl(f.Buscar(Of DataGridView)(rejilla).Rows(1).Cells(columnaTemperatura).Value))
                         f.Pulsar("BCancelar")
                     End Sub
        Dim u = New Usuario().Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar(boton))
        ' Luego needs the dialog type at compile time, but InlineData can only pass the button
        ' name. Each case therefore maps the name to its dialog type.
        Select Case boton
            Case "BCondicionesTraccionMaxima" : u.Luego(Of FCondicionesTraccionMaxima)(Sub(f) intentar(f)).Luego(Of FCondicionesTraccionMaxima)(Sub(f) seguir(f))
            Case "BCondicionesFlechaMaxim" : u.Luego(Of FCondicionesFlechaMaxima)(Sub(f) intentar(f)).Luego(Of FCondicionesFlechaMaxima)(Sub(f) seguir(f))
            Case Else : u.Luego(Of FCondicionesLimitantesTense)(Sub(f) intentar(f)).Luego(Of FCondicionesLimitantesTense)(Sub(f) seguir(f))
        End Select
        ' After the sub-dialog is cancelled, the main dialog is cancelled too, so the rejected row
        ' cannot reach the parameters.
        u.Luego(Of FParametrosDeCalculo)(Sub(f) f.Pulsar("BCancelar")).Ejecutar(Function() New FParametrosDeCalculo().ShowDialog(200))

        ' One message only: the incomplete row is reported once, and cancelling adds nothing.
        Assert.Single(u.Mensajes)
        Assert.StartsWith("Dato incompleto: El campo '", u.Mensajes(0))
    End Sub

    <Fact>
    Public Sub AnguloDeDesvioDeCadena()
        ' The maximum string deviation angle and zone C's temperature are two separate boxes of
        ' the same dialog.
        AceptarCondicion(Of FCondicionesAngDesvioCadena)("BCondicionesAngDesvCadena", Sub(f)
                                                                                           f.Buscar(Of TextBox)("TBAnguloMaxDesvioCadena").Text = "45"
                                                                                           f.Buscar(Of TextBox)("TBTemperaturaZonaC").Text = "-10"
                                                                                       End Sub)
        With Parametros.GetCondicionesAngDesvioCadena
            Assert.Equal(45.0, .GetAnguloMaximoDesvioCadena)
            ' Zone C's condition here is read as a single value with no index, unlike the grids of
            ' the other condition dialogs.
            Assert.Equal(-10.0, .GetListaCondTenseAngDesvZonaC.GetTemperatura)
        End With
    End Sub

    <Fact>
    Public Sub DistanciasEntreFases()
        ' Choosing the new regulation's radio button is the only edit. On acceptance it becomes
        ' the flag read below.
        AceptarCondicion(Of FCondicionesDistanciasEntreFases)("BDistanciasEntreFases", Sub(f) f.Buscar(Of RadioButton)("RBNuevoReglamento").Checked = True)
        Assert.True(Parametros.GetNuevoReglamento)
    End Sub

    <Fact>
    Public Sub TablaDeTendidosPlanos()
        ' In the flat stringing table the temperature is column 0. Row 2 was seeded at 5 ºC (-5 +
        ' 5*2) and becomes 7 ºC.
        AceptarCondicion(Of FCondicionesTablaTendidosPlanos)("BCondTablaTendPlanos", Sub(f) f.Buscar(Of DataGridView)("DGVTablaTendidos").Rows(2).Cells(0).Value = "7")
        Assert.Equal(7.0, Parametros.GetCondicionesTendidosPlanos()(2).GetTemperatura)
    End Sub
End Class
