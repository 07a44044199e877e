<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarConductores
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarConductores))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bAnadirConductor = New System.Windows.Forms.ToolStripButton()
        Me.ConductoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSConductores = New PosteWin_v4._0.DBMS_Evravel_DataSet()
        Me.bNumConductores = New System.Windows.Forms.ToolStripLabel()
        Me.bEliminarConductor = New System.Windows.Forms.ToolStripButton()
        Me.bIrAPrimerConductor = New System.Windows.Forms.ToolStripButton()
        Me.bIrAAnteriorConductor = New System.Windows.Forms.ToolStripButton()
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrAPosicionConductor = New System.Windows.Forms.ToolStripTextBox()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrASiguienteConductor = New System.Windows.Forms.ToolStripButton()
        Me.bIrAUltimoConductor = New System.Windows.Forms.ToolStripButton()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.DGVTablaConductores = New System.Windows.Forms.DataGridView()
        Me.IDColum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreUNEColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.SeccionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModuloElasticidadColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesoColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiámetroAparentemmColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargaDeRoturaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoeficienteDilatacionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResistenciaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaACond1Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaACond2Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaBCond1Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaBCond2Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaBCond3Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaBCond4Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaCCond1Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaCCond2Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaCCond3Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaCCond4Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConductoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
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
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSConductores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContenido.SuspendLayout()
        CType(Me.DGVTablaConductores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 351)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(1274, 54)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(1046, 11)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(1155, 11)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Me.bAnadirConductor
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.ConductoresBindingSource
        Me.Navegador.CountItem = Me.bNumConductores
        Me.Navegador.DeleteItem = Me.bEliminarConductor
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bIrAPrimerConductor, Me.bIrAAnteriorConductor, Me.Separador1, Me.bIrAPosicionConductor, Me.bNumConductores, Me.Separador2, Me.bIrASiguienteConductor, Me.bIrAUltimoConductor, Me.Separador3, Me.bAnadirConductor, Me.bEliminarConductor})
        Me.Navegador.Location = New System.Drawing.Point(464, 311)
        Me.Navegador.MoveFirstItem = Me.bIrAPrimerConductor
        Me.Navegador.MoveLastItem = Me.bIrAUltimoConductor
        Me.Navegador.MoveNextItem = Me.bIrASiguienteConductor
        Me.Navegador.MovePreviousItem = Me.bIrAAnteriorConductor
        Me.Navegador.Name = "Navegador"
        Me.Navegador.PositionItem = Me.bIrAPosicionConductor
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Navegador.Size = New System.Drawing.Size(274, 27)
        Me.Navegador.TabIndex = 0
        Me.Navegador.Text = "Navegador"
        '
        'bAnadirConductor
        '
        Me.bAnadirConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bAnadirConductor.Image = My.Resources.Resources.edit_add
        Me.bAnadirConductor.Name = "bAnadirConductor"
        Me.bAnadirConductor.RightToLeftAutoMirrorImage = True
        Me.bAnadirConductor.Size = New System.Drawing.Size(23, 24)
        Me.bAnadirConductor.Text = "Agregar nuevo conductor"
        '
        'ConductoresBindingSource
        '
        Me.ConductoresBindingSource.DataMember = "Conductores"
        Me.ConductoresBindingSource.DataSource = Me.DSConductores
        '
        'DSConductores
        '
        Me.DSConductores.DataSetName = "ConductoresDataSet"
        Me.DSConductores.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bNumConductores
        '
        Me.bNumConductores.Name = "bNumConductores"
        Me.bNumConductores.Size = New System.Drawing.Size(48, 24)
        Me.bNumConductores.Text = "de {0}"
        Me.bNumConductores.ToolTipText = "Número total de conductores"
        '
        'bEliminarConductor
        '
        Me.bEliminarConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bEliminarConductor.Image = My.Resources.Resources.edit_remove
        Me.bEliminarConductor.Name = "bEliminarConductor"
        Me.bEliminarConductor.RightToLeftAutoMirrorImage = True
        Me.bEliminarConductor.Size = New System.Drawing.Size(23, 24)
        Me.bEliminarConductor.Text = "Eliminar conductor"
        '
        'bIrAPrimerConductor
        '
        Me.bIrAPrimerConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAPrimerConductor.Image = CType(resources.GetObject("bIrAPrimerConductor.Image"), System.Drawing.Image)
        Me.bIrAPrimerConductor.Name = "bIrAPrimerConductor"
        Me.bIrAPrimerConductor.RightToLeftAutoMirrorImage = True
        Me.bIrAPrimerConductor.Size = New System.Drawing.Size(23, 24)
        Me.bIrAPrimerConductor.Text = "Ir al principio"
        '
        'bIrAAnteriorConductor
        '
        Me.bIrAAnteriorConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAAnteriorConductor.Image = CType(resources.GetObject("bIrAAnteriorConductor.Image"), System.Drawing.Image)
        Me.bIrAAnteriorConductor.Name = "bIrAAnteriorConductor"
        Me.bIrAAnteriorConductor.RightToLeftAutoMirrorImage = True
        Me.bIrAAnteriorConductor.Size = New System.Drawing.Size(23, 24)
        Me.bIrAAnteriorConductor.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'bIrAPosicionConductor
        '
        Me.bIrAPosicionConductor.AccessibleName = "Posición"
        Me.bIrAPosicionConductor.AutoSize = False
        Me.bIrAPosicionConductor.Name = "bIrAPosicionConductor"
        Me.bIrAPosicionConductor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bIrAPosicionConductor.Size = New System.Drawing.Size(65, 27)
        Me.bIrAPosicionConductor.Text = "0"
        Me.bIrAPosicionConductor.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bIrAPosicionConductor.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'bIrASiguienteConductor
        '
        Me.bIrASiguienteConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrASiguienteConductor.Image = CType(resources.GetObject("bIrASiguienteConductor.Image"), System.Drawing.Image)
        Me.bIrASiguienteConductor.Name = "bIrASiguienteConductor"
        Me.bIrASiguienteConductor.RightToLeftAutoMirrorImage = True
        Me.bIrASiguienteConductor.Size = New System.Drawing.Size(23, 24)
        Me.bIrASiguienteConductor.Text = "Avanzar"
        '
        'bIrAUltimoConductor
        '
        Me.bIrAUltimoConductor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAUltimoConductor.Image = CType(resources.GetObject("bIrAUltimoConductor.Image"), System.Drawing.Image)
        Me.bIrAUltimoConductor.Name = "bIrAUltimoConductor"
        Me.bIrAUltimoConductor.RightToLeftAutoMirrorImage = True
        Me.bIrAUltimoConductor.Size = New System.Drawing.Size(23, 24)
        Me.bIrAUltimoConductor.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'PanelContenido
        '
        Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.DGVTablaConductores)
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(1274, 351)
        Me.PanelContenido.TabIndex = 0
        '
        'DGVTablaConductores
        '
        Me.DGVTablaConductores.AllowUserToAddRows = False
        Me.DGVTablaConductores.AllowUserToDeleteRows = False
        Me.DGVTablaConductores.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVTablaConductores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVTablaConductores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVTablaConductores.AutoGenerateColumns = False
        Me.DGVTablaConductores.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTablaConductores.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTablaConductores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVTablaConductores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTablaConductores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDColum, Me.NombreColumn, Me.NombreUNEColumn, Me.TipoColumn, Me.SeccionColumn, Me.ModuloElasticidadColumn, Me.PesoColumn, Me.DiámetroAparentemmColumn, Me.CargaDeRoturaColumn, Me.CoeficienteDilatacionColumn, Me.ResistenciaColumn, Me.ZonaACond1Column, Me.ZonaACond2Column, Me.ZonaBCond1Column, Me.ZonaBCond2Column, Me.ZonaBCond3Column, Me.ZonaBCond4Column, Me.ZonaCCond1Column, Me.ZonaCCond2Column, Me.ZonaCCond3Column, Me.ZonaCCond4Column})
        Me.DGVTablaConductores.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGVTablaConductores.DataSource = Me.ConductoresBindingSource
        Me.DGVTablaConductores.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVTablaConductores.Location = New System.Drawing.Point(16, 15)
        Me.DGVTablaConductores.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVTablaConductores.MultiSelect = False
        Me.DGVTablaConductores.Name = "DGVTablaConductores"
        Me.DGVTablaConductores.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DGVTablaConductores.RowHeadersWidth = 24
        Me.DGVTablaConductores.RowTemplate.Height = 24
        Me.DGVTablaConductores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVTablaConductores.ShowCellErrors = False
        Me.DGVTablaConductores.ShowRowErrors = False
        Me.DGVTablaConductores.Size = New System.Drawing.Size(1242, 284)
        Me.DGVTablaConductores.TabIndex = 0
        '
        'IDColum
        '
        Me.IDColum.DataPropertyName = "ID"
        Me.IDColum.HeaderText = "ID"
        Me.IDColum.Name = "IDColum"
        Me.IDColum.Visible = False
        '
        'NombreColumn
        '
        Me.NombreColumn.DataPropertyName = "Nombre"
        Me.NombreColumn.HeaderText = "Nombre"
        Me.NombreColumn.Name = "NombreColumn"
        '
        'NombreUNEColumn
        '
        Me.NombreUNEColumn.DataPropertyName = "Nombre UNE"
        Me.NombreUNEColumn.HeaderText = "Nombre UNE"
        Me.NombreUNEColumn.Name = "NombreUNEColumn"
        '
        'TipoColumn
        '
        Me.TipoColumn.DataPropertyName = "Tipo"
        Me.TipoColumn.HeaderText = "Tipo"
        Me.TipoColumn.Name = "TipoColumn"
        '
        'SeccionColumn
        '
        Me.SeccionColumn.DataPropertyName = "Sección (mm²)"
        Me.SeccionColumn.HeaderText = "Sección (mm²)"
        Me.SeccionColumn.Name = "SeccionColumn"
        '
        'ModuloElasticidadColumn
        '
        Me.ModuloElasticidadColumn.DataPropertyName = "Modulo elasticidad (daN/mm²)"
        Me.ModuloElasticidadColumn.HeaderText = "Modulo elasticidad (daN/mm²)"
        Me.ModuloElasticidadColumn.Name = "ModuloElasticidadColumn"
        '
        'PesoColumn
        '
        Me.PesoColumn.DataPropertyName = "Peso (kg/m)"
        Me.PesoColumn.HeaderText = "Peso (kg/m)"
        Me.PesoColumn.Name = "PesoColumn"
        '
        'DiámetroAparentemmColumn
        '
        Me.DiámetroAparentemmColumn.DataPropertyName = "Diámetro aparente (mm)"
        Me.DiámetroAparentemmColumn.HeaderText = "Diámetro aparente (mm)"
        Me.DiámetroAparentemmColumn.Name = "DiámetroAparentemmColumn"
        '
        'CargaDeRoturaColumn
        '
        Me.CargaDeRoturaColumn.DataPropertyName = "Carga de rotura (daN)"
        Me.CargaDeRoturaColumn.HeaderText = "Carga de rotura (daN)"
        Me.CargaDeRoturaColumn.Name = "CargaDeRoturaColumn"
        '
        'CoeficienteDilatacionColumn
        '
        Me.CoeficienteDilatacionColumn.DataPropertyName = "Coeficiente dilatación (ºCe-1x10e-6)"
        Me.CoeficienteDilatacionColumn.HeaderText = "Coeficiente dilatación (ºCe-1x10e-6)"
        Me.CoeficienteDilatacionColumn.Name = "CoeficienteDilatacionColumn"
        '
        'ResistenciaColumn
        '
        Me.ResistenciaColumn.DataPropertyName = "Resistencia a 20º"
        Me.ResistenciaColumn.HeaderText = "Resistencia a 20º"
        Me.ResistenciaColumn.Name = "ResistenciaColumn"
        '
        'ZonaACond1Column
        '
        Me.ZonaACond1Column.DataPropertyName = "Zona A Cond 1"
        Me.ZonaACond1Column.HeaderText = ""
        Me.ZonaACond1Column.Name = "ZonaACond1Column"
        '
        'ZonaACond2Column
        '
        Me.ZonaACond2Column.DataPropertyName = "Zona A Cond 2"
        Me.ZonaACond2Column.HeaderText = ""
        Me.ZonaACond2Column.Name = "ZonaACond2Column"
        '
        'ZonaBCond1Column
        '
        Me.ZonaBCond1Column.DataPropertyName = "Zona B Cond 1"
        Me.ZonaBCond1Column.HeaderText = ""
        Me.ZonaBCond1Column.Name = "ZonaBCond1Column"
        '
        'ZonaBCond2Column
        '
        Me.ZonaBCond2Column.DataPropertyName = "Zona B Cond 2"
        Me.ZonaBCond2Column.HeaderText = ""
        Me.ZonaBCond2Column.Name = "ZonaBCond2Column"
        '
        'ZonaBCond3Column
        '
        Me.ZonaBCond3Column.DataPropertyName = "Zona B Cond 3"
        Me.ZonaBCond3Column.HeaderText = ""
        Me.ZonaBCond3Column.Name = "ZonaBCond3Column"
        '
        'ZonaBCond4Column
        '
        Me.ZonaBCond4Column.DataPropertyName = "Zona B Cond 4"
        Me.ZonaBCond4Column.HeaderText = ""
        Me.ZonaBCond4Column.Name = "ZonaBCond4Column"
        '
        'ZonaCCond1Column
        '
        Me.ZonaCCond1Column.DataPropertyName = "Zona C Cond 1"
        Me.ZonaCCond1Column.HeaderText = ""
        Me.ZonaCCond1Column.Name = "ZonaCCond1Column"
        '
        'ZonaCCond2Column
        '
        Me.ZonaCCond2Column.DataPropertyName = "Zona C Cond 2"
        Me.ZonaCCond2Column.HeaderText = ""
        Me.ZonaCCond2Column.Name = "ZonaCCond2Column"
        '
        'ZonaCCond3Column
        '
        Me.ZonaCCond3Column.DataPropertyName = "Zona C Cond 3"
        Me.ZonaCCond3Column.HeaderText = ""
        Me.ZonaCCond3Column.Name = "ZonaCCond3Column"
        '
        'ZonaCCond4Column
        '
        Me.ZonaCCond4Column.DataPropertyName = "Zona C Cond 4"
        Me.ZonaCCond4Column.HeaderText = ""
        Me.ZonaCCond4Column.Name = "ZonaCCond4Column"
        '
        'ConductoresTableAdapter
        '
        Me.ConductoresTableAdapter.ClearBeforeFill = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 61
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nombre UNE"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nombre UNE"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 61
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Sección (mm²)"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Sección (mm²)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 61
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Modulo elasticidad (daN/mm²)"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Modulo elasticidad (daN/mm²)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 61
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Peso (kg/m)"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Peso (kg/m)"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 61
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Diámetro aparente (mm)"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Diámetro aparente (mm)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 61
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Carga de rotura (daN)"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Carga de rotura (daN)"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Coeficiente dilatación (ºCe-1x10e-6)"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Coeficiente dilatación (ºCe-1x10e-6)"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 61
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Resistencia a 20º"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Resistencia a 20º"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 61
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Zona A Cond 1"
        Me.DataGridViewTextBoxColumn11.HeaderText = ""
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 61
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Zona A Cond 2"
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 61
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Zona B Cond 1"
        Me.DataGridViewTextBoxColumn13.HeaderText = ""
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Zona B Cond 2"
        Me.DataGridViewTextBoxColumn14.HeaderText = ""
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 61
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Zona B Cond 3"
        Me.DataGridViewTextBoxColumn15.HeaderText = ""
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 61
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Zona B Cond 4"
        Me.DataGridViewTextBoxColumn16.HeaderText = ""
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 61
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Zona C Cond 1"
        Me.DataGridViewTextBoxColumn17.HeaderText = ""
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 61
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Zona C Cond 2"
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 60
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Zona C Cond 3"
        Me.DataGridViewTextBoxColumn19.HeaderText = ""
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 61
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Zona C Cond 4"
        Me.DataGridViewTextBoxColumn20.HeaderText = ""
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 61
        '
        'FEditarConductores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(1274, 405)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FEditarConductores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de los conductores"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBotones.ResumeLayout(False)
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSConductores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.DGVTablaConductores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DSConductores As PosteWin_v4._0.DBMS_Evravel_DataSet
    Friend WithEvents ConductoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ConductoresTableAdapter As PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents bAnadirConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents bNumConductores As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bEliminarConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAPrimerConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAAnteriorConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrAPosicionConductor As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrASiguienteConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAUltimoConductor As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents DGVTablaConductores As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDColum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreUNEColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents SeccionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModuloElasticidadColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PesoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiámetroAparentemmColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CargaDeRoturaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoeficienteDilatacionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResistenciaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaACond1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaACond2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaBCond1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaBCond2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaBCond3Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaBCond4Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaCCond1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaCCond2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaCCond3Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaCCond4Column As System.Windows.Forms.DataGridViewTextBoxColumn


End Class
