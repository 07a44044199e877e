Imports System.Windows.Forms

''' <summary>Study data and general study data dialogs, as the main window opens them.</summary>
<Collection("Ventanas")>
Public Class DatosEstudioTests

    ''' <summary>
    ''' A new CGeneral for every test, so the study data and general data asserted below come only
    ''' from what this test types.
    ''' </summary>
    Public Sub New()
        MConfiguracionEjecutable.General = New CGeneral()
    End Sub

    <Fact>
    Public Sub DatosDelEstudio_AceptarGuardaLoEscritoEnElProyecto()
        Dim u = New Usuario().Luego(Of FDatosEstudio)(Sub(f)
                                                          f.Buscar(Of TextBox)("TBReferencia").Text = "REF-7"
                                                          f.Buscar(Of TextBox)("TBNombreProyecto").Text = "Línea Norte"
                                                          f.Pulsar("BAceptar")
                                                      End Sub)
        ' The study data window is opened modeless with Show, so there is no dialog result to
        ' return; the function returns DialogResult.None only to keep the same shape as the other
        ' runs, and the outcome is checked through the stored values instead.
        u.Ejecutar(Function()
                       Call New FDatosEstudio().Show()
                       Return DialogResult.None
                   End Function)

        Assert.Equal("REF-7", MConfiguracionEjecutable.General.GetDatosEstudio.GetReferencia)
        Assert.Equal("Línea Norte", MConfiguracionEjecutable.General.GetDatosEstudio.GetNombreProyecto)
    End Sub

    <Fact>
    Public Sub DatosGenerales_AceptarGuardaTensionYDistancias()
        Dim u = New Usuario().Luego(Of FDatosGenerales)(Sub(f)
                                                            f.Buscar(Of ComboBox)("CBTensionNominal").Text = "132"
                                                            ' Typed with a comma as the decimal separator; the
                                                            ' assertion below expects it to be stored as 1.5.
                                                            f.Buscar(Of TextBox)("TBDistMinFases").Text = "1,5"
                                                            f.Pulsar("BAceptar")
                                                        End Sub)
        Dim r = u.Ejecutar(Function() New FDatosGenerales().ShowDialog())

        Assert.Equal(DialogResult.OK, r)
        With MConfiguracionEjecutable.General.GetDatosGenerales
            Assert.Equal(132.0, .GetTensionNominal)
            ' The highest voltage follows the nominal one from the table.
            Assert.Equal(145.0, .GetTensionMasElevada)
            Assert.Equal(1.5, .GetDistMinFases)
        End With
    End Sub

    <Fact>
    Public Sub DatosGenerales_TensionMasElevadaMenorQueLaNominalBloqueaAceptar()
        ' Starts True, so the assertion fails unless BAceptar was seen disabled while the highest
        ' voltage (50) was below the nominal one (66).
        Dim aceptar As Boolean = True
        Dim u = New Usuario().Luego(Of FDatosGenerales)(Sub(f)
                                                            f.Buscar(Of ComboBox)("CBTensionNominal").Text = "66"
                                                            f.Buscar(Of TextBox)("TBTensionMasElevada").Text = "50"
                                                            aceptar = f.Buscar(Of Button)("BAceptar").Enabled
                                                            f.Buscar(Of TextBox)("TBTensionMasElevada").Text = "72,5"
                                                            ' With 72,5, which is above 66, the button must be
                                                            ' enabled again; if it is still disabled, aceptar is
                                                            ' forced back to True so that Assert.False fails.
                                                            If Not f.Buscar(Of Button)("BAceptar").Enabled Then aceptar = True
                                                            f.Pulsar("BCancelar")
                                                        End Sub)
        ' Read before the dialog opens, so the assertion shows that Cancel discards the 66 typed
        ' into the combo.
        Dim previa = MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal

        Dim r = u.Ejecutar(Function() New FDatosGenerales().ShowDialog())

        Assert.False(aceptar)
        Assert.Equal(DialogResult.Cancel, r)
        Assert.Equal(previa, MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal)
    End Sub

    <Fact>
    Public Sub DatosGenerales_ValorNoNumericoSeRechazaConSuMensaje()
        Dim u = New Usuario().Luego(Of FDatosGenerales)(Sub(f)
                                                            ' The dialog is cancelled right after the bad value,
                                                            ' so the only message collected by u.Mensajes is the
                                                            ' one raised for "abc".
                                                            f.Escribir("TBSigmaTerreno", "abc")
                                                            f.Pulsar("BCancelar")
                                                        End Sub)
        u.Ejecutar(Function() New FDatosGenerales().ShowDialog())

        Assert.Equal({"Valor inválido: El campo modificado no admite dicho valor, introduce un valor numérico."}, u.Mensajes)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub DatosGenerales_DobleCircuitoOfreceLasCrucetasDeDobleCircuito(nl As Boolean)
        ' The same step works both dialogs; the list of offered crossarms is captured before
        ' Cancel closes the dialog.
        Dim crucetas As String() = Nothing
        Dim elegir = Sub(f As Form)
                         f.Buscar(Of ComboBox)("CBCircuitoPredominante").SelectedItem = "Doble circuito"
                         crucetas = f.Buscar(Of ComboBox)("CBCrucetaPredominante").Items.Cast(Of String)().ToArray()
                         f.Pulsar("BCancelar")
                     End Sub
        ' nl picks between FDatosGenerales_NL and FDatosGenerales, and both must offer exactly the
        ' same five entries once "Doble circuito" is selected.
        If nl Then
            Call New Usuario().Luego(Of FDatosGenerales_NL)(elegir).Ejecutar(Function() New FDatosGenerales_NL().ShowDialog())
        Else
            Call New Usuario().Luego(Of FDatosGenerales)(elegir).Ejecutar(Function() New FDatosGenerales().ShowDialog())
        End If

        Assert.Equal({"Doble circuito", "Danubio", "Port. 1 Nivel", "Port. 2 Niveles", "Ninguna de las anteriores"}, crucetas)
    End Sub

    <Fact>
    Public Sub DatosGeneralesNL_AceptarGuardaTensionYDistanciaNegativaComoCero()
        ' -30 is typed for the minimum distance between supports; the assertion below expects 0.0
        ' to be stored.
        Dim u = New Usuario().Luego(Of FDatosGenerales_NL)(Sub(f)
                                                               f.Buscar(Of ComboBox)("CBTensionNominal").Text = "220"
                                                               f.Buscar(Of TextBox)("TBDistMinApoyos").Text = "-30"
                                                               f.Pulsar("BAceptar")
                                                           End Sub)
        Dim r = u.Ejecutar(Function() New FDatosGenerales_NL().ShowDialog())

        Assert.Equal(DialogResult.OK, r)
        Assert.Equal(220.0, MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal)
        ' A negative distance is taken as zero.
        Assert.Equal(0.0, MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos)
    End Sub
End Class
