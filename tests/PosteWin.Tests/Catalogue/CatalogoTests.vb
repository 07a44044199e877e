Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>
''' Trabajos de los catálogos: la base de apoyos en memoria al arrancar, los catálogos de conductores y aisladores
''' (altas, cambios y bajas que quedan en la base de datos), los cables de la línea y la elección de apoyos.
''' </summary>
Partial Public Class CatalogoTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts from its own
    ''' fresh copy of the delivered databases and configuration, and no test sees rows written by
    ''' another.
    ''' </summary>
    Public Sub New()
        PrepararBasesDeDatos()
    End Sub

    <Fact>
    Public Sub AlArrancarLaBaseDeApoyosQuedaEnMemoria()
        ' The support database module is reached through reflection and called as a type, so its
        ' methods run as shared members with no instance.
        Dim sgbd As Type = Modulo("MSGBDElegirApoyos")
        Assert.True(CBool(Llamar(sgbd, "CargarSGBDEnMemoria")))
        ' The query runs on the in-memory copy with a filter and a sort. Several rows can share
        ' one denomination, so Distinct reduces them to the two expected names, in the sorted
        ' order.
        Dim filas As DataRow() = Llamar(sgbd, "EjecutarConsultaEnMemoria", "TABLA SELECCION", "Familia='C' AND `Tipo Armado`='Tresbolillo' AND H1>=3000", "Denominación ASC")
        Assert.Equal({"C-3000", "C-4500"}, filas.Select(Function(f) CStr(f("Denominación"))).Distinct().ToArray())
        ' After loading into memory, the module reports its database connection as not open, so
        ' later queries don't depend on the database file.
        Assert.False(CBool(Llamar(sgbd, "AbiertaSGBD")))
    End Sub

    <Fact>
    Public Sub CatalogoDeConductoresGuardaAltasCambiosYBajas()
        Dim ventana As New FEditarConductores()
        ' ActualizarConductores is called through reflection to fill the window's dataset, because
        ' the window is never shown and its load code does not run.
        Llamar(ventana, "ActualizarConductores")
        Dim tabla As DBMS_Evravel_DataSet.ConductoresDataTable = CType(Campo(ventana, "DSConductores"), DBMS_Evravel_DataSet).Conductores
        tabla.AddConductoresRow("LA-280", "242-AL1/39-ST1A", "Aluminio", 281.1, 7700, 0.977, 21.8, 8450, 18.9, 0.1194, 2800, 15, 2800, 2800, 15, 15, 2800, 2800, 15, 15)
        tabla.Select("Nombre='LA-56'")(0)("Peso (kg/m)") = 0.19
        tabla.Select("Nombre='LA-110'")(0).Delete()
        ' One save writes the added, modified and deleted rows together; the checks below cover
        ' all three kinds of change.
        ventana.GuardarConductoresEnVAEnSGBD()

        ' A separate table adapter reads straight from the copied database, so the asserts check
        ' what was saved rather than the window's own dataset. The expected result is the starting
        ' LA-56, LA-110 and LA-180, plus LA-280, minus LA-110.
        Dim leidos As DBMS_Evravel_DataSet.ConductoresDataTable = New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter().GetData()
        Assert.Equal({"LA-180", "LA-280", "LA-56"}, leidos.Select(Function(f) f.Nombre).OrderBy(Function(n) n).ToArray())
        Assert.Equal(0.19, leidos.Single(Function(f) f.Nombre = "LA-56")._Peso__kg_m_, 6)
        Assert.Equal(8450, leidos.Single(Function(f) f.Nombre = "LA-280")._Carga_de_rotura__daN_, 6)
    End Sub

    <Fact>
    Public Sub UnConductorAgregadoConSuTenseEnPorcentajeSeGuardaEnDaN()
        ' The first zone A limiting condition is replaced with one whose tension is given as a
        ' percentage. It must be set before the window is created so the window reads it.
        Dim zonaA As CCondicionLimTense() = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA()
        zonaA(0) = New CCondicionLimTense()
        zonaA(0).SetPorcentajeEnPorcentaje(True)
        Dim ventana As New FEditarConductores()
        Llamar(ventana, "ActualizarConductores")
        ' The eleventh value, 33, is the zone A first-condition tension, entered here as a
        ' percentage of the breaking load 8450.
        CType(Campo(ventana, "DSConductores"), DBMS_Evravel_DataSet).Conductores.AddConductoresRow("LA-280", "242-AL1/39-ST1A", "Aluminio", 281.1, 7700, 0.977, 21.8, 8450, 18.9, 0.1194, 33, 15, 2800, 2800, 15, 15, 2800, 2800, 15, 15)
        ventana.GuardarConductoresEnVAEnSGBD()

        Dim reabierta As New FEditarConductores()
        Llamar(reabierta, "ActualizarConductores")
        ' The reopened window shows the value back as a percentage, while the database holds it in
        ' daN: 33 / 100 × 8450 = 2788.5.
        Assert.Equal(33, CType(Campo(reabierta, "DSConductores"), DBMS_Evravel_DataSet).Conductores.Single(Function(f) f.Nombre = "LA-280").Zona_A_Cond_1, 6)
        Assert.Equal(2788.5, New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter().GetData().Single(Function(f) f.Nombre = "LA-280").Zona_A_Cond_1, 6)
    End Sub

    <Fact>
    Public Sub CatalogoDeConductoresNoGuardaUnConductorConElNombreDeOtro()
        Dim ventana As New FEditarConductores()
        ' The window is shown so the accept handler runs on a displayed form, and it is closed
        ' before the table is read back.
        ventana.Show()
        ' The name differs from the stored LA-56 only by surrounding spaces and letter case, so
        ' the test expects the duplicate check to ignore both.
        CType(Campo(ventana, "DSConductores"), DBMS_Evravel_DataSet).Conductores.AddConductoresRow(" la-56 ", "", "Aluminio", 281.1, 7700, 0.977, 21.8, 8450, 18.9, 0.1194, 2800, 15, 2800, 2800, 15, 15, 2800, 2800, 15, 15)
        Assert.Equal({"Error en duplicado"}, MensajesAl(Sub() Llamar(ventana, "BAceptar_Click", ventana, EventArgs.Empty)))
        ventana.Close()
        ' Three rows remain, the starting catalogue unchanged, so the rejected row was not saved,
        ' not even on closing.
        Assert.Equal(3, New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter().GetData().Count)
    End Sub

    <Fact>
    Public Sub CableDeFaseSeEligeDelCatalogoConSusPropiedades()
        Dim cuadro As New FSeleccionarConductores()
        Dim catalogo As DBMS_Evravel_DataSet = Campo(cuadro, "DBMS_Evravel_DataSet")
        ' The form is never shown, so its catalogue table is filled by hand before the available
        ' conductors are listed.
        CType(Campo(cuadro, "ConductoresTableAdapter"), DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter).ObtenerTodasLasTuplasConductores(catalogo.Conductores)
        ' The list object is captured before the dialogs run; the selection adds its cable to this
        ' same list, which is read at the end.
        Dim enLinea As List(Of CConductorEnLinea) = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()
        ' One insulator in the line gives the properties dialog an entry to pick in each of its
        ' insulator combos.
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Add(New CAislador("U70BS"))
        Dim tipos As ComboBox = Campo(cuadro, "CBTipoConductores")
        tipos.SelectedItem = "Aluminio"
        Llamar(cuadro, "ActualizarConductoresDisponibles")
        Dim disponibles As DataGridView = Campo(cuadro, "DGVConductoresDisponibles")
        ' The current cell decides which catalogue conductor the add button takes.
        disponibles.CurrentCell = disponibles.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells(0).Value) = "LA-110").Cells(0)

        ' The timer is armed before the click that opens the modal properties dialog. The timer is
        ' what fills and accepts that dialog while the modal loop runs; without it the call below
        ' would block.
        PulsarAlAbrir("BAceptar", Sub(propiedades)
                                      For Each aisladores As ComboBox In Descendientes(propiedades).OfType(Of ComboBox)().Where(Function(c) c.Name.StartsWith("CBAisladores"))
                                          aisladores.SelectedIndex = 0
                                      Next
                                      propiedades.Controls.Find("TBNumCablesLinea", True)(0).Text = "3"
                                  End Sub)
        ' This click opens the properties dialog handled by the timer armed above. The confirm
        ' click that follows commits the selection to the line.
        Llamar(cuadro, "BAnadirCond_Click", cuadro, EventArgs.Empty)
        Llamar(cuadro, "BAceptar_Click", cuadro, EventArgs.Empty)

        Dim cable As CConductorEnLinea = enLinea.Single()
        Assert.Equal("LA-110", cable.GetNombre())
        ' The breaking load and the expansion coefficient come from the LA-110 catalogue row, so
        ' these checks confirm that the catalogue values are copied into the line cable.
        Assert.Equal(4310, cable.GetCargaRotura(), 6)
        Assert.Equal(0.0000178, cable.GetCoeficienteDilatacion(), 10)
        Assert.Equal(1, cable.GetNumeroReferencia())
        ' The suspension insulator is the U70BS added above, because each insulator combo was set
        ' to its first entry.
        Assert.Equal("U70BS", cable.GetAisladorSuspension().GetDenominacion())
    End Sub

    <Fact>
    Public Sub CableNLSeEligeDelCatalogoNLConSusPropiedades()
        ' The NL dialogs work on the NL general object. After swapping it in, the configuration is
        ' applied again so that it matches the new object.
        MConfiguracionEjecutable.General = New MClases_Genericas_NL.CGeneralNL()
        Llamar(Modulo("MRestaurarGuardarConfiguraciones"), "ComprobarYEstablecerConfiguracion")
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Add(New CAislador("U70BS"))
        Dim cuadro As New FSeleccionarCables_NL()
        ' The load handler is invoked directly, because the form is never shown and its grid would
        ' otherwise stay empty.
        Llamar(cuadro, "FSeleccionarCables_Load", cuadro, EventArgs.Empty)
        Dim disponibles As DataGridView = Campo(cuadro, "DGVCablesDisponibles")
        disponibles.CurrentCell = disponibles.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells(0).Value) = "LA-110").Cells(0)

        PulsarAlAbrir("BAceptar", Sub(propiedades)
                                      For Each aisladores As ComboBox In Descendientes(propiedades).OfType(Of ComboBox)().Where(Function(c) c.Name.StartsWith("CBAisladores"))
                                          aisladores.SelectedIndex = 0
                                      Next
                                      propiedades.Controls.Find("TBNumCablesLinea", True)(0).Text = "3"
                                  End Sub)
        Llamar(cuadro, "BAnadirCableALinea_Click", cuadro, EventArgs.Empty)
        Llamar(cuadro, "BAceptar_Click", cuadro, EventArgs.Empty)

        Dim cable As MClases_Genericas_NL.CConductorNL = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().Cast(Of MClases_Genericas_NL.CConductorNL)().Single()
        Assert.Equal("LA-110", cable.GetNombre())
        Assert.Equal(4310, cable.GetCargaDeRotura(), 6)
        Assert.Equal(0.0000178, cable.GetHilosExt_CoefDilTerm(), 10)
    End Sub

    <Fact>
    Public Sub CatalogoDeAisladoresGuardaAltasCambiosYBajas()
        Dim ventana As New FEditarAisladores()
        ventana.ActualizarAisladores()
        Dim tabla As DBMS_Evravel_DataSet.AisladoresDataTable = CType(Campo(ventana, "DSAisladores"), DBMS_Evravel_DataSet).Aisladores
        ' The fourth value, 22.0, is the weight that is checked after saving.
        tabla.AddAisladoresRow("Cadena U120BS (4 elementos)", 0.73, 0.07, 22.0)
        tabla.Select("Denominación LIKE 'Polimérico*'")(0)("Peso (kg)") = 3.5
        tabla.Select("Denominación LIKE '*3 elementos*'")(0).Delete()
        ' The accept handler saves the add, the edit and the delete. The count stays at 3: 3 + 1 −
        ' 1.
        Llamar(ventana, "BAceptar_Click", ventana, EventArgs.Empty)

        Dim leidos = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData()
        Assert.Equal(3, leidos.Count)
        Assert.Equal(22.0, leidos.Single(Function(f) f.Denominación.StartsWith("Cadena U120BS"))._Peso__kg_, 6)
        Assert.Equal(3.5, leidos.Single(Function(f) f.Denominación.StartsWith("Polimérico"))._Peso__kg_, 6)
    End Sub

    <Fact>
    Public Sub CatalogoDeAisladoresNoGuardaUnAisladorSinLongitud()
        Dim ventana As New FEditarAisladores()
        ventana.Show()
        ' A length of 0 makes the new row incomplete, so saving must be refused.
        CType(Campo(ventana, "DSAisladores"), DBMS_Evravel_DataSet).Aisladores.AddAisladoresRow("Cadena U120BS (4 elementos)", 0, 0.07, 22.0)
        Assert.Equal({"Dato incompleto"}, MensajesAl(Sub() Llamar(ventana, "BAceptar_Click", ventana, EventArgs.Empty)))
        ' The new row is the fourth row, index 3, after the three catalogue rows; the grid's
        ' current row is left on it.
        Assert.Equal(3, CType(Campo(ventana, "DGVTablaAisladores"), DataGridView).CurrentRow.Index)
        MensajesAl(AddressOf ventana.Close)
        ' The count is still 3, so neither the refused accept nor the close stored the row.
        Assert.Equal(3, New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData().Count)
    End Sub

    <Fact>
    Public Sub AisladorDeLaLineaSeEligeDelCatalogo()
        ' The line's insulator list is emptied so the single insulator checked below can only come
        ' from this selection.
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Clear()
        Dim cuadro As New FSeleccionarAisladores()
        ' Here the timer handles the selection dialog itself: it selects the row whose name holds
        ' "4 elementos", adds it, and then accepts.
        PulsarAlAbrir("BAceptar", Sub(seleccion)
                                      Dim disponibles As DataGridView = Campo(seleccion, "DGVAisladoresDisponibles")
                                      disponibles.CurrentCell = disponibles.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells(0).Value).Contains("4 elementos")).Cells(0)
                                      Llamar(seleccion, "BAnadirCond_Click", seleccion, EventArgs.Empty)
                                  End Sub)
        Assert.Equal(DialogResult.OK, cuadro.ShowDialog())

        Dim aislador As CAislador = MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Single()
        ' The copied catalogue has only one "4 elementos" row; each test works on a fresh copy, so
        ' the other test's U120BS row is not there.
        Assert.Equal("Cadena U70BS (4 elementos)", aislador.GetDenominacion())
        Assert.Equal(0.7, aislador.GetLongitud(), 6)
        Assert.Equal(16.0, aislador.GetPeso(), 6)
    End Sub

    <Fact>
    Public Sub LosCuadrosDeSeleccionMuestranSusBotonesYRejillasDentro()
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Add(New CAislador("U70BS"))
        ' All three dialogs are built before the loop starts.
        For Each cuadro As Form In {New FSeleccionarAisladores(), New FSeleccionarConductores(), New FSeleccionarCables_NL()}
            ' The NL dialog needs the NL general object, so it is swapped in and configured just
            ' before that dialog is shown.
            If TypeOf cuadro Is FSeleccionarCables_NL Then
                MConfiguracionEjecutable.General = New MClases_Genericas_NL.CGeneralNL()
                Llamar(Modulo("MRestaurarGuardarConfiguraciones"), "ComprobarYEstablecerConfiguracion")
            End If
            Dim fuera As New List(Of String)
            PulsarAlAbrir("BCancelar", Sub(visto)
                                           ' Cada botón y rejilla, entero dentro de cada control que lo contiene (si no, queda recortado).
                                           For Each c As Control In Descendientes(visto).Where(Function(x) x.Visible AndAlso (TypeOf x Is Button OrElse TypeOf x Is DataGridView))
                                               ' The walk goes up the parents while each one fully
                                               ' contains the control on screen. It ends at Nothing
                                               ' only when the control fits inside every ancestor,
                                               ' the form included.
                                               Dim p As Control = c.Parent
                                               While p IsNot Nothing AndAlso p.RectangleToScreen(p.ClientRectangle).Contains(c.RectangleToScreen(c.ClientRectangle))
                                                   p = p.Parent
                                               End While
                                               ' Any parent where the walk stopped is a container
                                               ' that clips the control, so the control is recorded
                                               ' with that container's name.
                                               If p IsNot Nothing Then fuera.Add(c.Name & " en " & p.Name)
                                           Next
                                       End Sub)
            ' Through the cast, the call binds to a ShowDialog declared on FSeleccionarAisladores,
            ' which a Form-typed call would skip if that member hides the base one.
            If TypeOf cuadro Is FSeleccionarAisladores Then CType(cuadro, FSeleccionarAisladores).ShowDialog() Else cuadro.ShowDialog()
            Assert.Empty(fuera)
        Next
    End Sub

    <Fact>
    Public Sub CablesFaseTierraTieneElMismoTamanyoCadaVezQueSeAbre()
        ' Como en el programa, la misma ventana se abre una y otra vez en una ejecución.
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Add(New CAislador("U70BS"))
        ' One instance is reused for all three openings.
        Dim cuadro As New FSeleccionarConductores()
        Dim cancelar As Button = cuadro.Controls.Find("BCancelar", True)(0)
        Dim anchos As New List(Of Integer)
        ' The width is read in a BeginInvoke posted when the form becomes visible, so that it is
        ' measured after the form has shown; the cancel click then ends that opening.
        AddHandler cuadro.VisibleChanged, Sub()
                                              If cuadro.Visible Then cuadro.BeginInvoke(Sub()
                                                                                            anchos.Add(cuadro.Width)
                                                                                            cancelar.PerformClick()
                                                                                        End Sub)
                                          End Sub
        For vez As Integer = 1 To 3
            cuadro.ShowDialog()
        Next
        ' Every opening must keep the first width. A dialog that grew each time, for example 500,
        ' 520 and 540, would fail.
        Assert.Equal({anchos(0), anchos(0), anchos(0)}, anchos)
    End Sub

    <Fact>
    Public Sub AlAbrirUnProyectoSeAnyadenAlCatalogoSusAisladoresQueNoEstan()
        ' This denomination is not in the copied catalogue, so it has to be added.
        Dim aislador As New CAislador("Cadena del proyecto")
        aislador.SetLongitud(0.9) : aislador.SetPeso(14) : aislador.SetSuperficieExpuesta(0.05)
        MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea().Add(aislador)
        Dim principal As New FControladorMDI()
        ' An empty button name makes the timer press the first button found in the next modal
        ' dialog, and for a message box that is the first answer.
        PulsarAlAbrir("")
        Llamar(principal, "ComprobarAisladoresEnLineaConSGBD")

        Dim leido = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData().Single(Function(f) f.Denominación = "Cadena del proyecto")
        Assert.Equal(0.9, leido._Longitud__m_, 6)
        ' The catalogue count is the three starting rows plus the project's insulator, which is
        ' stored once.
        Assert.Equal(4, New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData().Count)
    End Sub

    <Fact>
    Public Sub CatalogoDeAisladoresNLEsLaTablaDeLaBaseNL()
        Dim ventana As New FEditarAisladoresNL()
        ventana.ActualizarAisladores()
        Dim tabla As DBMS_Evravel_DataSet.AisladoresDataTable = CType(Campo(ventana, "DSAisladores"), DBMS_Evravel_DataSet).Aisladores
        tabla.AddAisladoresRow("Cadena NL", 1.2, 0.1, 30.0)
        Llamar(ventana, "BAceptar_Click", ventana, EventArgs.Empty)

        Assert.Contains("Cadena NL", New DBMS_Evravel_NL_DataSetTableAdapters.Aisladores_NLTableAdapter().GetData().Select(Function(f) f.Denominación))
        ' The NL editor writes to the NL insulator table only; the standard table stays untouched.
        Assert.DoesNotContain("Cadena NL", New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData().Select(Function(f) f.Denominación))
    End Sub

    <Fact>
    Public Sub CatalogoDeCablesNLAnyadeYEliminaConElCuadroDelCable()
        Dim ventana As New FEditarConductores_NL()
        Llamar(ventana, "ActualizarConductores")
        PulsarAlAbrir("BAceptar", Sub(cuadro)
                                      ' Name and type are set first, so the loop below fills only
                                      ' the fields that are still empty.
                                      For Each caja As TextBox In cuadro.Controls.Find("TBNombre", True).Concat(cuadro.Controls.Find("TBTipo", True))
                                          caja.Text = If(caja.Name = "TBNombre", "ACSR Nuevo", "ACSR")
                                      Next
                                      ' Every other empty text box is given 1, so the cable's
                                      ' dialog accepts the data.
                                      For Each caja As TextBox In Descendientes(cuadro).OfType(Of TextBox)().Where(Function(t) t.Text = "")
                                          caja.Text = "1"
                                      Next
                                  End Sub)
        Llamar(ventana, "BAnyadir_Click", ventana, EventArgs.Empty)
        Dim leidos = New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter().GetData()
        ' Single requires the new cable to be stored exactly once.
        Assert.Single(leidos.Where(Function(f) f.Nombre = "ACSR Nuevo"))

        Dim rejilla As DataGridView = Campo(ventana, "DGVTablaConductores")
        ' The window is shown before the current cell is set, so the grid has its rows displayed.
        ventana.Show()
        rejilla.CurrentCell = rejilla.Rows.Cast(Of DataGridViewRow)().First(Function(f) CStr(f.Cells("Nombre").Value) = "LA-56").Cells("Nombre")
        ' This answers the delete confirmation with its first button.
        PulsarAlAbrir("")
        Llamar(ventana, "BEliminar_Click", ventana, EventArgs.Empty)
        ventana.Close()
        Assert.DoesNotContain("LA-56", New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter().GetData().Select(Function(f) f.Nombre))
    End Sub

    <Fact>
    Public Sub CableNLConElNombreDeOtroDelCatalogoNoSeAnyade()
        Dim ventana As New FEditarConductores_NL()
        Llamar(ventana, "ActualizarConductores")
        PulsarAlAbrir("BAceptar", Sub(cuadro)
                                      ' The name differs from LA-56 only by spaces and case. The
                                      ' NL table must keep its three rows, so the cable is not
                                      ' added.
                                      cuadro.Controls.Find("TBNombre", True)(0).Text = " la-56 "
                                      cuadro.Controls.Find("TBTipo", True)(0).Text = "ACSR"
                                  End Sub)
        Llamar(ventana, "BAnyadir_Click", ventana, EventArgs.Empty)
        Assert.Equal(3, New DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter().GetData().Count)
    End Sub

    <Fact>
    Public Sub SeEligeElApoyoMasLigeroQueAguantaLosEsfuerzos()
        Assert.True(CBool(Llamar(Modulo("MSGBDElegirApoyos"), "CargarSGBDEnMemoria")))
        ' A transverse load of 200 per hypothesis is expected to be within reach of the lightest
        ' catalogue support below.
        Dim apoyo As CApoyo = ApoyoCalculado(transversal:=200)
        MConfiguracionEjecutable.General.GetListadoApoyos().Add(apoyo)
        Dim cuadro As New FElegirApoyos()
        ' Every series is inserted before accepting, so the choice is made across all series.
        PulsarAlAbrir("BAceptar", Sub(eleccion) Llamar(eleccion, "BInsertarTodasSeries_Click", eleccion, EventArgs.Empty))
        Assert.Equal(DialogResult.OK, cuadro.ShowDialog())

        ' The summary is passed as the failure message, so a failing run shows why no support was
        ' found.
        Assert.True(cuadro.GetHayAlgunApoyoParaElegir(), cuadro.GetResumen())
        Assert.Contains("O.K.", cuadro.GetResumen())
        Assert.Equal("C-2000-12-TR15", apoyo.GetDenominacionApoyoSeleccionado())
    End Sub

    <Fact>
    Public Sub SinApoyoQueAguanteLosEsfuerzosSeDiceLaRazon()
        Assert.True(CBool(Llamar(Modulo("MSGBDElegirApoyos"), "CargarSGBDEnMemoria")))
        ' A transverse load of 20000 is beyond every support of family C, so no support is
        ' selected.
        Dim apoyo As CApoyo = ApoyoCalculado(transversal:=20000)
        Dim hay As Boolean = False
        ' The last argument is passed by reference and receives whether any support was found; the
        ' returned text gives the reason.
        Dim texto As String = MConfiguracionEjecutable.General.ElegirApoyo(apoyo, 0, 0, {"C"}, "", hay)

        Assert.False(hay)
        Assert.Contains("No encuentro apoyo", texto)
        Assert.Contains("Por Esfuerzo", texto)
        Assert.False(apoyo.GetHayApoyoSeleccionado())
    End Sub

    ''' <summary>Un apoyo de amarre de una línea de 3 fases y 1 hilo de tierra, con los esfuerzos que da el cálculo en cada hipótesis.</summary>
    Private Shared Function ApoyoCalculado(transversal As Double) As CApoyo
        Dim apoyo As New CApoyo()
        apoyo.SetIndexFuncion(1)
        apoyo.SetIndexCircuitoPredominante(0)
        apoyo.SetIndexArmado(0)
        apoyo.SetIndexKTerreno(1)
        apoyo.SetDistMinFases(1.0)
        ' The upper bound is 3, so the array holds four cable points, indices 0 to 3.
        Dim puntos(3) As CPuntoCable
        For i As Integer = 0 To 3
            puntos(i) = New CPuntoCable(0)
            ' The loop fills four hypotheses, 0 to 3. Hypotheses 0 to 2 load the transverse value,
            ' while hypothesis 3 moves that same value to the longitudinal direction and sets
            ' transverse to 0. With transversal 200, hypotheses 0 to 2 carry 200 transverse and
            ' hypothesis 3 carries 200 longitudinal.
            For hipotesis As Integer = 0 To 3
                puntos(i).GetEsfuerzos()(hipotesis).SetEsfuerzoVertical(-150)
                puntos(i).GetEsfuerzos()(hipotesis).SetEsfuerzoTransversal(If(hipotesis = 3, 0, transversal))
                puntos(i).GetEsfuerzos()(hipotesis).SetEsfuerzoLongitudinal(If(hipotesis = 3, transversal, 0))
            Next
        Next
        ' The points are set on the support only after all their loads are filled.
        apoyo.SetVectorPuntosCable(puntos)
        apoyo.SetDistanciaMinimaMasaPuntosCables(0.2)
        apoyo.SetAltura(8, False)
        Return apoyo
    End Function

End Class
