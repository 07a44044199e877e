Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas_NL
Imports Xunit

Namespace Dialogs2

    ''' <summary>Ventanas del modo NL: listado de cantones, gráfica del cable, flechas de las catenarias, criterios de tracción, climas y cargas sobre estructuras.</summary>
    Public Class NLTests

        ''' <summary>Un proyecto NL nuevo, como lo empieza el programa: una zona y aún ningún clima.</summary>
        Private Shared Function ProyectoNLNuevo() As CGeneralNL
            ' Every test that uses this replaces the global MConfiguracionEjecutable.General with
            ' a new project, so no climates or criteria carry over from earlier tests.
            VentanaPrincipal()
            Dim general As New CGeneralNL()
            MConfiguracionEjecutable.General = general
            general.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
            general.ResetearCriteriosTraccion()
            Return general
        End Function

        ''' <summary>El clima EDS (15 ºC), añadido a la primera zona.</summary>
        Private Shared Function ClimaEDS(parametros As CParametrosDeCalculoNL) As CCondicionClimaNL
            ' Adds the climate to the list at index 0, the first zone, and returns the same
            ' instance so that a test can link other objects to it.
            Dim eds As New CCondicionClimaNL()
            eds.SetDescripcion("EDS") : eds.SetTemperatura(15)
            parametros.GetCondicionesClimasNL.GetListadoClimas()(0).Add(eds)
            Return eds
        End Function

        <Fact>
        Public Sub ElListadoDeCantonesNLMuestraElCantonCalculado()
            Dim general As CGeneralNL = CrearLineaTresApoyosNL()
            general.SetConfiguracionGeneral(New PosteWin_v4._0.MClases_Genericas.CConfiguracionGeneral())
            ' CalcularLineaNL runs before the form opens, so the grid lists the cantons of the
            ' calculated model.
            Ejecutar(VentanaPrincipal(), "CalcularLineaNL", False)
            Dim f As Form = Ventana("FListadoCantonesNL")
            Dim filas As New List(Of String)
            AlMostrar(f, Sub()
                             For Each fila As DataGridViewRow In CType(Ctl(f, "DGVCantones"), DataGridView).Rows
                                 ' Only the first cell of each row, the canton number, is read.
                                 filas.Add(Convert.ToString(fila.Cells(0).Value))
                             Next
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BListadoCantonesNL_Click", Nothing, EventArgs.Empty)
            Assert.Equal(general.GetListadoCantonesNL.Count, filas.Count)
            Assert.Equal("1", filas(0))
        End Sub

        <Fact>
        Public Sub UnTenseVacioNoSeGuardaDesdeElListadoDeCantonesNL()
            Dim general As CGeneralNL = CrearLineaTresApoyosNL()
            general.SetConfiguracionGeneral(New PosteWin_v4._0.MClases_Genericas.CConfiguracionGeneral())
            Ejecutar(VentanaPrincipal(), "CalcularLineaNL", False)
            ' The condition is declared as Object, so SetCable and GetTense below are late-bound
            ' calls.
            Dim condicion As Object = general.GetListadoCantonesNL(0).GetListadoCondicionesCablesEnLinea()(0)
            ' El listado muestra las condiciones del conductor de la línea (la misma instancia).
            condicion.SetCable(general.GetListadoConductoresEnLinea()(0))
            ' Saves the tension before the edit so that the value after cancelling can be compared
            ' with it.
            Dim tense As Double = condicion.GetTense()
            Dim f As Form = Ventana("FListadoCantonesNL")
            Dim fallo As Exception = Nothing
            AlMostrar(f, Sub()
                             Dim dgv = CType(Ctl(f, "DGVCantones"), DataGridView)
                             ' Clears column 6 of the first row, the cell this test edits to leave
                             ' the tension empty.
                             dgv.Rows(0).Cells(6).Value = ""
                             ' An exception from Aceptar is caught inside the callback and checked
                             ' after the dialog closes. A Null value then means the empty cell was
                             ' handled without throwing.
                             Try
                                 Pulsar(f, "BAceptar")
                             Catch ex As Exception
                                 fallo = ex
                             End Try
                             ' Si Aceptar rechaza la fila, se sale como con Escape, que deja de validar la rejilla.
                             dgv.CausesValidation = False
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BListadoCantonesNL_Click", Nothing, EventArgs.Empty)
            Assert.Null(fallo)
            ' The tension must be the same as before, so the empty value was not written to the
            ' model.
            Assert.Equal(tense, general.GetListadoCantonesNL(0).GetListadoCondicionesCablesEnLinea()(0).GetTense())
        End Sub

        <Fact>
        Public Sub UnaDisponibilidadRechazadaAlAceptarNoQuedaTrasCancelarElListadoDeCantonesNL()
            Dim general As CGeneralNL = CrearLineaTresApoyosNL()
            general.SetConfiguracionGeneral(New PosteWin_v4._0.MClases_Genericas.CConfiguracionGeneral())
            Ejecutar(VentanaPrincipal(), "CalcularLineaNL", False)
            Dim f As Form = Ventana("FListadoCantonesNL")
            ' Sin el único conductor el cantón no tiene sus cables: Aceptar lo rechaza y el cuadro se cancela.
            AlMostrar(f, Sub()
                             ' Unticks column 3 of the first canton. The flag checked after
                             ' cancelling must still be True, so the rejected change did not
                             ' remain in the model.
                             CType(Ctl(f, "DGVCantones"), DataGridView).Rows(0).Cells(3).Value = False
                             Pulsar(f, "BAceptar")
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BListadoCantonesNL_Click", Nothing, EventArgs.Empty)
            Assert.True(general.GetListadoCantonesNL(0).GetConductoresDisponibles()(0))
        End Sub

        <Fact>
        Public Sub LaGraficaDelCableSumaLasTensionesExteriorEInterior()
            ' The chart series are captured while the form is shown, so they can be checked after
            ' ShowDialog returns.
            Dim f As Form = Ventana("FGraficaCable_NL")
            Dim series As New List(Of Object)
            AlMostrar(f, Sub() series.AddRange(Ctl(f, "CGrafica").Series))
            ' The arrays are polynomial coefficients with the constant term first. For example, b
            ' gives a flat 10, and 10 × 100 = 1000 at every point.
            Dim a() As Double = {0, 50, 0, 0, 0}, b() As Double = {10, 0, 0, 0, 0}, c() As Double = {0, 40, 0, 0, 0}, d() As Double = {5, 0, 0, 0, 0}
            Ejecutar(f, "ShowDialog", "LA-56", 100.0, a, b, c, d)
            ' De 0 a 0,6 % de alargamiento, de 0,01 en 0,01: 61 puntos; la tensión es sección × polinomio.
            Assert.Equal(61, series(0).Points.Count)
            ' Point 50 is at 50 × 0.01 = 0.5. Series 0 is 100 × 50 × 0.5 = 2500. Series 1 is 100 ×
            ' 10 = 1000. Series 2 is 100 × 40 × 0.5 = 2000. Series 4 is 2500 + 1000 = 3500, the
            ' sum of series 0 and series 1.
            Assert.Equal(0.5, series(0).Points(50).XValue, 6)
            Assert.Equal(2500.0, series(0).Points(50).YValues(0), 6)
            Assert.Equal(1000.0, series(1).Points(50).YValues(0), 6)
            Assert.Equal(2000.0, series(2).Points(50).YValues(0), 6)
            Assert.Equal(3500.0, series(4).Points(50).YValues(0), 6)
        End Sub

        <Fact>
        Public Sub LasFlechasElegidasQuedanEnLosParametros()
            Dim general As CGeneralNL = CrearLineaTresApoyosNL()
            general.SetConfiguracionGeneral(New PosteWin_v4._0.MClases_Genericas.CConfiguracionGeneral())
            Dim f As Form = Ventana("FVisualizarFlechasCatenarias_NL")
            AlMostrar(f, Sub()
                             CType(Ctl(f, "CBFlechaMaxima"), CheckBox).Checked = False
                             ' The climate is chosen by the combo box's text, and the cable
                             ' condition by its index, 1.
                             CType(Ctl(f, "CBCondClimaFlechaMaxima"), ComboBox).Text = "TMAX"
                             CType(Ctl(f, "CBCondCableFlechaMaxima"), ComboBox).SelectedIndex = 1
                             Pulsar(f, "BAceptar")
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BVisualizarCondFlechasCatenariasNL_Click", Nothing, EventArgs.Empty)
            ' Reads the settings at index 0. The chosen climate must come back as an object whose
            ' description is "TMAX", and the index 1 must come back as the enum value 1.
            Dim flechas As CVisualizacionFlechasCatenariasNL = general.GetParametrosDeCalculo.GetVisualizacionFlechasCatenariasNL(0)
            Assert.False(flechas.GetSelFlechaMaxima)
            Assert.Equal("TMAX", flechas.GetCondicionClimaFlechaMax.GetDescripcion)
            Assert.Equal(CType(1, ETipoCondicionesCable), flechas.GetCondicionCableFlechaMax)
        End Sub

        <Fact>
        Public Sub LosCriteriosDeTraccionSeAbrenOtraVezTrasCancelarUnaFilaSinClima()
            ProyectoNLNuevo()
            Dim f As Form = Ventana("FCriteriosTraccion_NL")
            ' Una fila añadida sin clima que elegir, rechazada al Aceptar, y el cuadro cancelado.
            AlMostrar(f, Sub()
                             ' A traction row is added in a new project that has no climates, so
                             ' the new row has no climate to choose and Aceptar rejects it.
                             Ejecutar(f, "BAgregarTraccion_Click", Nothing, EventArgs.Empty)
                             Pulsar(f, "BAceptar")
                             Pulsar(f, "BCancelar")
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BCriteriosDeTracciónNL_Click", Nothing, EventArgs.Empty)
            ' The dialog is reopened twice. Each time it must show zero rows: the rejected row was
            ' not kept, and it does not stop the dialog from opening again.
            For vez As Integer = 1 To 2
                ' Starts at -1 so that a form that never shows fails the check instead of passing
                ' with 0.
                Dim filas As Integer = -1
                AlMostrar(f, Sub() filas = CType(Ctl(f, "DGVTraccion"), DataGridView).Rows.Count)
                Ejecutar(VentanaPrincipal(), "BCriteriosDeTracciónNL_Click", Nothing, EventArgs.Empty)
                Assert.Equal(0, filas)
            Next
        End Sub

        <Fact>
        Public Sub LasCondicionesDeClimaSeCierranTrasEliminarDosClimas()
            Dim parametros As CParametrosDeCalculoNL = ProyectoNLNuevo().GetParametrosDeCalculo()
            ' Six climates, "Clima 1" to "Clima 6", at 5, 10, …, 30 °C, all in the first zone.
            For n As Integer = 1 To 6
                Dim clima As New CCondicionClimaNL()
                clima.SetDescripcion("Clima " & n) : clima.SetTemperatura(5 * n)
                parametros.GetCondicionesClimasNL.GetListadoClimas()(0).Add(clima)
            Next
            Dim f As Form = Ventana("FCondicionesClima_NL")
            Dim fallo As Exception = Nothing
            Dim filas As Integer = -1
            For vez As Integer = 1 To 2
                ' Se elimina el último clima, se pasa a la primera fila, se elimina el nuevo último y se cancela.
                AlMostrar(f, Sub()
                                 Dim dgv = CType(Ctl(f, "DGVClima"), DataGridView)
                                 Try
                                     ' Row 5 is the last of the six. In the second round this row
                                     ' still exists only if Cancel dropped the first round's
                                     ' deletions. Otherwise the index is out of range, and the
                                     ' exception ends up in fallo.
                                     dgv.CurrentCell = dgv.Rows(5).Cells(1)
                                     Ejecutar(f, "BEliminarClima_Click", Nothing, EventArgs.Empty)
                                     ' The current cell passes through row 0 before it reaches row
                                     ' 4, the new last row, so the current row changes before the
                                     ' second delete.
                                     dgv.CurrentCell = dgv.Rows(0).Cells(1)
                                     dgv.CurrentCell = dgv.Rows(4).Cells(1)
                                     Ejecutar(f, "BEliminarClima_Click", Nothing, EventArgs.Empty)
                                     filas = dgv.Rows.Count
                                     Pulsar(f, "BCancelar")
                                 Catch ex As Exception
                                     fallo = ex
                                 End Try
                             End Sub)
                Ejecutar(f, "ShowDialog", parametros)
                Assert.Null(fallo)
                ' After two deletions, four rows remain on screen, and after Cancel the form must
                ' be hidden.
                Assert.Equal(4, filas)
                Assert.False(f.Visible)
            Next
        End Sub

        <Fact>
        Public Sub LasRejillasDeTraccionYClimaCabenEnSuPestanaCadaVez()
            Dim parametros As CParametrosDeCalculoNL = ProyectoNLNuevo().GetParametrosDeCalculo()
            For Each cuadro In {"FCriteriosTraccion_NL", "FCondicionesClima_NL"}
                Dim f As Form = Ventana(cuadro)
                Dim margenes As New List(Of System.Drawing.Size)
                For vez As Integer = 1 To 3
                    AlMostrar(f, Sub()
                                     ' The grid is chosen by dialog. The callback runs within the
                                     ' same iteration, so it sees the current cuadro.
                                     Dim dgv = CType(Ctl(f, If(cuadro = "FCriteriosTraccion_NL", "DGVTraccion", "DGVClima")), DataGridView)
                                     ' Records the right and bottom gaps between the grid and its
                                     ' parent's client area. A negative gap would mean the grid
                                     ' overflows its tab.
                                     margenes.Add(New System.Drawing.Size(dgv.Parent.ClientSize.Width - dgv.Right, dgv.Parent.ClientSize.Height - dgv.Bottom))
                                 End Sub)
                    If cuadro = "FCriteriosTraccion_NL" Then
                        ' The traction dialog is opened through the main window, and the climate
                        ' dialog directly with the parameters.
                        Ejecutar(VentanaPrincipal(), "BCriteriosDeTracciónNL_Click", Nothing, EventArgs.Empty)
                    Else
                        Ejecutar(f, "ShowDialog", parametros)
                    End If
                Next
                Assert.True(margenes(0).Width >= 0 AndAlso margenes(0).Height >= 0, cuadro & " " & margenes(0).ToString())
                ' The second and third openings must keep the first opening's gaps, so the layout
                ' does not drift each time the dialog is shown.
                Assert.Equal({margenes(0), margenes(0)}, margenes.Skip(1).ToArray())
            Next
        End Sub

        <Fact>
        Public Sub UnClimaAgregadoSinDescripcionNoSeAcepta()
            Dim parametros As CParametrosDeCalculoNL = ProyectoNLNuevo().GetParametrosDeCalculo()
            ClimaEDS(parametros)
            Dim f As Form = Ventana("FCondicionesClima_NL")
            Dim mensajes As List(Of String) = Nothing
            AlMostrar(f, Sub()
                             ' The new climate row has no description, so Aceptar must reject it
                             ' with exactly one message before the test cancels.
                             Ejecutar(f, "BAgregarNuevoClima_Click", Nothing, EventArgs.Empty)
                             mensajes = MensajesAl(Sub() Pulsar(f, "BAceptar"))
                             Pulsar(f, "BCancelar")
                         End Sub)
            Ejecutar(f, "ShowDialog", parametros)
            Assert.Equal({"Dato incompleto"}, mensajes.ToArray())
            ' After cancelling, the first zone again holds only EDS.
            Assert.Equal({"EDS"}, parametros.GetCondicionesClimasNL.GetListadoClimas()(0).Select(Function(c) c.GetDescripcion).ToArray())
        End Sub

        <Fact>
        Public Sub LosCriteriosDeCargasSobreEstructurasSeAbrenCadaVez()
            Dim parametros As CParametrosDeCalculoNL = ProyectoNLNuevo().GetParametrosDeCalculo()
            Dim eds As CCondicionClimaNL = ClimaEDS(parametros)
            ' A single load named "Tendido" is linked to the EDS climate instance and added to the
            ' first zone's list.
            Dim carga As New CCargaEstructuraNL()
            carga.SetDescripcion("Tendido") : carga.SetCondicionClima(eds)
            parametros.GetCargasSobreEstructurasNL()(0).Add(carga)
            Dim f As Form = Ventana("FCriteriosCargasEstructuras_NL")
            ' Three openings in a row must each show exactly that one load.
            For vez As Integer = 1 To 3
                Dim filas As Integer = -1
                AlMostrar(f, Sub() filas = CType(Ctl(f, "DGVCargasEstructuras"), DataGridView).Rows.Count)
                Ejecutar(f, "ShowDialog", parametros)
                Assert.Equal(1, filas)
            Next
        End Sub

    End Class

End Namespace
