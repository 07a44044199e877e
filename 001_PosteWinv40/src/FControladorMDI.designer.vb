Partial Class FControladorMDI
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FControladorMDI))
        Me.BArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.BNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BGuardar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGuardarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarAisladores = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarConductores = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarAisladores = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarConductores = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVer = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerHerramientasApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerHerramientasPlanos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerBarraEstado = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVentanas = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCascada = New System.Windows.Forms.ToolStripMenuItem()
        Me.BMosaicoVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.BMosaicoHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCerrarTodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaContenido = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaIndice = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaBuscar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador11 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAyudaAcercaDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuApp_NL = New System.Windows.Forms.MenuStrip()
        Me.BArchivoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BNuevoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAbrirNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BGuardarNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGuardarComoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImportarNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarAisladoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarConductoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarParametrosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarAisladoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarConductoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BExportarParametrosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImprimirNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BSalirNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerHerramientasAppNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerHerramientasPlanosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVerBarraEstadoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BIntroducirDatosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BDatosEstudioNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BDatosGeneralesEstudioNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeleccionarAisladoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeleccionarCablesNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCriteriosDeTraccionNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImportarPlanosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarSIGNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPuntosTopograficosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCruzamientosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BListadoVanosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BListadoApoyosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BListadoCantonesNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCalculosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCalcularLineaNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BElegirApoyosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarPlanosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInformesNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfTodosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.BGenerarInfTablaTendidosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfEsfuerzosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfTablaLN = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfCondCalculoLN = New System.Windows.Forms.ToolStripMenuItem()
        Me.BDistancias = New System.Windows.Forms.ToolStripMenuItem()
        Me.BApoyosSeleccionadosLN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.BCoordenadasApoyosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfiguracionNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfigGeneralNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPlanosSincronizadosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.BConfigAisladoresNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfigCablesNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.BConfigParametrosNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.BVisualizarCondFlechasCatenariasNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVentanasNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCascadaNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BMosaicoVerticalNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BMosaicoHorizontalNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCerrarTodoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaContenidoNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaIndiceNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAyudaBuscarNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAyudaAcercaDeNL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuApp = New System.Windows.Forms.MenuStrip()
        Me.BIntroducirDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BDatosEstudio = New System.Windows.Forms.ToolStripMenuItem()
        Me.BDatosGeneralesEstudio = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeleccionAislador = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCablesFaseTierra = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BImportarPlanos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BImportarSIG = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPuntosTopograficos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCruzamientos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador12 = New System.Windows.Forms.ToolStripSeparator()
        Me.BListadoVanos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BListadoApoyos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BListadoCantones = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCalculos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCalcularLinea = New System.Windows.Forms.ToolStripMenuItem()
        Me.BElegirApoyos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarPlanos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInformes = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.BGenerarInfPortada = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfCondCalculo = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfTablaTendidos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfEsfuerzos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfApoyos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfApoyosEspeciales = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGenerarInfApoyosSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.BCoordenadasApoyos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfiguracion = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfigGeneral = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPlanosSincronizados = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSeparador9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BConfigAisladores = New System.Windows.Forms.ToolStripMenuItem()
        Me.BConfigConductores = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BConfigParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.BVisualizaconFlechasCatenarias = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.BarraEstado = New System.Windows.Forms.StatusStrip()
        Me.TextoBarraEstado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TextoProgresoBarraEstado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BarraProgreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.BBarraHNuevo = New System.Windows.Forms.ToolStripButton()
        Me.BBarraHAbrir = New System.Windows.Forms.ToolStripButton()
        Me.BBarraHGuardar = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBarraHImprimir = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBarraHAyuda = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVSeparador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BarraHerramientasApp = New System.Windows.Forms.ToolStrip()
        Me.ConductoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
        Me.AisladoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
        Me.Conductores_NLTableAdapter = New PosteWin_v4._0.DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter()
        Me.CachedCRInformePortada1 = New PosteWin_v4._0.CachedCRInformePortada()
        Me.MenuApp_NL.SuspendLayout()
        Me.MenuApp.SuspendLayout()
        Me.BarraEstado.SuspendLayout()
        Me.BarraHerramientasApp.SuspendLayout()
        Me.SuspendLayout()
        '
        'BArchivo
        '
        Me.BArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BNuevo, Me.BAbrir, Me.BSeparador1, Me.BGuardar, Me.BGuardarComo, Me.BSeparador2, Me.BImportar, Me.BExportar, Me.BSeparador3, Me.BImprimir, Me.BSeparador4, Me.BSalir})
        Me.BArchivo.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.BArchivo.Name = "BArchivo"
        Me.BArchivo.Size = New System.Drawing.Size(84, 29)
        Me.BArchivo.Text = "&Archivo"
        '
        'BNuevo
        '
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageTransparentColor = System.Drawing.Color.Black
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.BNuevo.Size = New System.Drawing.Size(215, 30)
        Me.BNuevo.Text = "&Nuevo"
        '
        'BAbrir
        '
        Me.BAbrir.Image = CType(resources.GetObject("BAbrir.Image"), System.Drawing.Image)
        Me.BAbrir.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.BAbrir.Size = New System.Drawing.Size(215, 30)
        Me.BAbrir.Text = "&Abrir"
        '
        'BSeparador1
        '
        Me.BSeparador1.Name = "BSeparador1"
        Me.BSeparador1.Size = New System.Drawing.Size(212, 6)
        '
        'BGuardar
        '
        Me.BGuardar.Image = CType(resources.GetObject("BGuardar.Image"), System.Drawing.Image)
        Me.BGuardar.ImageTransparentColor = System.Drawing.Color.Black
        Me.BGuardar.Name = "BGuardar"
        Me.BGuardar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.BGuardar.Size = New System.Drawing.Size(215, 30)
        Me.BGuardar.Text = "&Guardar"
        '
        'BGuardarComo
        '
        Me.BGuardarComo.Name = "BGuardarComo"
        Me.BGuardarComo.Size = New System.Drawing.Size(215, 30)
        Me.BGuardarComo.Text = "Guardar &como ..."
        '
        'BSeparador2
        '
        Me.BSeparador2.Name = "BSeparador2"
        Me.BSeparador2.Size = New System.Drawing.Size(212, 6)
        '
        'BImportar
        '
        Me.BImportar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BImportarAisladores, Me.BImportarConductores, Me.BImportarParametros})
        Me.BImportar.Name = "BImportar"
        Me.BImportar.Size = New System.Drawing.Size(215, 30)
        Me.BImportar.Text = "Importar"
        '
        'BImportarAisladores
        '
        Me.BImportarAisladores.Name = "BImportarAisladores"
        Me.BImportarAisladores.Size = New System.Drawing.Size(257, 30)
        Me.BImportarAisladores.Text = "Aisladores"
        '
        'BImportarConductores
        '
        Me.BImportarConductores.Name = "BImportarConductores"
        Me.BImportarConductores.Size = New System.Drawing.Size(257, 30)
        Me.BImportarConductores.Text = "Conductores"
        '
        'BImportarParametros
        '
        Me.BImportarParametros.Name = "BImportarParametros"
        Me.BImportarParametros.Size = New System.Drawing.Size(257, 30)
        Me.BImportarParametros.Text = "Parámetros de cálculo"
        '
        'BExportar
        '
        Me.BExportar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BExportarAisladores, Me.BExportarConductores, Me.BExportarParametros})
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(215, 30)
        Me.BExportar.Text = "Exportar"
        '
        'BExportarAisladores
        '
        Me.BExportarAisladores.Name = "BExportarAisladores"
        Me.BExportarAisladores.Size = New System.Drawing.Size(257, 30)
        Me.BExportarAisladores.Text = "Aisladores"
        '
        'BExportarConductores
        '
        Me.BExportarConductores.Name = "BExportarConductores"
        Me.BExportarConductores.Size = New System.Drawing.Size(257, 30)
        Me.BExportarConductores.Text = "Conductores"
        '
        'BExportarParametros
        '
        Me.BExportarParametros.Name = "BExportarParametros"
        Me.BExportarParametros.Size = New System.Drawing.Size(257, 30)
        Me.BExportarParametros.Text = "Parámetros de cálculo"
        '
        'BSeparador3
        '
        Me.BSeparador3.Name = "BSeparador3"
        Me.BSeparador3.Size = New System.Drawing.Size(212, 6)
        '
        'BImprimir
        '
        Me.BImprimir.Image = CType(resources.GetObject("BImprimir.Image"), System.Drawing.Image)
        Me.BImprimir.ImageTransparentColor = System.Drawing.Color.Black
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.BImprimir.Size = New System.Drawing.Size(215, 30)
        Me.BImprimir.Text = "&Imprimir"
        '
        'BSeparador4
        '
        Me.BSeparador4.Name = "BSeparador4"
        Me.BSeparador4.Size = New System.Drawing.Size(212, 6)
        '
        'BSalir
        '
        Me.BSalir.Name = "BSalir"
        Me.BSalir.Size = New System.Drawing.Size(215, 30)
        Me.BSalir.Text = "&Salir"
        '
        'BVer
        '
        Me.BVer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BVerHerramientasApp, Me.BVerHerramientasPlanos, Me.BVerBarraEstado})
        Me.BVer.Name = "BVer"
        Me.BVer.Size = New System.Drawing.Size(49, 29)
        Me.BVer.Text = "&Ver"
        '
        'BVerHerramientasApp
        '
        Me.BVerHerramientasApp.Checked = True
        Me.BVerHerramientasApp.CheckOnClick = True
        Me.BVerHerramientasApp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerHerramientasApp.Name = "BVerHerramientasApp"
        Me.BVerHerramientasApp.Size = New System.Drawing.Size(339, 30)
        Me.BVerHerramientasApp.Text = "&Barra de herramientas aplicación"
        '
        'BVerHerramientasPlanos
        '
        Me.BVerHerramientasPlanos.Checked = True
        Me.BVerHerramientasPlanos.CheckOnClick = True
        Me.BVerHerramientasPlanos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerHerramientasPlanos.Name = "BVerHerramientasPlanos"
        Me.BVerHerramientasPlanos.Size = New System.Drawing.Size(339, 30)
        Me.BVerHerramientasPlanos.Text = "&Barra de herramientas planos"
        '
        'BVerBarraEstado
        '
        Me.BVerBarraEstado.Checked = True
        Me.BVerBarraEstado.CheckOnClick = True
        Me.BVerBarraEstado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerBarraEstado.Name = "BVerBarraEstado"
        Me.BVerBarraEstado.Size = New System.Drawing.Size(339, 30)
        Me.BVerBarraEstado.Text = "&Barra de estado"
        '
        'BVentanas
        '
        Me.BVentanas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCascada, Me.BMosaicoVertical, Me.BMosaicoHorizontal, Me.BCerrarTodo})
        Me.BVentanas.Name = "BVentanas"
        Me.BVentanas.Size = New System.Drawing.Size(95, 29)
        Me.BVentanas.Text = "&Ventanas"
        '
        'BCascada
        '
        Me.BCascada.Name = "BCascada"
        Me.BCascada.Size = New System.Drawing.Size(235, 30)
        Me.BCascada.Text = "&Cascada"
        '
        'BMosaicoVertical
        '
        Me.BMosaicoVertical.Name = "BMosaicoVertical"
        Me.BMosaicoVertical.Size = New System.Drawing.Size(235, 30)
        Me.BMosaicoVertical.Text = "Mosaico &vertical"
        '
        'BMosaicoHorizontal
        '
        Me.BMosaicoHorizontal.Name = "BMosaicoHorizontal"
        Me.BMosaicoHorizontal.Size = New System.Drawing.Size(235, 30)
        Me.BMosaicoHorizontal.Text = "Mosaico &horizontal"
        '
        'BCerrarTodo
        '
        Me.BCerrarTodo.Name = "BCerrarTodo"
        Me.BCerrarTodo.Size = New System.Drawing.Size(235, 30)
        Me.BCerrarTodo.Text = "C&errar todo"
        '
        'BAyuda
        '
        Me.BAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BAyudaContenido, Me.BAyudaIndice, Me.BAyudaBuscar, Me.BSeparador11, Me.BAyudaAcercaDe})
        Me.BAyuda.Enabled = False
        Me.BAyuda.Name = "BAyuda"
        Me.BAyuda.Size = New System.Drawing.Size(75, 29)
        Me.BAyuda.Text = "Ay&uda"
        '
        'BAyudaContenido
        '
        Me.BAyudaContenido.Name = "BAyudaContenido"
        Me.BAyudaContenido.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.BAyudaContenido.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaContenido.Text = "&Contenido"
        '
        'BAyudaIndice
        '
        Me.BAyudaIndice.Image = CType(resources.GetObject("BAyudaIndice.Image"), System.Drawing.Image)
        Me.BAyudaIndice.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAyudaIndice.Name = "BAyudaIndice"
        Me.BAyudaIndice.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaIndice.Text = "&Índice"
        '
        'BAyudaBuscar
        '
        Me.BAyudaBuscar.Image = CType(resources.GetObject("BAyudaBuscar.Image"), System.Drawing.Image)
        Me.BAyudaBuscar.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAyudaBuscar.Name = "BAyudaBuscar"
        Me.BAyudaBuscar.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaBuscar.Text = "&Buscar"
        '
        'BSeparador11
        '
        Me.BSeparador11.Name = "BSeparador11"
        Me.BSeparador11.Size = New System.Drawing.Size(234, 6)
        '
        'BAyudaAcercaDe
        '
        Me.BAyudaAcercaDe.Name = "BAyudaAcercaDe"
        Me.BAyudaAcercaDe.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaAcercaDe.Text = "&Acerca de . . . "
        '
        'MenuApp_NL
        '
        Me.MenuApp_NL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BArchivoNL, Me.BVerNL, Me.BIntroducirDatosNL, Me.BCalculosNL, Me.BGenerarInformesNL, Me.BConfiguracionNL, Me.BVentanasNL, Me.BAyudaNL})
        Me.MenuApp_NL.Location = New System.Drawing.Point(0, 35)
        Me.MenuApp_NL.MdiWindowListItem = Me.BVentanasNL
        Me.MenuApp_NL.Name = "MenuApp_NL"
        Me.MenuApp_NL.Padding = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.MenuApp_NL.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuApp_NL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MenuApp_NL.Size = New System.Drawing.Size(1010, 35)
        Me.MenuApp_NL.TabIndex = 0
        '
        'BArchivoNL
        '
        Me.BArchivoNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BNuevoNL, Me.BAbrirNL, Me.ToolStripSeparator4, Me.BGuardarNL, Me.BGuardarComoNL, Me.ToolStripSeparator5, Me.BImportarNL, Me.BExportarNL, Me.ToolStripSeparator6, Me.BImprimirNL, Me.ToolStripSeparator7, Me.BSalirNL})
        Me.BArchivoNL.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.BArchivoNL.Name = "BArchivoNL"
        Me.BArchivoNL.Size = New System.Drawing.Size(84, 29)
        Me.BArchivoNL.Text = "&Archivo"
        '
        'BNuevoNL
        '
        Me.BNuevoNL.Image = CType(resources.GetObject("BNuevoNL.Image"), System.Drawing.Image)
        Me.BNuevoNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BNuevoNL.Name = "BNuevoNL"
        Me.BNuevoNL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.BNuevoNL.Size = New System.Drawing.Size(215, 30)
        Me.BNuevoNL.Text = "&Nuevo"
        '
        'BAbrirNL
        '
        Me.BAbrirNL.Image = CType(resources.GetObject("BAbrirNL.Image"), System.Drawing.Image)
        Me.BAbrirNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAbrirNL.Name = "BAbrirNL"
        Me.BAbrirNL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.BAbrirNL.Size = New System.Drawing.Size(215, 30)
        Me.BAbrirNL.Text = "&Abrir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(212, 6)
        '
        'BGuardarNL
        '
        Me.BGuardarNL.Image = CType(resources.GetObject("BGuardarNL.Image"), System.Drawing.Image)
        Me.BGuardarNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BGuardarNL.Name = "BGuardarNL"
        Me.BGuardarNL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.BGuardarNL.Size = New System.Drawing.Size(215, 30)
        Me.BGuardarNL.Text = "&Guardar"
        '
        'BGuardarComoNL
        '
        Me.BGuardarComoNL.Name = "BGuardarComoNL"
        Me.BGuardarComoNL.Size = New System.Drawing.Size(215, 30)
        Me.BGuardarComoNL.Text = "Guardar &como ..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(212, 6)
        '
        'BImportarNL
        '
        Me.BImportarNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BImportarAisladoresNL, Me.BImportarConductoresNL, Me.BImportarParametrosNL})
        Me.BImportarNL.Name = "BImportarNL"
        Me.BImportarNL.Size = New System.Drawing.Size(215, 30)
        Me.BImportarNL.Text = "Importar"
        '
        'BImportarAisladoresNL
        '
        Me.BImportarAisladoresNL.Name = "BImportarAisladoresNL"
        Me.BImportarAisladoresNL.Size = New System.Drawing.Size(257, 30)
        Me.BImportarAisladoresNL.Text = "Aisladores"
        '
        'BImportarConductoresNL
        '
        Me.BImportarConductoresNL.Name = "BImportarConductoresNL"
        Me.BImportarConductoresNL.Size = New System.Drawing.Size(257, 30)
        Me.BImportarConductoresNL.Text = "Conductores"
        '
        'BImportarParametrosNL
        '
        Me.BImportarParametrosNL.Name = "BImportarParametrosNL"
        Me.BImportarParametrosNL.Size = New System.Drawing.Size(257, 30)
        Me.BImportarParametrosNL.Text = "Parámetros de cálculo"
        '
        'BExportarNL
        '
        Me.BExportarNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BExportarAisladoresNL, Me.BExportarConductoresNL, Me.BExportarParametrosNL})
        Me.BExportarNL.Name = "BExportarNL"
        Me.BExportarNL.Size = New System.Drawing.Size(215, 30)
        Me.BExportarNL.Text = "Exportar"
        '
        'BExportarAisladoresNL
        '
        Me.BExportarAisladoresNL.Name = "BExportarAisladoresNL"
        Me.BExportarAisladoresNL.Size = New System.Drawing.Size(257, 30)
        Me.BExportarAisladoresNL.Text = "Aisladores"
        '
        'BExportarConductoresNL
        '
        Me.BExportarConductoresNL.Name = "BExportarConductoresNL"
        Me.BExportarConductoresNL.Size = New System.Drawing.Size(257, 30)
        Me.BExportarConductoresNL.Text = "Conductores"
        '
        'BExportarParametrosNL
        '
        Me.BExportarParametrosNL.Name = "BExportarParametrosNL"
        Me.BExportarParametrosNL.Size = New System.Drawing.Size(257, 30)
        Me.BExportarParametrosNL.Text = "Parámetros de cálculo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(212, 6)
        '
        'BImprimirNL
        '
        Me.BImprimirNL.Image = CType(resources.GetObject("BImprimirNL.Image"), System.Drawing.Image)
        Me.BImprimirNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BImprimirNL.Name = "BImprimirNL"
        Me.BImprimirNL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.BImprimirNL.Size = New System.Drawing.Size(215, 30)
        Me.BImprimirNL.Text = "&Imprimir"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(212, 6)
        '
        'BSalirNL
        '
        Me.BSalirNL.Name = "BSalirNL"
        Me.BSalirNL.Size = New System.Drawing.Size(215, 30)
        Me.BSalirNL.Text = "&Salir"
        '
        'BVerNL
        '
        Me.BVerNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BVerHerramientasAppNL, Me.BVerHerramientasPlanosNL, Me.BVerBarraEstadoNL})
        Me.BVerNL.Name = "BVerNL"
        Me.BVerNL.Size = New System.Drawing.Size(49, 29)
        Me.BVerNL.Text = "&Ver"
        '
        'BVerHerramientasAppNL
        '
        Me.BVerHerramientasAppNL.Checked = True
        Me.BVerHerramientasAppNL.CheckOnClick = True
        Me.BVerHerramientasAppNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerHerramientasAppNL.Name = "BVerHerramientasAppNL"
        Me.BVerHerramientasAppNL.Size = New System.Drawing.Size(339, 30)
        Me.BVerHerramientasAppNL.Text = "&Barra de herramientas aplicación"
        '
        'BVerHerramientasPlanosNL
        '
        Me.BVerHerramientasPlanosNL.Checked = True
        Me.BVerHerramientasPlanosNL.CheckOnClick = True
        Me.BVerHerramientasPlanosNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerHerramientasPlanosNL.Name = "BVerHerramientasPlanosNL"
        Me.BVerHerramientasPlanosNL.Size = New System.Drawing.Size(339, 30)
        Me.BVerHerramientasPlanosNL.Text = "&Barra de herramientas planos"
        '
        'BVerBarraEstadoNL
        '
        Me.BVerBarraEstadoNL.Checked = True
        Me.BVerBarraEstadoNL.CheckOnClick = True
        Me.BVerBarraEstadoNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BVerBarraEstadoNL.Name = "BVerBarraEstadoNL"
        Me.BVerBarraEstadoNL.Size = New System.Drawing.Size(339, 30)
        Me.BVerBarraEstadoNL.Text = "&Barra de estado"
        '
        'BIntroducirDatosNL
        '
        Me.BIntroducirDatosNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BDatosEstudioNL, Me.BDatosGeneralesEstudioNL, Me.BSeleccionarAisladoresNL, Me.BSeleccionarCablesNL, Me.BCriteriosDeTraccionNL, Me.ToolStripSeparator1, Me.BImportarPlanosNL, Me.BImportarSIGNL, Me.ToolStripSeparator2, Me.BPuntosTopograficosNL, Me.BCruzamientosNL, Me.ToolStripSeparator3, Me.BListadoVanosNL, Me.BListadoApoyosNL, Me.BListadoCantonesNL})
        Me.BIntroducirDatosNL.Name = "BIntroducirDatosNL"
        Me.BIntroducirDatosNL.Size = New System.Drawing.Size(151, 29)
        Me.BIntroducirDatosNL.Text = "&Introducir datos"
        '
        'BDatosEstudioNL
        '
        Me.BDatosEstudioNL.Name = "BDatosEstudioNL"
        Me.BDatosEstudioNL.Size = New System.Drawing.Size(304, 30)
        Me.BDatosEstudioNL.Text = "Datos del estudio"
        '
        'BDatosGeneralesEstudioNL
        '
        Me.BDatosGeneralesEstudioNL.Name = "BDatosGeneralesEstudioNL"
        Me.BDatosGeneralesEstudioNL.Size = New System.Drawing.Size(304, 30)
        Me.BDatosGeneralesEstudioNL.Text = "Datos generales del estudio"
        '
        'BSeleccionarAisladoresNL
        '
        Me.BSeleccionarAisladoresNL.Name = "BSeleccionarAisladoresNL"
        Me.BSeleccionarAisladoresNL.Size = New System.Drawing.Size(304, 30)
        Me.BSeleccionarAisladoresNL.Text = "Seleccionar aisladores"
        '
        'BSeleccionarCablesNL
        '
        Me.BSeleccionarCablesNL.Name = "BSeleccionarCablesNL"
        Me.BSeleccionarCablesNL.Size = New System.Drawing.Size(304, 30)
        Me.BSeleccionarCablesNL.Text = "Seleccionar cables"
        '
        'BCriteriosDeTraccionNL
        '
        Me.BCriteriosDeTraccionNL.Name = "BCriteriosDeTraccionNL"
        Me.BCriteriosDeTraccionNL.Size = New System.Drawing.Size(304, 30)
        Me.BCriteriosDeTraccionNL.Text = "Criterios de tracción"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(301, 6)
        '
        'BImportarPlanosNL
        '
        Me.BImportarPlanosNL.Name = "BImportarPlanosNL"
        Me.BImportarPlanosNL.Size = New System.Drawing.Size(304, 30)
        Me.BImportarPlanosNL.Text = "Importar planos CAD ..."
        '
        'BImportarSIGNL
        '
        Me.BImportarSIGNL.Name = "BImportarSIGNL"
        Me.BImportarSIGNL.Size = New System.Drawing.Size(304, 30)
        Me.BImportarSIGNL.Text = "Importar SIG ..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(301, 6)
        '
        'BPuntosTopograficosNL
        '
        Me.BPuntosTopograficosNL.Name = "BPuntosTopograficosNL"
        Me.BPuntosTopograficosNL.Size = New System.Drawing.Size(304, 30)
        Me.BPuntosTopograficosNL.Text = "Puntos topográficos"
        '
        'BCruzamientosNL
        '
        Me.BCruzamientosNL.Name = "BCruzamientosNL"
        Me.BCruzamientosNL.Size = New System.Drawing.Size(304, 30)
        Me.BCruzamientosNL.Text = "Cruzamientos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(301, 6)
        '
        'BListadoVanosNL
        '
        Me.BListadoVanosNL.Name = "BListadoVanosNL"
        Me.BListadoVanosNL.Size = New System.Drawing.Size(304, 30)
        Me.BListadoVanosNL.Text = "Listado de vanos"
        '
        'BListadoApoyosNL
        '
        Me.BListadoApoyosNL.Name = "BListadoApoyosNL"
        Me.BListadoApoyosNL.Size = New System.Drawing.Size(304, 30)
        Me.BListadoApoyosNL.Text = "Listado de apoyos"
        '
        'BListadoCantonesNL
        '
        Me.BListadoCantonesNL.Name = "BListadoCantonesNL"
        Me.BListadoCantonesNL.Size = New System.Drawing.Size(304, 30)
        Me.BListadoCantonesNL.Text = "Listado de cantones"
        '
        'BCalculosNL
        '
        Me.BCalculosNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCalcularLineaNL, Me.BElegirApoyosNL, Me.BGenerarPlanosNL})
        Me.BCalculosNL.Name = "BCalculosNL"
        Me.BCalculosNL.Size = New System.Drawing.Size(89, 29)
        Me.BCalculosNL.Text = "Cálculos"
        '
        'BCalcularLineaNL
        '
        Me.BCalcularLineaNL.Name = "BCalcularLineaNL"
        Me.BCalcularLineaNL.Size = New System.Drawing.Size(203, 30)
        Me.BCalcularLineaNL.Text = "Calcular línea"
        '
        'BElegirApoyosNL
        '
        Me.BElegirApoyosNL.Name = "BElegirApoyosNL"
        Me.BElegirApoyosNL.Size = New System.Drawing.Size(203, 30)
        Me.BElegirApoyosNL.Text = "Elegir apoyos"
        '
        'BGenerarPlanosNL
        '
        Me.BGenerarPlanosNL.Name = "BGenerarPlanosNL"
        Me.BGenerarPlanosNL.Size = New System.Drawing.Size(203, 30)
        Me.BGenerarPlanosNL.Text = "Generar planos"
        '
        'BGenerarInformesNL
        '
        Me.BGenerarInformesNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BGenerarInfTodosNL, Me.ToolStripSeparator16, Me.BGenerarInfTablaTendidosNL, Me.BGenerarInfEsfuerzosNL, Me.BGenerarInfTablaLN, Me.BGenerarInfCondCalculoLN, Me.BDistancias, Me.BApoyosSeleccionadosLN, Me.ToolStripSeparator19, Me.BCoordenadasApoyosNL})
        Me.BGenerarInformesNL.Name = "BGenerarInformesNL"
        Me.BGenerarInformesNL.Size = New System.Drawing.Size(160, 29)
        Me.BGenerarInformesNL.Text = "Generar informes"
        '
        'BGenerarInfTodosNL
        '
        Me.BGenerarInfTodosNL.Name = "BGenerarInfTodosNL"
        Me.BGenerarInfTodosNL.Size = New System.Drawing.Size(265, 30)
        Me.BGenerarInfTodosNL.Text = "Todos"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(262, 6)
        '
        'BGenerarInfTablaTendidosNL
        '
        Me.BGenerarInfTablaTendidosNL.Name = "BGenerarInfTablaTendidosNL"
        Me.BGenerarInfTablaTendidosNL.Size = New System.Drawing.Size(265, 30)
        Me.BGenerarInfTablaTendidosNL.Text = "Tabla tendidos"
        '
        'BGenerarInfEsfuerzosNL
        '
        Me.BGenerarInfEsfuerzosNL.Name = "BGenerarInfEsfuerzosNL"
        Me.BGenerarInfEsfuerzosNL.Size = New System.Drawing.Size(265, 30)
        Me.BGenerarInfEsfuerzosNL.Text = "Esfuerzos"
        '
        'BGenerarInfTablaLN
        '
        Me.BGenerarInfTablaLN.Name = "BGenerarInfTablaLN"
        Me.BGenerarInfTablaLN.Size = New System.Drawing.Size(265, 30)
        Me.BGenerarInfTablaLN.Text = "Tabla LN"
        '
        'BGenerarInfCondCalculoLN
        '
        Me.BGenerarInfCondCalculoLN.Name = "BGenerarInfCondCalculoLN"
        Me.BGenerarInfCondCalculoLN.Size = New System.Drawing.Size(265, 30)
        Me.BGenerarInfCondCalculoLN.Text = "Condiciones de cálculo"
        '
        'BDistancias
        '
        Me.BDistancias.Name = "BDistancias"
        Me.BDistancias.Size = New System.Drawing.Size(265, 30)
        Me.BDistancias.Text = "Distancias"
        '
        'BApoyosSeleccionadosLN
        '
        Me.BApoyosSeleccionadosLN.Name = "BApoyosSeleccionadosLN"
        Me.BApoyosSeleccionadosLN.Size = New System.Drawing.Size(265, 30)
        Me.BApoyosSeleccionadosLN.Text = "Apoyos seleccionados"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(262, 6)
        '
        'BCoordenadasApoyosNL
        '
        Me.BCoordenadasApoyosNL.Name = "BCoordenadasApoyosNL"
        Me.BCoordenadasApoyosNL.Size = New System.Drawing.Size(265, 30)
        Me.BCoordenadasApoyosNL.Text = "Coordenadas apoyos"
        '
        'BConfiguracionNL
        '
        Me.BConfiguracionNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BConfigGeneralNL, Me.ToolStripSeparator9, Me.BPlanosSincronizadosNL, Me.ToolStripSeparator11, Me.BConfigAisladoresNL, Me.BConfigCablesNL, Me.ToolStripSeparator13, Me.BConfigParametrosNL, Me.ToolStripSeparator18, Me.BVisualizarCondFlechasCatenariasNL})
        Me.BConfiguracionNL.Name = "BConfiguracionNL"
        Me.BConfiguracionNL.Size = New System.Drawing.Size(135, 29)
        Me.BConfiguracionNL.Text = "Configuración"
        '
        'BConfigGeneralNL
        '
        Me.BConfigGeneralNL.Name = "BConfigGeneralNL"
        Me.BConfigGeneralNL.Size = New System.Drawing.Size(326, 30)
        Me.BConfigGeneralNL.Text = "General . . ."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(323, 6)
        '
        'BPlanosSincronizadosNL
        '
        Me.BPlanosSincronizadosNL.Checked = True
        Me.BPlanosSincronizadosNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BPlanosSincronizadosNL.Name = "BPlanosSincronizadosNL"
        Me.BPlanosSincronizadosNL.Size = New System.Drawing.Size(326, 30)
        Me.BPlanosSincronizadosNL.Text = "Planos sincronizados"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(323, 6)
        '
        'BConfigAisladoresNL
        '
        Me.BConfigAisladoresNL.Name = "BConfigAisladoresNL"
        Me.BConfigAisladoresNL.Size = New System.Drawing.Size(326, 30)
        Me.BConfigAisladoresNL.Text = "Aisladores"
        '
        'BConfigCablesNL
        '
        Me.BConfigCablesNL.Name = "BConfigCablesNL"
        Me.BConfigCablesNL.Size = New System.Drawing.Size(326, 30)
        Me.BConfigCablesNL.Text = "Cables"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(323, 6)
        '
        'BConfigParametrosNL
        '
        Me.BConfigParametrosNL.Name = "BConfigParametrosNL"
        Me.BConfigParametrosNL.Size = New System.Drawing.Size(326, 30)
        Me.BConfigParametrosNL.Text = "Parámetros de cálculo"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(323, 6)
        '
        'BVisualizarCondFlechasCatenariasNL
        '
        Me.BVisualizarCondFlechasCatenariasNL.Name = "BVisualizarCondFlechasCatenariasNL"
        Me.BVisualizarCondFlechasCatenariasNL.Size = New System.Drawing.Size(326, 30)
        Me.BVisualizarCondFlechasCatenariasNL.Text = "Visualización flechas catenarias"
        '
        'BVentanasNL
        '
        Me.BVentanasNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCascadaNL, Me.BMosaicoVerticalNL, Me.BMosaicoHorizontalNL, Me.BCerrarTodoNL})
        Me.BVentanasNL.Name = "BVentanasNL"
        Me.BVentanasNL.Size = New System.Drawing.Size(95, 29)
        Me.BVentanasNL.Text = "&Ventanas"
        '
        'BCascadaNL
        '
        Me.BCascadaNL.Name = "BCascadaNL"
        Me.BCascadaNL.Size = New System.Drawing.Size(235, 30)
        Me.BCascadaNL.Text = "&Cascada"
        '
        'BMosaicoVerticalNL
        '
        Me.BMosaicoVerticalNL.Name = "BMosaicoVerticalNL"
        Me.BMosaicoVerticalNL.Size = New System.Drawing.Size(235, 30)
        Me.BMosaicoVerticalNL.Text = "Mosaico &vertical"
        '
        'BMosaicoHorizontalNL
        '
        Me.BMosaicoHorizontalNL.Name = "BMosaicoHorizontalNL"
        Me.BMosaicoHorizontalNL.Size = New System.Drawing.Size(235, 30)
        Me.BMosaicoHorizontalNL.Text = "Mosaico &horizontal"
        '
        'BCerrarTodoNL
        '
        Me.BCerrarTodoNL.Name = "BCerrarTodoNL"
        Me.BCerrarTodoNL.Size = New System.Drawing.Size(235, 30)
        Me.BCerrarTodoNL.Text = "C&errar todo"
        '
        'BAyudaNL
        '
        Me.BAyudaNL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BAyudaContenidoNL, Me.BAyudaIndiceNL, Me.BAyudaBuscarNL, Me.ToolStripSeparator8, Me.BAyudaAcercaDeNL})
        Me.BAyudaNL.Enabled = False
        Me.BAyudaNL.Name = "BAyudaNL"
        Me.BAyudaNL.Size = New System.Drawing.Size(75, 29)
        Me.BAyudaNL.Text = "Ay&uda"
        '
        'BAyudaContenidoNL
        '
        Me.BAyudaContenidoNL.Name = "BAyudaContenidoNL"
        Me.BAyudaContenidoNL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.BAyudaContenidoNL.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaContenidoNL.Text = "&Contenido"
        '
        'BAyudaIndiceNL
        '
        Me.BAyudaIndiceNL.Image = CType(resources.GetObject("BAyudaIndiceNL.Image"), System.Drawing.Image)
        Me.BAyudaIndiceNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAyudaIndiceNL.Name = "BAyudaIndiceNL"
        Me.BAyudaIndiceNL.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaIndiceNL.Text = "&Índice"
        '
        'BAyudaBuscarNL
        '
        Me.BAyudaBuscarNL.Image = CType(resources.GetObject("BAyudaBuscarNL.Image"), System.Drawing.Image)
        Me.BAyudaBuscarNL.ImageTransparentColor = System.Drawing.Color.Black
        Me.BAyudaBuscarNL.Name = "BAyudaBuscarNL"
        Me.BAyudaBuscarNL.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaBuscarNL.Text = "&Buscar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(234, 6)
        '
        'BAyudaAcercaDeNL
        '
        Me.BAyudaAcercaDeNL.Name = "BAyudaAcercaDeNL"
        Me.BAyudaAcercaDeNL.Size = New System.Drawing.Size(237, 30)
        Me.BAyudaAcercaDeNL.Text = "&Acerca de . . . "
        '
        'MenuApp
        '
        Me.MenuApp.BackColor = System.Drawing.SystemColors.Control
        Me.MenuApp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BArchivo, Me.BVer, Me.BIntroducirDatos, Me.BCalculos, Me.BGenerarInformes, Me.BConfiguracion, Me.BVentanas, Me.BAyuda})
        Me.MenuApp.Location = New System.Drawing.Point(0, 0)
        Me.MenuApp.MdiWindowListItem = Me.BVentanas
        Me.MenuApp.Name = "MenuApp"
        Me.MenuApp.Padding = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.MenuApp.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuApp.Size = New System.Drawing.Size(1010, 35)
        Me.MenuApp.TabIndex = 1
        '
        'BIntroducirDatos
        '
        Me.BIntroducirDatos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BDatosEstudio, Me.BDatosGeneralesEstudio, Me.BSeleccionAislador, Me.BCablesFaseTierra, Me.BSeparador7, Me.BImportarPlanos, Me.BImportarSIG, Me.BSeparador8, Me.BPuntosTopograficos, Me.BCruzamientos, Me.BSeparador12, Me.BListadoVanos, Me.BListadoApoyos, Me.BListadoCantones})
        Me.BIntroducirDatos.Name = "BIntroducirDatos"
        Me.BIntroducirDatos.Size = New System.Drawing.Size(151, 29)
        Me.BIntroducirDatos.Text = "&Introducir datos"
        '
        'BDatosEstudio
        '
        Me.BDatosEstudio.Name = "BDatosEstudio"
        Me.BDatosEstudio.Size = New System.Drawing.Size(304, 30)
        Me.BDatosEstudio.Text = "Datos del estudio"
        '
        'BDatosGeneralesEstudio
        '
        Me.BDatosGeneralesEstudio.Name = "BDatosGeneralesEstudio"
        Me.BDatosGeneralesEstudio.Size = New System.Drawing.Size(304, 30)
        Me.BDatosGeneralesEstudio.Text = "Datos generales del estudio"
        '
        'BSeleccionAislador
        '
        Me.BSeleccionAislador.Name = "BSeleccionAislador"
        Me.BSeleccionAislador.Size = New System.Drawing.Size(304, 30)
        Me.BSeleccionAislador.Text = "Selección aislador"
        '
        'BCablesFaseTierra
        '
        Me.BCablesFaseTierra.Name = "BCablesFaseTierra"
        Me.BCablesFaseTierra.Size = New System.Drawing.Size(304, 30)
        Me.BCablesFaseTierra.Text = "Cables fase / tierra"
        '
        'BSeparador7
        '
        Me.BSeparador7.Name = "BSeparador7"
        Me.BSeparador7.Size = New System.Drawing.Size(301, 6)
        '
        'BImportarPlanos
        '
        Me.BImportarPlanos.Name = "BImportarPlanos"
        Me.BImportarPlanos.Size = New System.Drawing.Size(304, 30)
        Me.BImportarPlanos.Text = "Importar planos CAD ..."
        '
        'BImportarSIG
        '
        Me.BImportarSIG.Name = "BImportarSIG"
        Me.BImportarSIG.Size = New System.Drawing.Size(304, 30)
        Me.BImportarSIG.Text = "Importar SIG ..."
        '
        'BSeparador8
        '
        Me.BSeparador8.Name = "BSeparador8"
        Me.BSeparador8.Size = New System.Drawing.Size(301, 6)
        '
        'BPuntosTopograficos
        '
        Me.BPuntosTopograficos.Name = "BPuntosTopograficos"
        Me.BPuntosTopograficos.Size = New System.Drawing.Size(304, 30)
        Me.BPuntosTopograficos.Text = "Puntos topográficos"
        '
        'BCruzamientos
        '
        Me.BCruzamientos.Name = "BCruzamientos"
        Me.BCruzamientos.Size = New System.Drawing.Size(304, 30)
        Me.BCruzamientos.Text = "Cruzamientos"
        '
        'BSeparador12
        '
        Me.BSeparador12.Name = "BSeparador12"
        Me.BSeparador12.Size = New System.Drawing.Size(301, 6)
        '
        'BListadoVanos
        '
        Me.BListadoVanos.Name = "BListadoVanos"
        Me.BListadoVanos.Size = New System.Drawing.Size(304, 30)
        Me.BListadoVanos.Text = "Listado de vanos"
        '
        'BListadoApoyos
        '
        Me.BListadoApoyos.Name = "BListadoApoyos"
        Me.BListadoApoyos.Size = New System.Drawing.Size(304, 30)
        Me.BListadoApoyos.Text = "Listado de apoyos"
        '
        'BListadoCantones
        '
        Me.BListadoCantones.Name = "BListadoCantones"
        Me.BListadoCantones.Size = New System.Drawing.Size(304, 30)
        Me.BListadoCantones.Text = "Listado de cantones"
        '
        'BCalculos
        '
        Me.BCalculos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BCalcularLinea, Me.BElegirApoyos, Me.BGenerarPlanos})
        Me.BCalculos.Name = "BCalculos"
        Me.BCalculos.Size = New System.Drawing.Size(89, 29)
        Me.BCalculos.Text = "Cálculos"
        '
        'BCalcularLinea
        '
        Me.BCalcularLinea.Name = "BCalcularLinea"
        Me.BCalcularLinea.Size = New System.Drawing.Size(203, 30)
        Me.BCalcularLinea.Text = "Calcular línea"
        '
        'BElegirApoyos
        '
        Me.BElegirApoyos.Name = "BElegirApoyos"
        Me.BElegirApoyos.Size = New System.Drawing.Size(203, 30)
        Me.BElegirApoyos.Text = "Elegir apoyos"
        '
        'BGenerarPlanos
        '
        Me.BGenerarPlanos.Name = "BGenerarPlanos"
        Me.BGenerarPlanos.Size = New System.Drawing.Size(203, 30)
        Me.BGenerarPlanos.Text = "Generar planos"
        '
        'BGenerarInformes
        '
        Me.BGenerarInformes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BGenerarInfTodos, Me.ToolStripSeparator14, Me.BGenerarInfPortada, Me.BGenerarInfCondCalculo, Me.BGenerarInfTablaTendidos, Me.BGenerarInfEsfuerzos, Me.BGenerarInfApoyos, Me.BGenerarInfApoyosEspeciales, Me.BGenerarInfApoyosSel, Me.ToolStripSeparator15, Me.BCoordenadasApoyos})
        Me.BGenerarInformes.Name = "BGenerarInformes"
        Me.BGenerarInformes.Size = New System.Drawing.Size(160, 29)
        Me.BGenerarInformes.Text = "Generar informes"
        '
        'BGenerarInfTodos
        '
        Me.BGenerarInfTodos.Name = "BGenerarInfTodos"
        Me.BGenerarInfTodos.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfTodos.Text = "Todos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(258, 6)
        '
        'BGenerarInfPortada
        '
        Me.BGenerarInfPortada.Name = "BGenerarInfPortada"
        Me.BGenerarInfPortada.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfPortada.Text = "Portada"
        '
        'BGenerarInfCondCalculo
        '
        Me.BGenerarInfCondCalculo.Name = "BGenerarInfCondCalculo"
        Me.BGenerarInfCondCalculo.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfCondCalculo.Text = "Condiciones cálculo"
        '
        'BGenerarInfTablaTendidos
        '
        Me.BGenerarInfTablaTendidos.Name = "BGenerarInfTablaTendidos"
        Me.BGenerarInfTablaTendidos.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfTablaTendidos.Text = "Tabla tendidos"
        '
        'BGenerarInfEsfuerzos
        '
        Me.BGenerarInfEsfuerzos.Name = "BGenerarInfEsfuerzos"
        Me.BGenerarInfEsfuerzos.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfEsfuerzos.Text = "Esfuerzos"
        '
        'BGenerarInfApoyos
        '
        Me.BGenerarInfApoyos.Name = "BGenerarInfApoyos"
        Me.BGenerarInfApoyos.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfApoyos.Text = "Apoyos"
        '
        'BGenerarInfApoyosEspeciales
        '
        Me.BGenerarInfApoyosEspeciales.Name = "BGenerarInfApoyosEspeciales"
        Me.BGenerarInfApoyosEspeciales.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfApoyosEspeciales.Text = "Apoyos especiales"
        '
        'BGenerarInfApoyosSel
        '
        Me.BGenerarInfApoyosSel.Name = "BGenerarInfApoyosSel"
        Me.BGenerarInfApoyosSel.Size = New System.Drawing.Size(261, 30)
        Me.BGenerarInfApoyosSel.Text = "Apoyos seleccionados"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(258, 6)
        '
        'BCoordenadasApoyos
        '
        Me.BCoordenadasApoyos.Name = "BCoordenadasApoyos"
        Me.BCoordenadasApoyos.Size = New System.Drawing.Size(261, 30)
        Me.BCoordenadasApoyos.Text = "Coordenadas apoyos"
        '
        'BConfiguracion
        '
        Me.BConfiguracion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BConfigGeneral, Me.ToolStripSeparator12, Me.BPlanosSincronizados, Me.BSeparador9, Me.BConfigAisladores, Me.BConfigConductores, Me.ToolStripSeparator10, Me.BConfigParametros, Me.ToolStripSeparator17, Me.BVisualizaconFlechasCatenarias})
        Me.BConfiguracion.Name = "BConfiguracion"
        Me.BConfiguracion.Size = New System.Drawing.Size(135, 29)
        Me.BConfiguracion.Text = "&Configuración"
        '
        'BConfigGeneral
        '
        Me.BConfigGeneral.Name = "BConfigGeneral"
        Me.BConfigGeneral.Size = New System.Drawing.Size(326, 30)
        Me.BConfigGeneral.Text = "General . . ."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(323, 6)
        '
        'BPlanosSincronizados
        '
        Me.BPlanosSincronizados.Checked = True
        Me.BPlanosSincronizados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BPlanosSincronizados.Name = "BPlanosSincronizados"
        Me.BPlanosSincronizados.Size = New System.Drawing.Size(326, 30)
        Me.BPlanosSincronizados.Text = "Planos sincronizados"
        '
        'BSeparador9
        '
        Me.BSeparador9.Name = "BSeparador9"
        Me.BSeparador9.Size = New System.Drawing.Size(323, 6)
        '
        'BConfigAisladores
        '
        Me.BConfigAisladores.Name = "BConfigAisladores"
        Me.BConfigAisladores.Size = New System.Drawing.Size(326, 30)
        Me.BConfigAisladores.Text = "Aisladores"
        '
        'BConfigConductores
        '
        Me.BConfigConductores.Name = "BConfigConductores"
        Me.BConfigConductores.Size = New System.Drawing.Size(326, 30)
        Me.BConfigConductores.Text = "Conductores"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(323, 6)
        '
        'BConfigParametros
        '
        Me.BConfigParametros.Name = "BConfigParametros"
        Me.BConfigParametros.Size = New System.Drawing.Size(326, 30)
        Me.BConfigParametros.Text = "Parámetros de cálculo"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(323, 6)
        '
        'BVisualizaconFlechasCatenarias
        '
        Me.BVisualizaconFlechasCatenarias.Name = "BVisualizaconFlechasCatenarias"
        Me.BVisualizaconFlechasCatenarias.Size = New System.Drawing.Size(326, 30)
        Me.BVisualizaconFlechasCatenarias.Text = "Visualización flechas catenarias"
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(233, 125)
        '
        'BarraEstado
        '
        Me.BarraEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextoBarraEstado, Me.TextoProgresoBarraEstado, Me.BarraProgreso})
        Me.BarraEstado.Location = New System.Drawing.Point(0, 680)
        Me.BarraEstado.Name = "BarraEstado"
        Me.BarraEstado.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.BarraEstado.Size = New System.Drawing.Size(1010, 22)
        Me.BarraEstado.TabIndex = 2
        '
        'TextoBarraEstado
        '
        Me.TextoBarraEstado.Name = "TextoBarraEstado"
        Me.TextoBarraEstado.Size = New System.Drawing.Size(987, 17)
        Me.TextoBarraEstado.Spring = True
        Me.TextoBarraEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextoProgresoBarraEstado
        '
        Me.TextoProgresoBarraEstado.Name = "TextoProgresoBarraEstado"
        Me.TextoProgresoBarraEstado.Size = New System.Drawing.Size(351, 17)
        Me.TextoProgresoBarraEstado.Spring = True
        Me.TextoProgresoBarraEstado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TextoProgresoBarraEstado.Visible = False
        '
        'BarraProgreso
        '
        Me.BarraProgreso.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BarraProgreso.AutoSize = False
        Me.BarraProgreso.Name = "BarraProgreso"
        Me.BarraProgreso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BarraProgreso.Size = New System.Drawing.Size(282, 16)
        Me.BarraProgreso.Step = 0
        Me.BarraProgreso.Visible = False
        '
        'BBarraHNuevo
        '
        Me.BBarraHNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBarraHNuevo.Image = CType(resources.GetObject("BBarraHNuevo.Image"), System.Drawing.Image)
        Me.BBarraHNuevo.ImageTransparentColor = System.Drawing.Color.Black
        Me.BBarraHNuevo.Name = "BBarraHNuevo"
        Me.BBarraHNuevo.Size = New System.Drawing.Size(23, 20)
        Me.BBarraHNuevo.Text = "Nuevo"
        '
        'BBarraHAbrir
        '
        Me.BBarraHAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBarraHAbrir.Image = CType(resources.GetObject("BBarraHAbrir.Image"), System.Drawing.Image)
        Me.BBarraHAbrir.ImageTransparentColor = System.Drawing.Color.Black
        Me.BBarraHAbrir.Name = "BBarraHAbrir"
        Me.BBarraHAbrir.Size = New System.Drawing.Size(23, 20)
        Me.BBarraHAbrir.Text = "Abrir"
        '
        'BBarraHGuardar
        '
        Me.BBarraHGuardar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBarraHGuardar.Image = CType(resources.GetObject("BBarraHGuardar.Image"), System.Drawing.Image)
        Me.BBarraHGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BBarraHGuardar.ImageTransparentColor = System.Drawing.Color.Black
        Me.BBarraHGuardar.Name = "BBarraHGuardar"
        Me.BBarraHGuardar.Size = New System.Drawing.Size(23, 20)
        Me.BBarraHGuardar.Text = "Guardar"
        '
        'BBarraVSeparador1
        '
        Me.BBarraVSeparador1.Name = "BBarraVSeparador1"
        Me.BBarraVSeparador1.Size = New System.Drawing.Size(6, 23)
        '
        'BBarraHImprimir
        '
        Me.BBarraHImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBarraHImprimir.Image = CType(resources.GetObject("BBarraHImprimir.Image"), System.Drawing.Image)
        Me.BBarraHImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BBarraHImprimir.ImageTransparentColor = System.Drawing.Color.Black
        Me.BBarraHImprimir.Name = "BBarraHImprimir"
        Me.BBarraHImprimir.Size = New System.Drawing.Size(23, 20)
        Me.BBarraHImprimir.Text = "Imprimir"
        '
        'BBarraVSeparador2
        '
        Me.BBarraVSeparador2.Name = "BBarraVSeparador2"
        Me.BBarraVSeparador2.Size = New System.Drawing.Size(6, 23)
        '
        'BBarraHAyuda
        '
        Me.BBarraHAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBarraHAyuda.Enabled = False
        Me.BBarraHAyuda.Image = CType(resources.GetObject("BBarraHAyuda.Image"), System.Drawing.Image)
        Me.BBarraHAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BBarraHAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.BBarraHAyuda.Name = "BBarraHAyuda"
        Me.BBarraHAyuda.Size = New System.Drawing.Size(23, 20)
        Me.BBarraHAyuda.Text = "Ayuda"
        '
        'BBarraVSeparador3
        '
        Me.BBarraVSeparador3.Name = "BBarraVSeparador3"
        Me.BBarraVSeparador3.Size = New System.Drawing.Size(6, 23)
        '
        'BarraHerramientasApp
        '
        Me.BarraHerramientasApp.AllowDrop = True
        Me.BarraHerramientasApp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BBarraHNuevo, Me.BBarraHAbrir, Me.BBarraHGuardar, Me.BBarraVSeparador1, Me.BBarraHImprimir, Me.BBarraVSeparador2, Me.BBarraHAyuda, Me.BBarraVSeparador3})
        Me.BarraHerramientasApp.Location = New System.Drawing.Point(0, 70)
        Me.BarraHerramientasApp.Name = "BarraHerramientasApp"
        Me.BarraHerramientasApp.Padding = New System.Windows.Forms.Padding(3, 2, 2, 2)
        Me.BarraHerramientasApp.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.BarraHerramientasApp.Size = New System.Drawing.Size(1010, 27)
        Me.BarraHerramientasApp.TabIndex = 1
        '
        'ConductoresTableAdapter
        '
        Me.ConductoresTableAdapter.ClearBeforeFill = True
        '
        'AisladoresTableAdapter
        '
        Me.AisladoresTableAdapter.ClearBeforeFill = True
        '
        'Conductores_NLTableAdapter
        '
        Me.Conductores_NLTableAdapter.ClearBeforeFill = True
        '
        'FControladorMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1010, 702)
        Me.Controls.Add(Me.BarraHerramientasApp)
        Me.Controls.Add(Me.BarraEstado)
        Me.Controls.Add(Me.MenuApp_NL)
        Me.Controls.Add(Me.MenuApp)
        Me.DoubleBuffered = True
        Me.Enabled = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(200, 200)
        Me.MainMenuStrip = Me.MenuApp
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(895, 731)
        Me.Name = "FControladorMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuApp_NL.ResumeLayout(False)
        Me.MenuApp_NL.PerformLayout()
        Me.MenuApp.ResumeLayout(False)
        Me.MenuApp.PerformLayout()
        Me.BarraEstado.ResumeLayout(False)
        Me.BarraEstado.PerformLayout()
        Me.BarraHerramientasApp.ResumeLayout(False)
        Me.BarraHerramientasApp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
