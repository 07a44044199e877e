Imports System.IO
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Dialogs2

    ''' <summary>Tras calcular la línea: listados de vanos, apoyos y cantones, coordenadas de los apoyos, comprobaciones y flechas de las catenarias.</summary>
    Public Class ListadosTests

        ''' <summary>
        ''' Builds the three-support line, gives it a new general configuration and then runs
        ''' CalcularLinea on the main window, so the calculation already sees that configuration. It
        ''' returns the same CGeneral so that tests can check the computed model directly, not only
        ''' the grids.
        ''' </summary>
        Private Function LineaCalculada() As CGeneral
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            Ejecutar(VentanaPrincipal(), "CalcularLinea", False)
            Return general
        End Function

        ''' <summary>
        ''' Filas clears this flag at its start and sets it only as the last step of its callback. A
        ''' True value therefore means the whole callback ran without an exception, including the
        ''' CSV export and the button painting.
        ''' </summary>
        Private pintada As Boolean

        ''' <summary>Abre un listado desde la ventana principal y devuelve las filas de su tabla como textos.</summary>
        Private Function Filas(nombre As String, tabla As String, manejador As String, Optional exportarA As String = Nothing) As List(Of String())
            Dim f As Form = Ventana(nombre)
            Dim filasLeidas As New List(Of String())
            ' Clears the result of an earlier call in the same test, so a second Filas call cannot
            ' pass on the first call's painting.
            pintada = False
            AlMostrar(f, Sub()
                             Dim dgv = CType(Ctl(f, tabla), DataGridView)
                             For Each fila As DataGridViewRow In dgv.Rows
                                 ' Convert.ToString turns a Nothing cell value into an empty
                                 ' string, so empty cells compare as "" and not as Nothing.
                                 filasLeidas.Add(fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)).ToArray())
                             Next
                             ' The export runs while the grid is still alive inside the shown
                             ' form, with ";" as the separator.
                             If exportarA IsNot Nothing Then Ejecutar("MExportarDataGridView", "Exportar_DGV_a_CSV", exportarA, dgv, True, ";", Nothing)
                             ' Se pintan los botones de la ventana, con sus imágenes, como al verla.
                             Using imagen As New System.Drawing.Bitmap(f.Width, f.Height)
                                 ' Each button is drawn at the bitmap's origin, so the drawings
                                 ' overlap. The step only has to paint every button without
                                 ' throwing.
                                 For Each boton As ButtonBase In Descendientes(f).OfType(Of ButtonBase)()
                                     boton.DrawToBitmap(imagen, New System.Drawing.Rectangle(0, 0, boton.Width, boton.Height))
                                 Next
                             End Using
                             pintada = True
                         End Sub)
            ' The click handler is called with a Nothing sender and EventArgs.Empty, as a button
            ' click would call it.
            Ejecutar(VentanaPrincipal(), manejador, Nothing, EventArgs.Empty)
            Return filasLeidas
        End Function

        <Fact>
        Public Sub ElListadoDeVanosMuestraLosVanosYSeExporta()
            LineaCalculada()
            ' The process id in the file name keeps test processes that run at the same time from
            ' writing to the same CSV.
            Dim csv As String = Path.Combine(Path.GetTempPath(), "vanos_" & Process.GetCurrentProcess().Id & ".csv")
            Dim vanos = Filas("FListadoVanos", "DGVVanos", "BListadoVanos_Click", csv)
            ' Column 1 holds the span lengths of the line, 100 and 150, in order. The CSV's last
            ' line must carry the second span, 150.
            Assert.Equal({"100", "150"}, vanos.Select(Function(v) v(1)).ToArray())
            Assert.Equal("205", vanos(0)(3))
            Assert.Contains("150", File.ReadAllLines(csv).Last())
            Assert.True(pintada)
        End Sub

        <Fact>
        Public Sub ElListadoDeApoyosMuestraLosApoyos()
            LineaCalculada()
            Dim apoyos = Filas("FListadoApoyos", "DGVApoyos", "BListadoDeApoyos_Click")
            ' The first column numbers the supports 1 to 3. The two ends are typed "Fin de línea"
            ' and the middle support "Suspensión".
            Assert.Equal({"1", "2", "3"}, apoyos.Select(Function(a) a(0)).ToArray())
            Assert.Equal({"Fin de línea", "Suspensión", "Fin de línea"}, apoyos.Select(Function(a) a(1)).ToArray())
            Assert.True(pintada)
        End Sub

        <Fact>
        Public Sub ElListadoDeCantonesMuestraElCanton()
            Dim general As CGeneral = LineaCalculada()
            Dim cantones = Filas("FListadoCantones", "DGVCantones", "BListadoCantones_Click")
            ' There is one grid row per canton in the model, and the first canton is numbered "1".
            Assert.Equal(general.GetListadoCantones.Count, cantones.Count)
            Assert.Equal("1", cantones(0)(0))
        End Sub

        <Fact>
        Public Sub LasCoordenadasDeLosApoyosSonLasDeLaLinea()
            LineaCalculada()
            Dim coordenadas = Filas("FCoordenadasApoyos", "dgvCoordenadasApoyos", "BCoordenadasApoyos_Click")
            ' The second column accumulates the spans. Support 1 is at 0, and support 3 is at 100
            ' + 150 = 250, matching the line's spans.
            Assert.Equal({"1", "0", "0", "200"}, coordenadas(0))
            Assert.Equal({"3", "250", "0", "200"}, coordenadas(2))
        End Sub

        <Fact>
        Public Sub LasComprobacionesListanLosApoyosDemasiadoCercanos()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            ' Sets a 120 m minimum before calculating. The 100 m span between supports 1 and 2 is
            ' shorter than that, so both get a warning. Support 3 is 150 m from its only
            ' neighbour, so it stays O.K.
            general.GetDatosGenerales.SetDistMinApoyos(120)
            Ejecutar(VentanaPrincipal(), "CalcularLinea", False)
            Dim comprobaciones As Form = Ventana("FComprobacionesCalculoLinea")
            ' Se carga al mostrarse en la ventana principal, que las pruebas no muestran.
            If Not comprobaciones.Visible Then Ejecutar(comprobaciones, "Cargar")
            Dim texto As String = Ctl(comprobaciones, "RTBComprobaciones").Text
            ' The printed text shows what the report said when one of the Contains checks below
            ' fails.
            Console.WriteLine(texto)
            Assert.Contains("Apoyo 1 == > ADVERTENCIA", texto)
            Assert.Contains("Apoyo 2 == > ADVERTENCIA", texto)
            Assert.Contains("Apoyo 3 == > O.K.", texto)
            Assert.Contains("No se respeta la distancia mínima con los apoyos laterales.", texto)
            Assert.Contains("EXISTEN ADVERTENCIAS.", texto)
            ' Closes the form so it does not stay open into later tests.
            comprobaciones.Close()
        End Sub

        <Fact>
        Public Sub LaFlechaMaximaElegidaQuedaEnLosParametros()
            ' The callback unticks the maximum-sag box, sets a temperature of 60 and ice 0, and
            ' accepts. The test then reads the values back from the calculated line's parameters.
            Dim general As CGeneral = LineaCalculada()
            Dim f As Form = Ventana("FVisualizarFlechasCatenarias")
            AlMostrar(f, Sub()
                             CType(Ctl(f, "CBFlechaMaxima"), CheckBox).Checked = False
                             Ctl(f, "TBCondTempFlechaMaxima").Text = "60"
                             Ctl(f, "TBCondHieloFlechaMaxima").Text = "0"
                             Pulsar(f, "BAceptar")
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BVisualizaciónFlechasCatenarias_Click", Nothing, EventArgs.Empty)
            Dim flechas As CVisualizacionFlechasCatenarias = general.GetParametrosDeCalculo.GetVisualizacionFlechasCatenarias
            Assert.False(flechas.GetSelFlechaMaxima)
            ' The stored temperature is compared as a Double, so the text "60" must have been
            ' stored as the number 60.
            Assert.Equal(60.0, CDbl(flechas.GetCatTempFlechaMax))
        End Sub

        ''' <summary>Edita una celda del listado y pulsa Aceptar, como el usuario (la rejilla de Mono no valida la fila al dejarla).</summary>
        Private Sub EditarYAceptar(nombre As String, tabla As String, manejador As String, fila As Integer, columna As Integer, valor As Object)
            ' The value is an Object, so callers can pass a string or a Double. Nothing is
            ' asserted here: callers check the model after the handler returns and the form has
            ' closed.
            Dim f As Form = Ventana(nombre)
            AlMostrar(f, Sub()
                             Dim dgv = CType(Ctl(f, tabla), DataGridView)
                             dgv.Rows(fila).Cells(columna).Value = valor
                             Pulsar(f, "BAceptar")
                             ' Si Aceptar rechaza la fila, se sale como con Escape, que deja de validar la rejilla.
                             dgv.CausesValidation = False
                         End Sub)
            Ejecutar(VentanaPrincipal(), manejador, Nothing, EventArgs.Empty)
        End Sub

        <Fact>
        Public Sub ElTenseEditadoEnElListadoDeCantonesSeGuarda()
            Dim general As CGeneral = LineaCalculada()
            ' Puts "500" in column 6 of the first canton. The value must end up as 500.0 in the
            ' first zone-A condition of that canton's first conductor.
            EditarYAceptar("FListadoCantones", "DGVCantones", "BListadoCantones_Click", 0, 6, "500")
            Assert.Equal(500.0, CDbl(general.GetListadoCantones(0).GetListadoCondicionesConductores()(0).GetCondicionesZonaA()(0)))
        End Sub

        <Fact>
        Public Sub LaAlturaEditadaEnElListadoDeApoyosSeLimitaA200()
            Dim general As CGeneral = LineaCalculada()
            ' Writes 300 as the height of the middle support. The test accepts any stored height
            ' from 190 to 200, so any value up to the 200 cap passes.
            EditarYAceptar("FListadoApoyos", "DGVApoyos", "BListadoDeApoyos_Click", 1, 4, 300.0)
            Assert.InRange(general.GetListadoApoyos(1).GetAltura(), 190.0, 200.0)
        End Sub

        <Fact>
        Public Sub UnaAlturaVaciaEnElListadoDeApoyosSeRechazaConSuMensaje()
            Dim general As CGeneral = LineaCalculada()
            ' An empty height must raise exactly one message, "Dato incompleto", and must leave
            ' the support's earlier height of 14 unchanged.
            Dim mensajes = MensajesAl(Sub() EditarYAceptar("FListadoApoyos", "DGVApoyos", "BListadoDeApoyos_Click", 1, 4, ""))
            Assert.Equal({"Dato incompleto"}, mensajes.ToArray())
            Assert.Equal(14.0, general.GetListadoApoyos(1).GetAltura())
        End Sub

        <Fact>
        Public Sub UnaAlturaDeDosCifrasSeEscribeEnElListadoDeApoyos()
            Dim general As CGeneral = LineaCalculada()
            Dim f As Form = Ventana("FListadoApoyos")
            AlMostrar(f, Sub()
                             Dim dgv = CType(Ctl(f, "DGVApoyos"), DataGridView)
                             ' Selects the middle support's height cell before typing, as a user
                             ' would by clicking it.
                             dgv.CurrentCell = dgv.Rows(1).Cells(4)
                             ' Cada tecla escribe sobre lo seleccionado (fuera de edición empieza una edición nueva, todo
                             ' seleccionado) y al soltarla el listado recalcula la N del apoyo.
                             For Each tecla As Char In "16"
                                 ' BeginEdit(True) selects the whole cell, so the "1" replaces the
                                 ' old height. The "6" is then inserted at the caret, which gives
                                 ' "16".
                                 If Not dgv.IsCurrentCellInEditMode Then dgv.BeginEdit(True)
                                 CType(dgv.EditingControl, TextBox).SelectedText = tecla
                                 ' The handler receives the editing control as its sender. Keys.D6
                                 ' is passed after both characters, and the handler runs after
                                 ' each key.
                                 Ejecutar(f, "DGVCellApoyos_KeyUp", dgv.EditingControl, New KeyEventArgs(Keys.D6))
                             Next
                             Pulsar(f, "BAceptar")
                         End Sub)
            Ejecutar(VentanaPrincipal(), "BListadoDeApoyos_Click", Nothing, EventArgs.Empty)
            Assert.Equal(16.0, general.GetListadoApoyos(1).GetAltura())
        End Sub

        <Fact>
        Public Sub ElListadoDeApoyosSeAbreDosVeces()
            LineaCalculada()
            Filas("FListadoApoyos", "DGVApoyos", "BListadoDeApoyos_Click")
            ' Opening the list a second time must still show three rows, neither duplicated nor
            ' empty.
            Assert.Equal(3, Filas("FListadoApoyos", "DGVApoyos", "BListadoDeApoyos_Click").Count)
        End Sub

        <Fact>
        Public Sub UnVanoNuloNoSeGuardaDesdeElListadoDeVanos()
            LineaCalculada()
            ' Sets the first span to "0" and accepts. Opening the list again must still show the
            ' spans 100 and 150.
            EditarYAceptar("FListadoVanos", "DGVVanos", "BListadoVanos_Click", 0, 1, "0")
            Assert.Equal({"100", "150"}, Filas("FListadoVanos", "DGVVanos", "BListadoVanos_Click").Select(Function(v) v(1)).ToArray())
        End Sub

    End Class

End Namespace
