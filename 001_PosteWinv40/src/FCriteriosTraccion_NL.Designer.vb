<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCriteriosTraccion_NL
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCriteriosTraccion_NL))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BAceptar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.TCControlZonas = New System.Windows.Forms.TabControl
        Me.Zona = New System.Windows.Forms.TabPage
        Me.DGVTraccion = New System.Windows.Forms.DataGridView
        Me.CondicionDeClimaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CondicionDelCableDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DeCargaDeRoturaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MáximaTensióndaNDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MáximaCteCatenariaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BindingSourceTraccion = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSTraccion = New System.Data.DataSet
        Me.DataTableTraccion = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BNumTraccion = New System.Windows.Forms.ToolStripLabel
        Me.BIrAPrimeraTraccion = New System.Windows.Forms.ToolStripButton
        Me.BIrAAnteriorTraccion = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BIrATraccion = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BIrASiguienteTraccion = New System.Windows.Forms.ToolStripButton
        Me.BIrAUltimoTraccion = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BAgregarTraccion = New System.Windows.Forms.ToolStripButton
        Me.BEliminarTraccion = New System.Windows.Forms.ToolStripButton
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        CType(Me.DGVTraccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTraccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSTraccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableTraccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        Me.SuspendLayout()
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
        Me.PanelBotones.Size = New System.Drawing.Size(782, 45)
        Me.PanelBotones.TabIndex = 7
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(562, 7)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.BCancelar.Location = New System.Drawing.Point(670, 7)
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
        Me.PanelContenido.Size = New System.Drawing.Size(782, 455)
        Me.PanelContenido.TabIndex = 6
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
        Me.TCControlZonas.Size = New System.Drawing.Size(764, 357)
        Me.TCControlZonas.TabIndex = 0
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.DGVTraccion)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(756, 328)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'DGVTraccion
        '
        Me.DGVTraccion.AllowUserToAddRows = False
        Me.DGVTraccion.AllowUserToDeleteRows = False
        Me.DGVTraccion.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVTraccion.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVTraccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVTraccion.AutoGenerateColumns = False
        Me.DGVTraccion.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTraccion.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTraccion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVTraccion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTraccion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CondicionDeClimaDataGridViewComboBoxColumn, Me.CondicionDelCableDataGridViewComboBoxColumn, Me.DeCargaDeRoturaDataGridViewTextBoxColumn, Me.MáximaTensióndaNDataGridViewTextBoxColumn, Me.MáximaCteCatenariaDataGridViewTextBoxColumn, Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn6})
        Me.DGVTraccion.DataSource = Me.BindingSourceTraccion
        Me.DGVTraccion.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVTraccion.GridColor = System.Drawing.SystemColors.Control
        Me.DGVTraccion.Location = New System.Drawing.Point(7, 7)
        Me.DGVTraccion.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVTraccion.MultiSelect = False
        Me.DGVTraccion.Name = "DGVTraccion"
        Me.DGVTraccion.RowHeadersWidth = 24
        Me.DGVTraccion.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVTraccion.RowTemplate.Height = 24
        Me.DGVTraccion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVTraccion.Size = New System.Drawing.Size(742, 314)
        Me.DGVTraccion.TabIndex = 0
        '
        'CondicionDeClimaDataGridViewComboBoxColumn
        '
        Me.CondicionDeClimaDataGridViewComboBoxColumn.DataPropertyName = "Condición de clima"
        Me.CondicionDeClimaDataGridViewComboBoxColumn.HeaderText = "Condición de clima"
        Me.CondicionDeClimaDataGridViewComboBoxColumn.Name = "CondicionDeClimaDataGridViewComboBoxColumn"
        Me.CondicionDeClimaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CondicionDelCableDataGridViewComboBoxColumn
        '
        Me.CondicionDelCableDataGridViewComboBoxColumn.DataPropertyName = "Condición del cable"
        Me.CondicionDelCableDataGridViewComboBoxColumn.HeaderText = "Condición del cable"
        Me.CondicionDelCableDataGridViewComboBoxColumn.Name = "CondicionDelCableDataGridViewComboBoxColumn"
        Me.CondicionDelCableDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DeCargaDeRoturaDataGridViewTextBoxColumn
        '
        Me.DeCargaDeRoturaDataGridViewTextBoxColumn.DataPropertyName = "% de carga de rotura"
        Me.DeCargaDeRoturaDataGridViewTextBoxColumn.HeaderText = "% de carga de rotura"
        Me.DeCargaDeRoturaDataGridViewTextBoxColumn.Name = "DeCargaDeRoturaDataGridViewTextBoxColumn"
        Me.DeCargaDeRoturaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MáximaTensióndaNDataGridViewTextBoxColumn
        '
        Me.MáximaTensióndaNDataGridViewTextBoxColumn.DataPropertyName = "Máxima tensión (daN)"
        Me.MáximaTensióndaNDataGridViewTextBoxColumn.HeaderText = "Máxima tensión (daN)"
        Me.MáximaTensióndaNDataGridViewTextBoxColumn.Name = "MáximaTensióndaNDataGridViewTextBoxColumn"
        Me.MáximaTensióndaNDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MáximaCteCatenariaDataGridViewTextBoxColumn
        '
        Me.MáximaCteCatenariaDataGridViewTextBoxColumn.DataPropertyName = "Máxima cte. catenaria"
        Me.MáximaCteCatenariaDataGridViewTextBoxColumn.HeaderText = "Máxima cte. catenaria"
        Me.MáximaCteCatenariaDataGridViewTextBoxColumn.Name = "MáximaCteCatenariaDataGridViewTextBoxColumn"
        Me.MáximaCteCatenariaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CableSobreElQueSeAplicaDataGridViewComboBoxColumn
        '
        Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn.DataPropertyName = "Cable sobre el que se aplica"
        Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn.HeaderText = "Cable sobre el que se aplica"
        Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Name = "CableSobreElQueSeAplicaDataGridViewComboBoxColumn"
        Me.CableSobreElQueSeAplicaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "Aplicar Coef. Seg."
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Aplicar Coef. Seg."
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Coeficiente seguridad"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Coeficiente seguridad"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BindingSourceTraccion
        '
        Me.BindingSourceTraccion.DataSource = Me.DSTraccion
        Me.BindingSourceTraccion.DataMember = "Traccion"
        '
        'DSTraccion
        '
        Me.DSTraccion.DataSetName = "NewDataSet"
        Me.DSTraccion.Tables.AddRange(New System.Data.DataTable() {Me.DataTableTraccion})
        '
        'DataTableTraccion
        '
        Me.DataTableTraccion.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8})
        Me.DataTableTraccion.TableName = "Traccion"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "Condición de clima"
        Me.DataColumn1.DefaultValue = ""
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.ColumnName = "Condición del cable"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.AllowDBNull = False
        Me.DataColumn3.ColumnName = "% de carga de rotura"
        Me.DataColumn3.DefaultValue = "0"
        '
        'DataColumn4
        '
        Me.DataColumn4.AllowDBNull = False
        Me.DataColumn4.ColumnName = "Máxima tensión (daN)"
        Me.DataColumn4.DefaultValue = "0"
        '
        'DataColumn5
        '
        Me.DataColumn5.AllowDBNull = False
        Me.DataColumn5.ColumnName = "Máxima cte. catenaria"
        Me.DataColumn5.DefaultValue = "0"
        '
        'DataColumn6
        '
        Me.DataColumn6.AllowDBNull = False
        Me.DataColumn6.ColumnName = "Cable sobre el que se aplica"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Aplicar Coef. Seg."
        Me.DataColumn7.ColumnName = "Aplicar Coef. Seg."
        Me.DataColumn7.DataType = GetType(Boolean)
        Me.DataColumn7.DefaultValue = False
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Coeficiente seguridad"
        Me.DataColumn8.ColumnName = "Coeficiente seguridad"
        Me.DataColumn8.DefaultValue = "0"
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BindingSourceTraccion
        Me.Navegador.CountItem = Me.BNumTraccion
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimeraTraccion, Me.BIrAAnteriorTraccion, Me.BindingNavigatorSeparator, Me.BIrATraccion, Me.BNumTraccion, Me.BindingNavigatorSeparator1, Me.BIrASiguienteTraccion, Me.BIrAUltimoTraccion, Me.BindingNavigatorSeparator2, Me.BAgregarTraccion, Me.BEliminarTraccion})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(249, 373)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimeraTraccion
        Me.Navegador.MoveLastItem = Me.BIrAUltimoTraccion
        Me.Navegador.MoveNextItem = Me.BIrASiguienteTraccion
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorTraccion
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrATraccion
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(304, 27)
        Me.Navegador.TabIndex = 2
        '
        'BNumTraccion
        '
        Me.BNumTraccion.Name = "BNumTraccion"
        Me.BNumTraccion.Size = New System.Drawing.Size(48, 24)
        Me.BNumTraccion.Text = "de {0}"
        Me.BNumTraccion.ToolTipText = "Número total de cruzamientos"
        '
        'BIrAPrimeraTraccion
        '
        Me.BIrAPrimeraTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimeraTraccion.Image = CType(resources.GetObject("BIrAPrimeraTraccion.Image"), System.Drawing.Image)
        Me.BIrAPrimeraTraccion.Name = "BIrAPrimeraTraccion"
        Me.BIrAPrimeraTraccion.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimeraTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimeraTraccion.Text = "Ir al principio"
        '
        'BIrAAnteriorTraccion
        '
        Me.BIrAAnteriorTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorTraccion.Image = CType(resources.GetObject("BIrAAnteriorTraccion.Image"), System.Drawing.Image)
        Me.BIrAAnteriorTraccion.Name = "BIrAAnteriorTraccion"
        Me.BIrAAnteriorTraccion.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorTraccion.Text = "Retroceder"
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
        Me.BIrASiguienteTraccion.Text = "Avanzar"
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
        'BAgregarTraccion
        '
        Me.BAgregarTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarTraccion.Image = My.Resources.Resources.edit_add
        Me.BAgregarTraccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarTraccion.Name = "BAgregarTraccion"
        Me.BAgregarTraccion.RightToLeftAutoMirrorImage = True
        Me.BAgregarTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarTraccion.Text = "Agregar nueva tracción"
        '
        'BEliminarTraccion
        '
        Me.BEliminarTraccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarTraccion.Image = My.Resources.Resources.edit_remove
        Me.BEliminarTraccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarTraccion.Name = "BEliminarTraccion"
        Me.BEliminarTraccion.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarTraccion.Text = "Eliminar tracción"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "% de carga de rotura"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.FillWeight = 75.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "% de carga de rotura"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "% de carga de rotura"
        Me.DataGridViewTextBoxColumn1.Width = 105
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Máxima tensión (daN)"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.FillWeight = 75.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Máxima tensión (daN)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Máxima tensión (daN)"
        Me.DataGridViewTextBoxColumn2.Width = 104
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Máxima cte. catenaria"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn3.FillWeight = 150.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Máxima cte. catenaria"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Máxima cte. catenaria"
        Me.DataGridViewTextBoxColumn3.Width = 105
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Coeficiente Seguridad"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Coeficiente Seguridad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 89
        '
        'FCriteriosTraccion_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(782, 455)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "FCriteriosTraccion_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Criterios de tracción"
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        CType(Me.DGVTraccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTraccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSTraccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableTraccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BNumTraccion As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeraTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrATraccion As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguienteTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DSTraccion As System.Data.DataSet
    Friend WithEvents BindingSourceTraccion As System.Windows.Forms.BindingSource
    Friend WithEvents DataTableTraccion As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEliminarTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAgregarTraccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents DGVTraccion As System.Windows.Forms.DataGridView
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents AplicarCoefSegDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CoeficienteSeguridadDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents CondicionDeClimaDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CondicionDelCableDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeCargaDeRoturaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MáximaTensióndaNDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MáximaCteCatenariaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CableSobreElQueSeAplicaDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
