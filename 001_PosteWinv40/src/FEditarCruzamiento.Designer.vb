<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.LDistMinHor = New System.Windows.Forms.Label()
        Me.LDistMinVert = New System.Windows.Forms.Label()
        Me.LAnchuraCarretera = New System.Windows.Forms.Label()
        Me.LDenominacion = New System.Windows.Forms.Label()
        Me.LTipoCruzamiento = New System.Windows.Forms.Label()
        Me.TBAnchuraCarretera = New System.Windows.Forms.TextBox()
        Me.TBDenominacion = New System.Windows.Forms.TextBox()
        Me.TBdistMinVert = New System.Windows.Forms.TextBox()
        Me.TBDistMinHor = New System.Windows.Forms.TextBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.CBAnchuraCarretera = New System.Windows.Forms.CheckBox()
        Me.CBTiposCruzamiento = New System.Windows.Forms.ComboBox()
        Me.TBDistOrigen = New System.Windows.Forms.TextBox()
        Me.LDistanciaPuntoOrigen = New System.Windows.Forms.Label()
        Me.PanelContenidoDer = New System.Windows.Forms.Panel()
        Me.NavegadorBorder1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.LNumeroNodosBorder1 = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimeroBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.BRetrocederBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrANodoBorder1 = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAvanzarBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAgregarNodoBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DSBorder1 = New System.Data.DataSet()
        Me.TablaNodos1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.BSNodos1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVBorder2 = New System.Windows.Forms.DataGridView()
        Me.DGVBorder1 = New System.Windows.Forms.DataGridView()
        Me.BEliminarNodoBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.BInsertarNodoBorder1 = New System.Windows.Forms.ToolStripButton()
        Me.DSBorder2 = New System.Data.DataSet()
        Me.TablaNodos2 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.BSNodos2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.NavegadorBorder2 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.LNumeroNodosBorder2 = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimeroBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.BRetrocederBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrANodoBorder2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAvanzarBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarNodoBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.BAgregarNodoBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BEliminarNodoBorder2 = New System.Windows.Forms.ToolStripButton()
        Me.BSeleccionarPolilinea1 = New System.Windows.Forms.Button()
        Me.BSeleccionarPolilinea2 = New System.Windows.Forms.Button()
        Me.BLineas = New System.Windows.Forms.Button()
        Me.BCirculoIzq = New System.Windows.Forms.Button()
        Me.BCirculoDer = New System.Windows.Forms.Button()
        Me.ControlErrores = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.XDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RBLinea = New System.Windows.Forms.RadioButton()
        Me.RBCirculoDer = New System.Windows.Forms.RadioButton()
        Me.RBCirculoIzq = New System.Windows.Forms.RadioButton()
        Me.LSeleccionar = New System.Windows.Forms.Label()
        Me.RBSeleccionar = New System.Windows.Forms.RadioButton()
        Me.LManual = New System.Windows.Forms.Label()
        Me.RBManual = New System.Windows.Forms.RadioButton()
        Me.GBModo = New System.Windows.Forms.GroupBox()
        Me.PanelCamposComunes = New System.Windows.Forms.Panel()
        Me.PanelCarretera = New System.Windows.Forms.Panel()
        Me.PanelFerroNoElectrificado = New System.Windows.Forms.Panel()
        Me.LAnchuraFerroNOElectificado = New System.Windows.Forms.Label()
        Me.TBAnchuraFerroNOElectrificado = New System.Windows.Forms.TextBox()
        Me.CBAnchuraFerroNOElectrificado = New System.Windows.Forms.CheckBox()
        Me.PanelEdificio = New System.Windows.Forms.Panel()
        Me.CBEsCubiertaAccesibleEdificio = New System.Windows.Forms.CheckBox()
        Me.LAnchuraEdificio = New System.Windows.Forms.Label()
        Me.TBAnchuraEdificioEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAlturaMaximaBajoLineaEdificio = New System.Windows.Forms.Label()
        Me.TBAlturaMaximaBajoLineaEdificio = New System.Windows.Forms.TextBox()
        Me.PanelRio = New System.Windows.Forms.Panel()
        Me.LAnchuraRio = New System.Windows.Forms.Label()
        Me.TBAnchuraRio = New System.Windows.Forms.TextBox()
        Me.CBAnchuraRio = New System.Windows.Forms.CheckBox()
        Me.PanelDistanciasMinimas = New System.Windows.Forms.Panel()
        Me.PanelCanada = New System.Windows.Forms.Panel()
        Me.LAnchuraCanada = New System.Windows.Forms.Label()
        Me.TBAnchuraCanada = New System.Windows.Forms.TextBox()
        Me.CBAnchuraCanada = New System.Windows.Forms.CheckBox()
        Me.LDGVBorder2 = New System.Windows.Forms.Label()
        Me.LDGVBorder1 = New System.Windows.Forms.Label()
        Me.PanelFerroElectrificado = New System.Windows.Forms.Panel()
        Me.LAnchuraFerroElectrificado = New System.Windows.Forms.Label()
        Me.TBAnchuraFerroElectrificado = New System.Windows.Forms.TextBox()
        Me.CBAnchuraFerroElectrificado = New System.Windows.Forms.CheckBox()
        Me.LAlturaMaxFerroElectrificado = New System.Windows.Forms.Label()
        Me.TBAlturaMaxFerroElectrificado = New System.Windows.Forms.TextBox()
        Me.PanelLinTelecomunicacion = New System.Windows.Forms.Panel()
        Me.LAlturaMaxLinTelecomunicacion = New System.Windows.Forms.Label()
        Me.TBAlturaMaxLinTelecomunicacion = New System.Windows.Forms.TextBox()
        Me.LAlturaMinLinTelecomunicacion = New System.Windows.Forms.Label()
        Me.TBAlturaMinLinTelecomunicacion = New System.Windows.Forms.TextBox()
        Me.PanelTelefericos = New System.Windows.Forms.Panel()
        Me.LAlturaMaxTeleferico = New System.Windows.Forms.Label()
        Me.TBAlturaMaxTeleferico = New System.Windows.Forms.TextBox()
        Me.LAlturaMinTeleferico = New System.Windows.Forms.Label()
        Me.TBAlturaMinTeleferico = New System.Windows.Forms.TextBox()
        Me.PanelContenidoDerCruzGen = New System.Windows.Forms.Panel()
        Me.TBPrimerPuntoCruzGen = New System.Windows.Forms.TextBox()
        Me.TBSegundoPuntoCruzGen = New System.Windows.Forms.TextBox()
        Me.BSegundoPuntoCruzGen = New System.Windows.Forms.Button()
        Me.BPrimerPuntoCruzGen = New System.Windows.Forms.Button()
        Me.PBImagenCruzamiento = New System.Windows.Forms.PictureBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelCruzGenerico = New System.Windows.Forms.Panel()
        Me.LAnchuraCruzGen = New System.Windows.Forms.Label()
        Me.TBAnchuraEnTrazadoCruzGen = New System.Windows.Forms.TextBox()
        Me.PanelLinElectricas = New System.Windows.Forms.Panel()
        Me.TBDistMinVertHiloTierraLinElecMayLinElect = New System.Windows.Forms.TextBox()
        Me.LDistMinVertHiloTierraLinElect = New System.Windows.Forms.Label()
        Me.TBSeparacionEjeCableTierraLinElect = New System.Windows.Forms.TextBox()
        Me.DUDNumeroCablesTierraLinElect = New System.Windows.Forms.DomainUpDown()
        Me.LSeparacionEjeCableTierraLinElect = New System.Windows.Forms.Label()
        Me.LNumeroCablesTierraLinElect = New System.Windows.Forms.Label()
        Me.LTipoCableLineaExistenteLinElect = New System.Windows.Forms.Label()
        Me.CBTipoCableLineaExistenteLinElect = New System.Windows.Forms.ComboBox()
        Me.TBAlturaMaximaExistenteLinElect = New System.Windows.Forms.TextBox()
        Me.LAlturaMinimaExistenteLinElect = New System.Windows.Forms.Label()
        Me.LAlturaMaximaExistenteLinElect = New System.Windows.Forms.Label()
        Me.TBMaximaSepconductorEjeApoyoLinElect = New System.Windows.Forms.TextBox()
        Me.LMaxSepCondEjeApoyoLinElect = New System.Windows.Forms.Label()
        Me.TBAlturaMinimaExistLinElect = New System.Windows.Forms.TextBox()
        Me.TBAnchuraCarreteraEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAnchuraCruzamientoEnTrazado = New System.Windows.Forms.Label()
        Me.TBAnchuraRioEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAnchuraRioEnTrazado = New System.Windows.Forms.Label()
        Me.TBAnchuraFerroElectrificadoEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAnchuraFerroElectrificadoEnTrazado = New System.Windows.Forms.Label()
        Me.TBAnchuraCanadaEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAnchuraCanadaEnTrazado = New System.Windows.Forms.Label()
        Me.TBAnchuraFerroNOElectrificadoEnTrazado = New System.Windows.Forms.TextBox()
        Me.LAnchuraFerroNOElectrificadoEnTrazado = New System.Windows.Forms.Label()
        Me.BCopiarDeOtro = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenidoDer.SuspendLayout()
        Me.NavegadorBorder1.SuspendLayout()
        Me.NavegadorBorder2.SuspendLayout()
        Me.GBModo.SuspendLayout()
        Me.PanelCamposComunes.SuspendLayout()
        Me.PanelCarretera.SuspendLayout()
        Me.PanelFerroNoElectrificado.SuspendLayout()
        Me.PanelEdificio.SuspendLayout()
        Me.PanelRio.SuspendLayout()
        Me.PanelDistanciasMinimas.SuspendLayout()
        Me.PanelCanada.SuspendLayout()
        Me.PanelFerroElectrificado.SuspendLayout()
        Me.PanelLinTelecomunicacion.SuspendLayout()
        Me.PanelTelefericos.SuspendLayout()
        Me.PanelContenidoDerCruzGen.SuspendLayout()
        Me.PanelCruzGenerico.SuspendLayout()
        Me.PanelLinElectricas.SuspendLayout()
        CType(Me.DSBorder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaNodos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSNodos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBorder2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBorder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSBorder2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaNodos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSNodos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBImagenCruzamiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.BAceptar.Location = New System.Drawing.Point(600, 12)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(95, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BCancelar.Location = New System.Drawing.Point(705, 12)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(95, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.AddRange(New System.Windows.Forms.Control() {Me.BAceptar, Me.BCancelar})
        Me.PanelBotones.Location = New System.Drawing.Point(0, 590)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(820, 50)
        Me.PanelBotones.TabIndex = 2
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LDenominacion.AutoSize = True
        Me.LDenominacion.Location = New System.Drawing.Point(10, 12)
        Me.LDenominacion.Name = "LDenominacion"
        Me.LDenominacion.Text = "Denominación"
        Me.TBDenominacion.Location = New System.Drawing.Point(160, 9)
        Me.TBDenominacion.Name = "TBDenominacion"
        Me.TBDenominacion.Size = New System.Drawing.Size(230, 20)
        Me.TBDenominacion.TabIndex = 3
        Me.LTipoCruzamiento.AutoSize = True
        Me.LTipoCruzamiento.Location = New System.Drawing.Point(10, 40)
        Me.LTipoCruzamiento.Name = "LTipoCruzamiento"
        Me.LTipoCruzamiento.Text = "Tipo de cruzamiento"
        Me.CBTiposCruzamiento.Location = New System.Drawing.Point(160, 37)
        Me.CBTiposCruzamiento.Name = "CBTiposCruzamiento"
        Me.CBTiposCruzamiento.Size = New System.Drawing.Size(230, 20)
        Me.CBTiposCruzamiento.TabIndex = 4
        Me.CBTiposCruzamiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LDistanciaPuntoOrigen.AutoSize = True
        Me.LDistanciaPuntoOrigen.Location = New System.Drawing.Point(10, 68)
        Me.LDistanciaPuntoOrigen.Name = "LDistanciaPuntoOrigen"
        Me.LDistanciaPuntoOrigen.Text = "Distancia al origen (m)"
        Me.TBDistOrigen.Location = New System.Drawing.Point(160, 65)
        Me.TBDistOrigen.Name = "TBDistOrigen"
        Me.TBDistOrigen.Size = New System.Drawing.Size(80, 20)
        Me.TBDistOrigen.TabIndex = 5
        Me.TBDistOrigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BCopiarDeOtro.Location = New System.Drawing.Point(260, 63)
        Me.BCopiarDeOtro.Name = "BCopiarDeOtro"
        Me.BCopiarDeOtro.Size = New System.Drawing.Size(130, 25)
        Me.BCopiarDeOtro.TabIndex = 6
        Me.BCopiarDeOtro.Text = "Copiar de otro"
        Me.RBManual.AutoSize = True
        Me.RBManual.Location = New System.Drawing.Point(10, 20)
        Me.RBManual.Name = "RBManual"
        Me.RBManual.TabIndex = 7
        Me.RBManual.Text = "Manual"
        Me.LManual.AutoSize = True
        Me.LManual.Location = New System.Drawing.Point(130, 21)
        Me.LManual.Name = "LManual"
        Me.LManual.Text = "(coordenadas)"
        Me.RBSeleccionar.AutoSize = True
        Me.RBSeleccionar.Location = New System.Drawing.Point(10, 45)
        Me.RBSeleccionar.Name = "RBSeleccionar"
        Me.RBSeleccionar.TabIndex = 8
        Me.RBSeleccionar.Text = "Seleccionar"
        Me.LSeleccionar.AutoSize = True
        Me.LSeleccionar.Location = New System.Drawing.Point(130, 46)
        Me.LSeleccionar.Name = "LSeleccionar"
        Me.LSeleccionar.Text = "(en planta)"
        Me.RBLinea.AutoSize = True
        Me.RBLinea.Location = New System.Drawing.Point(10, 70)
        Me.RBLinea.Name = "RBLinea"
        Me.RBLinea.TabIndex = 9
        Me.RBLinea.Text = "Línea"
        Me.BLineas.Location = New System.Drawing.Point(150, 66)
        Me.BLineas.Name = "BLineas"
        Me.BLineas.Size = New System.Drawing.Size(100, 23)
        Me.BLineas.TabIndex = 10
        Me.BLineas.Text = "Ángulo..."
        Me.RBCirculoIzq.AutoSize = True
        Me.RBCirculoIzq.Location = New System.Drawing.Point(10, 95)
        Me.RBCirculoIzq.Name = "RBCirculoIzq"
        Me.RBCirculoIzq.TabIndex = 11
        Me.RBCirculoIzq.Text = "Círculo izquierdo"
        Me.BCirculoIzq.Location = New System.Drawing.Point(150, 91)
        Me.BCirculoIzq.Name = "BCirculoIzq"
        Me.BCirculoIzq.Size = New System.Drawing.Size(100, 23)
        Me.BCirculoIzq.TabIndex = 12
        Me.BCirculoIzq.Text = "Círculo izq."
        Me.RBCirculoDer.AutoSize = True
        Me.RBCirculoDer.Location = New System.Drawing.Point(10, 120)
        Me.RBCirculoDer.Name = "RBCirculoDer"
        Me.RBCirculoDer.TabIndex = 13
        Me.RBCirculoDer.Text = "Círculo derecho"
        Me.BCirculoDer.Location = New System.Drawing.Point(150, 116)
        Me.BCirculoDer.Name = "BCirculoDer"
        Me.BCirculoDer.Size = New System.Drawing.Size(100, 23)
        Me.BCirculoDer.TabIndex = 14
        Me.BCirculoDer.Text = "Círculo der."
        '
        'GBModo
        '
        Me.GBModo.Controls.AddRange(New System.Windows.Forms.Control() {Me.RBManual, Me.LManual, Me.RBSeleccionar, Me.LSeleccionar, Me.RBLinea, Me.BLineas, Me.RBCirculoIzq, Me.BCirculoIzq, Me.RBCirculoDer, Me.BCirculoDer})
        Me.GBModo.Location = New System.Drawing.Point(10, 95)
        Me.GBModo.Name = "GBModo"
        Me.GBModo.Size = New System.Drawing.Size(260, 148)
        Me.GBModo.TabIndex = 15
        Me.GBModo.TabStop = False
        Me.GBModo.Text = "Modo"
        Me.PBImagenCruzamiento.Location = New System.Drawing.Point(280, 100)
        Me.PBImagenCruzamiento.Name = "PBImagenCruzamiento"
        Me.PBImagenCruzamiento.Size = New System.Drawing.Size(110, 140)
        Me.PBImagenCruzamiento.TabIndex = 16
        Me.PBImagenCruzamiento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBImagenCruzamiento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBImagenCruzamiento.TabStop = False
        '
        'PanelCamposComunes
        '
        Me.PanelCamposComunes.Controls.AddRange(New System.Windows.Forms.Control() {Me.LDenominacion, Me.TBDenominacion, Me.LTipoCruzamiento, Me.CBTiposCruzamiento, Me.LDistanciaPuntoOrigen, Me.TBDistOrigen, Me.BCopiarDeOtro, Me.GBModo, Me.PBImagenCruzamiento})
        Me.PanelCamposComunes.Location = New System.Drawing.Point(0, 0)
        Me.PanelCamposComunes.Name = "PanelCamposComunes"
        Me.PanelCamposComunes.Size = New System.Drawing.Size(400, 250)
        Me.PanelCamposComunes.TabIndex = 17
        Me.LTipoCableLineaExistenteLinElect.AutoSize = True
        Me.LTipoCableLineaExistenteLinElect.Location = New System.Drawing.Point(10, 11)
        Me.LTipoCableLineaExistenteLinElect.Name = "LTipoCableLineaExistenteLinElect"
        Me.LTipoCableLineaExistenteLinElect.Text = "Tipo de cable más alto"
        Me.CBTipoCableLineaExistenteLinElect.Location = New System.Drawing.Point(270, 8)
        Me.CBTipoCableLineaExistenteLinElect.Name = "CBTipoCableLineaExistenteLinElect"
        Me.CBTipoCableLineaExistenteLinElect.Size = New System.Drawing.Size(110, 20)
        Me.CBTipoCableLineaExistenteLinElect.TabIndex = 18
        Me.LMaxSepCondEjeApoyoLinElect.AutoSize = True
        Me.LMaxSepCondEjeApoyoLinElect.Location = New System.Drawing.Point(10, 37)
        Me.LMaxSepCondEjeApoyoLinElect.Name = "LMaxSepCondEjeApoyoLinElect"
        Me.LMaxSepCondEjeApoyoLinElect.Text = "Máx. separación conductor-eje (m)"
        Me.TBMaximaSepconductorEjeApoyoLinElect.Location = New System.Drawing.Point(270, 34)
        Me.TBMaximaSepconductorEjeApoyoLinElect.Name = "TBMaximaSepconductorEjeApoyoLinElect"
        Me.TBMaximaSepconductorEjeApoyoLinElect.Size = New System.Drawing.Size(110, 20)
        Me.TBMaximaSepconductorEjeApoyoLinElect.TabIndex = 19
        Me.TBMaximaSepconductorEjeApoyoLinElect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMinimaExistenteLinElect.AutoSize = True
        Me.LAlturaMinimaExistenteLinElect.Location = New System.Drawing.Point(10, 63)
        Me.LAlturaMinimaExistenteLinElect.Name = "LAlturaMinimaExistenteLinElect"
        Me.LAlturaMinimaExistenteLinElect.Text = "Altura mínima (m)"
        Me.TBAlturaMinimaExistLinElect.Location = New System.Drawing.Point(270, 60)
        Me.TBAlturaMinimaExistLinElect.Name = "TBAlturaMinimaExistLinElect"
        Me.TBAlturaMinimaExistLinElect.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMinimaExistLinElect.TabIndex = 20
        Me.TBAlturaMinimaExistLinElect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMaximaExistenteLinElect.AutoSize = True
        Me.LAlturaMaximaExistenteLinElect.Location = New System.Drawing.Point(10, 89)
        Me.LAlturaMaximaExistenteLinElect.Name = "LAlturaMaximaExistenteLinElect"
        Me.LAlturaMaximaExistenteLinElect.Text = "Altura máxima (m)"
        Me.TBAlturaMaximaExistenteLinElect.Location = New System.Drawing.Point(270, 86)
        Me.TBAlturaMaximaExistenteLinElect.Name = "TBAlturaMaximaExistenteLinElect"
        Me.TBAlturaMaximaExistenteLinElect.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMaximaExistenteLinElect.TabIndex = 21
        Me.TBAlturaMaximaExistenteLinElect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LNumeroCablesTierraLinElect.AutoSize = True
        Me.LNumeroCablesTierraLinElect.Location = New System.Drawing.Point(10, 115)
        Me.LNumeroCablesTierraLinElect.Name = "LNumeroCablesTierraLinElect"
        Me.LNumeroCablesTierraLinElect.Text = "Número de cables de tierra"
        Me.DUDNumeroCablesTierraLinElect.Location = New System.Drawing.Point(270, 112)
        Me.DUDNumeroCablesTierraLinElect.Name = "DUDNumeroCablesTierraLinElect"
        Me.DUDNumeroCablesTierraLinElect.Size = New System.Drawing.Size(110, 20)
        Me.DUDNumeroCablesTierraLinElect.TabIndex = 22
        Me.LSeparacionEjeCableTierraLinElect.AutoSize = True
        Me.LSeparacionEjeCableTierraLinElect.Location = New System.Drawing.Point(10, 141)
        Me.LSeparacionEjeCableTierraLinElect.Name = "LSeparacionEjeCableTierraLinElect"
        Me.LSeparacionEjeCableTierraLinElect.Text = "Separación eje cable de tierra (m)"
        Me.TBSeparacionEjeCableTierraLinElect.Location = New System.Drawing.Point(270, 138)
        Me.TBSeparacionEjeCableTierraLinElect.Name = "TBSeparacionEjeCableTierraLinElect"
        Me.TBSeparacionEjeCableTierraLinElect.Size = New System.Drawing.Size(110, 20)
        Me.TBSeparacionEjeCableTierraLinElect.TabIndex = 23
        Me.TBSeparacionEjeCableTierraLinElect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LDistMinVertHiloTierraLinElect.AutoSize = True
        Me.LDistMinVertHiloTierraLinElect.Location = New System.Drawing.Point(10, 167)
        Me.LDistMinVertHiloTierraLinElect.Name = "LDistMinVertHiloTierraLinElect"
        Me.LDistMinVertHiloTierraLinElect.Text = "Dist. mín. vertical hilo tierra (m)"
        Me.TBDistMinVertHiloTierraLinElecMayLinElect.Location = New System.Drawing.Point(270, 164)
        Me.TBDistMinVertHiloTierraLinElecMayLinElect.Name = "TBDistMinVertHiloTierraLinElecMayLinElect"
        Me.TBDistMinVertHiloTierraLinElecMayLinElect.Size = New System.Drawing.Size(110, 20)
        Me.TBDistMinVertHiloTierraLinElecMayLinElect.TabIndex = 24
        Me.TBDistMinVertHiloTierraLinElecMayLinElect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelLinElectricas
        '
        Me.PanelLinElectricas.Controls.AddRange(New System.Windows.Forms.Control() {Me.LTipoCableLineaExistenteLinElect, Me.CBTipoCableLineaExistenteLinElect, Me.LMaxSepCondEjeApoyoLinElect, Me.TBMaximaSepconductorEjeApoyoLinElect, Me.LAlturaMinimaExistenteLinElect, Me.TBAlturaMinimaExistLinElect, Me.LAlturaMaximaExistenteLinElect, Me.TBAlturaMaximaExistenteLinElect, Me.LNumeroCablesTierraLinElect, Me.DUDNumeroCablesTierraLinElect, Me.LSeparacionEjeCableTierraLinElect, Me.TBSeparacionEjeCableTierraLinElect, Me.LDistMinVertHiloTierraLinElect, Me.TBDistMinVertHiloTierraLinElecMayLinElect})
        Me.PanelLinElectricas.Location = New System.Drawing.Point(0, 250)
        Me.PanelLinElectricas.Name = "PanelLinElectricas"
        Me.PanelLinElectricas.Size = New System.Drawing.Size(400, 194)
        Me.PanelLinElectricas.TabIndex = 25
        Me.PanelLinElectricas.Visible = False
        Me.LAlturaMinLinTelecomunicacion.AutoSize = True
        Me.LAlturaMinLinTelecomunicacion.Location = New System.Drawing.Point(10, 11)
        Me.LAlturaMinLinTelecomunicacion.Name = "LAlturaMinLinTelecomunicacion"
        Me.LAlturaMinLinTelecomunicacion.Text = "Altura mínima (m)"
        Me.TBAlturaMinLinTelecomunicacion.Location = New System.Drawing.Point(270, 8)
        Me.TBAlturaMinLinTelecomunicacion.Name = "TBAlturaMinLinTelecomunicacion"
        Me.TBAlturaMinLinTelecomunicacion.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMinLinTelecomunicacion.TabIndex = 26
        Me.TBAlturaMinLinTelecomunicacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMaxLinTelecomunicacion.AutoSize = True
        Me.LAlturaMaxLinTelecomunicacion.Location = New System.Drawing.Point(10, 37)
        Me.LAlturaMaxLinTelecomunicacion.Name = "LAlturaMaxLinTelecomunicacion"
        Me.LAlturaMaxLinTelecomunicacion.Text = "Altura máxima (m)"
        Me.TBAlturaMaxLinTelecomunicacion.Location = New System.Drawing.Point(270, 34)
        Me.TBAlturaMaxLinTelecomunicacion.Name = "TBAlturaMaxLinTelecomunicacion"
        Me.TBAlturaMaxLinTelecomunicacion.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMaxLinTelecomunicacion.TabIndex = 27
        Me.TBAlturaMaxLinTelecomunicacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelLinTelecomunicacion
        '
        Me.PanelLinTelecomunicacion.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAlturaMinLinTelecomunicacion, Me.TBAlturaMinLinTelecomunicacion, Me.LAlturaMaxLinTelecomunicacion, Me.TBAlturaMaxLinTelecomunicacion})
        Me.PanelLinTelecomunicacion.Location = New System.Drawing.Point(0, 250)
        Me.PanelLinTelecomunicacion.Name = "PanelLinTelecomunicacion"
        Me.PanelLinTelecomunicacion.Size = New System.Drawing.Size(400, 64)
        Me.PanelLinTelecomunicacion.TabIndex = 28
        Me.PanelLinTelecomunicacion.Visible = False
        Me.LAlturaMinTeleferico.AutoSize = True
        Me.LAlturaMinTeleferico.Location = New System.Drawing.Point(10, 11)
        Me.LAlturaMinTeleferico.Name = "LAlturaMinTeleferico"
        Me.LAlturaMinTeleferico.Text = "Altura mínima (m)"
        Me.TBAlturaMinTeleferico.Location = New System.Drawing.Point(270, 8)
        Me.TBAlturaMinTeleferico.Name = "TBAlturaMinTeleferico"
        Me.TBAlturaMinTeleferico.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMinTeleferico.TabIndex = 29
        Me.TBAlturaMinTeleferico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMaxTeleferico.AutoSize = True
        Me.LAlturaMaxTeleferico.Location = New System.Drawing.Point(10, 37)
        Me.LAlturaMaxTeleferico.Name = "LAlturaMaxTeleferico"
        Me.LAlturaMaxTeleferico.Text = "Altura máxima (m)"
        Me.TBAlturaMaxTeleferico.Location = New System.Drawing.Point(270, 34)
        Me.TBAlturaMaxTeleferico.Name = "TBAlturaMaxTeleferico"
        Me.TBAlturaMaxTeleferico.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMaxTeleferico.TabIndex = 30
        Me.TBAlturaMaxTeleferico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelTelefericos
        '
        Me.PanelTelefericos.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAlturaMinTeleferico, Me.TBAlturaMinTeleferico, Me.LAlturaMaxTeleferico, Me.TBAlturaMaxTeleferico})
        Me.PanelTelefericos.Location = New System.Drawing.Point(0, 250)
        Me.PanelTelefericos.Name = "PanelTelefericos"
        Me.PanelTelefericos.Size = New System.Drawing.Size(400, 64)
        Me.PanelTelefericos.TabIndex = 31
        Me.PanelTelefericos.Visible = False
        Me.LAnchuraCarretera.AutoSize = True
        Me.LAnchuraCarretera.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraCarretera.Name = "LAnchuraCarretera"
        Me.LAnchuraCarretera.Text = "Anchura (m)"
        Me.CBAnchuraCarretera.AutoSize = True
        Me.CBAnchuraCarretera.Location = New System.Drawing.Point(200, 10)
        Me.CBAnchuraCarretera.Name = "CBAnchuraCarretera"
        Me.CBAnchuraCarretera.TabIndex = 32
        Me.CBAnchuraCarretera.Text = "Fijar"
        Me.TBAnchuraCarretera.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraCarretera.Name = "TBAnchuraCarretera"
        Me.TBAnchuraCarretera.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraCarretera.TabIndex = 33
        Me.TBAnchuraCarretera.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAnchuraCruzamientoEnTrazado.AutoSize = True
        Me.LAnchuraCruzamientoEnTrazado.Location = New System.Drawing.Point(10, 37)
        Me.LAnchuraCruzamientoEnTrazado.Name = "LAnchuraCruzamientoEnTrazado"
        Me.LAnchuraCruzamientoEnTrazado.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraCarreteraEnTrazado.Location = New System.Drawing.Point(270, 34)
        Me.TBAnchuraCarreteraEnTrazado.Name = "TBAnchuraCarreteraEnTrazado"
        Me.TBAnchuraCarreteraEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraCarreteraEnTrazado.TabIndex = 34
        Me.TBAnchuraCarreteraEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelCarretera
        '
        Me.PanelCarretera.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraCarretera, Me.CBAnchuraCarretera, Me.TBAnchuraCarretera, Me.LAnchuraCruzamientoEnTrazado, Me.TBAnchuraCarreteraEnTrazado})
        Me.PanelCarretera.Location = New System.Drawing.Point(0, 250)
        Me.PanelCarretera.Name = "PanelCarretera"
        Me.PanelCarretera.Size = New System.Drawing.Size(400, 64)
        Me.PanelCarretera.TabIndex = 35
        Me.PanelCarretera.Visible = False
        Me.LAnchuraCanada.AutoSize = True
        Me.LAnchuraCanada.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraCanada.Name = "LAnchuraCanada"
        Me.LAnchuraCanada.Text = "Anchura (m)"
        Me.CBAnchuraCanada.AutoSize = True
        Me.CBAnchuraCanada.Location = New System.Drawing.Point(200, 10)
        Me.CBAnchuraCanada.Name = "CBAnchuraCanada"
        Me.CBAnchuraCanada.TabIndex = 36
        Me.CBAnchuraCanada.Text = "Fijar"
        Me.TBAnchuraCanada.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraCanada.Name = "TBAnchuraCanada"
        Me.TBAnchuraCanada.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraCanada.TabIndex = 37
        Me.TBAnchuraCanada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAnchuraCanadaEnTrazado.AutoSize = True
        Me.LAnchuraCanadaEnTrazado.Location = New System.Drawing.Point(10, 37)
        Me.LAnchuraCanadaEnTrazado.Name = "LAnchuraCanadaEnTrazado"
        Me.LAnchuraCanadaEnTrazado.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraCanadaEnTrazado.Location = New System.Drawing.Point(270, 34)
        Me.TBAnchuraCanadaEnTrazado.Name = "TBAnchuraCanadaEnTrazado"
        Me.TBAnchuraCanadaEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraCanadaEnTrazado.TabIndex = 38
        Me.TBAnchuraCanadaEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelCanada
        '
        Me.PanelCanada.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraCanada, Me.CBAnchuraCanada, Me.TBAnchuraCanada, Me.LAnchuraCanadaEnTrazado, Me.TBAnchuraCanadaEnTrazado})
        Me.PanelCanada.Location = New System.Drawing.Point(0, 250)
        Me.PanelCanada.Name = "PanelCanada"
        Me.PanelCanada.Size = New System.Drawing.Size(400, 64)
        Me.PanelCanada.TabIndex = 39
        Me.PanelCanada.Visible = False
        Me.LAnchuraFerroNOElectificado.AutoSize = True
        Me.LAnchuraFerroNOElectificado.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraFerroNOElectificado.Name = "LAnchuraFerroNOElectificado"
        Me.LAnchuraFerroNOElectificado.Text = "Anchura (m)"
        Me.CBAnchuraFerroNOElectrificado.AutoSize = True
        Me.CBAnchuraFerroNOElectrificado.Location = New System.Drawing.Point(200, 10)
        Me.CBAnchuraFerroNOElectrificado.Name = "CBAnchuraFerroNOElectrificado"
        Me.CBAnchuraFerroNOElectrificado.TabIndex = 40
        Me.CBAnchuraFerroNOElectrificado.Text = "Fijar"
        Me.TBAnchuraFerroNOElectrificado.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraFerroNOElectrificado.Name = "TBAnchuraFerroNOElectrificado"
        Me.TBAnchuraFerroNOElectrificado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraFerroNOElectrificado.TabIndex = 41
        Me.TBAnchuraFerroNOElectrificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAnchuraFerroNOElectrificadoEnTrazado.AutoSize = True
        Me.LAnchuraFerroNOElectrificadoEnTrazado.Location = New System.Drawing.Point(10, 37)
        Me.LAnchuraFerroNOElectrificadoEnTrazado.Name = "LAnchuraFerroNOElectrificadoEnTrazado"
        Me.LAnchuraFerroNOElectrificadoEnTrazado.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraFerroNOElectrificadoEnTrazado.Location = New System.Drawing.Point(270, 34)
        Me.TBAnchuraFerroNOElectrificadoEnTrazado.Name = "TBAnchuraFerroNOElectrificadoEnTrazado"
        Me.TBAnchuraFerroNOElectrificadoEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraFerroNOElectrificadoEnTrazado.TabIndex = 42
        Me.TBAnchuraFerroNOElectrificadoEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelFerroNoElectrificado
        '
        Me.PanelFerroNoElectrificado.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraFerroNOElectificado, Me.CBAnchuraFerroNOElectrificado, Me.TBAnchuraFerroNOElectrificado, Me.LAnchuraFerroNOElectrificadoEnTrazado, Me.TBAnchuraFerroNOElectrificadoEnTrazado})
        Me.PanelFerroNoElectrificado.Location = New System.Drawing.Point(0, 250)
        Me.PanelFerroNoElectrificado.Name = "PanelFerroNoElectrificado"
        Me.PanelFerroNoElectrificado.Size = New System.Drawing.Size(400, 64)
        Me.PanelFerroNoElectrificado.TabIndex = 43
        Me.PanelFerroNoElectrificado.Visible = False
        Me.LAnchuraFerroElectrificado.AutoSize = True
        Me.LAnchuraFerroElectrificado.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraFerroElectrificado.Name = "LAnchuraFerroElectrificado"
        Me.LAnchuraFerroElectrificado.Text = "Anchura (m)"
        Me.CBAnchuraFerroElectrificado.AutoSize = True
        Me.CBAnchuraFerroElectrificado.Location = New System.Drawing.Point(200, 10)
        Me.CBAnchuraFerroElectrificado.Name = "CBAnchuraFerroElectrificado"
        Me.CBAnchuraFerroElectrificado.TabIndex = 44
        Me.CBAnchuraFerroElectrificado.Text = "Fijar"
        Me.TBAnchuraFerroElectrificado.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraFerroElectrificado.Name = "TBAnchuraFerroElectrificado"
        Me.TBAnchuraFerroElectrificado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraFerroElectrificado.TabIndex = 45
        Me.TBAnchuraFerroElectrificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAnchuraFerroElectrificadoEnTrazado.AutoSize = True
        Me.LAnchuraFerroElectrificadoEnTrazado.Location = New System.Drawing.Point(10, 37)
        Me.LAnchuraFerroElectrificadoEnTrazado.Name = "LAnchuraFerroElectrificadoEnTrazado"
        Me.LAnchuraFerroElectrificadoEnTrazado.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraFerroElectrificadoEnTrazado.Location = New System.Drawing.Point(270, 34)
        Me.TBAnchuraFerroElectrificadoEnTrazado.Name = "TBAnchuraFerroElectrificadoEnTrazado"
        Me.TBAnchuraFerroElectrificadoEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraFerroElectrificadoEnTrazado.TabIndex = 46
        Me.TBAnchuraFerroElectrificadoEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMaxFerroElectrificado.AutoSize = True
        Me.LAlturaMaxFerroElectrificado.Location = New System.Drawing.Point(10, 63)
        Me.LAlturaMaxFerroElectrificado.Name = "LAlturaMaxFerroElectrificado"
        Me.LAlturaMaxFerroElectrificado.Text = "Altura máxima (m)"
        Me.TBAlturaMaxFerroElectrificado.Location = New System.Drawing.Point(270, 60)
        Me.TBAlturaMaxFerroElectrificado.Name = "TBAlturaMaxFerroElectrificado"
        Me.TBAlturaMaxFerroElectrificado.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMaxFerroElectrificado.TabIndex = 47
        Me.TBAlturaMaxFerroElectrificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelFerroElectrificado
        '
        Me.PanelFerroElectrificado.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraFerroElectrificado, Me.CBAnchuraFerroElectrificado, Me.TBAnchuraFerroElectrificado, Me.LAnchuraFerroElectrificadoEnTrazado, Me.TBAnchuraFerroElectrificadoEnTrazado, Me.LAlturaMaxFerroElectrificado, Me.TBAlturaMaxFerroElectrificado})
        Me.PanelFerroElectrificado.Location = New System.Drawing.Point(0, 250)
        Me.PanelFerroElectrificado.Name = "PanelFerroElectrificado"
        Me.PanelFerroElectrificado.Size = New System.Drawing.Size(400, 90)
        Me.PanelFerroElectrificado.TabIndex = 48
        Me.PanelFerroElectrificado.Visible = False
        Me.CBEsCubiertaAccesibleEdificio.AutoSize = True
        Me.CBEsCubiertaAccesibleEdificio.Location = New System.Drawing.Point(10, 63)
        Me.CBEsCubiertaAccesibleEdificio.Name = "CBEsCubiertaAccesibleEdificio"
        Me.CBEsCubiertaAccesibleEdificio.TabIndex = 49
        Me.CBEsCubiertaAccesibleEdificio.Text = "Cubierta accesible"
        Me.LAnchuraEdificio.AutoSize = True
        Me.LAnchuraEdificio.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraEdificio.Name = "LAnchuraEdificio"
        Me.LAnchuraEdificio.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraEdificioEnTrazado.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraEdificioEnTrazado.Name = "TBAnchuraEdificioEnTrazado"
        Me.TBAnchuraEdificioEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraEdificioEnTrazado.TabIndex = 50
        Me.TBAnchuraEdificioEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAlturaMaximaBajoLineaEdificio.AutoSize = True
        Me.LAlturaMaximaBajoLineaEdificio.Location = New System.Drawing.Point(10, 37)
        Me.LAlturaMaximaBajoLineaEdificio.Name = "LAlturaMaximaBajoLineaEdificio"
        Me.LAlturaMaximaBajoLineaEdificio.Text = "Altura máxima bajo la línea (m)"
        Me.TBAlturaMaximaBajoLineaEdificio.Location = New System.Drawing.Point(270, 34)
        Me.TBAlturaMaximaBajoLineaEdificio.Name = "TBAlturaMaximaBajoLineaEdificio"
        Me.TBAlturaMaximaBajoLineaEdificio.Size = New System.Drawing.Size(110, 20)
        Me.TBAlturaMaximaBajoLineaEdificio.TabIndex = 51
        Me.TBAlturaMaximaBajoLineaEdificio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelEdificio
        '
        Me.PanelEdificio.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraEdificio, Me.TBAnchuraEdificioEnTrazado, Me.LAlturaMaximaBajoLineaEdificio, Me.TBAlturaMaximaBajoLineaEdificio, Me.CBEsCubiertaAccesibleEdificio})
        Me.PanelEdificio.Location = New System.Drawing.Point(0, 250)
        Me.PanelEdificio.Name = "PanelEdificio"
        Me.PanelEdificio.Size = New System.Drawing.Size(400, 90)
        Me.PanelEdificio.TabIndex = 52
        Me.PanelEdificio.Visible = False
        Me.LAnchuraRio.AutoSize = True
        Me.LAnchuraRio.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraRio.Name = "LAnchuraRio"
        Me.LAnchuraRio.Text = "Anchura (m)"
        Me.CBAnchuraRio.AutoSize = True
        Me.CBAnchuraRio.Location = New System.Drawing.Point(200, 10)
        Me.CBAnchuraRio.Name = "CBAnchuraRio"
        Me.CBAnchuraRio.TabIndex = 53
        Me.CBAnchuraRio.Text = "Fijar"
        Me.TBAnchuraRio.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraRio.Name = "TBAnchuraRio"
        Me.TBAnchuraRio.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraRio.TabIndex = 54
        Me.TBAnchuraRio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LAnchuraRioEnTrazado.AutoSize = True
        Me.LAnchuraRioEnTrazado.Location = New System.Drawing.Point(10, 37)
        Me.LAnchuraRioEnTrazado.Name = "LAnchuraRioEnTrazado"
        Me.LAnchuraRioEnTrazado.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraRioEnTrazado.Location = New System.Drawing.Point(270, 34)
        Me.TBAnchuraRioEnTrazado.Name = "TBAnchuraRioEnTrazado"
        Me.TBAnchuraRioEnTrazado.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraRioEnTrazado.TabIndex = 55
        Me.TBAnchuraRioEnTrazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelRio
        '
        Me.PanelRio.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraRio, Me.CBAnchuraRio, Me.TBAnchuraRio, Me.LAnchuraRioEnTrazado, Me.TBAnchuraRioEnTrazado})
        Me.PanelRio.Location = New System.Drawing.Point(0, 250)
        Me.PanelRio.Name = "PanelRio"
        Me.PanelRio.Size = New System.Drawing.Size(400, 64)
        Me.PanelRio.TabIndex = 56
        Me.PanelRio.Visible = False
        Me.LAnchuraCruzGen.AutoSize = True
        Me.LAnchuraCruzGen.Location = New System.Drawing.Point(10, 11)
        Me.LAnchuraCruzGen.Name = "LAnchuraCruzGen"
        Me.LAnchuraCruzGen.Text = "Anchura en el trazado (m)"
        Me.TBAnchuraEnTrazadoCruzGen.Location = New System.Drawing.Point(270, 8)
        Me.TBAnchuraEnTrazadoCruzGen.Name = "TBAnchuraEnTrazadoCruzGen"
        Me.TBAnchuraEnTrazadoCruzGen.Size = New System.Drawing.Size(110, 20)
        Me.TBAnchuraEnTrazadoCruzGen.TabIndex = 57
        Me.TBAnchuraEnTrazadoCruzGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelCruzGenerico
        '
        Me.PanelCruzGenerico.Controls.AddRange(New System.Windows.Forms.Control() {Me.LAnchuraCruzGen, Me.TBAnchuraEnTrazadoCruzGen})
        Me.PanelCruzGenerico.Location = New System.Drawing.Point(0, 250)
        Me.PanelCruzGenerico.Name = "PanelCruzGenerico"
        Me.PanelCruzGenerico.Size = New System.Drawing.Size(400, 38)
        Me.PanelCruzGenerico.TabIndex = 58
        Me.PanelCruzGenerico.Visible = False
        Me.LDistMinHor.AutoSize = True
        Me.LDistMinHor.Location = New System.Drawing.Point(10, 11)
        Me.LDistMinHor.Name = "LDistMinHor"
        Me.LDistMinHor.Text = "Distancia mínima horizontal (m)"
        Me.TBDistMinHor.Location = New System.Drawing.Point(270, 8)
        Me.TBDistMinHor.Name = "TBDistMinHor"
        Me.TBDistMinHor.Size = New System.Drawing.Size(110, 20)
        Me.TBDistMinHor.TabIndex = 59
        Me.TBDistMinHor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LDistMinVert.AutoSize = True
        Me.LDistMinVert.Location = New System.Drawing.Point(10, 37)
        Me.LDistMinVert.Name = "LDistMinVert"
        Me.LDistMinVert.Text = "Distancia mínima vertical (m)"
        Me.TBdistMinVert.Location = New System.Drawing.Point(270, 34)
        Me.TBdistMinVert.Name = "TBdistMinVert"
        Me.TBdistMinVert.Size = New System.Drawing.Size(110, 20)
        Me.TBdistMinVert.TabIndex = 60
        Me.TBdistMinVert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelDistanciasMinimas
        '
        Me.PanelDistanciasMinimas.Controls.AddRange(New System.Windows.Forms.Control() {Me.LDistMinHor, Me.TBDistMinHor, Me.LDistMinVert, Me.TBdistMinVert})
        Me.PanelDistanciasMinimas.Location = New System.Drawing.Point(0, 450)
        Me.PanelDistanciasMinimas.Name = "PanelDistanciasMinimas"
        Me.PanelDistanciasMinimas.Size = New System.Drawing.Size(400, 64)
        Me.PanelDistanciasMinimas.TabIndex = 61
        '
        'TablaNodos1
        '
        Me.DataColumn1.ColumnName = "X"
        Me.DataColumn2.ColumnName = "Y"
        Me.TablaNodos1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.TablaNodos1.TableName = "TablaNodos1"
        Me.DSBorder1.DataSetName = "DSBorder1"
        Me.DSBorder1.Tables.AddRange(New System.Data.DataTable() {Me.TablaNodos1})
        Me.BSNodos1.DataSource = Me.DSBorder1
        Me.BSNodos1.DataMember = "TablaNodos1"
        Me.XDataGridViewTextBoxColumn.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn.Name = "XDataGridViewTextBoxColumn"
        Me.YDataGridViewTextBoxColumn.DataPropertyName = "Y"
        Me.YDataGridViewTextBoxColumn.HeaderText = "Y"
        Me.YDataGridViewTextBoxColumn.Name = "YDataGridViewTextBoxColumn"
        Me.LDGVBorder1.AutoSize = True
        Me.LDGVBorder1.Location = New System.Drawing.Point(10, 8)
        Me.LDGVBorder1.Name = "LDGVBorder1"
        Me.LDGVBorder1.Text = "Borde 1"
        Me.BSeleccionarPolilinea1.Location = New System.Drawing.Point(240, 4)
        Me.BSeleccionarPolilinea1.Name = "BSeleccionarPolilinea1"
        Me.BSeleccionarPolilinea1.Size = New System.Drawing.Size(160, 25)
        Me.BSeleccionarPolilinea1.TabIndex = 62
        Me.BSeleccionarPolilinea1.Text = "Seleccionar en planta"
        Me.BIrAPrimeroBorder1.Name = "BIrAPrimeroBorder1"
        Me.BIrAPrimeroBorder1.Text = "<<"
        Me.BIrAPrimeroBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BRetrocederBorder1.Name = "BRetrocederBorder1"
        Me.BRetrocederBorder1.Text = "<"
        Me.BRetrocederBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BIrANodoBorder1.Name = "BIrANodoBorder1"
        Me.BIrANodoBorder1.Size = New System.Drawing.Size(40, 23)
        Me.LNumeroNodosBorder1.Name = "LNumeroNodosBorder1"
        Me.LNumeroNodosBorder1.Text = "de {0}"
        Me.BAvanzarBorder1.Name = "BAvanzarBorder1"
        Me.BAvanzarBorder1.Text = ">"
        Me.BAvanzarBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BIrAUltimoBorder1.Name = "BIrAUltimoBorder1"
        Me.BIrAUltimoBorder1.Text = ">>"
        Me.BIrAUltimoBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BAgregarNodoBorder1.Name = "BAgregarNodoBorder1"
        Me.BAgregarNodoBorder1.Text = "Agregar"
        Me.BAgregarNodoBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BInsertarNodoBorder1.Name = "BInsertarNodoBorder1"
        Me.BInsertarNodoBorder1.Text = "Insertar"
        Me.BInsertarNodoBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BEliminarNodoBorder1.Name = "BEliminarNodoBorder1"
        Me.BEliminarNodoBorder1.Text = "Eliminar"
        Me.BEliminarNodoBorder1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'NavegadorBorder1
        '
        Me.NavegadorBorder1.AddNewItem = Nothing
        Me.NavegadorBorder1.BindingSource = Me.BSNodos1
        Me.NavegadorBorder1.CountItem = Me.LNumeroNodosBorder1
        Me.NavegadorBorder1.CountItemFormat = "de {0}"
        Me.NavegadorBorder1.DeleteItem = Nothing
        Me.NavegadorBorder1.Dock = System.Windows.Forms.DockStyle.None
        Me.NavegadorBorder1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimeroBorder1, Me.BRetrocederBorder1, Me.BindingNavigatorSeparator, Me.BIrANodoBorder1, Me.LNumeroNodosBorder1, Me.BindingNavigatorSeparator1, Me.BAvanzarBorder1, Me.BIrAUltimoBorder1, Me.BindingNavigatorSeparator2, Me.BAgregarNodoBorder1, Me.BInsertarNodoBorder1, Me.BEliminarNodoBorder1, Me.ToolStripSeparator1})
        Me.NavegadorBorder1.Location = New System.Drawing.Point(10, 32)
        Me.NavegadorBorder1.MoveFirstItem = Me.BIrAPrimeroBorder1
        Me.NavegadorBorder1.MoveLastItem = Me.BIrAUltimoBorder1
        Me.NavegadorBorder1.MoveNextItem = Me.BAvanzarBorder1
        Me.NavegadorBorder1.MovePreviousItem = Me.BRetrocederBorder1
        Me.NavegadorBorder1.PositionItem = Me.BIrANodoBorder1
        Me.NavegadorBorder1.Name = "NavegadorBorder1"
        Me.NavegadorBorder1.TabIndex = 63
        Me.DGVBorder1.Location = New System.Drawing.Point(10, 60)
        Me.DGVBorder1.Name = "DGVBorder1"
        Me.DGVBorder1.Size = New System.Drawing.Size(390, 210)
        Me.DGVBorder1.TabIndex = 64
        Me.DGVBorder1.AllowUserToAddRows = False
        Me.DGVBorder1.AllowUserToDeleteRows = False
        Me.DGVBorder1.AutoGenerateColumns = False
        Me.DGVBorder1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBorder1.DataSource = Me.BSNodos1
        Me.DGVBorder1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XDataGridViewTextBoxColumn, Me.YDataGridViewTextBoxColumn})
        '
        'TablaNodos2
        '
        Me.DataColumn5.ColumnName = "X"
        Me.DataColumn6.ColumnName = "Y"
        Me.TablaNodos2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6})
        Me.TablaNodos2.TableName = "TablaNodos2"
        Me.DSBorder2.DataSetName = "DSBorder2"
        Me.DSBorder2.Tables.AddRange(New System.Data.DataTable() {Me.TablaNodos2})
        Me.BSNodos2.DataSource = Me.DSBorder2
        Me.BSNodos2.DataMember = "TablaNodos2"
        Me.XDataGridViewTextBoxColumn2.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn2.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn2.Name = "XDataGridViewTextBoxColumn2"
        Me.YDataGridViewTextBoxColumn2.DataPropertyName = "Y"
        Me.YDataGridViewTextBoxColumn2.HeaderText = "Y"
        Me.YDataGridViewTextBoxColumn2.Name = "YDataGridViewTextBoxColumn2"
        Me.LDGVBorder2.AutoSize = True
        Me.LDGVBorder2.Location = New System.Drawing.Point(10, 290)
        Me.LDGVBorder2.Name = "LDGVBorder2"
        Me.LDGVBorder2.Text = "Borde 2"
        Me.BSeleccionarPolilinea2.Location = New System.Drawing.Point(240, 286)
        Me.BSeleccionarPolilinea2.Name = "BSeleccionarPolilinea2"
        Me.BSeleccionarPolilinea2.Size = New System.Drawing.Size(160, 25)
        Me.BSeleccionarPolilinea2.TabIndex = 65
        Me.BSeleccionarPolilinea2.Text = "Seleccionar en planta"
        Me.BIrAPrimeroBorder2.Name = "BIrAPrimeroBorder2"
        Me.BIrAPrimeroBorder2.Text = "<<"
        Me.BIrAPrimeroBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BRetrocederBorder2.Name = "BRetrocederBorder2"
        Me.BRetrocederBorder2.Text = "<"
        Me.BRetrocederBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BIrANodoBorder2.Name = "BIrANodoBorder2"
        Me.BIrANodoBorder2.Size = New System.Drawing.Size(40, 23)
        Me.LNumeroNodosBorder2.Name = "LNumeroNodosBorder2"
        Me.LNumeroNodosBorder2.Text = "de {0}"
        Me.BAvanzarBorder2.Name = "BAvanzarBorder2"
        Me.BAvanzarBorder2.Text = ">"
        Me.BAvanzarBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BIrAUltimoBorder2.Name = "BIrAUltimoBorder2"
        Me.BIrAUltimoBorder2.Text = ">>"
        Me.BIrAUltimoBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BAgregarNodoBorder2.Name = "BAgregarNodoBorder2"
        Me.BAgregarNodoBorder2.Text = "Agregar"
        Me.BAgregarNodoBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BInsertarNodoBorder2.Name = "BInsertarNodoBorder2"
        Me.BInsertarNodoBorder2.Text = "Insertar"
        Me.BInsertarNodoBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BEliminarNodoBorder2.Name = "BEliminarNodoBorder2"
        Me.BEliminarNodoBorder2.Text = "Eliminar"
        Me.BEliminarNodoBorder2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'NavegadorBorder2
        '
        Me.NavegadorBorder2.AddNewItem = Nothing
        Me.NavegadorBorder2.BindingSource = Me.BSNodos2
        Me.NavegadorBorder2.CountItem = Me.LNumeroNodosBorder2
        Me.NavegadorBorder2.CountItemFormat = "de {0}"
        Me.NavegadorBorder2.DeleteItem = Nothing
        Me.NavegadorBorder2.Dock = System.Windows.Forms.DockStyle.None
        Me.NavegadorBorder2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimeroBorder2, Me.BRetrocederBorder2, Me.ToolStripSeparator2, Me.BIrANodoBorder2, Me.LNumeroNodosBorder2, Me.ToolStripSeparator3, Me.BAvanzarBorder2, Me.BIrAUltimoBorder2, Me.ToolStripSeparator4, Me.BAgregarNodoBorder2, Me.BInsertarNodoBorder2, Me.BEliminarNodoBorder2, Me.ToolStripSeparator5})
        Me.NavegadorBorder2.Location = New System.Drawing.Point(10, 314)
        Me.NavegadorBorder2.MoveFirstItem = Me.BIrAPrimeroBorder2
        Me.NavegadorBorder2.MoveLastItem = Me.BIrAUltimoBorder2
        Me.NavegadorBorder2.MoveNextItem = Me.BAvanzarBorder2
        Me.NavegadorBorder2.MovePreviousItem = Me.BRetrocederBorder2
        Me.NavegadorBorder2.PositionItem = Me.BIrANodoBorder2
        Me.NavegadorBorder2.Name = "NavegadorBorder2"
        Me.NavegadorBorder2.TabIndex = 66
        Me.DGVBorder2.Location = New System.Drawing.Point(10, 342)
        Me.DGVBorder2.Name = "DGVBorder2"
        Me.DGVBorder2.Size = New System.Drawing.Size(390, 210)
        Me.DGVBorder2.TabIndex = 67
        Me.DGVBorder2.AllowUserToAddRows = False
        Me.DGVBorder2.AllowUserToDeleteRows = False
        Me.DGVBorder2.AutoGenerateColumns = False
        Me.DGVBorder2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBorder2.DataSource = Me.BSNodos2
        Me.DGVBorder2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XDataGridViewTextBoxColumn2, Me.YDataGridViewTextBoxColumn2})
        '
        'PanelContenidoDer
        '
        Me.PanelContenidoDer.Controls.AddRange(New System.Windows.Forms.Control() {Me.LDGVBorder1, Me.BSeleccionarPolilinea1, Me.NavegadorBorder1, Me.DGVBorder1, Me.LDGVBorder2, Me.BSeleccionarPolilinea2, Me.NavegadorBorder2, Me.DGVBorder2})
        Me.PanelContenidoDer.Location = New System.Drawing.Point(405, 0)
        Me.PanelContenidoDer.Name = "PanelContenidoDer"
        Me.PanelContenidoDer.Size = New System.Drawing.Size(410, 560)
        Me.PanelContenidoDer.TabIndex = 68
        Me.BPrimerPuntoCruzGen.Location = New System.Drawing.Point(10, 20)
        Me.BPrimerPuntoCruzGen.Name = "BPrimerPuntoCruzGen"
        Me.BPrimerPuntoCruzGen.Size = New System.Drawing.Size(150, 25)
        Me.BPrimerPuntoCruzGen.TabIndex = 69
        Me.BPrimerPuntoCruzGen.Text = "Primer punto"
        Me.TBPrimerPuntoCruzGen.Location = New System.Drawing.Point(170, 22)
        Me.TBPrimerPuntoCruzGen.Name = "TBPrimerPuntoCruzGen"
        Me.TBPrimerPuntoCruzGen.Size = New System.Drawing.Size(100, 20)
        Me.TBPrimerPuntoCruzGen.TabIndex = 70
        Me.TBPrimerPuntoCruzGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BSegundoPuntoCruzGen.Location = New System.Drawing.Point(10, 55)
        Me.BSegundoPuntoCruzGen.Name = "BSegundoPuntoCruzGen"
        Me.BSegundoPuntoCruzGen.Size = New System.Drawing.Size(150, 25)
        Me.BSegundoPuntoCruzGen.TabIndex = 71
        Me.BSegundoPuntoCruzGen.Text = "Segundo punto"
        Me.TBSegundoPuntoCruzGen.Location = New System.Drawing.Point(170, 57)
        Me.TBSegundoPuntoCruzGen.Name = "TBSegundoPuntoCruzGen"
        Me.TBSegundoPuntoCruzGen.Size = New System.Drawing.Size(100, 20)
        Me.TBSegundoPuntoCruzGen.TabIndex = 72
        Me.TBSegundoPuntoCruzGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelContenidoDerCruzGen
        '
        Me.PanelContenidoDerCruzGen.Controls.AddRange(New System.Windows.Forms.Control() {Me.BPrimerPuntoCruzGen, Me.TBPrimerPuntoCruzGen, Me.BSegundoPuntoCruzGen, Me.TBSegundoPuntoCruzGen})
        Me.PanelContenidoDerCruzGen.Location = New System.Drawing.Point(405, 0)
        Me.PanelContenidoDerCruzGen.Name = "PanelContenidoDerCruzGen"
        Me.PanelContenidoDerCruzGen.Size = New System.Drawing.Size(410, 560)
        Me.PanelContenidoDerCruzGen.TabIndex = 73
        '
        'PanelContenido
        '
        Me.PanelContenido.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelCamposComunes, Me.PanelLinElectricas, Me.PanelLinTelecomunicacion, Me.PanelTelefericos, Me.PanelCarretera, Me.PanelCanada, Me.PanelFerroNoElectrificado, Me.PanelFerroElectrificado, Me.PanelEdificio, Me.PanelRio, Me.PanelCruzGenerico, Me.PanelDistanciasMinimas, Me.PanelContenidoDerCruzGen, Me.PanelContenidoDer})
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(820, 590)
        Me.PanelContenido.TabIndex = 74
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ControlErrores
        '
        Me.ControlErrores.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ControlErrores.ContainerControl = Me
        '
        'FEditarCruzamiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 640)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEditarCruzamiento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cruzamiento"
        CType(Me.DSBorder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaNodos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSNodos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBorder2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBorder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSBorder2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaNodos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSNodos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBImagenCruzamiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLinElectricas.ResumeLayout(False)
        Me.PanelLinElectricas.PerformLayout()
        Me.PanelCruzGenerico.ResumeLayout(False)
        Me.PanelCruzGenerico.PerformLayout()
        Me.PanelContenidoDerCruzGen.ResumeLayout(False)
        Me.PanelContenidoDerCruzGen.PerformLayout()
        Me.PanelTelefericos.ResumeLayout(False)
        Me.PanelTelefericos.PerformLayout()
        Me.PanelLinTelecomunicacion.ResumeLayout(False)
        Me.PanelLinTelecomunicacion.PerformLayout()
        Me.PanelFerroElectrificado.ResumeLayout(False)
        Me.PanelFerroElectrificado.PerformLayout()
        Me.PanelCanada.ResumeLayout(False)
        Me.PanelCanada.PerformLayout()
        Me.PanelDistanciasMinimas.ResumeLayout(False)
        Me.PanelDistanciasMinimas.PerformLayout()
        Me.PanelRio.ResumeLayout(False)
        Me.PanelRio.PerformLayout()
        Me.PanelEdificio.ResumeLayout(False)
        Me.PanelEdificio.PerformLayout()
        Me.PanelFerroNoElectrificado.ResumeLayout(False)
        Me.PanelFerroNoElectrificado.PerformLayout()
        Me.PanelCarretera.ResumeLayout(False)
        Me.PanelCarretera.PerformLayout()
        Me.PanelCamposComunes.ResumeLayout(False)
        Me.PanelCamposComunes.PerformLayout()
        Me.GBModo.ResumeLayout(False)
        Me.GBModo.PerformLayout()
        Me.NavegadorBorder2.ResumeLayout(False)
        Me.NavegadorBorder2.PerformLayout()
        Me.NavegadorBorder1.ResumeLayout(False)
        Me.NavegadorBorder1.PerformLayout()
        Me.PanelContenidoDer.ResumeLayout(False)
        Me.PanelContenidoDer.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelBotones.PerformLayout()
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.ResumeLayout(False)
    End Sub


    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents LDistMinHor As System.Windows.Forms.Label
    Friend WithEvents LDistMinVert As System.Windows.Forms.Label
    Friend WithEvents LAnchuraCarretera As System.Windows.Forms.Label
    Friend WithEvents LDenominacion As System.Windows.Forms.Label
    Friend WithEvents LTipoCruzamiento As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCarretera As System.Windows.Forms.TextBox
    Friend WithEvents TBDenominacion As System.Windows.Forms.TextBox
    Friend WithEvents TBdistMinVert As System.Windows.Forms.TextBox
    Friend WithEvents TBDistMinHor As System.Windows.Forms.TextBox
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents CBAnchuraCarretera As System.Windows.Forms.CheckBox
    Friend WithEvents CBTiposCruzamiento As System.Windows.Forms.ComboBox
    Friend WithEvents TBDistOrigen As System.Windows.Forms.TextBox
    Friend WithEvents LDistanciaPuntoOrigen As System.Windows.Forms.Label
    Friend WithEvents PanelContenidoDer As System.Windows.Forms.Panel
    Friend WithEvents NavegadorBorder1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents LNumeroNodosBorder1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeroBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRetrocederBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrANodoBorder1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAvanzarBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DSBorder1 As System.Data.DataSet
    Friend WithEvents TablaNodos1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents BSNodos1 As System.Windows.Forms.BindingSource
    Friend WithEvents DGVBorder2 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVBorder1 As System.Windows.Forms.DataGridView
    Friend WithEvents BEliminarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BInsertarNodoBorder1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DSBorder2 As System.Data.DataSet
    Friend WithEvents TablaNodos2 As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents BSNodos2 As System.Windows.Forms.BindingSource
    Friend WithEvents NavegadorBorder2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents LNumeroNodosBorder2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeroBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRetrocederBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrANodoBorder2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAvanzarBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BInsertarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAgregarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarNodoBorder2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSeleccionarPolilinea1 As System.Windows.Forms.Button
    Friend WithEvents BSeleccionarPolilinea2 As System.Windows.Forms.Button
    Friend WithEvents BLineas As System.Windows.Forms.Button
    Friend WithEvents BCirculoIzq As System.Windows.Forms.Button
    Friend WithEvents BCirculoDer As System.Windows.Forms.Button
    Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
    Friend WithEvents XDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RBLinea As System.Windows.Forms.RadioButton
    Friend WithEvents RBCirculoDer As System.Windows.Forms.RadioButton
    Friend WithEvents RBCirculoIzq As System.Windows.Forms.RadioButton
    Friend WithEvents LSeleccionar As System.Windows.Forms.Label
    Friend WithEvents RBSeleccionar As System.Windows.Forms.RadioButton
    Friend WithEvents LManual As System.Windows.Forms.Label
    Friend WithEvents RBManual As System.Windows.Forms.RadioButton
    Friend WithEvents GBModo As System.Windows.Forms.GroupBox
    Friend WithEvents PanelCamposComunes As System.Windows.Forms.Panel
    Friend WithEvents PanelCarretera As System.Windows.Forms.Panel
    Friend WithEvents PanelFerroNoElectrificado As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraFerroNOElectificado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroNOElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraFerroNOElectrificado As System.Windows.Forms.CheckBox
    Friend WithEvents PanelEdificio As System.Windows.Forms.Panel
    Friend WithEvents CBEsCubiertaAccesibleEdificio As System.Windows.Forms.CheckBox
    Friend WithEvents LAnchuraEdificio As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraEdificioEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMaximaBajoLineaEdificio As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaximaBajoLineaEdificio As System.Windows.Forms.TextBox
    Friend WithEvents PanelRio As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraRio As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraRio As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraRio As System.Windows.Forms.CheckBox
    Friend WithEvents PanelDistanciasMinimas As System.Windows.Forms.Panel
    Friend WithEvents PanelCanada As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraCanada As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCanada As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraCanada As System.Windows.Forms.CheckBox
    Friend WithEvents LDGVBorder2 As System.Windows.Forms.Label
    Friend WithEvents LDGVBorder1 As System.Windows.Forms.Label
    Friend WithEvents PanelFerroElectrificado As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraFerroElectrificado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents CBAnchuraFerroElectrificado As System.Windows.Forms.CheckBox
    Friend WithEvents LAlturaMaxFerroElectrificado As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxFerroElectrificado As System.Windows.Forms.TextBox
    Friend WithEvents PanelLinTelecomunicacion As System.Windows.Forms.Panel
    Friend WithEvents LAlturaMaxLinTelecomunicacion As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxLinTelecomunicacion As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinLinTelecomunicacion As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinLinTelecomunicacion As System.Windows.Forms.TextBox
    Friend WithEvents PanelTelefericos As System.Windows.Forms.Panel
    Friend WithEvents LAlturaMaxTeleferico As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMaxTeleferico As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinTeleferico As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinTeleferico As System.Windows.Forms.TextBox
    Friend WithEvents PanelContenidoDerCruzGen As System.Windows.Forms.Panel
    Friend WithEvents TBPrimerPuntoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents TBSegundoPuntoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents BSegundoPuntoCruzGen As System.Windows.Forms.Button
    Friend WithEvents BPrimerPuntoCruzGen As System.Windows.Forms.Button
    Friend WithEvents PBImagenCruzamiento As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelCruzGenerico As System.Windows.Forms.Panel
    Friend WithEvents LAnchuraCruzGen As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraEnTrazadoCruzGen As System.Windows.Forms.TextBox
    Friend WithEvents PanelLinElectricas As System.Windows.Forms.Panel
    Friend WithEvents TBDistMinVertHiloTierraLinElecMayLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinVertHiloTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents TBSeparacionEjeCableTierraLinElect As System.Windows.Forms.TextBox
    Friend WithEvents DUDNumeroCablesTierraLinElect As System.Windows.Forms.DomainUpDown
    Friend WithEvents LSeparacionEjeCableTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents LNumeroCablesTierraLinElect As System.Windows.Forms.Label
    Friend WithEvents LTipoCableLineaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents CBTipoCableLineaExistenteLinElect As System.Windows.Forms.ComboBox
    Friend WithEvents TBAlturaMaximaExistenteLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LAlturaMinimaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents LAlturaMaximaExistenteLinElect As System.Windows.Forms.Label
    Friend WithEvents TBMaximaSepconductorEjeApoyoLinElect As System.Windows.Forms.TextBox
    Friend WithEvents LMaxSepCondEjeApoyoLinElect As System.Windows.Forms.Label
    Friend WithEvents TBAlturaMinimaExistLinElect As System.Windows.Forms.TextBox
    Friend WithEvents TBAnchuraCarreteraEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraCruzamientoEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraRioEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraRioEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroElectrificadoEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraFerroElectrificadoEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraCanadaEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraCanadaEnTrazado As System.Windows.Forms.Label
    Friend WithEvents TBAnchuraFerroNOElectrificadoEnTrazado As System.Windows.Forms.TextBox
    Friend WithEvents LAnchuraFerroNOElectrificadoEnTrazado As System.Windows.Forms.Label

    Private IDCruzNuevo As Integer
    Private dataTableEntidadSeleccionadaEnPlanta As DataTable
    Private longitudPlanta As Double
    Private listaDenominacion As List(Of String)
    Private Lanchura As Label

    Private TBAnchuraCruz As TextBox
    Private TBAnchuraCruzEnTrazado As TextBox
    Private CBAnchura As CheckBox

    Private rbActivado As RadioButton

    Private DGVBorderActual As DataGridView

    Friend WithEvents BCopiarDeOtro As System.Windows.Forms.Button
End Class
