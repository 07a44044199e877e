<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarCables_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarCables_NL))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelDER = New System.Windows.Forms.Panel()
        Me.BEditCableEnLinea = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.lEnLinea = New System.Windows.Forms.Label()
        Me.DGVCablesEnLinea = New System.Windows.Forms.DataGridView()
        Me.BBajarCableEnLinea = New System.Windows.Forms.Button()
        Me.BSubirCableEnLinea = New System.Windows.Forms.Button()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.lDisponibles = New System.Windows.Forms.Label()
        Me.cbTipoCables = New System.Windows.Forms.ComboBox()
        Me.BEliminarCableDeLinea = New System.Windows.Forms.Button()
        Me.BAnadirCableALinea = New System.Windows.Forms.Button()
        Me.DGVCablesDisponibles = New System.Windows.Forms.DataGridView()
        Me.NombreColumnDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BEditCableDisponible = New System.Windows.Forms.Button()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.DSConductores_NL = New PosteWin_v4._0.DBMS_Evravel_NL_DataSet()
        Me.ConductoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Conductores_NLTableAdapter = New PosteWin_v4._0.DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.posConductor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelContenido.SuspendLayout()
        Me.PanelDER.SuspendLayout()
        CType(Me.DGVCablesEnLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIZQ.SuspendLayout()
        CType(Me.DGVCablesDisponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        CType(Me.DSConductores_NL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Location = New System.Drawing.Point(-2, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(686, 351)
        Me.PanelContenido.TabIndex = 2
        '
        'PanelDER
        '
        Me.PanelDER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDER.Controls.Add(Me.BEditCableEnLinea)
        Me.PanelDER.Controls.Add(Me.lEnLinea)
        Me.PanelDER.Controls.Add(Me.DGVCablesEnLinea)
        Me.PanelDER.Controls.Add(Me.BBajarCableEnLinea)
        Me.PanelDER.Controls.Add(Me.BSubirCableEnLinea)
        Me.PanelDER.Location = New System.Drawing.Point(356, 0)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(327, 347)
        Me.PanelDER.TabIndex = 1
        '
        'BEditCableEnLinea
        '
        Me.BEditCableEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditCableEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEditCableEnLinea.ImageIndex = 2
        Me.BEditCableEnLinea.ImageList = Me.ListaImagenes
        Me.BEditCableEnLinea.Location = New System.Drawing.Point(14, 311)
        Me.BEditCableEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditCableEnLinea.Name = "BEditCableEnLinea"
        Me.BEditCableEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEditCableEnLinea.TabIndex = 5
        Me.BEditCableEnLinea.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Rehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Dehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "Editar.bmp")
        Me.ListaImagenes.Images.SetKeyName(3, "Subir.bmp")
        Me.ListaImagenes.Images.SetKeyName(4, "Bajar.bmp")
        Me.ListaImagenes.Images.SetKeyName(5, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(6, "Cancelar.bmp")
        '
        'lEnLinea
        '
        Me.lEnLinea.AutoSize = True
        Me.lEnLinea.Location = New System.Drawing.Point(11, 10)
        Me.lEnLinea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lEnLinea.Name = "lEnLinea"
        Me.lEnLinea.Size = New System.Drawing.Size(59, 17)
        Me.lEnLinea.TabIndex = 0
        Me.lEnLinea.Text = "En línea"
        '
        'DGVCablesEnLinea
        '
        Me.DGVCablesEnLinea.AllowUserToAddRows = False
        Me.DGVCablesEnLinea.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCablesEnLinea.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCablesEnLinea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVCablesEnLinea.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCablesEnLinea.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCablesEnLinea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCablesEnLinea.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCablesEnLinea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreColumnLinea, Me.IndiceColumnLinea, Me.posConductor})
        Me.DGVCablesEnLinea.Location = New System.Drawing.Point(13, 33)
        Me.DGVCablesEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCablesEnLinea.MultiSelect = False
        Me.DGVCablesEnLinea.Name = "DGVCablesEnLinea"
        Me.DGVCablesEnLinea.ReadOnly = True
        Me.DGVCablesEnLinea.RowHeadersWidth = 25
        Me.DGVCablesEnLinea.RowTemplate.Height = 24
        Me.DGVCablesEnLinea.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVCablesEnLinea.ShowCellErrors = False
        Me.DGVCablesEnLinea.ShowRowErrors = False
        Me.DGVCablesEnLinea.Size = New System.Drawing.Size(301, 272)
        Me.DGVCablesEnLinea.TabIndex = 1
        '
        'BBajarCableEnLinea
        '
        Me.BBajarCableEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBajarCableEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BBajarCableEnLinea.Image = CType(resources.GetObject("BBajarCableEnLinea.Image"), System.Drawing.Image)
        Me.BBajarCableEnLinea.Location = New System.Drawing.Point(270, 311)
        Me.BBajarCableEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BBajarCableEnLinea.Name = "BBajarCableEnLinea"
        Me.BBajarCableEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BBajarCableEnLinea.TabIndex = 4
        Me.BBajarCableEnLinea.UseVisualStyleBackColor = False
        '
        'BSubirCableEnLinea
        '
        Me.BSubirCableEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSubirCableEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BSubirCableEnLinea.Image = CType(resources.GetObject("BSubirCableEnLinea.Image"), System.Drawing.Image)
        Me.BSubirCableEnLinea.Location = New System.Drawing.Point(213, 311)
        Me.BSubirCableEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BSubirCableEnLinea.Name = "BSubirCableEnLinea"
        Me.BSubirCableEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BSubirCableEnLinea.TabIndex = 3
        Me.BSubirCableEnLinea.UseVisualStyleBackColor = False
        '
        'PanelIZQ
        '
        Me.PanelIZQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.lDisponibles)
        Me.PanelIZQ.Controls.Add(Me.cbTipoCables)
        Me.PanelIZQ.Controls.Add(Me.BEliminarCableDeLinea)
        Me.PanelIZQ.Controls.Add(Me.BAnadirCableALinea)
        Me.PanelIZQ.Controls.Add(Me.DGVCablesDisponibles)
        Me.PanelIZQ.Controls.Add(Me.BEditCableDisponible)
        Me.PanelIZQ.Location = New System.Drawing.Point(1, 0)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(353, 347)
        Me.PanelIZQ.TabIndex = 0
        '
        'lDisponibles
        '
        Me.lDisponibles.AutoSize = True
        Me.lDisponibles.Location = New System.Drawing.Point(13, 10)
        Me.lDisponibles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lDisponibles.Name = "lDisponibles"
        Me.lDisponibles.Size = New System.Drawing.Size(81, 17)
        Me.lDisponibles.TabIndex = 0
        Me.lDisponibles.Text = "Disponibles"
        '
        'cbTipoCables
        '
        Me.cbTipoCables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoCables.FormattingEnabled = True
        Me.cbTipoCables.Location = New System.Drawing.Point(13, 32)
        Me.cbTipoCables.Margin = New System.Windows.Forms.Padding(0)
        Me.cbTipoCables.MaxDropDownItems = 9
        Me.cbTipoCables.Name = "cbTipoCables"
        Me.cbTipoCables.Size = New System.Drawing.Size(196, 24)
        Me.cbTipoCables.Sorted = True
        Me.cbTipoCables.TabIndex = 1
        '
        'BEliminarCableDeLinea
        '
        Me.BEliminarCableDeLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEliminarCableDeLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEliminarCableDeLinea.Image = CType(resources.GetObject("BEliminarCableDeLinea.Image"), System.Drawing.Image)
        Me.BEliminarCableDeLinea.Location = New System.Drawing.Point(301, 181)
        Me.BEliminarCableDeLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEliminarCableDeLinea.Name = "BEliminarCableDeLinea"
        Me.BEliminarCableDeLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEliminarCableDeLinea.TabIndex = 4
        Me.BEliminarCableDeLinea.UseVisualStyleBackColor = False
        '
        'BAnadirCableALinea
        '
        Me.BAnadirCableALinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAnadirCableALinea.BackColor = System.Drawing.SystemColors.Control
        Me.BAnadirCableALinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAnadirCableALinea.Image = CType(resources.GetObject("BAnadirCableALinea.Image"), System.Drawing.Image)
        Me.BAnadirCableALinea.Location = New System.Drawing.Point(301, 126)
        Me.BAnadirCableALinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BAnadirCableALinea.Name = "BAnadirCableALinea"
        Me.BAnadirCableALinea.Size = New System.Drawing.Size(44, 28)
        Me.BAnadirCableALinea.TabIndex = 3
        Me.BAnadirCableALinea.UseVisualStyleBackColor = False
        '
        'DGVCablesDisponibles
        '
        Me.DGVCablesDisponibles.AllowUserToAddRows = False
        Me.DGVCablesDisponibles.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCablesDisponibles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVCablesDisponibles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVCablesDisponibles.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCablesDisponibles.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCablesDisponibles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVCablesDisponibles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCablesDisponibles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreColumnDisponible})
        Me.DGVCablesDisponibles.Location = New System.Drawing.Point(16, 66)
        Me.DGVCablesDisponibles.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCablesDisponibles.MultiSelect = False
        Me.DGVCablesDisponibles.Name = "DGVCablesDisponibles"
        Me.DGVCablesDisponibles.ReadOnly = True
        Me.DGVCablesDisponibles.RowHeadersWidth = 25
        Me.DGVCablesDisponibles.RowTemplate.Height = 24
        Me.DGVCablesDisponibles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVCablesDisponibles.ShowCellErrors = False
        Me.DGVCablesDisponibles.ShowRowErrors = False
        Me.DGVCablesDisponibles.Size = New System.Drawing.Size(279, 239)
        Me.DGVCablesDisponibles.TabIndex = 2
        '
        'NombreColumnDisponible
        '
        Me.NombreColumnDisponible.HeaderText = "Nombre"
        Me.NombreColumnDisponible.Name = "NombreColumnDisponible"
        Me.NombreColumnDisponible.ReadOnly = True
        Me.NombreColumnDisponible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreColumnDisponible.ToolTipText = "Nombre"
        '
        'BEditCableDisponible
        '
        Me.BEditCableDisponible.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditCableDisponible.BackColor = System.Drawing.SystemColors.Control
        Me.BEditCableDisponible.ImageIndex = 2
        Me.BEditCableDisponible.ImageList = Me.ListaImagenes
        Me.BEditCableDisponible.Location = New System.Drawing.Point(16, 311)
        Me.BEditCableDisponible.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditCableDisponible.Name = "BEditCableDisponible"
        Me.BEditCableDisponible.Size = New System.Drawing.Size(44, 28)
        Me.BEditCableDisponible.TabIndex = 2
        Me.BEditCableDisponible.UseVisualStyleBackColor = False
        '
        'PanelBotones
        '
        Me.PanelBotones.AutoSize = True
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 349)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(683, 53)
        Me.PanelBotones.TabIndex = 3
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 5
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(455, 10)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 6
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(565, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'DSConductores_NL
        '
        Me.DSConductores_NL.DataSetName = "DBMS_Evravel_NL_DataSet"
        Me.DSConductores_NL.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ConductoresBindingSource
        '
        Me.ConductoresBindingSource.DataMember = "Conductores_NL"
        Me.ConductoresBindingSource.DataSource = Me.DSConductores_NL
        '
        'Conductores_NLTableAdapter
        '
        Me.Conductores_NLTableAdapter.ClearBeforeFill = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Nombre"
        Me.DataGridViewTextBoxColumn1.Width = 91
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre UNE"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Índice"
        Me.DataGridViewTextBoxColumn2.Width = 92
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Índice"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Nombre"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 91
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Nombre"
        Me.DataGridViewTextBoxColumn4.Width = 126
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nombre UNE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 126
        '
        'NombreColumnLinea
        '
        Me.NombreColumnLinea.HeaderText = "Nombre"
        Me.NombreColumnLinea.Name = "NombreColumnLinea"
        Me.NombreColumnLinea.ReadOnly = True
        Me.NombreColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreColumnLinea.ToolTipText = "Nombre"
        '
        'IndiceColumnLinea
        '
        Me.IndiceColumnLinea.HeaderText = "Índice"
        Me.IndiceColumnLinea.Name = "IndiceColumnLinea"
        Me.IndiceColumnLinea.ReadOnly = True
        Me.IndiceColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndiceColumnLinea.ToolTipText = "Índice"
        '
        'posConductor
        '
        Me.posConductor.HeaderText = "posConductor"
        Me.posConductor.Name = "posConductor"
        Me.posConductor.ReadOnly = True
        Me.posConductor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.posConductor.Visible = False
        '
        'FSeleccionarCables_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(683, 402)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSeleccionarCables_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Seleccionar cables"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        CType(Me.DGVCablesEnLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        CType(Me.DGVCablesDisponibles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        CType(Me.DSConductores_NL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelDER As System.Windows.Forms.Panel
    Friend WithEvents lEnLinea As System.Windows.Forms.Label
    Friend WithEvents DGVCablesEnLinea As System.Windows.Forms.DataGridView
    Friend WithEvents BBajarCableEnLinea As System.Windows.Forms.Button
    Friend WithEvents BSubirCableEnLinea As System.Windows.Forms.Button
    Friend WithEvents PanelIZQ As System.Windows.Forms.Panel
    Friend WithEvents lDisponibles As System.Windows.Forms.Label
    Friend WithEvents cbTipoCables As System.Windows.Forms.ComboBox
    Friend WithEvents BEliminarCableDeLinea As System.Windows.Forms.Button
    Friend WithEvents BAnadirCableALinea As System.Windows.Forms.Button
    Friend WithEvents DGVCablesDisponibles As System.Windows.Forms.DataGridView
    Friend WithEvents BEditCableDisponible As System.Windows.Forms.Button
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DSConductores_NL As PosteWin_v4._0.DBMS_Evravel_NL_DataSet
    Friend WithEvents ConductoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Conductores_NLTableAdapter As PosteWin_v4._0.DBMS_Evravel_NL_DataSetTableAdapters.Conductores_NLTableAdapter
    Friend WithEvents BEditCableEnLinea As System.Windows.Forms.Button
    Friend WithEvents NombreColumnDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndiceColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents posConductor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
