<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarConductores
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarConductores))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.ConductoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DBMS_Evravel_DataSet = New PosteWin_v4._0.DBMS_Evravel_DataSet()
        Me.ConductoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelDER = New System.Windows.Forms.Panel()
        Me.lEnLinea = New System.Windows.Forms.Label()
        Me.DGVConductoresEnLinea = New System.Windows.Forms.DataGridView()
        Me.BEditCondEnLinea = New System.Windows.Forms.Button()
        Me.BBajarCondEnLinea = New System.Windows.Forms.Button()
        Me.BSubirCondEnLinea = New System.Windows.Forms.Button()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.lDisponibles = New System.Windows.Forms.Label()
        Me.CBTipoConductores = New System.Windows.Forms.ComboBox()
        Me.BEliminarConductorDeLinea = New System.Windows.Forms.Button()
        Me.BAnadirConductorALinea = New System.Windows.Forms.Button()
        Me.DGVConductoresDisponibles = New System.Windows.Forms.DataGridView()
        Me.NombreColumnDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreUNEColumnDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BEditCondDisponible = New System.Windows.Forms.Button()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.NombreColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreUNEColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndiceColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PosicionAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBMS_Evravel_DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContenido.SuspendLayout()
        Me.PanelDER.SuspendLayout()
        CType(Me.DGVConductoresEnLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIZQ.SuspendLayout()
        CType(Me.DGVConductoresDisponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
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
        'ConductoresBindingSource
        '
        Me.ConductoresBindingSource.DataMember = "Conductores"
        Me.ConductoresBindingSource.DataSource = Me.DBMS_Evravel_DataSet
        '
        'DBMS_Evravel_DataSet
        '
        Me.DBMS_Evravel_DataSet.DataSetName = "ConductoresDataSet"
        Me.DBMS_Evravel_DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ConductoresTableAdapter
        '
        Me.ConductoresTableAdapter.ClearBeforeFill = True
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(686, 351)
        Me.PanelContenido.TabIndex = 0
        '
        'PanelDER
        '
        Me.PanelDER.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDER.Controls.Add(Me.lEnLinea)
        Me.PanelDER.Controls.Add(Me.DGVConductoresEnLinea)
        Me.PanelDER.Controls.Add(Me.BEditCondEnLinea)
        Me.PanelDER.Controls.Add(Me.BBajarCondEnLinea)
        Me.PanelDER.Controls.Add(Me.BSubirCondEnLinea)
        Me.PanelDER.Location = New System.Drawing.Point(356, 0)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(327, 347)
        Me.PanelDER.TabIndex = 1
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
        'DGVConductoresEnLinea
        '
        Me.DGVConductoresEnLinea.AllowUserToAddRows = False
        Me.DGVConductoresEnLinea.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVConductoresEnLinea.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVConductoresEnLinea.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVConductoresEnLinea.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVConductoresEnLinea.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVConductoresEnLinea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVConductoresEnLinea.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVConductoresEnLinea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreColumnLinea, Me.NombreUNEColumnLinea, Me.IndiceColumnLinea, Me.PosicionAnterior})
        Me.DGVConductoresEnLinea.Location = New System.Drawing.Point(13, 33)
        Me.DGVConductoresEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVConductoresEnLinea.MultiSelect = False
        Me.DGVConductoresEnLinea.Name = "DGVConductoresEnLinea"
        Me.DGVConductoresEnLinea.ReadOnly = True
        Me.DGVConductoresEnLinea.RowHeadersWidth = 25
        Me.DGVConductoresEnLinea.RowTemplate.Height = 24
        Me.DGVConductoresEnLinea.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVConductoresEnLinea.ShowCellErrors = False
        Me.DGVConductoresEnLinea.ShowRowErrors = False
        Me.DGVConductoresEnLinea.Size = New System.Drawing.Size(301, 272)
        Me.DGVConductoresEnLinea.TabIndex = 1
        '
        'BEditCondEnLinea
        '
        Me.BEditCondEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditCondEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEditCondEnLinea.ImageIndex = 2
        Me.BEditCondEnLinea.ImageList = Me.ListaImagenes
        Me.BEditCondEnLinea.Location = New System.Drawing.Point(13, 311)
        Me.BEditCondEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditCondEnLinea.Name = "BEditCondEnLinea"
        Me.BEditCondEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEditCondEnLinea.TabIndex = 2
        Me.BEditCondEnLinea.UseVisualStyleBackColor = False
        '
        'BBajarCondEnLinea
        '
        Me.BBajarCondEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBajarCondEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BBajarCondEnLinea.Image = CType(resources.GetObject("BBajarCondEnLinea.Image"), System.Drawing.Image)
        Me.BBajarCondEnLinea.Location = New System.Drawing.Point(270, 311)
        Me.BBajarCondEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BBajarCondEnLinea.Name = "BBajarCondEnLinea"
        Me.BBajarCondEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BBajarCondEnLinea.TabIndex = 4
        Me.BBajarCondEnLinea.UseVisualStyleBackColor = False
        '
        'BSubirCondEnLinea
        '
        Me.BSubirCondEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSubirCondEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BSubirCondEnLinea.Image = CType(resources.GetObject("BSubirCondEnLinea.Image"), System.Drawing.Image)
        Me.BSubirCondEnLinea.Location = New System.Drawing.Point(213, 311)
        Me.BSubirCondEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BSubirCondEnLinea.Name = "BSubirCondEnLinea"
        Me.BSubirCondEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BSubirCondEnLinea.TabIndex = 3
        Me.BSubirCondEnLinea.UseVisualStyleBackColor = False
        '
        'PanelIZQ
        '
        Me.PanelIZQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.lDisponibles)
        Me.PanelIZQ.Controls.Add(Me.CBTipoConductores)
        Me.PanelIZQ.Controls.Add(Me.BEliminarConductorDeLinea)
        Me.PanelIZQ.Controls.Add(Me.BAnadirConductorALinea)
        Me.PanelIZQ.Controls.Add(Me.DGVConductoresDisponibles)
        Me.PanelIZQ.Controls.Add(Me.BEditCondDisponible)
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
        'CBTipoConductores
        '
        Me.CBTipoConductores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTipoConductores.FormattingEnabled = True
        Me.CBTipoConductores.Location = New System.Drawing.Point(13, 32)
        Me.CBTipoConductores.Margin = New System.Windows.Forms.Padding(0)
        Me.CBTipoConductores.MaxDropDownItems = 9
        Me.CBTipoConductores.Name = "CBTipoConductores"
        Me.CBTipoConductores.Size = New System.Drawing.Size(196, 24)
        Me.CBTipoConductores.Sorted = True
        Me.CBTipoConductores.TabIndex = 1
        '
        'BEliminarConductorDeLinea
        '
        Me.BEliminarConductorDeLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEliminarConductorDeLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEliminarConductorDeLinea.Image = CType(resources.GetObject("BEliminarConductorDeLinea.Image"), System.Drawing.Image)
        Me.BEliminarConductorDeLinea.Location = New System.Drawing.Point(301, 181)
        Me.BEliminarConductorDeLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEliminarConductorDeLinea.Name = "BEliminarConductorDeLinea"
        Me.BEliminarConductorDeLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEliminarConductorDeLinea.TabIndex = 4
        Me.BEliminarConductorDeLinea.UseVisualStyleBackColor = False
        '
        'BAnadirConductorALinea
        '
        Me.BAnadirConductorALinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAnadirConductorALinea.BackColor = System.Drawing.SystemColors.Control
        Me.BAnadirConductorALinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAnadirConductorALinea.Image = CType(resources.GetObject("BAnadirConductorALinea.Image"), System.Drawing.Image)
        Me.BAnadirConductorALinea.Location = New System.Drawing.Point(301, 126)
        Me.BAnadirConductorALinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BAnadirConductorALinea.Name = "BAnadirConductorALinea"
        Me.BAnadirConductorALinea.Size = New System.Drawing.Size(44, 28)
        Me.BAnadirConductorALinea.TabIndex = 3
        Me.BAnadirConductorALinea.UseVisualStyleBackColor = False
        '
        'DGVConductoresDisponibles
        '
        Me.DGVConductoresDisponibles.AllowUserToAddRows = False
        Me.DGVConductoresDisponibles.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVConductoresDisponibles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVConductoresDisponibles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVConductoresDisponibles.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVConductoresDisponibles.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVConductoresDisponibles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVConductoresDisponibles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVConductoresDisponibles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreColumnDisponible, Me.NombreUNEColumnDisponible})
        Me.DGVConductoresDisponibles.Location = New System.Drawing.Point(16, 66)
        Me.DGVConductoresDisponibles.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVConductoresDisponibles.MultiSelect = False
        Me.DGVConductoresDisponibles.Name = "DGVConductoresDisponibles"
        Me.DGVConductoresDisponibles.ReadOnly = True
        Me.DGVConductoresDisponibles.RowHeadersWidth = 25
        Me.DGVConductoresDisponibles.RowTemplate.Height = 24
        Me.DGVConductoresDisponibles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVConductoresDisponibles.ShowCellErrors = False
        Me.DGVConductoresDisponibles.ShowRowErrors = False
        Me.DGVConductoresDisponibles.Size = New System.Drawing.Size(279, 239)
        Me.DGVConductoresDisponibles.TabIndex = 2
        '
        'NombreColumnDisponible
        '
        Me.NombreColumnDisponible.HeaderText = "Nombre"
        Me.NombreColumnDisponible.Name = "NombreColumnDisponible"
        Me.NombreColumnDisponible.ReadOnly = True
        Me.NombreColumnDisponible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NombreUNEColumnDisponible
        '
        Me.NombreUNEColumnDisponible.HeaderText = "Nombre UNE"
        Me.NombreUNEColumnDisponible.Name = "NombreUNEColumnDisponible"
        Me.NombreUNEColumnDisponible.ReadOnly = True
        Me.NombreUNEColumnDisponible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BEditCondDisponible
        '
        Me.BEditCondDisponible.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditCondDisponible.BackColor = System.Drawing.SystemColors.Control
        Me.BEditCondDisponible.ImageIndex = 2
        Me.BEditCondDisponible.ImageList = Me.ListaImagenes
        Me.BEditCondDisponible.Location = New System.Drawing.Point(16, 311)
        Me.BEditCondDisponible.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditCondDisponible.Name = "BEditCondDisponible"
        Me.BEditCondDisponible.Size = New System.Drawing.Size(44, 28)
        Me.BEditCondDisponible.TabIndex = 2
        Me.BEditCondDisponible.UseVisualStyleBackColor = False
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
        Me.PanelBotones.TabIndex = 1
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
        'NombreColumnLinea
        '
        Me.NombreColumnLinea.HeaderText = "Nombre"
        Me.NombreColumnLinea.Name = "NombreColumnLinea"
        Me.NombreColumnLinea.ReadOnly = True
        Me.NombreColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NombreUNEColumnLinea
        '
        Me.NombreUNEColumnLinea.HeaderText = "Nombre UNE"
        Me.NombreUNEColumnLinea.Name = "NombreUNEColumnLinea"
        Me.NombreUNEColumnLinea.ReadOnly = True
        Me.NombreUNEColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IndiceColumnLinea
        '
        Me.IndiceColumnLinea.HeaderText = "Índice"
        Me.IndiceColumnLinea.Name = "IndiceColumnLinea"
        Me.IndiceColumnLinea.ReadOnly = True
        Me.IndiceColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PosicionAnterior
        '
        Me.PosicionAnterior.HeaderText = "PosicionAnterior"
        Me.PosicionAnterior.Name = "PosicionAnterior"
        Me.PosicionAnterior.ReadOnly = True
        Me.PosicionAnterior.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PosicionAnterior.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PosicionAnterior.Visible = False
        '
        'FSeleccionarConductores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(683, 402)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSeleccionarConductores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Selección cables fase / tierra"
        CType(Me.ConductoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBMS_Evravel_DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        CType(Me.DGVConductoresEnLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        CType(Me.DGVConductoresDisponibles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DBMS_Evravel_DataSet As PosteWin_v4._0.DBMS_Evravel_DataSet
    Friend WithEvents ConductoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ConductoresTableAdapter As PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.ConductoresTableAdapter
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents lEnLinea As System.Windows.Forms.Label
    Friend WithEvents BEditCondEnLinea As System.Windows.Forms.Button
    Friend WithEvents DGVConductoresEnLinea As System.Windows.Forms.DataGridView
    Friend WithEvents lDisponibles As System.Windows.Forms.Label
    Friend WithEvents CBTipoConductores As System.Windows.Forms.ComboBox
    Friend WithEvents BEliminarConductorDeLinea As System.Windows.Forms.Button
    Friend WithEvents BEditCondDisponible As System.Windows.Forms.Button
    Friend WithEvents BAnadirConductorALinea As System.Windows.Forms.Button
    Friend WithEvents DGVConductoresDisponibles As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BBajarCondEnLinea As System.Windows.Forms.Button
    Friend WithEvents BSubirCondEnLinea As System.Windows.Forms.Button
    Friend WithEvents PanelIZQ As System.Windows.Forms.Panel
    Friend WithEvents PanelDER As System.Windows.Forms.Panel
    Friend WithEvents NombreColumnDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreUNEColumnDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreUNEColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndiceColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PosicionAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
