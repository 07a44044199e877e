Imports System.IO
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports MapWinGIS.ShpfileType
Imports Xunit

Namespace GIS

''' <summary>Trabajos de la ventana SIG ("Importar SIG"): capas, trazado con cotas, shapefiles, cruzamientos, visor 3D y capas online.</summary>
<Collection("SIG")>
Public Class SIGTests

    <Fact>
    Public Sub CapasDeArchivosZoomPanYCoordenadasDelCursor()
        ' A non-negative result from CargarCapa means the layer was loaded; a raster grid, a
        ' shapefile and a georeferenced picture are loaded in turn.
        Dim sig As FSIG = NuevoSIG()
        Assert.True(CargarCapa(sig, CrearGrid("mdt1")) >= 0)
        Assert.True(CargarCapa(sig, CrearShapefile("via1", SHP_POLYLINE, 1100, 2050, 1100, 2450)) >= 0)
        Dim foto As String = Path.Combine(Directorio, "foto1.png")
        Using imagen As New System.Drawing.Bitmap(20, 20)
            imagen.Save(foto, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The world file gives 5 m pixels, no rotation and the top-left pixel centre at (1102.5,
        ' 2497.5), so the 20 by 20 picture covers x 1100 to 1200 and y 2400 to 2500.
        File.WriteAllLines(Path.ChangeExtension(foto, "pgw"), {"5", "0", "0", "-5", "1102.5", "2497.5"})
        Assert.True(CargarCapa(sig, foto) >= 0)
        ' Only the .asc file counts as a grid; the picture goes to the image list, and its
        ' lower-left pixel centre keeps x 1102.5.
        Assert.Equal(1, sig.GetListadoGrids().Count)
        Assert.Equal(1102.5, sig.GetImages().Single().XllCenter, 6)
        Dim map As AxMapWinGIS.AxMap = Campo(sig, "_map")
        Dim ext As MapWinGIS.Extents = map.Extents
        ' The view shows all the layers, so its left and top edges are the grid's x 1000 and y
        ' 2500.
        Assert.Equal(1000, ext.xMin, 6) : Assert.Equal(2500, ext.yMax, 6)

        ' With the zoom-in tool, one click at the map's centre leaves a view 250 m wide.
        Llamar(sig, "BZoomIn_Click", sig, EventArgs.Empty)
        Llamar(map, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, map.Width \ 2, map.Height \ 2, 0))
        ext = map.Extents
        Assert.Equal(250, ext.xMax - ext.xMin, 6)

        Dim x, y, x0 As Double
        ' With the pan tool, a 50 px drag to the right shifts the view left by the map distance
        ' those 50 px cover, x − x0.
        Llamar(sig, "BPan_Click", sig, EventArgs.Empty)
        Llamar(map, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
        Llamar(map, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 150, 100, 0))
        map.PixelToProj(150, 100, x, y)
        map.PixelToProj(100, 100, x0, y)
        Assert.Equal(ext.xMin - (x - x0), CType(map.Extents, MapWinGIS.Extents).xMin, 6)

        map.PixelToProj(10, 10, x, y)
        Llamar(sig, "Map_MouseMoveEvent", map, New AxMapWinGIS._DMapEvents_MouseMoveEvent(0, 0, 10, 10))
        ' The status bar ends with the grid height under the cursor; for example, x = 1003 falls
        ' in column 0, which gives height 100.
        Dim cota As Integer = 100 + CInt(Math.Floor((x - 1000) / 10))
        Assert.EndsWith("; " & cota & ")  (m)", CType(Campo(sig, "_LBarraEstado"), ToolStripStatusLabel).Text)
    End Sub

    <Fact>
    Public Sub TrazadoDibujadoConElRatonTomaLasCotasDelGrid()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt2"))
        ' When the trace is drawn with the mouse, it keeps exactly its two clicked vertices.
        TrazarConElRaton(sig, 1105, 2255, 1305, 2255)
        Dim planta As List(Of CPunto) = sig.GetListaPuntosPlanta()
        Assert.Equal(2, planta.Count)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Dim perfil As List(Of CPuntoTopografico) = sig.GetListaPuntosPerfil()
        ' Along 200 m of a 10 m grid the profile has more than ten points, and each one has its
        ' column's height; for example, x = 1105 gives 100 + 10 = 110.
        Assert.True(perfil.Count > 10)
        For Each punto As CPuntoTopografico In perfil
            Assert.Equal(100 + Math.Floor((punto.GetCoordenadas.GetX - 1000) / 10), punto.GetCoordenadas.GetZ, 6)
        Next
        Assert.Equal(planta(1).GetX, perfil.Last.GetCoordenadas.GetX, 6)
    End Sub

    <Fact>
    Public Sub ShapefileCreadoEnElSIGSeLeeDeNuevo()
        ' A new CGeneral replaces the global configuration, so nothing from an earlier test
        ' remains.
        MConfiguracionEjecutable.General = New CGeneral()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt3"))
        ' The process id keeps the file name distinct from the one used in any other test process.
        Dim nombre As String = "creado3_" & Process.GetCurrentProcess().Id
        Formulario("FCrearShapeFileSIG").Dispose()
        Dim dialogo As Form = Formulario("FCrearShapeFileSIG")
        AlMostrar(dialogo, Sub()
                               CType(Campo(dialogo, "_TBNombre"), TextBox).Text = nombre
                               CType(Campo(dialogo, "_BAceptar"), Button).PerformClick()
                           End Sub)
        ' The create button shows the naming dialog, which the Shown handler fills in and accepts;
        ' a shape is then drawn from two typed UTM points and finished with CrearShape.
        Llamar(sig, "BCrearShapeFile_Click", sig, EventArgs.Empty)
        Llamar(sig, "BCrearShape_Click", sig, EventArgs.Empty)
        Llamar(sig, "InsertarCoordenadaUTMManual", 1105.0, 2105.0)
        Llamar(sig, "InsertarCoordenadaUTMManual", 1305.0, 2305.0)
        Llamar(sig, "CrearShape")
        Dim shp As MapWinGIS.Shapefile = sig.GetShapesFilesTmp({FUNCION_SHAPEFILE.USUARIO}).Single().shapeFile
        Dim ruta As String = Path.Combine(Directorio, "creado3.shp")
        ' The new shapefile is kept in the temporary folder under the typed name; SaveAs writes a
        ' copy that is read back from disk.
        Assert.Equal(Path.Combine(Path.GetTempPath(), nombre & ".shp"), shp.Filename)
        Assert.True(shp.SaveAs(ruta))

        Dim leido As New MapWinGIS.Shapefile
        Assert.True(leido.Open(ruta))
        Assert.Equal(SHP_POLYLINE, leido.ShapefileType)
        Assert.Equal(1, leido.NumShapes)
        Assert.Equal(2305, leido.Shape(0).Point(1).y, 6)
    End Sub

    ''' <summary>Una línea tomada como línea eléctrica y un recinto de 40 m de ancho tomado como carretera.</summary>
    <Theory>
    <InlineData(False, "RBLineasElectricas", 0)>
    <InlineData(True, "RBCarreteras", 2)>
    Public Sub CruzamientoConUnaCapaPasaAlProyecto(poligono As Boolean, opcion As String, tipo As Integer)
        ' The configuration and calculation parameters start fresh, and the default instances of
        ' the three forms are disposed so the program builds new ones.
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        AbrirPlanos()
        Formulario("FSIG").Dispose()
        Formulario("FShapeFileCruzamientosSIG").Dispose()
        Formulario("FCruzDetectadosSIG").Dispose()
        Dim capa As String = If(poligono, CrearShapefile("recinto4", SHP_POLYGON, 1200, 2200, 1240, 2200, 1240, 2300, 1200, 2300, 1200, 2200), CrearShapefile("linea4", SHP_POLYLINE, 1200, 2100, 1200, 2400))
        Dim sig As FSIG = Formulario("FSIG")
        Dim capas As Form = Formulario("FShapeFileCruzamientosSIG")
        ' Each handler fires only when the program itself shows its form during the import click
        ' below, so every handler is registered before that click.
        AlMostrar(sig, Sub()
                           sig.ResetearTodasLasCapas()
                           CargarCapa(sig, CrearGrid("mdt4" & tipo))
                           CargarCapa(sig, capa)
                           Trazar(sig, 1105, 2255, 1305, 2255)
                           ' The crossings button brings up the layer form, whose handler picks
                           ' the option for the crossing type and the first layer and continues;
                           ' the detected crossings are then accepted before the SIG window's own
                           ' accept.
                           Llamar(sig, "BCruzamientos_Click", sig, EventArgs.Empty)
                           Llamar(sig, "BAceptar_Click", sig, EventArgs.Empty)
                       End Sub)
        AlMostrar(capas, Sub()
                             CType(Campo(capas, "_" & opcion), RadioButton).Checked = True
                             CType(Campo(capas, "_LBShapesFilesDisponibles"), ListBox).SelectedIndex = 0
                             Llamar(capas, "BInsertarShapeFile_Click", capas, EventArgs.Empty)
                             CType(Campo(capas, "_BContinuar"), Button).PerformClick()
                         End Sub)
        Dim detectados As Form = Formulario("FCruzDetectadosSIG")
        AlMostrar(detectados, Sub() Llamar(detectados, "BAceptar_Click", detectados, EventArgs.Empty))
        Dim principal As Form = Formulario("FControladorMDI")
        Llamar(principal, "BImportarSIG_Click", principal, EventArgs.Empty)

        Dim cruces As List(Of CCruzMadre) = MConfiguracionEjecutable.General.GetListadoCruzamientos()
        Assert.Single(cruces)
        Assert.Equal(tipo, cruces(0).GetTipoCruzamiento())
        ' The layer is met at x = 1200, that is 1200 − 1105 = 95 m from the origin; the 40 m width
        ' is checked only for the polygon case.
        Assert.Equal(95, cruces(0).GetDistanciaPuntoOrigen(), 6)
        If poligono Then Assert.Equal(40, CObj(cruces(0)).GetAnchuraCruzEnTrazado(), 6)
    End Sub

    <Fact>
    Public Sub Visor3DDesdeSusOpcionesConstruyeElTinDelGrid()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt5"))
        Trazar(sig, 1105, 2255, 1305, 2255)
        Formulario("FTinOpcionesConfiguracionSIG").Dispose()
        Dim opciones As Form = Formulario("FTinOpcionesConfiguracionSIG")
        ' The generate button is clicked through BeginInvoke so that the click runs after the
        ' Shown event has finished.
        AlMostrar(opciones, Sub() opciones.BeginInvoke(New Action(AddressOf CType(Campo(opciones, "_BGenerar"), Button).PerformClick)))
        Dim tin As MapWinGIS.Tin = Nothing
        ' B3D_Click stays open while its windows are shown, so every 50 ms a timer tick inside
        ' those modal loops takes the TIN from the visible 3D viewer and closes it, and answers
        ' any message box with OK.
        Using reloj As New Timer With {.Interval = 50}
            AddHandler reloj.Tick, Sub()
                                       For Each abierto As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If TypeOf abierto Is F3DVisorSIG AndAlso abierto.Visible Then
                                               tin = CType(Campo(abierto, "_tinVisor"), AxTKTINVUCLib.Axtktinvuc).Tin
                                               abierto.Close()
                                           ElseIf abierto.GetType().Name = "MessageBoxForm" Then
                                               abierto.DialogResult = DialogResult.OK
                                           End If
                                       Next
                                   End Sub
            reloj.Start()
            Llamar(sig, "B3D_Click", sig, EventArgs.Empty)
        End Using
        Assert.NotNull(tin)
        ' A 50 by 50 cell grid gives at most two triangles per cell, that is 2 × 50 × 50 = 5000.
        Assert.InRange(tin.NumTriangles, 100, 2 * 50 * 50)
    End Sub

    <Fact>
    Public Sub ContornoDeDosGridsGuardaLasCurvasDeAmbos()
        Dim sig As FSIG = NuevoSIG()
        ' Two identical grids are loaded so that the contour run has two grids to cover.
        CargarCapa(sig, CrearGrid("mdt8a"))
        CargarCapa(sig, CrearGrid("mdt8b"))
        Dim f As Form = Formulario("FGenerarContorno")
        Dim mensajes As List(Of String) = Nothing
        AlMostrar(f, Sub()
                         CType(Campo(f, "_txtInterval"), TextBox).Text = "10"
                         ' Contours are drawn every 10 m, and the generate click must raise
                         ' exactly one message.
                         mensajes = MensajesAl(Sub() Llamar(f, "BGenerar_Click", f, EventArgs.Empty))
                     End Sub)
        Llamar(sig, "BContorno_Click", sig, EventArgs.Empty)
        Assert.Single(mensajes)
        ' The contours are added as the last shapefile, tagged CONTORNO, with at least one curve.
        Dim contorno As CShapeFile_SIG = CType(Campo(sig, "shapeFiles"), List(Of CShapeFile_SIG)).Last()
        Assert.Equal(FUNCION_SHAPEFILE.CONTORNO, contorno.funcionShapeFile)
        Assert.True(contorno.shapeFile.NumShapes > 0)
    End Sub

    <Fact>
    Public Sub CapaOnlineDesdeElServidorDeLaLista()
        Dim datos As String = Path.Combine(Directorio, "wms")
        Directory.CreateDirectory(datos)
        File.Copy(CrearGrid("mdt6"), Path.Combine(datos, "mdt6.asc"), True)
        ' Binding to port 0 makes the system choose a free port, which is then released and handed
        ' to the local map server.
        Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libre.Start()
        Dim puerto As String = CType(libre.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        libre.Stop()
        ' The server runs on a background thread and serves the folder holding the copied grid;
        ' the half-second pause gives it time to start.
        Dim servidor As New Threading.Thread(Sub() SIGOnline.Program.Main({puerto, datos})) With {.IsBackground = True}
        servidor.Start()
        Threading.Thread.Sleep(500)
        Dim config As String = GetType(FSIG).Assembly.GetType("PosteWin_v4._0.MRestaurarGuardarConfiguraciones").GetMethod("GetDirectorioConfiguracion", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        Directory.CreateDirectory(config)
        ' The server list in the configuration folder points to the local server's capabilities
        ' request, and the catalogue handler selects it at index 1.
        File.WriteAllText(config & "servidoresSIG.xml", "<listaServidores><servidor direccion=""http://127.0.0.1:" & puerto & "/wms?SERVICE=WMS&amp;REQUEST=GetCapabilities"" nombre=""SIG local""/></listaServidores>")

        Dim sig As FSIG = NuevoSIG()
        Dim catalogo As Form = Formulario("FCatalogoOnline")
        AlMostrar(catalogo, Sub()
                                CType(Campo(catalogo, "_CBListaServidores"), ComboBox).SelectedIndex = 1
                                Llamar(catalogo, "BConectar_Click", catalogo, EventArgs.Empty)
                                ' After connecting, the chosen layer is set from its catalogue
                                ' name, and the OK result closes the catalogue.
                                catalogo.GetType().GetField("capaSeleccionada", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(catalogo, Llamar(catalogo, "ObtenerItemDelCatalogoValido", "mdt6 (OGCWMS)", Campo(catalogo, "catalogItems")))
                                catalogo.DialogResult = DialogResult.OK
                            End Sub)
        Llamar(sig, "BInsertarCapaOnline_Click", sig, EventArgs.Empty)

        Dim imagen As MapWinGIS.Image = sig.GetImages().Single()
        ' The 500 m wide grid arrives as 512 px, so each pixel is 500 / 512 m, and the first pixel
        ' centre lies half a pixel (500 / 1024 m) right of x = 1000.
        Assert.Equal(500 / 512, imagen.dX, 6)
        Assert.Equal(1000 + 500 / 1024, imagen.XllCenter, 6)
        Dim mapa As New System.Drawing.Bitmap(imagen.Picture)
        ' Heights rise towards the east, and the picture's red value at column 500 is above the
        ' one at column 10.
        Assert.True(mapa.GetPixel(500, 256).R > mapa.GetPixel(10, 256).R)

        Trazar(sig, 1103, 2255, 1303, 2255)
        ' The profile is read from the online layer, yet each point still gets its column's height
        ' from the served grid.
        Llamar(sig, "ObtenerTrazadoPerfilViaOnline")
        Dim perfil As List(Of CPuntoTopografico) = sig.GetListaPuntosPerfil()
        Assert.True(perfil.Count > 5)
        For Each punto As CPuntoTopografico In perfil
            Assert.Equal(100 + Math.Floor((punto.GetCoordenadas.GetX - 1000) / 10), punto.GetCoordenadas.GetZ, 6)
        Next
    End Sub

    <Fact>
    Public Sub TrazadoAceptadoPasaAlProyectoConSusCapas()
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        AbrirPlanos()
        Formulario("FSIG").Dispose()
        Dim sig As FSIG = Formulario("FSIG")
        Dim grid As String = CrearGrid("mdt7")
        ' Once shown, the SIG window clears its layers, loads a grid and a line, traces and
        ' accepts; only then does the import click return.
        AlMostrar(sig, Sub()
                           sig.ResetearTodasLasCapas()
                           CargarCapa(sig, grid)
                           CargarCapa(sig, CrearShapefile("linea7", SHP_POLYLINE, 1200, 2100, 1200, 2400))
                           Trazar(sig, 1105, 2255, 1305, 2255)
                           Llamar(sig, "BAceptar_Click", sig, EventArgs.Empty)
                       End Sub)
        Dim principal As Form = Formulario("FControladorMDI")
        Llamar(principal, "BImportarSIG_Click", principal, EventArgs.Empty)

        Dim capas As List(Of CCapaSIG) = MConfiguracionEjecutable.General.GetSIG().GetListadoCapas()
        ' The project keeps the grid by its absolute path as a grid layer and switches to SIG data
        ' entry.
        Assert.Contains(capas, Function(c) c.GetRutaAbsoluta() = grid AndAlso c.GetTipoCapa() = CCapaSIG.ETipoCapa.Grid)
        Assert.Equal(EModoEntradaDatos.MODO_SIG, MConfiguracionEjecutable.General.GetModoEntradaDatos())
        Dim perfil As List(Of CPuntoTopografico) = MConfiguracionEjecutable.General.GetTrazadoPerfil()
        ' The profile starts at x = 1105, which is column 10 with height 110, and ends at the last
        ' vertex, x = 1305.
        Assert.Equal(110, perfil.First.GetCoordenadas.GetZ, 6)
        Assert.Equal(1305, perfil.Last.GetCoordenadas.GetX, 6)
    End Sub

    <Fact>
    Public Sub UnPuntoVacioDelTrazadoSeRechazaConSuMensaje()
        Dim sig As FSIG = NuevoSIG()
        Trazar(sig, 1105, 2255, 1305, 2255)
        Dim f As Form = Formulario("FCoordenadasTrazadoSIG")
        Dim mensajes As List(Of String) = Nothing
        Dim sigueAbierto As Boolean
        Dim cierres As Integer
        ' Closing attempts are counted to tell whether the rejected accept left the coordinates
        ' form open.
        AlMostrar(f, Sub()
                         AddHandler f.FormClosing, Sub() cierres += 1
                         f.Pulsar("BAgregarNuevoPunto")
                         ' Accepting with a new empty row raises only the incomplete-data message;
                         ' cancelling afterwards keeps the two original plan points.
                         mensajes = MensajesAl(Sub() f.Pulsar("BAceptar"))
                         sigueAbierto = cierres = 0
                         f.Pulsar("BCancelar")
                     End Sub)
        Llamar(sig, "BCoordenadasTrazado_Click", sig, EventArgs.Empty)
        Assert.Equal({"Dato incompleto"}, mensajes.ToArray())
        Assert.True(sigueAbierto)
        Assert.Equal(2, sig.GetListaPuntosPlanta().Count)
    End Sub

    <Fact>
    Public Sub BorradosTodosLosPuntosDelTrazadoSeAgregaUnoNuevo()
        Dim sig As FSIG = NuevoSIG()
        Trazar(sig, 1105, 2255, 1305, 2255)
        Dim f As Form = Formulario("FCoordenadasTrazadoSIG")
        AlMostrar(f, Sub()
                         ' Both points are deleted, and a new one is added and filled with (1200,
                         ' 2300).
                         f.Pulsar("BEliminarPunto")
                         f.Pulsar("BEliminarPunto")
                         f.Pulsar("BAgregarNuevoPunto")
                         Dim dgv As DataGridView = CType(Campo(f, "_DGVCoordendasUTM"), DataGridView)
                         dgv.Escribir(0, 0, "1200")
                         dgv.Escribir(0, 1, "2300")
                         ' Accept is posted with BeginInvoke so that it runs after Shown has
                         ' finished; the trace then holds that single point.
                         f.BeginInvoke(New Action(Sub() f.Pulsar("BAceptar")))
                     End Sub)
        Llamar(sig, "BCoordenadasTrazado_Click", sig, EventArgs.Empty)
        Dim planta As List(Of CPunto) = sig.GetListaPuntosPlanta()
        Assert.Single(planta)
        Assert.Equal(2300, planta(0).GetY, 6)
    End Sub

End Class

End Namespace
