Imports System.IO
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>Proyecto nuevo, guardar y abrir.</summary>
Public Class ProyectoTests

    ''' <summary>
    ''' SetKElegida(1000), the road crossing and the directory give the reset something to undo.
    ''' After answering Yes, the same CGeneral must be emptied, K back to 850, no directory, cantons
    ''' marked for recalculation and the base title restored.
    ''' </summary>
    <Fact>
    Public Sub NuevoProyectoVaciaLaLinea()
        Dim ventana As Form = VentanaPrincipal()
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.GetListadoCruzamientos.Add(New CCarretera(1, 2, "A-23", 40))
        general.SetKElegida(1000)
        general.SetDirectorioProyecto(Path.Combine(DirectorioCore, "Viejo"))

        ' Archivo > Nuevo pregunta si se crea un proyecto nuevo: el usuario contesta Sí.
        Assert.Empty(ConCuadro(Sub(pregunta) pregunta.DialogResult = DialogResult.Yes, Sub() Invocar(ventana, "CrearProyectoNuevo", ventana, EventArgs.Empty)))

        ' The original object is checked, so the new project reuses it instead of replacing
        ' MConfiguracionEjecutable.General.
        Assert.Empty(general.GetListadoApoyos)
        Assert.Empty(general.GetListadoConductoresEnLinea)
        Assert.Empty(general.GetListadoCantones)
        Assert.Empty(general.GetListadoCruzamientos)
        Assert.Equal(850.0, general.GetKElegida)
        Assert.Equal("", general.GetDirectorioProyecto)
        Assert.True(general.GetHayQueCalcularCantones)
        Assert.Equal("Postewin v5.2", ventana.Text)
    End Sub

    ''' <summary>
    ''' A save and open round trip through the File menu. Supports, shared catenaries, conductor,
    ''' wind, crossings, regulation span, directory and name must come back as they were.
    ''' </summary>
    <Fact>
    Public Sub GuardarYAbrirDevuelveLaLineaComoEstaba()
        Dim ventana As Form = VentanaPrincipal()
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.GetListadoCruzamientos.Add(New CCarretera(1, 2, "A-23", 40))
        general.GetParametrosDeCalculo.SetVelocidadViento(140)
        Dim dir As String = Path.Combine(DirectorioCore, "Linea1")
        general.SetDirectorioProyecto(dir)

        ' Saves into the project directory under a file named after the folder: Linea1/Linea1.plp.
        Invocar(ventana, "BGuardar_Click", ventana, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(dir, "Linea1.plp")))

        ' Archivo > Abrir: el usuario elige el fichero (la pregunta de añadir el aislador al catálogo se contesta que no).
        PrepararConfiguracion()
        ' A new CGeneral, so NotSame below confirms that opening installs another object.
        NuevoGeneral()
        ' Its result is not asserted, because the catalogue question about the insulator is
        ' cancelled and recorded there.
        ConCuadroDeFichero(Path.Combine(dir, "Linea1.plp"), Sub() Invocar(ventana, "BAbrir_Click", ventana, EventArgs.Empty))
        Dim abierto As CGeneral = MConfiguracionEjecutable.General
        Assert.NotSame(general, abierto)
        Assert.Equal({"1", "2", "3"}, abierto.GetListadoApoyos.Select(Function(a) a.GetDenominacion).ToArray())
        Assert.Equal(100.0, abierto.GetListadoApoyos(0).GetCatenariaDER(0).GetVano)
        ' Adjacent supports must share one catenary instance after loading, as AñadirTresApoyos
        ' built them.
        Assert.Same(abierto.GetListadoApoyos(0).GetCatenariaDER(0), abierto.GetListadoApoyos(1).GetCatenariaIZQ(0))
        Assert.Equal("LA-56", abierto.GetListadoConductoresEnLinea(0).GetNombre)
        Assert.Equal(TENSE_TENDIDO, abierto.GetListadoConductoresEnLinea(0).GetValoresCondiciones.GetCondicionesZonaA()(0))
        Assert.Equal(140.0, abierto.GetParametrosDeCalculo.GetVelocidadViento)
        Assert.Equal("A-23", abierto.GetListadoCruzamientos.Single().GetDenominacion)
        Assert.Equal(general.GetListadoCantones(0).GetVanoRegulacion, abierto.GetListadoCantones(0).GetVanoRegulacion)
        Assert.Equal(dir, abierto.GetDirectorioProyecto)
        Assert.Equal("Linea1", abierto.GetNombreProyecto)
        Assert.Contains("Linea1", ventana.Text)
    End Sub

    ''' <summary>
    ''' Saving again into the same folder keeps the previous file byte for byte as .bck. The new
    ''' .plp differs because the wind changed to 160.
    ''' </summary>
    <Fact>
    Public Sub GuardarOtraVezGuardaElAnteriorComoCopia()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Dim dir As String = Path.Combine(DirectorioCore, "Linea2")
        general.SetDirectorioProyecto(dir)
        InvocarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)
        Dim primero As Byte() = File.ReadAllBytes(Path.Combine(dir, "Linea2.plp"))

        general.GetParametrosDeCalculo.SetVelocidadViento(160)
        InvocarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)

        Assert.Equal(primero, File.ReadAllBytes(Path.Combine(dir, "Linea2.bck")))
        Assert.NotEqual(primero, File.ReadAllBytes(Path.Combine(dir, "Linea2.plp")))
    End Sub

    ''' <summary>
    ''' Saving twice into a new folder must leave the SIG folder holding only caminos.shp, copied
    ''' from the previous project's SIG folder and neither lost nor duplicated on the second save.
    ''' </summary>
    <Fact>
    Public Sub GuardarDosVecesUnProyectoSIGConservaSusFicherosSIG()
        ' Un proyecto SIG sin grids, con una capa shapefile en la carpeta SIG de su proyecto anterior.
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.SetModoEntradaDatos(EModoEntradaDatos.MODO_SIG)
        general.SetDirectorioProyecto(Path.Combine(DirectorioCore, "LineaSIGAnterior"))
        ' GetDirectorioSIG is concatenated directly with the file name, so it must end in a
        ' separator.
        Dim capa As String = general.GetDirectorioSIG() & "caminos.shp"
        Directory.CreateDirectory(general.GetDirectorioSIG())
        ' An empty file is enough; only its presence and name are checked.
        File.WriteAllText(capa, "")
        general.CrearSIG()
        general.GetSIG.GetListadoCapas.Add(New CCapaSIG(capa, CCapaSIG.ETipoCapa.ShapeFile))
        Dim dir As String = Path.Combine(DirectorioCore, "LineaSIG")

        InvocarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)
        InvocarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)

        Assert.Equal({"caminos.shp"}, Directory.GetFiles(Path.Combine(dir, "SIG")).Select(Function(f) Path.GetFileName(f)))
    End Sub

End Class
