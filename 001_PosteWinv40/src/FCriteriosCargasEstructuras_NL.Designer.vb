Partial Class FCriteriosCargasEstructuras_NL
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCriteriosCargasEstructuras_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.DGVCargasEstructuras = New System.Windows.Forms.DataGridView()
        Me.DescripcionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CasoDeClimaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CondicionesDelCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DireccionesDelVientoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AnguloDeVientoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste1TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste1Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste2TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste2Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste3TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste3Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste4TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste4Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste5TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste5Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste6TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste6Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste7TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste7Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste8TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste8Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste9TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste9Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste10TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste10Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste11TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste11Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste12TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Ajuste12Valor1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BSCargasEstructuras = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSCargasEstructuras = New System.Data.DataSet()
        Me.DataTableCargasEstructuras = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        Me.DataColumn67 = New System.Data.DataColumn()
        Me.DataColumn68 = New System.Data.DataColumn()
        Me.DataColumn69 = New System.Data.DataColumn()
        Me.DataColumn70 = New System.Data.DataColumn()
        Me.DataColumn71 = New System.Data.DataColumn()
        Me.DataColumn72 = New System.Data.DataColumn()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BNumTraccion = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimera = New System.Windows.Forms.ToolStripButton()
        Me.BIrAAnteriorTraccion = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrATraccion = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrASiguienteTraccion = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoTraccion = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BClonarCargaEstructura = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBajarCriterioCarga = New System.Windows.Forms.ToolStripButton()
        Me.BSubirCriterioCarga = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarCargaEstructura = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarCargaEstructura = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        CType(Me.DGVCargasEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSCargasEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCargasEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableCargasEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 410)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(882, 45)
        Me.PanelBotones.TabIndex = 8
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(662, 7)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(770, 7)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TCControlZonas)
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(882, 410)
        Me.PanelContenido.TabIndex = 9
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(10, 10)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(864, 356)
        Me.TCControlZonas.TabIndex = 0
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.DGVCargasEstructuras)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(10)
        Me.Zona.Size = New System.Drawing.Size(856, 327)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'DGVCargasEstructuras
        '
        Me.DGVCargasEstructuras.AllowUserToAddRows = False
        Me.DGVCargasEstructuras.AllowUserToDeleteRows = False
        Me.DGVCargasEstructuras.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCargasEstructuras.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCargasEstructuras.AutoGenerateColumns = False
        Me.DGVCargasEstructuras.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCargasEstructuras.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCargasEstructuras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCargasEstructuras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCargasEstructuras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescripcionDataGridViewTextBoxColumn, Me.CasoDeClimaDataGridViewComboBoxColumn, Me.CondicionesDelCableDataGridViewComboBoxColumn, Me.DireccionesDelVientoDataGridViewComboBoxColumn, Me.AnguloDeVientoDataGridViewTextBoxColumn, Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn, Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn, Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn, Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn, Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn, Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn, Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn, Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste1SeAplicaADataGridViewComboBoxColumn, Me.Ajuste1TipoDataGridViewComboBoxColumn, Me.Ajuste1Valor1DataGridViewTextBoxColumn, Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste2SeAplicaADataGridViewComboBoxColumn, Me.Ajuste2TipoDataGridViewComboBoxColumn, Me.Ajuste2Valor1DataGridViewTextBoxColumn, Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste3SeAplicaADataGridViewComboBoxColumn, Me.Ajuste3TipoDataGridViewComboBoxColumn, Me.Ajuste3Valor1DataGridViewTextBoxColumn, Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste4SeAplicaADataGridViewComboBoxColumn, Me.Ajuste4TipoDataGridViewComboBoxColumn, Me.Ajuste4Valor1DataGridViewTextBoxColumn, Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste5SeAplicaADataGridViewComboBoxColumn, Me.Ajuste5TipoDataGridViewComboBoxColumn, Me.Ajuste5Valor1DataGridViewTextBoxColumn, Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste6SeAplicaADataGridViewComboBoxColumn, Me.Ajuste6TipoDataGridViewComboBoxColumn, Me.Ajuste6Valor1DataGridViewTextBoxColumn, Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste7SeAplicaADataGridViewComboBoxColumn, Me.Ajuste7TipoDataGridViewComboBoxColumn, Me.Ajuste7Valor1DataGridViewTextBoxColumn, Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste8SeAplicaADataGridViewComboBoxColumn, Me.Ajuste8TipoDataGridViewComboBoxColumn, Me.Ajuste8Valor1DataGridViewTextBoxColumn, Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste9SeAplicaADataGridViewComboBoxColumn, Me.Ajuste9TipoDataGridViewComboBoxColumn, Me.Ajuste9Valor1DataGridViewTextBoxColumn, Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste10SeAplicaADataGridViewComboBoxColumn, Me.Ajuste10TipoDataGridViewComboBoxColumn, Me.Ajuste10Valor1DataGridViewTextBoxColumn, Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste11SeAplicaADataGridViewComboBoxColumn, Me.Ajuste11TipoDataGridViewComboBoxColumn, Me.Ajuste11Valor1DataGridViewTextBoxColumn, Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn, Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn, Me.Ajuste12SeAplicaADataGridViewComboBoxColumn, Me.Ajuste12TipoDataGridViewComboBoxColumn, Me.Ajuste12Valor1DataGridViewTextBoxColumn, Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn})
        Me.DGVCargasEstructuras.DataSource = Me.BSCargasEstructuras
        Me.DGVCargasEstructuras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVCargasEstructuras.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCargasEstructuras.GridColor = System.Drawing.SystemColors.Control
        Me.DGVCargasEstructuras.Location = New System.Drawing.Point(10, 10)
        Me.DGVCargasEstructuras.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCargasEstructuras.MultiSelect = False
        Me.DGVCargasEstructuras.Name = "DGVCargasEstructuras"
        Me.DGVCargasEstructuras.RowHeadersWidth = 24
        Me.DGVCargasEstructuras.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVCargasEstructuras.RowTemplate.Height = 24
        Me.DGVCargasEstructuras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCargasEstructuras.Size = New System.Drawing.Size(836, 307)
        Me.DGVCargasEstructuras.TabIndex = 0
        '
        'DescripcionDataGridViewTextBoxColumn
        '
        Me.DescripcionDataGridViewTextBoxColumn.DataPropertyName = "Descripción"
        Me.DescripcionDataGridViewTextBoxColumn.HeaderText = "Descripción"
        Me.DescripcionDataGridViewTextBoxColumn.Name = "DescripcionDataGridViewTextBoxColumn"
        Me.DescripcionDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DescripcionDataGridViewTextBoxColumn.ToolTipText = "Descripción"
        '
        'CasoDeClimaDataGridViewComboBoxColumn
        '
        Me.CasoDeClimaDataGridViewComboBoxColumn.DataPropertyName = "Caso de clima"
        Me.CasoDeClimaDataGridViewComboBoxColumn.HeaderText = "Caso de clima"
        Me.CasoDeClimaDataGridViewComboBoxColumn.Name = "CasoDeClimaDataGridViewComboBoxColumn"
        Me.CasoDeClimaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CasoDeClimaDataGridViewComboBoxColumn.ToolTipText = "Caso de clima"
        '
        'CondicionesDelCableDataGridViewComboBoxColumn
        '
        Me.CondicionesDelCableDataGridViewComboBoxColumn.DataPropertyName = "Condiciones del cable"
        Me.CondicionesDelCableDataGridViewComboBoxColumn.HeaderText = "Condiciones del cable"
        Me.CondicionesDelCableDataGridViewComboBoxColumn.Name = "CondicionesDelCableDataGridViewComboBoxColumn"
        Me.CondicionesDelCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CondicionesDelCableDataGridViewComboBoxColumn.ToolTipText = "Condiciones del cable"
        '
        'DireccionesDelVientoDataGridViewComboBoxColumn
        '
        Me.DireccionesDelVientoDataGridViewComboBoxColumn.DataPropertyName = "Dirección del viento"
        Me.DireccionesDelVientoDataGridViewComboBoxColumn.HeaderText = "Dirección del viento"
        Me.DireccionesDelVientoDataGridViewComboBoxColumn.Name = "DireccionesDelVientoDataGridViewComboBoxColumn"
        Me.DireccionesDelVientoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DireccionesDelVientoDataGridViewComboBoxColumn.ToolTipText = "Dirección del viento"
        '
        'AnguloDeVientoDataGridViewTextBoxColumn
        '
        Me.AnguloDeVientoDataGridViewTextBoxColumn.DataPropertyName = "Ángulo de viento"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AnguloDeVientoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.AnguloDeVientoDataGridViewTextBoxColumn.HeaderText = "Ángulo de viento"
        Me.AnguloDeVientoDataGridViewTextBoxColumn.Name = "AnguloDeVientoDataGridViewTextBoxColumn"
        Me.AnguloDeVientoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnguloDeVientoDataGridViewTextBoxColumn.ToolTipText = "Ángulo de viento"
        '
        'FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn
        '
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.DataPropertyName = "Factor de carga para fuerzas verticales"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.HeaderText = "Factor de carga para fuerzas verticales"
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.Name = "FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn"
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FactorDeCargaParaFuerzasVerticalesDataGridViewTextBoxColumn.ToolTipText = "Factor de carga para fuerzas verticales"
        '
        'FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn
        '
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.DataPropertyName = "Factor de cargas para fuerzas debidas al viento"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.HeaderText = "Factor de cargas para fuerzas debidas al viento"
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.Name = "FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn"
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FactorDeCargasParaFuerzasDebidasAlVientoDataGridViewTextBoxColumn.ToolTipText = "Factor de cargas para fuerzas debidas al viento"
        '
        'FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn
        '
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.DataPropertyName = "Factor de carga Longitudinal  debida a la tensión del cable"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.HeaderText = "Factor de carga Longitudinal  debida a la tensión del cable"
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.Name = "FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn"
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FactorDeCargaLongitudinalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.ToolTipText = "Factor de carga Longitudinal  debida a la tensión del cable"
        '
        'FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn
        '
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.DataPropertyName = "Factor de carga Transversal debida a la tensión del cable"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.HeaderText = "Factor de carga Transversal debida a la tensión del cable"
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.Name = "FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn"
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FactorDeCargaTransversalDebidaALaTensiónDelCableDataGridViewTextBoxColumn.ToolTipText = "Factor de carga Transversal debida a la tensión del cable"
        '
        'CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn
        '
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.DataPropertyName = "Coeficiente de seguridad de la torre"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.HeaderText = "Coeficiente de seguridad de la torre"
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.Name = "CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn"
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CoeficienteDeSeguridadDeLaTorreDataGridViewTextBoxColumn.ToolTipText = "Coeficiente de seguridad de la torre"
        '
        'TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn
        '
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn.DataPropertyName = "Tipos de torre sobre la que se aplica"
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn.HeaderText = "Tipos de torre sobre la que se aplica"
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn.Name = "TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn"
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TiposDeTorreSobreLaQueSeAplicaDataGridViewComboButtonColumn.Text = "Tipos de torre sobre la que se aplica"
        '
        'AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn
        '
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn.DataPropertyName = "Ajustes  de cargas de cables ¿ Se ajustan ?"
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn.HeaderText = "Ajustes  de cargas de cables ¿ Se ajustan ?"
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn.Name = "AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn"
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AjustesDeCargasDeCablesSeAjustanDataGridViewComboBoxColumn.ToolTipText = "Ajustes  de cargas de cables ¿ Se ajustan ?"
        '
        'Ajuste1TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_1_TipoDeCable"
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste1TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste1TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste1SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste1_SeAplicaA"
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste1SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste1SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste1TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste1TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste1_Tipo"
        Me.Ajuste1TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste1TipoDataGridViewComboBoxColumn.Name = "Ajuste1TipoDataGridViewComboBoxColumn"
        Me.Ajuste1TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste1TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste1Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste1_Valor1"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.Name = "Ajuste1Valor1DataGridViewTextBoxColumn"
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste1Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste1Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste1_Valor2_Cantidad"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste1Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste1Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste2TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_2_TipoDeCable"
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste2TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste2TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste2SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste2_SeAplicaA"
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste2SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste2SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste2TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste2TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste2_Tipo"
        Me.Ajuste2TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste2TipoDataGridViewComboBoxColumn.Name = "Ajuste2TipoDataGridViewComboBoxColumn"
        Me.Ajuste2TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste2TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste2Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste2_Valor1"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.Name = "Ajuste2Valor1DataGridViewTextBoxColumn"
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste2Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste2Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste2_Valor2_Cantidad"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste2Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste2Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste3TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_3_TipoDeCable"
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste3TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste3TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste3SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste3_SeAplicaA"
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste3SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste3SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste3TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste3TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste3_Tipo"
        Me.Ajuste3TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste3TipoDataGridViewComboBoxColumn.Name = "Ajuste3TipoDataGridViewComboBoxColumn"
        Me.Ajuste3TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste3TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste3Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste3_Valor1"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.Name = "Ajuste3Valor1DataGridViewTextBoxColumn"
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste3Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste3Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste3_Valor2_Cantidad"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste3Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste3Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste4TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_4_TipoDeCable"
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste4TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste4TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste4SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste4_SeAplicaA"
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste4SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste4SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste4TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste4TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste4_Tipo"
        Me.Ajuste4TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste4TipoDataGridViewComboBoxColumn.Name = "Ajuste4TipoDataGridViewComboBoxColumn"
        Me.Ajuste4TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste4TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste4Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste4_Valor1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.Name = "Ajuste4Valor1DataGridViewTextBoxColumn"
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste4Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste4Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste4_Valor2_Cantidad"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste4Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste4Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste5TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_5_TipoDeCable"
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste5TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste5TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste5SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste5_SeAplicaA"
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste5SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste5SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste5TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste5TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste5_Tipo"
        Me.Ajuste5TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste5TipoDataGridViewComboBoxColumn.Name = "Ajuste5TipoDataGridViewComboBoxColumn"
        Me.Ajuste5TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste5TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste5Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste5_Valor1"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.Name = "Ajuste5Valor1DataGridViewTextBoxColumn"
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste5Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste5Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste5_Valor2_Cantidad"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste5Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste5Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste6TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste6_TipoDeCable"
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste6TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste6TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste6SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste6_SeAplicaA"
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste6SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste6SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste6TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste6TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste6_Tipo"
        Me.Ajuste6TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste6TipoDataGridViewComboBoxColumn.Name = "Ajuste6TipoDataGridViewComboBoxColumn"
        Me.Ajuste6TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste6TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste6Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste6_Valor1"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.Name = "Ajuste6Valor1DataGridViewTextBoxColumn"
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste6Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste6Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste6_Valor2_Cantidad"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste6Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste6Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste7TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_7_TipoDeCable"
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste7TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste7TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste7SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste7_SeAplicaA"
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste7SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste7SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste7TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste7TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste7_Tipo"
        Me.Ajuste7TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste7TipoDataGridViewComboBoxColumn.Name = "Ajuste7TipoDataGridViewComboBoxColumn"
        Me.Ajuste7TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste7TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste7Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste7_Valor1"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle21
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.Name = "Ajuste7Valor1DataGridViewTextBoxColumn"
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste7Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste7Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste7_Valor2_Cantidad"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle22
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste7Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste7Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste8TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_8_TipoDeCable"
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste8TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste8TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste8SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste8_SeAplicaA"
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste8SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste8SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste8TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste8TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste8_Tipo"
        Me.Ajuste8TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste8TipoDataGridViewComboBoxColumn.Name = "Ajuste8TipoDataGridViewComboBoxColumn"
        Me.Ajuste8TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste8TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste8Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste8_Valor1"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle23
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.Name = "Ajuste8Valor1DataGridViewTextBoxColumn"
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste8Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste8Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste8_Valor2_Cantidad"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle24
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste8Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste8Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste9TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_9_TipoDeCable"
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste9TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste9TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste9SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste9_SeAplicaA"
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste9SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste9SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste9TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste9TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste9_Tipo"
        Me.Ajuste9TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste9TipoDataGridViewComboBoxColumn.Name = "Ajuste9TipoDataGridViewComboBoxColumn"
        Me.Ajuste9TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste9TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste9Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste9_Valor1"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle25
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.Name = "Ajuste9Valor1DataGridViewTextBoxColumn"
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste9Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste9Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste9_Valor2_Cantidad"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle26
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste9Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste9Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste10TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_10_TipoDeCable"
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste10TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste10TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste10SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste10_SeAplicaA"
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste10SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste10SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste10TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste10TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste10_Tipo"
        Me.Ajuste10TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste10TipoDataGridViewComboBoxColumn.Name = "Ajuste10TipoDataGridViewComboBoxColumn"
        Me.Ajuste10TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste10TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste10Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste10_Valor1"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle27
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.Name = "Ajuste10Valor1DataGridViewTextBoxColumn"
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste10Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste10Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste10_Valor2_Cantidad"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle28
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste10Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste10Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste11TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_11_TipoDeCable"
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste11TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste11TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste11SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste11_SeAplicaA"
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste11SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste11SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste11TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste11TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste11_Tipo"
        Me.Ajuste11TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste11TipoDataGridViewComboBoxColumn.Name = "Ajuste11TipoDataGridViewComboBoxColumn"
        Me.Ajuste11TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste11TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste11Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste11_Valor1"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle29
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.Name = "Ajuste11Valor1DataGridViewTextBoxColumn"
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste11Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste11Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste11_Valor2_Cantidad"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle30
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste11Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste11Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'Ajuste12TipoDeCableDataGridViewComboBoxColumn
        '
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn.DataPropertyName = "Ajuste_12_TipoDeCable"
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn.HeaderText = "Tipos de cable"
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn.Name = "Ajuste12TipoDeCableDataGridViewComboBoxColumn"
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste12TipoDeCableDataGridViewComboBoxColumn.ToolTipText = "Tipos de cable"
        '
        'Ajuste12SeAplicaADataGridViewComboBoxColumn
        '
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn.DataPropertyName = "Ajuste12_SeAplicaA"
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn.HeaderText = "Se aplica a ..."
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn.Name = "Ajuste12SeAplicaADataGridViewComboBoxColumn"
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste12SeAplicaADataGridViewComboBoxColumn.ToolTipText = "Se aplica a ..."
        '
        'Ajuste12TipoDataGridViewComboBoxColumn
        '
        Me.Ajuste12TipoDataGridViewComboBoxColumn.DataPropertyName = "Ajuste12_Tipo"
        Me.Ajuste12TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.Ajuste12TipoDataGridViewComboBoxColumn.Name = "Ajuste12TipoDataGridViewComboBoxColumn"
        Me.Ajuste12TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ajuste12TipoDataGridViewComboBoxColumn.ToolTipText = "Tipo"
        '
        'Ajuste12Valor1DataGridViewTextBoxColumn
        '
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.DataPropertyName = "Ajuste12_Valor1"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle31
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.HeaderText = "Valor 1 (%)"
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.Name = "Ajuste12Valor1DataGridViewTextBoxColumn"
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste12Valor1DataGridViewTextBoxColumn.ToolTipText = "Valor 1 (%)"
        '
        'Ajuste12Valor2CantidadDataGridViewTextBoxColumn
        '
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.DataPropertyName = "Ajuste12_Valor2_Cantidad"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle32
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.HeaderText = "Valor 2 (Cantidad)"
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.Name = "Ajuste12Valor2CantidadDataGridViewTextBoxColumn"
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ajuste12Valor2CantidadDataGridViewTextBoxColumn.ToolTipText = "Valor 2 (Cantidad)"
        '
        'BSCargasEstructuras
        '
        Me.BSCargasEstructuras.DataSource = Me.DSCargasEstructuras
        Me.BSCargasEstructuras.DataMember = "CargasEstructuras"
        '
        'DSCargasEstructuras
        '
        Me.DSCargasEstructuras.DataSetName = "NewDataSet"
        Me.DSCargasEstructuras.Tables.AddRange(New System.Data.DataTable() {Me.DataTableCargasEstructuras})
        '
        'DataTableCargasEstructuras
        '
        Me.DataTableCargasEstructuras.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn13, Me.DataColumn14, Me.DataColumn12, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56, Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62, Me.DataColumn63, Me.DataColumn64, Me.DataColumn65, Me.DataColumn66, Me.DataColumn67, Me.DataColumn68, Me.DataColumn69, Me.DataColumn70, Me.DataColumn71, Me.DataColumn72})
        Me.DataTableCargasEstructuras.TableName = "CargasEstructuras"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Descripción"
        Me.DataColumn1.ColumnName = "Descripción"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Caso de clima"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Condiciones del cable"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Dirección del viento"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Ángulo de viento"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Factor de carga para fuerzas verticales"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Factor de cargas para fuerzas debidas al viento"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Factor de carga Longitudinal  debida a la tensión del cable"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Factor de carga Transversal debida a la tensión del cable"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Coeficiente de seguridad de la torre"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Tipos de torre sobre la que se aplica"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "Ajustes  de cargas de cables ¿ Se ajustan ?"
        Me.DataColumn13.ColumnName = "Ajustes  de cargas de cables ¿ Se ajustan ?"
        '
        'DataColumn14
        '
        Me.DataColumn14.Caption = "Tipo de cable"
        Me.DataColumn14.ColumnName = "Ajuste_1_TipoDeCable"
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Se aplica a ..."
        Me.DataColumn12.ColumnName = "Ajuste1_SeAplicaA"
        '
        'DataColumn15
        '
        Me.DataColumn15.Caption = "Tipo"
        Me.DataColumn15.ColumnName = "Ajuste1_Tipo"
        '
        'DataColumn16
        '
        Me.DataColumn16.Caption = "Valor 1"
        Me.DataColumn16.ColumnName = "Ajuste1_Valor1"
        '
        'DataColumn17
        '
        Me.DataColumn17.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn17.ColumnName = "Ajuste1_Valor2_Cantidad"
        '
        'DataColumn18
        '
        Me.DataColumn18.Caption = "Tipo de cable"
        Me.DataColumn18.ColumnName = "Ajuste_2_TipoDeCable"
        '
        'DataColumn19
        '
        Me.DataColumn19.Caption = "Se aplica a ..."
        Me.DataColumn19.ColumnName = "Ajuste2_SeAplicaA"
        '
        'DataColumn20
        '
        Me.DataColumn20.Caption = "Tipo"
        Me.DataColumn20.ColumnName = "Ajuste2_Tipo"
        '
        'DataColumn21
        '
        Me.DataColumn21.Caption = "Valor 1"
        Me.DataColumn21.ColumnName = "Ajuste2_Valor1"
        '
        'DataColumn22
        '
        Me.DataColumn22.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn22.ColumnName = "Ajuste2_Valor2_Cantidad"
        '
        'DataColumn23
        '
        Me.DataColumn23.Caption = "Tipo de cable"
        Me.DataColumn23.ColumnName = "Ajuste_3_TipoDeCable"
        '
        'DataColumn24
        '
        Me.DataColumn24.Caption = "Se aplica a ..."
        Me.DataColumn24.ColumnName = "Ajuste3_SeAplicaA"
        '
        'DataColumn25
        '
        Me.DataColumn25.Caption = "Tipo"
        Me.DataColumn25.ColumnName = "Ajuste3_Tipo"
        '
        'DataColumn26
        '
        Me.DataColumn26.Caption = "Valor 1"
        Me.DataColumn26.ColumnName = "Ajuste3_Valor1"
        '
        'DataColumn27
        '
        Me.DataColumn27.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn27.ColumnName = "Ajuste3_Valor2_Cantidad"
        '
        'DataColumn28
        '
        Me.DataColumn28.Caption = "Tipo de cable"
        Me.DataColumn28.ColumnName = "Ajuste_4_TipoDeCable"
        '
        'DataColumn29
        '
        Me.DataColumn29.Caption = "Se aplica a ..."
        Me.DataColumn29.ColumnName = "Ajuste4_SeAplicaA"
        '
        'DataColumn30
        '
        Me.DataColumn30.Caption = "Tipo"
        Me.DataColumn30.ColumnName = "Ajuste4_Tipo"
        '
        'DataColumn31
        '
        Me.DataColumn31.Caption = "Valor 1"
        Me.DataColumn31.ColumnName = "Ajuste4_Valor1"
        '
        'DataColumn32
        '
        Me.DataColumn32.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn32.ColumnName = "Ajuste4_Valor2_Cantidad"
        '
        'DataColumn33
        '
        Me.DataColumn33.Caption = "Tipo de cable"
        Me.DataColumn33.ColumnName = "Ajuste_5_TipoDeCable"
        '
        'DataColumn34
        '
        Me.DataColumn34.Caption = "Se aplica a ..."
        Me.DataColumn34.ColumnName = "Ajuste5_SeAplicaA"
        '
        'DataColumn35
        '
        Me.DataColumn35.Caption = "Tipo"
        Me.DataColumn35.ColumnName = "Ajuste5_Tipo"
        '
        'DataColumn36
        '
        Me.DataColumn36.Caption = "Valor 1"
        Me.DataColumn36.ColumnName = "Ajuste5_Valor1"
        '
        'DataColumn37
        '
        Me.DataColumn37.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn37.ColumnName = "Ajuste5_Valor2_Cantidad"
        '
        'DataColumn38
        '
        Me.DataColumn38.Caption = "Tipo de cable"
        Me.DataColumn38.ColumnName = "Ajuste6_TipoDeCable"
        '
        'DataColumn39
        '
        Me.DataColumn39.Caption = "Se aplica a ..."
        Me.DataColumn39.ColumnName = "Ajuste6_SeAplicaA"
        '
        'DataColumn40
        '
        Me.DataColumn40.Caption = "Tipo"
        Me.DataColumn40.ColumnName = "Ajuste6_Tipo"
        '
        'DataColumn41
        '
        Me.DataColumn41.Caption = "Valor 1"
        Me.DataColumn41.ColumnName = "Ajuste6_Valor1"
        '
        'DataColumn42
        '
        Me.DataColumn42.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn42.ColumnName = "Ajuste6_Valor2_Cantidad"
        '
        'DataColumn43
        '
        Me.DataColumn43.Caption = "Tipo de cable"
        Me.DataColumn43.ColumnName = "Ajuste_7_TipoDeCable"
        '
        'DataColumn44
        '
        Me.DataColumn44.Caption = "Se aplica a ..."
        Me.DataColumn44.ColumnName = "Ajuste7_SeAplicaA"
        '
        'DataColumn45
        '
        Me.DataColumn45.Caption = "Tipo"
        Me.DataColumn45.ColumnName = "Ajuste7_Tipo"
        '
        'DataColumn46
        '
        Me.DataColumn46.Caption = "Valor 1"
        Me.DataColumn46.ColumnName = "Ajuste7_Valor1"
        '
        'DataColumn47
        '
        Me.DataColumn47.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn47.ColumnName = "Ajuste7_Valor2_Cantidad"
        '
        'DataColumn48
        '
        Me.DataColumn48.Caption = "Tipo de cable"
        Me.DataColumn48.ColumnName = "Ajuste_8_TipoDeCable"
        '
        'DataColumn49
        '
        Me.DataColumn49.Caption = "Se aplica a ..."
        Me.DataColumn49.ColumnName = "Ajuste8_SeAplicaA"
        '
        'DataColumn50
        '
        Me.DataColumn50.Caption = "Tipo"
        Me.DataColumn50.ColumnName = "Ajuste8_Tipo"
        '
        'DataColumn51
        '
        Me.DataColumn51.Caption = "Valor 1"
        Me.DataColumn51.ColumnName = "Ajuste8_Valor1"
        '
        'DataColumn52
        '
        Me.DataColumn52.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn52.ColumnName = "Ajuste8_Valor2_Cantidad"
        '
        'DataColumn53
        '
        Me.DataColumn53.Caption = "Tipo de cable"
        Me.DataColumn53.ColumnName = "Ajuste_9_TipoDeCable"
        '
        'DataColumn54
        '
        Me.DataColumn54.Caption = "Se aplica a ..."
        Me.DataColumn54.ColumnName = "Ajuste9_SeAplicaA"
        '
        'DataColumn55
        '
        Me.DataColumn55.Caption = "Tipo"
        Me.DataColumn55.ColumnName = "Ajuste9_Tipo"
        '
        'DataColumn56
        '
        Me.DataColumn56.Caption = "Valor 1"
        Me.DataColumn56.ColumnName = "Ajuste9_Valor1"
        '
        'DataColumn57
        '
        Me.DataColumn57.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn57.ColumnName = "Ajuste9_Valor2_Cantidad"
        '
        'DataColumn58
        '
        Me.DataColumn58.Caption = "Tipo de cable"
        Me.DataColumn58.ColumnName = "Ajuste_10_TipoDeCable"
        '
        'DataColumn59
        '
        Me.DataColumn59.Caption = "Se aplica a ..."
        Me.DataColumn59.ColumnName = "Ajuste10_SeAplicaA"
        '
        'DataColumn60
        '
        Me.DataColumn60.Caption = "Tipo"
        Me.DataColumn60.ColumnName = "Ajuste10_Tipo"
        '
        'DataColumn61
        '
        Me.DataColumn61.Caption = "Valor 1"
        Me.DataColumn61.ColumnName = "Ajuste10_Valor1"
        '
        'DataColumn62
        '
        Me.DataColumn62.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn62.ColumnName = "Ajuste10_Valor2_Cantidad"
        '
        'DataColumn63
        '
        Me.DataColumn63.Caption = "Tipo de cable"
        Me.DataColumn63.ColumnName = "Ajuste_11_TipoDeCable"
        '
        'DataColumn64
        '
        Me.DataColumn64.Caption = "Se aplica a ..."
        Me.DataColumn64.ColumnName = "Ajuste11_SeAplicaA"
        '
        'DataColumn65
        '
        Me.DataColumn65.Caption = "Tipo"
        Me.DataColumn65.ColumnName = "Ajuste11_Tipo"
        '
        'DataColumn66
        '
        Me.DataColumn66.Caption = "Valor 1"
        Me.DataColumn66.ColumnName = "Ajuste11_Valor1"
        '
        'DataColumn67
        '
        Me.DataColumn67.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn67.ColumnName = "Ajuste11_Valor2_Cantidad"
        '
        'DataColumn68
        '
        Me.DataColumn68.Caption = "Tipo de cable"
        Me.DataColumn68.ColumnName = "Ajuste_12_TipoDeCable"
        '
        'DataColumn69
        '
        Me.DataColumn69.Caption = "Se aplica a ..."
        Me.DataColumn69.ColumnName = "Ajuste12_SeAplicaA"
        '
        'DataColumn70
        '
        Me.DataColumn70.Caption = "Tipo"
        Me.DataColumn70.ColumnName = "Ajuste12_Tipo"
        '
        'DataColumn71
        '
        Me.DataColumn71.Caption = "Valor 1"
        Me.DataColumn71.ColumnName = "Ajuste12_Valor1"
        '
        'DataColumn72
        '
        Me.DataColumn72.Caption = "Valor 2 (Cantidad)"
        Me.DataColumn72.ColumnName = "Ajuste12_Valor2_Cantidad"
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BSCargasEstructuras
        Me.Navegador.CountItem = Me.BNumTraccion
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimera, Me.BIrAAnteriorTraccion, Me.BindingNavigatorSeparator, Me.BIrATraccion, Me.BNumTraccion, Me.BindingNavigatorSeparator1, Me.BIrASiguienteTraccion, Me.BIrAUltimoTraccion, Me.BindingNavigatorSeparator2, Me.BClonarCargaEstructura, Me.ToolStripSeparator1, Me.BBajarCriterioCarga, Me.BSubirCriterioCarga, Me.ToolStripSeparator2, Me.BInsertarCargaEstructura, Me.BEliminarCargaEstructura})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(294, 373)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimera
        Me.Navegador.MoveLastItem = Me.BIrAUltimoTraccion
        Me.Navegador.MoveNextItem = Me.BIrASiguienteTraccion
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorTraccion
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrATraccion
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(385, 27)
        Me.Navegador.TabIndex = 2
        '
        'BNumTraccion
        '
        Me.BNumTraccion.Name = "BNumTraccion"
        Me.BNumTraccion.Size = New System.Drawing.Size(48, 24)
        Me.BNumTraccion.Text = "de {0}"
        Me.BNumTraccion.ToolTipText = "Número total de cruzamientos"
        '
        'BIrAPrimera
        '
        Me.BIrAPrimera.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimera.Image = CType(resources.GetObject("BIrAPrimera.Image"), System.Drawing.Image)
        Me.BIrAPrimera.Name = "BIrAPrimera"
        Me.BIrAPrimera.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimera.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimera.Text = "Ir al principio"
        '
        'BIrAAnteriorTraccion
        '
        Me.BIrAAnteriorTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorTraccion.Image = CType(resources.GetObject("BIrAAnteriorTraccion.Image"), System.Drawing.Image)
        Me.BIrAAnteriorTraccion.Name = "BIrAAnteriorTraccion"
        Me.BIrAAnteriorTraccion.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorTraccion.Text = "Anterior"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'BIrATraccion
        '
        Me.BIrATraccion.AccessibleName = "Posición"
        Me.BIrATraccion.AutoSize = False
        Me.BIrATraccion.Name = "BIrATraccion"
        Me.BIrATraccion.Size = New System.Drawing.Size(65, 27)
        Me.BIrATraccion.Tag = "Ir a ..."
        Me.BIrATraccion.Text = "0"
        Me.BIrATraccion.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BIrATraccion.ToolTipText = "Ir a ..."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BIrASiguienteTraccion
        '
        Me.BIrASiguienteTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrASiguienteTraccion.Image = CType(resources.GetObject("BIrASiguienteTraccion.Image"), System.Drawing.Image)
        Me.BIrASiguienteTraccion.Name = "BIrASiguienteTraccion"
        Me.BIrASiguienteTraccion.RightToLeftAutoMirrorImage = True
        Me.BIrASiguienteTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BIrASiguienteTraccion.Text = "Siguiente"
        '
        'BIrAUltimoTraccion
        '
        Me.BIrAUltimoTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAUltimoTraccion.Image = CType(resources.GetObject("BIrAUltimoTraccion.Image"), System.Drawing.Image)
        Me.BIrAUltimoTraccion.Name = "BIrAUltimoTraccion"
        Me.BIrAUltimoTraccion.RightToLeftAutoMirrorImage = True
        Me.BIrAUltimoTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BIrAUltimoTraccion.Text = "Ir al final"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'BClonarCargaEstructura
        '
        Me.BClonarCargaEstructura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BClonarCargaEstructura.Image = Global.PosteWin_v4._0.My.Resources.Resources.insertar_capa
        Me.BClonarCargaEstructura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BClonarCargaEstructura.Name = "BClonarCargaEstructura"
        Me.BClonarCargaEstructura.Size = New System.Drawing.Size(23, 24)
        Me.BClonarCargaEstructura.Text = "Clonar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BBajarCriterioCarga
        '
        Me.BBajarCriterioCarga.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBajarCriterioCarga.Image = CType(resources.GetObject("BBajarCriterioCarga.Image"), System.Drawing.Image)
        Me.BBajarCriterioCarga.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BBajarCriterioCarga.Name = "BBajarCriterioCarga"
        Me.BBajarCriterioCarga.Size = New System.Drawing.Size(23, 24)
        Me.BBajarCriterioCarga.Text = "Bajar"
        '
        'BSubirCriterioCarga
        '
        Me.BSubirCriterioCarga.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSubirCriterioCarga.Image = CType(resources.GetObject("BSubirCriterioCarga.Image"), System.Drawing.Image)
        Me.BSubirCriterioCarga.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BSubirCriterioCarga.Name = "BSubirCriterioCarga"
        Me.BSubirCriterioCarga.Size = New System.Drawing.Size(23, 24)
        Me.BSubirCriterioCarga.Text = "Subir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'BInsertarCargaEstructura
        '
        Me.BInsertarCargaEstructura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarCargaEstructura.Image = Global.PosteWin_v4._0.My.Resources.Resources.edit_add
        Me.BInsertarCargaEstructura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarCargaEstructura.Name = "BInsertarCargaEstructura"
        Me.BInsertarCargaEstructura.Size = New System.Drawing.Size(23, 24)
        Me.BInsertarCargaEstructura.Text = "Insertar"
        '
        'BEliminarCargaEstructura
        '
        Me.BEliminarCargaEstructura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarCargaEstructura.Image = Global.PosteWin_v4._0.My.Resources.Resources.edit_remove
        Me.BEliminarCargaEstructura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarCargaEstructura.Name = "BEliminarCargaEstructura"
        Me.BEliminarCargaEstructura.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarCargaEstructura.Text = "Eliminar"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Descripción"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 24
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ángulo de viento"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ángulo de viento"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 24
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Factor de carga para fuerzas verticales"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Factor de carga para fuerzas verticales"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 23
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Factor de cargas para fuerzas debidas al viento"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Factor de cargas para fuerzas debidas al viento"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 24
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Factor de carga Longitudinal  debida a la tensión del cable"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Factor de carga Longitudinal  debida a la tensión del cable"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 24
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Factor de carga Transversal debida a la tensión del cable"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Factor de carga Transversal debida a la tensión del cable"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 24
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Coeficiente de seguridad de la torre"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Coeficiente de seguridad de la torre"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 23
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Tipos de cable"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tipos de cable"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 24
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Ajuste1_Valor"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Ajuste1_Valor"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 24
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Ajuste1_Cantidad"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Ajuste1_Cantidad"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 23
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Ajuste2_Valor"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Ajuste2_Valor"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 24
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Ajuste2_Cantidad"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Ajuste2_Cantidad"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 23
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Ajuste3_Valor"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Ajuste3_Valor"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 24
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Ajuste3_Cantidad"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Ajuste3_Cantidad"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 23
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Ajuste4_Valor"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Ajuste4_Valor"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 23
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Ajuste4_Cantidad"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Ajuste4_Cantidad"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 24
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Ajuste5_Valor"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Ajuste5_Valor"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 23
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Ajuste5_Cantidad"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Ajuste5_Cantidad"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 24
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Ajuste6_Valor"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Ajuste6_Valor"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 23
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Ajuste6_Cantidad"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Ajuste6_Cantidad"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 24
        '
        'FCriteriosCargasEstructuras_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 455)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "FCriteriosCargasEstructuras_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Criterios cargas sobre estructuras"
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        CType(Me.DGVCargasEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSCargasEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSCargasEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableCargasEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
