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
    Public Sub CapasDeArchivosZoomYCoordenadasDelCursor()
        Dim sig As FSIG = NuevoSIG()
        Assert.True(CargarCapa(sig, CrearGrid("mdt1")) >= 0)
        Assert.True(CargarCapa(sig, CrearShapefile("via1", SHP_POLYLINE, 1100, 2050, 1100, 2450)) >= 0)
        Assert.Equal(1, sig.GetListadoGrids().Count)
        Dim map As AxMapWinGIS.AxMap = Campo(sig, "_map")
        Dim ext As MapWinGIS.Extents = map.Extents
        Assert.Equal(1000, ext.xMin, 6) : Assert.Equal(2500, ext.yMax, 6)

        Llamar(sig, "BZoomIn_Click", sig, EventArgs.Empty)
        Llamar(map, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, map.Width \ 2, map.Height \ 2, 0))
        Assert.Equal(250, CType(map.Extents, MapWinGIS.Extents).xMax - CType(map.Extents, MapWinGIS.Extents).xMin, 6)

        Dim x, y As Double
        map.PixelToProj(10, 10, x, y)
        Llamar(sig, "Map_MouseMoveEvent", map, New AxMapWinGIS._DMapEvents_MouseMoveEvent(0, 0, 10, 10))
        Dim cota As Integer = 100 + CInt(Math.Floor((x - 1000) / 10))
        Assert.EndsWith("; " & cota & ")  (m)", CType(Campo(sig, "_LBarraEstado"), ToolStripStatusLabel).Text)
    End Sub

    <Fact>
    Public Sub TrazadoTomaLasCotasDelGrid()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt2"))
        Trazar(sig, 1105, 2255, 1305, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Dim perfil As List(Of CPuntoTopografico) = sig.GetListaPuntosPerfil()
        Assert.True(perfil.Count > 10)
        For Each punto As CPuntoTopografico In perfil.Take(perfil.Count - 1)
            Assert.Equal(100 + Math.Floor((punto.GetCoordenadas.GetX - 1000) / 10), punto.GetCoordenadas.GetZ, 6)
        Next
        Assert.Equal(1305, perfil.Last.GetCoordenadas.GetX, 6)
    End Sub

    <Fact>
    Public Sub ShapefileCreadoEnElSIGSeLeeDeNuevo()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt3"))
        Dim ruta As String = Path.Combine(Directorio, "creado3.shp")
        Dim shp As New MapWinGIS.Shapefile
        Assert.True(shp.CreateNewWithShapeID(ruta, SHP_POLYLINE))
        Dim id As Integer = CInt(Llamar(sig, "InsertarCapa", shp, Nothing, Nothing, True, Nothing))
        CType(Campo(sig, "_leyenda"), LegendControl.Legend).SelectedLayer = id
        Llamar(sig, "BCrearShape_Click", sig, EventArgs.Empty)
        Llamar(sig, "InsertarCoordenadaUTMManual", 1105.0, 2105.0)
        Llamar(sig, "InsertarCoordenadaUTMManual", 1305.0, 2305.0)
        Llamar(sig, "CrearShape")
        Assert.True(shp.SaveAs(ruta))

        Dim leido As New MapWinGIS.Shapefile
        Assert.True(leido.Open(ruta))
        Assert.Equal(SHP_POLYLINE, leido.ShapefileType)
        Assert.Equal(1, leido.NumShapes)
        Assert.Equal(2305, leido.Shape(0).Point(1).y, 6)
    End Sub

    <Fact>
    Public Sub CruzamientoConUnaCapaPasaAlProyecto()
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        AbrirPlanos()
        Formulario("FSIG").Dispose()
        Dim sig As FSIG = Formulario("FSIG")
        Dim capas As Form = Formulario("FShapeFileCruzamientosSIG")
        AlMostrar(sig, Sub()
                           sig.ResetearTodasLasCapas()
                           CargarCapa(sig, CrearGrid("mdt4"))
                           CargarCapa(sig, CrearShapefile("linea4", SHP_POLYLINE, 1200, 2100, 1200, 2400))
                           Trazar(sig, 1105, 2255, 1305, 2255)
                           Llamar(sig, "BCruzamientos_Click", sig, EventArgs.Empty)
                           Llamar(sig, "BAceptar_Click", sig, EventArgs.Empty)
                       End Sub)
        AlMostrar(capas, Sub()
                             CType(Campo(capas, "_RBLineasElectricas"), RadioButton).Checked = True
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
        Assert.Equal(0, cruces(0).GetTipoCruzamiento())
        Assert.Equal(95, cruces(0).GetDistanciaPuntoOrigen(), 6)
    End Sub

    <Fact>
    Public Sub Visor3DConstruyeElTinDelGrid()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt5"))
        Dim visor As New F3DVisorSIG
        visor.opcionesConfiguracion = New TinOpcionesConfiguracion With {.grids = sig.GetListadoGrids().ToArray(), .numTriangulos = 800, .desviacion = 1, .modoAngulo = True, .angulo = 20, .mallaRejiillaInicial = 10}
        visor.Show()
        Application.DoEvents()
        Dim tin As MapWinGIS.Tin = CType(Campo(visor, "_tinVisor"), AxTKTINVUCLib.Axtktinvuc).Tin
        visor.Close()
        Assert.NotNull(tin)
        Assert.InRange(tin.NumTriangles, 100, 800)
    End Sub

    <Fact>
    Public Sub CapaOnlineDesdeElServidorDeLaLista()
        Dim datos As String = Path.Combine(Directorio, "wms")
        Directory.CreateDirectory(datos)
        File.Copy(CrearGrid("mdt6"), Path.Combine(datos, "mdt6.asc"), True)
        Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libre.Start()
        Dim puerto As String = CType(libre.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        libre.Stop()
        Dim servidor As New Threading.Thread(Sub() SIGOnline.Program.Main({puerto, datos})) With {.IsBackground = True}
        servidor.Start()
        Threading.Thread.Sleep(500)
        Dim config As String = GetType(FSIG).Assembly.GetType("PosteWin_v4._0.MRestaurarGuardarConfiguraciones").GetMethod("GetDirectorioConfiguracion", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        Directory.CreateDirectory(config)
        File.WriteAllText(config & "servidoresSIG.xml", "<listaServidores><servidor direccion=""http://127.0.0.1:" & puerto & "/wms?SERVICE=WMS&amp;REQUEST=GetCapabilities"" nombre=""SIG local""/></listaServidores>")

        Dim sig As FSIG = NuevoSIG()
        Dim catalogo As Form = Formulario("FCatalogoOnline")
        AlMostrar(catalogo, Sub()
                                CType(Campo(catalogo, "_CBListaServidores"), ComboBox).SelectedIndex = 1
                                Llamar(catalogo, "BConectar_Click", catalogo, EventArgs.Empty)
                                catalogo.GetType().GetField("capaSeleccionada", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(catalogo, Llamar(catalogo, "ObtenerItemDelCatalogoValido", "mdt6 (OGCWMS)", Campo(catalogo, "catalogItems")))
                                catalogo.DialogResult = DialogResult.OK
                            End Sub)
        Llamar(sig, "BInsertarCapaOnline_Click", sig, EventArgs.Empty)

        Dim imagen As MapWinGIS.Image = sig.GetImages().Single()
        Assert.Equal(500 / 512, imagen.dX, 6)
        Assert.Equal(1000 + 500 / 1024, imagen.XllCenter, 6)
        Dim mapa As New System.Drawing.Bitmap(imagen.Picture)
        Assert.True(mapa.GetPixel(500, 256).R > mapa.GetPixel(10, 256).R)
    End Sub

    <Fact>
    Public Sub TrazadoAceptadoPasaAlProyectoConSusCapas()
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        AbrirPlanos()
        Formulario("FSIG").Dispose()
        Dim sig As FSIG = Formulario("FSIG")
        Dim grid As String = CrearGrid("mdt7")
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
        Assert.Contains(capas, Function(c) c.GetRutaAbsoluta() = grid AndAlso c.GetTipoCapa() = CCapaSIG.ETipoCapa.Grid)
        Assert.Equal(EModoEntradaDatos.MODO_SIG, MConfiguracionEjecutable.General.GetModoEntradaDatos())
        Dim perfil As List(Of CPuntoTopografico) = MConfiguracionEjecutable.General.GetTrazadoPerfil()
        Assert.Equal(110, perfil.First.GetCoordenadas.GetZ, 6)
        Assert.Equal(1305, perfil.Last.GetCoordenadas.GetX, 6)
    End Sub

End Class

End Namespace
