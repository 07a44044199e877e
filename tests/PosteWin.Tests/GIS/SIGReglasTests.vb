Imports System.IO
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports MapWinGIS.ShpfileType
Imports Xunit

Namespace GIS

''' <summary>Reglas en las que descansan los trabajos del SIG.</summary>
<Collection("SIG")>
Public Class SIGReglasTests

    ''' <summary>
    ''' The grid from CrearGrid spans x 1000 to 1500 and y 2000 to 2500, so this trace from x 1405
    ''' to 1605 leaves it at x 1500, and its last points get no height from the grid.
    ''' </summary>
    <Fact>
    Public Sub CotasFueraDelGridTomanLaValidaAnterior()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt11"))
        Trazar(sig, 1405, 2255, 1605, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        ' Profile points past the grid's edge come out of ObtenerCoordenadasPerfil with Z equal to
        ' -999.
        Assert.Contains(sig.GetListaPuntosPerfil(), Function(p) p.GetCoordenadas.GetZ = -999)
        ' ComprobarCotasValidas reports the trace as valid and replaces each -999 with the last
        ' valid height before it.
        Assert.True(CBool(Llamar(sig, "ComprobarCotasValidas")))
        Dim perfil As List(Of CPuntoTopografico) = sig.GetListaPuntosPerfil()
        Assert.DoesNotContain(perfil, Function(p) p.GetCoordenadas.GetZ = -999)
        ' The last column inside the grid is c = 49, with height 100 + 49 = 149, so every point
        ' beyond x = 1500, the last one included, carries 149.
        Assert.Equal(149, perfil.Last.GetCoordenadas.GetZ, 6)
    End Sub

    <Fact>
    Public Sub TrazadoSinNingunaCotaNoEsValido()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt12"))
        ' Both ends lie outside the grid, which stops at x = 1500 and y = 2500, so no profile
        ' point has a height and the check returns False.
        Trazar(sig, 3000, 3000, 3200, 3000)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Assert.False(CBool(Llamar(sig, "ComprobarCotasValidas")))
    End Sub

    ''' <summary>Cruza con el trazado la capa dada, tomada como cruzamiento del tipo dado.</summary>
    Private Function CruzarCapa(numero As Integer, tipo As Integer, capa As String) As FSIG
        ' Each caller passes its own number, so the grid and layer files in the shared per-process
        ' folder do not overwrite those of other tests.
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt" & numero))
        CargarCapa(sig, capa)
        ' The layer just loaded is the only user shapefile, because the grid is a raster, so index
        ' 0 is the layer that gets the crossing type.
        sig.GetShapesFilesTmp({FUNCION_SHAPEFILE.USUARIO})(0).tipoCruzamiento = tipo
        Trazar(sig, 1105, 2255, 1305, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Llamar(sig, "ComprobarCotasValidas")
        Llamar(sig, "CrearCruzamientos")
        Return sig
    End Function

    ''' <summary>Cruza con el trazado un recinto de 40 m de ancho, tomado como cruzamiento del tipo dado.</summary>
    Private Function CruzarRecinto(numero As Integer, tipo As Integer) As Object
        ' The closed ring of five vertices covers x 1200 to 1240 and y 2200 to 2300, and the trace
        ' at y = 2255 runs through it once, which is why Single holds.
        Return CruzarCapa(numero, tipo, CrearShapefile("recinto" & numero, SHP_POLYGON, 1200, 2200, 1240, 2200, 1240, 2300, 1200, 2300, 1200, 2200)).GetListaCruzamiemtos().Single()
    End Function

    <Fact>
    Public Sub PoligonoCruzadoDaSuAnchuraEnElTrazado()
        Dim cruce As Object = CruzarRecinto(13, 9)
        ' The trace starts at x = 1105 and enters at x = 1200, so the crossing lies 95 m from the
        ' origin and spans 1240 − 1200 = 40 m.
        Assert.Equal(95, cruce.GetDistanciaPuntoOrigen(), 6)
        Assert.Equal(40, cruce.GetAnchuraCruzEnTrazado(), 6)
    End Sub

    <Fact>
    Public Sub PoligonoCruzadoComoLineaElectricaTomaUnSoloBorde()
        Dim cruce As CLineaElectrica = CruzarRecinto(15, 0)
        ' Taken as a power line, the polygon becomes one border polyline holding all five ring
        ' vertices, with the first one repeated at the end.
        Assert.Equal(5, CType(cruce.GetEntidadBorder1(), CPolilinea).GetListaPuntos().Count)
    End Sub

    ''' <summary>Abre los cruzamientos detectados en el SIG, escribe la anchura dada en la primera fila y hace lo dado con el cuadro abierto.</summary>
    Private Function EditarAnchura(sig As FSIG, anchura As String, despues As Action(Of FCruzDetectadosSIG)) As FCruzDetectadosSIG
        ' Disposing the default instance makes My.Forms build a fresh one on the next access, so
        ' no state is left over from an earlier test.
        Formulario("FCruzDetectadosSIG").Dispose()
        Dim detectados As FCruzDetectadosSIG = Formulario("FCruzDetectadosSIG")
        ' The action runs from the Shown event, inside the modal loop of ShowDialog below, while
        ' the grid already lists the detected crossings.
        AlMostrar(detectados, Sub()
                                  Dim tabla As DataGridView = Campo(detectados, "_DGVCruzamientos")
                                  tabla.CurrentCell = tabla.Rows(0).Cells(3)
                                  tabla.BeginEdit(True)
                                  tabla.EditingControl.Text = anchura
                                  ' The key-release handler is called by hand after typing, so the
                                  ' form takes in the new width as it would when the user types
                                  ' it.
                                  Llamar(detectados, "CellDGV_KeyUp", tabla, EventArgs.Empty)
                                  despues(detectados)
                              End Sub)
        ' ShowDialog returns only once the action has closed the dialog, either by accepting it or
        ' through the caller's own step.
        detectados.ShowDialog(Campo(sig, "listaCruzamientos"), Campo(sig, "listaDatosCruzamientosSIG"), sig.GetListaPuntosPlanta())
        Return detectados
    End Function

    Private Sub Aceptar(detectados As FCruzDetectadosSIG)
        Llamar(detectados, "BAceptar_Click", detectados, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub AnchuraEditadaDeUnaCarreteraDibujadaHaciaElOrigenEsPositiva()
        ' The road at x = 1200 is crossed 95 m from the origin, and a 30 m width centred there
        ' moves its near edge to 95 − 30 / 2 = 80 m.
        Dim detectados As FCruzDetectadosSIG = EditarAnchura(CruzarCapa(16, 2, CrearShapefile("via16", SHP_POLYLINE, 1200, 2400, 1200, 2100)), "30", AddressOf Aceptar)
        Dim cruce As Object = detectados.GetListaCuzamientos().Single()
        Assert.Equal(80, cruce.GetDistanciaPuntoOrigen(), 6)
        Assert.Equal(30, cruce.GetAnchuraCruzEnTrazado(), 6)
    End Sub

    ''' <summary>Un edificio dado por una línea en x = 1200, que el trazado cruza a 95 m: 10 m de ancho lo llevan de 90 a 100 m.</summary>
    <Fact>
    Public Sub AnchuraEditadaDeUnEdificioPasaAlCruzamiento()
        ' As a building, the near edge moves to 95 − 10 / 2 = 90 m, and the 10 m width is kept.
        Dim detectados As FCruzDetectadosSIG = EditarAnchura(CruzarCapa(27, 7, CrearShapefile("via27", SHP_POLYLINE, 1200, 2400, 1200, 2100)), "10", AddressOf Aceptar)
        Dim cruce As Object = detectados.GetListaCuzamientos().Single()
        Assert.Equal(90, cruce.GetDistanciaPuntoOrigen(), 6)
        Assert.Equal(10, cruce.GetAnchuraCruzEnTrazado(), 6)
    End Sub

    ''' <summary>Una carretera o un lugar señalado cruzado en x = 1200, ensanchado a 200 m: su borde cercano pasa del origen del trazado (x = 1105).</summary>
    <Theory>
    <InlineData(2)>
    <InlineData(9)>
    Public Sub CruzamientoEnsanchadoMasAllaDelOrigenNoSePuedeAceptar(tipo As Integer)
        ' A 200 m width centred at 95 m puts the near edge at 95 − 100 = −5 m, before the trace's
        ' origin; the file numbers are 22 or 29, taken from the type.
        Dim aceptarHabilitado As Boolean = True
        EditarAnchura(CruzarCapa(20 + tipo, tipo, CrearShapefile("via" & (20 + tipo), SHP_POLYLINE, 1200, 2400, 1200, 2100)), "200",
                      Sub(detectados)
                          ' The button state is read while the dialog is open, and the dialog is
                          ' then closed so that ShowDialog returns.
                          aceptarHabilitado = CType(Campo(detectados, "_BAceptar"), Button).Enabled
                          detectados.Close()
                      End Sub)
        Assert.False(aceptarHabilitado)
    End Sub

    <Fact>
    Public Sub DosCruzamientosConElMismoNombreNoSeAceptan()
        ' The single polyline runs down x = 1200 and back up x = 1250, so the trace at y = 2255
        ' crosses it twice and gives two power-line crossings.
        Dim sig As FSIG = CruzarCapa(18, 0, CrearShapefile("lineas18", SHP_POLYLINE, 1200, 2400, 1200, 2100, 1250, 2100, 1250, 2400))
        Formulario("FCruzDetectadosSIG").Dispose()
        Dim detectados As FCruzDetectadosSIG = Formulario("FCruzDetectadosSIG")
        Dim mensajes As List(Of String) = Nothing
        AlMostrar(detectados, Sub()
                                  Dim tabla As DataGridView = Campo(detectados, "_DGVCruzamientos")
                                  ' The second row is renamed so that, as the expected message
                                  ' shows, its name clashes with another row's name.
                                  tabla.Rows(1).Cells(1).Value = " cruzamiento 1"
                                  ' Only the messages raised by the accept click are kept; the
                                  ' dialog is closed by hand because a rejected accept leaves it
                                  ' open.
                                  mensajes = MensajesAl(Sub() Llamar(detectados, "BAceptar_Click", detectados, EventArgs.Empty))
                                  detectados.Close()
                              End Sub)
        Assert.NotEqual(DialogResult.OK, CType(detectados.ShowDialog(Campo(sig, "listaCruzamientos"), Campo(sig, "listaDatosCruzamientosSIG"), sig.GetListaPuntosPlanta()), DialogResult))
        Assert.Equal({"Error asignación denominación"}, mensajes)
    End Sub

    ''' <summary>Un grid de 5 m sobre el de 10 m, sin datos entre x = 1150 y x = 1200: ahí la cota es la del grid de 10 m.</summary>
    <Fact>
    Public Sub CotaSinDatoEnElGridMasFinoSeTomaDelOtroGrid()
        ' A 5 m grid of 40 by 20 cells covering x 1100 to 1300 and y 2200 to 2300 sits over the
        ' coarse grid; its columns 10 to 19 (x 1150 to 1200) have no data, and the rest hold 500.
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt17"))
        Dim fino As String = Path.Combine(Directorio, "fino17.asc")
        Dim fila As String = String.Join(" ", Enumerable.Range(0, 40).Select(Function(c) If(c >= 10 AndAlso c < 20, "-9999", "500")))
        File.WriteAllLines(fino, {"ncols 40", "nrows 20", "xllcorner 1100", "yllcorner 2200", "cellsize 5", "NODATA_value -9999"}.Concat(Enumerable.Repeat(fila, 20)))
        CargarCapa(sig, fino)
        Trazar(sig, 1105, 2255, 1305, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        ' At x = 1175 the fine grid has no data, so the height comes from the coarse grid: (1175 −
        ' 1000) / 10 = 17.5, floored to column 17, giving 100 + 17 = 117.
        Dim punto As CPuntoTopografico = sig.GetListaPuntosPerfil().First(Function(p) p.GetCoordenadas.GetX = 1175)
        Assert.Equal(117, punto.GetCoordenadas.GetZ, 6)
    End Sub

    <Fact>
    Public Sub CapaRepetidaOFormatoDesconocidoNoSeCargan()
        Dim sig As FSIG = NuevoSIG()
        Dim grid As String = CrearGrid("mdt14")
        CargarCapa(sig, grid)
        Assert.True(CBool(Llamar(sig, "ExisteCapa", Path.GetFileName(grid))))
        Dim otro As String = Path.Combine(Directorio, "capa.xyz")
        File.WriteAllText(otro, "1 2 3")
        ' A file whose extension is no known layer format is refused, and CargarCapa returns −1.
        Assert.Equal(-1, CargarCapa(sig, otro))
    End Sub

End Class

End Namespace
