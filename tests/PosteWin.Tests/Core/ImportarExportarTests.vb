Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>Importar y exportar (menú Configuración) parámetros de cálculo, conductores y aisladores; guardar como; abrir el proyecto dado al arrancar.</summary>
Public Class ImportarExportarTests

    ''' <summary>
    ''' Parameters exported with a 140 km/h wind are imported back into a fresh project. The import
    ''' must also become the default, read back through CargarParametrosDeCalculo.
    ''' </summary>
    <Fact>
    Public Sub ParametrosExportadosSeImportanEnElProyectoYComoPorDefecto()
        ' The default configuration that the import writes goes to this test's copy of Config, not
        ' the delivered one.
        PrepararConfiguracion()
        Dim general As CGeneral = NuevoGeneral()
        general.GetParametrosDeCalculo.SetVelocidadViento(140)
        Dim fichero As String = Path.Combine(DirectorioCore, "Parametros", "viento140.aipdc")
        ' ConCuadroDeFichero creates the Parametros folder and types the path into the save
        ' dialog.
        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ExportarParametrosDeCalculo_Click", Nothing, EventArgs.Empty)))

        ' Fresh parameters, so a wind of 140 can only come from the imported file.
        general.SetParametrosDeCalculo(New CParametrosDeCalculo())
        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ImportarParametrosDeCalculo_Click", Nothing, EventArgs.Empty)))
        Assert.Equal(140.0, general.GetParametrosDeCalculo.GetVelocidadViento)

        general.SetParametrosDeCalculo(New CParametrosDeCalculo())
        ' Loads the default parameters from the configuration folder that PrepararConfiguracion
        ' redirected, proving the import saved them there.
        InvocarModulo("MRestaurarGuardarConfiguraciones", "CargarParametrosDeCalculo")
        Assert.Equal(140.0, general.GetParametrosDeCalculo.GetVelocidadViento)
    End Sub

    ''' <summary>
    ''' The catalogue is snapshotted as name/breaking load, exported, wiped and seeded with one
    ''' other conductor, then re-imported. It must end up equal to the snapshot, in order, so the
    ''' import replaces the table rather than adding to it.
    ''' </summary>
    <Fact>
    Public Sub ConductoresExportadosSeImportanEnLugarDelCatalogo()
        PrepararConfiguracion()
        NuevoGeneral()
        Dim adaptador As New DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
        Dim antes = adaptador.GetData().Select(Function(f) f.Nombre & "/" & f._Carga_de_rotura__daN_).ToArray()
        Dim fichero As String = Path.Combine(DirectorioCore, "Conductores", "catalogo.aic")
        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ExportarConductores_Click", Nothing, EventArgs.Empty)))
        adaptador.EliminarTodasLasTuplasConductores()
        adaptador.Insert("LA-280", "", "Aluminio", 281.1, 7700, 0.977, 21.8, 8450, 18.9, 0.1194, 2800, 15, 2800, 2800, 15, 15, 2800, 2800, 15, 15)

        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ImportarConductores_Click", Nothing, EventArgs.Empty)))
        ' Guards against a vacuous pass: an empty catalogue would make the export/import round
        ' trip compare two empty arrays.
        Assert.NotEmpty(antes)
        Assert.Equal(antes, adaptador.GetData().Select(Function(f) f.Nombre & "/" & f._Carga_de_rotura__daN_).ToArray())
    End Sub

    ''' <summary>
    ''' Same round trip for insulators. U70BS is inserted first, so the snapshot is known to hold at
    ''' least that row.
    ''' </summary>
    <Fact>
    Public Sub AisladoresExportadosSeImportanEnLugarDelCatalogo()
        PrepararConfiguracion()
        NuevoGeneral()
        Dim adaptador As New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
        adaptador.Insert("U70BS", 1.0, 0.1, 5)
        Dim antes = adaptador.GetData().Select(Function(f) f.Denominación & "/" & f._Peso__kg_).ToArray()
        Dim fichero As String = Path.Combine(DirectorioCore, "Aisladores", "catalogo.aia")
        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ExportarAisladores_Click", Nothing, EventArgs.Empty)))
        adaptador.EliminarTodasLasTuplasAisladores()

        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(VentanaPrincipal(), "ImportarAisladores_Click", Nothing, EventArgs.Empty)))
        ' A Double weight of 5 concatenates as "5", giving the key "U70BS/5".
        Assert.Contains("U70BS/5", antes)
        Assert.Equal(antes, adaptador.GetData().Select(Function(f) f.Denominación & "/" & f._Peso__kg_).ToArray())
    End Sub

    ''' <summary>
    ''' Saving as Otra/Linea6.plp must create a folder named after the file, Otra/Linea6, holding
    ''' Linea6.plp. That folder becomes the project directory and goes into the window title.
    ''' </summary>
    <Fact>
    Public Sub GuardarComoGuardaEnUnDirectorioConElNombreElegido()
        Dim ventana As Form = VentanaPrincipal()
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.SetDirectorioProyecto(Path.Combine(DirectorioCore, "Linea5"))
        Dim fichero As String = Path.Combine(DirectorioCore, "Otra", "Linea6.plp")
        Assert.Empty(ConCuadroDeFichero(fichero, Sub() Invocar(ventana, "BGuardarComo_Click", ventana, EventArgs.Empty)))

        Dim dir As String = Path.Combine(DirectorioCore, "Otra", "Linea6")
        Assert.True(File.Exists(Path.Combine(dir, "Linea6.plp")))
        Assert.Equal(dir, general.GetDirectorioProyecto)
        Assert.Contains("Linea6", ventana.Text)
        ' A fresh project first, so the three supports counted afterwards can only come from
        ' loading the saved folder.
        NuevoGeneral()
        InvocarModulo("MRestaurarGuardarConfiguraciones", "CargarProyecto", dir)
        Assert.Equal(3, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
    End Sub

    ''' <summary>
    ''' A project saved with a 140 km/h wind and no line insulators is opened the way the window
    ''' does at start-up. It must open without any dialog and restore its supports and parameters.
    ''' </summary>
    <Fact>
    Public Sub ElProyectoDadoAlArrancarSeAbreConSusParametros()
        PrepararConfiguracion()
        Dim ventana As Form = VentanaPrincipal()
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.GetListadoAisladoresEnLinea.Clear()
        general.GetParametrosDeCalculo.SetVelocidadViento(140)
        Dim dir As String = Path.Combine(DirectorioCore, "Linea7")
        InvocarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)
        NuevoGeneral()

        ' Load guarda el directorio del fichero dado como primer argumento; al mostrarse la ventana se lo da a AbrirProyecto.
        Dim campo As FieldInfo = ventana.GetType().GetField("pathProyectoAbrir", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Path.GetDirectoryName of dir/Linea7.plp is dir itself, the same value Load would store
        ' from the first argument.
        campo.SetValue(ventana, Path.GetDirectoryName(Path.Combine(dir, "Linea7.plp")))
        ' With no alAbrir every modal window is cancelled and its title recorded, so an empty join
        ' below means none opened.
        Dim mensajes As List(Of String) = ConCuadro(Nothing, Sub() Invocar(ventana, "AbrirProyecto", campo.GetValue(ventana)))

        Assert.Equal("", String.Join(";", mensajes))
        Dim abierto As CGeneral = MConfiguracionEjecutable.General
        Assert.Equal(dir, abierto.GetDirectorioProyecto)
        Assert.Equal({"1", "2", "3"}, abierto.GetListadoApoyos.Select(Function(a) a.GetDenominacion).ToArray())
        Assert.Equal(140.0, abierto.GetParametrosDeCalculo.GetVelocidadViento)
        Assert.Contains("Linea7", ventana.Text)
    End Sub

    <Fact>
    Public Sub PlanoAIPPConUnArcoSeImportaUnaVezConElTipoDeLineaDeSuCapa()
        ' After the arc comes a polyline with a single point, which must not be imported.
        Dim planos As FPlanos = Drawing.AbrirPlanos()
        ' Tras el arco, una polilínea de un solo punto, que no se importa.
        Assert.True(Drawing.ImportarAIPP(planos, {}, "[ARC]", "Textos|Continuous|3", "50|10|5", "55|10|45|10", "[LWPOLYLINE]", "1|Textos|Continuous|False|3", "60|10"))
        ' Single together with Cast(Of CArco) requires the Textos layer to hold exactly one
        ' entity, the arc, so the one-point polyline was skipped.
        Dim arco As CArco = CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta("Textos"), IList(Of CEntidadBase)).Cast(Of CArco)().Single()
        Assert.Equal(45.0, arco.GetPuntoFinal.GetX, 6)
        Dim gui As AxVECAD_OCXLib.AxVecad = Drawing.Llamar(planos, "GetPlantaGUI")
        ' The arc's line type must be the id the plan control gives for "Continuous", in string
        ' form.
        Assert.Equal(CStr(gui.GetLinetypeByName("Continuous")), Drawing.Llamar(arco, "GetTipoLinea"))
    End Sub

End Class
