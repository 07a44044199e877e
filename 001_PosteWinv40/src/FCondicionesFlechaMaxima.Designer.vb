<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesFlechaMaxima
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesFlechaMaxima))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.TabZonaA = New System.Windows.Forms.TabPage()
        Me.DGVCondFlechaMaximaZonaA = New System.Windows.Forms.DataGridView()
        Me.TabZonaB = New System.Windows.Forms.TabPage()
        Me.DGVCondFlechaMaximaZonaB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabZonaC = New System.Windows.Forms.TabPage()
        Me.DGVCondFlechaMaximaZonaC = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabZonaU = New System.Windows.Forms.TabPage()
        Me.DGVCondFlechaMaximaZonaU = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LimiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TemperaturaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VelVientoColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HieloColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.TabZonaA.SuspendLayout()
        CType(Me.DGVCondFlechaMaximaZonaA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaB.SuspendLayout()
        CType(Me.DGVCondFlechaMaximaZonaB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaC.SuspendLayout()
        CType(Me.DGVCondFlechaMaximaZonaC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaU.SuspendLayout()
        CType(Me.DGVCondFlechaMaximaZonaU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 185)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(670, 42)
        Me.PanelBotones.TabIndex = 1
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(572, 9)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(491, 9)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TabZonas)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(674, 284)
        Me.PanelContenido.TabIndex = 0
        '
        'TabZonas
        '
        Me.TabZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabZonas.Controls.Add(Me.TabZonaA)
        Me.TabZonas.Controls.Add(Me.TabZonaB)
        Me.TabZonas.Controls.Add(Me.TabZonaC)
        Me.TabZonas.Controls.Add(Me.TabZonaU)
        Me.TabZonas.Location = New System.Drawing.Point(10, 10)
        Me.TabZonas.Name = "TabZonas"
        Me.TabZonas.SelectedIndex = 0
        Me.TabZonas.Size = New System.Drawing.Size(653, 158)
        Me.TabZonas.TabIndex = 0
        '
        'TabZonaA
        '
        Me.TabZonaA.Controls.Add(Me.DGVCondFlechaMaximaZonaA)
        Me.TabZonaA.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaA.Name = "TabZonaA"
        Me.TabZonaA.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaA.Size = New System.Drawing.Size(645, 132)
        Me.TabZonaA.TabIndex = 0
        Me.TabZonaA.Text = "Zona A"
        Me.TabZonaA.UseVisualStyleBackColor = True
        '
        'DGVCondFlechaMaximaZonaA
        '
        Me.DGVCondFlechaMaximaZonaA.AllowUserToAddRows = False
        Me.DGVCondFlechaMaximaZonaA.AllowUserToDeleteRows = False
        Me.DGVCondFlechaMaximaZonaA.AllowUserToResizeRows = False
        Me.DGVCondFlechaMaximaZonaA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondFlechaMaximaZonaA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondFlechaMaximaZonaA.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondFlechaMaximaZonaA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCondFlechaMaximaZonaA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondFlechaMaximaZonaA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LimiteColumn, Me.TemperaturaColumn, Me.VelVientoColumn, Me.HieloColumn})
        Me.DGVCondFlechaMaximaZonaA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondFlechaMaximaZonaA.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondFlechaMaximaZonaA.Name = "DGVCondFlechaMaximaZonaA"
        Me.DGVCondFlechaMaximaZonaA.RowHeadersWidth = 24
        Me.DGVCondFlechaMaximaZonaA.RowTemplate.Height = 24
        Me.DGVCondFlechaMaximaZonaA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondFlechaMaximaZonaA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondFlechaMaximaZonaA.Size = New System.Drawing.Size(632, 119)
        Me.DGVCondFlechaMaximaZonaA.TabIndex = 0
        '
        'TabZonaB
        '
        Me.TabZonaB.Controls.Add(Me.DGVCondFlechaMaximaZonaB)
        Me.TabZonaB.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaB.Name = "TabZonaB"
        Me.TabZonaB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaB.Size = New System.Drawing.Size(645, 132)
        Me.TabZonaB.TabIndex = 1
        Me.TabZonaB.Text = "Zona B"
        Me.TabZonaB.UseVisualStyleBackColor = True
        '
        'DGVCondFlechaMaximaZonaB
        '
        Me.DGVCondFlechaMaximaZonaB.AllowUserToAddRows = False
        Me.DGVCondFlechaMaximaZonaB.AllowUserToDeleteRows = False
        Me.DGVCondFlechaMaximaZonaB.AllowUserToResizeRows = False
        Me.DGVCondFlechaMaximaZonaB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondFlechaMaximaZonaB.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondFlechaMaximaZonaB.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondFlechaMaximaZonaB.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGVCondFlechaMaximaZonaB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondFlechaMaximaZonaB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.DGVCondFlechaMaximaZonaB.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondFlechaMaximaZonaB.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondFlechaMaximaZonaB.Name = "DGVCondFlechaMaximaZonaB"
        Me.DGVCondFlechaMaximaZonaB.RowHeadersWidth = 24
        Me.DGVCondFlechaMaximaZonaB.RowTemplate.Height = 24
        Me.DGVCondFlechaMaximaZonaB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondFlechaMaximaZonaB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondFlechaMaximaZonaB.Size = New System.Drawing.Size(632, 119)
        Me.DGVCondFlechaMaximaZonaB.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn1.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn2.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabZonaC
        '
        Me.TabZonaC.Controls.Add(Me.DGVCondFlechaMaximaZonaC)
        Me.TabZonaC.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaC.Name = "TabZonaC"
        Me.TabZonaC.Size = New System.Drawing.Size(645, 132)
        Me.TabZonaC.TabIndex = 2
        Me.TabZonaC.Text = "Zona C"
        Me.TabZonaC.UseVisualStyleBackColor = True
        '
        'DGVCondFlechaMaximaZonaC
        '
        Me.DGVCondFlechaMaximaZonaC.AllowUserToAddRows = False
        Me.DGVCondFlechaMaximaZonaC.AllowUserToDeleteRows = False
        Me.DGVCondFlechaMaximaZonaC.AllowUserToResizeRows = False
        Me.DGVCondFlechaMaximaZonaC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondFlechaMaximaZonaC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondFlechaMaximaZonaC.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondFlechaMaximaZonaC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVCondFlechaMaximaZonaC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondFlechaMaximaZonaC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.DGVCondFlechaMaximaZonaC.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondFlechaMaximaZonaC.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondFlechaMaximaZonaC.Name = "DGVCondFlechaMaximaZonaC"
        Me.DGVCondFlechaMaximaZonaC.RowHeadersWidth = 24
        Me.DGVCondFlechaMaximaZonaC.RowTemplate.Height = 24
        Me.DGVCondFlechaMaximaZonaC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondFlechaMaximaZonaC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondFlechaMaximaZonaC.Size = New System.Drawing.Size(632, 119)
        Me.DGVCondFlechaMaximaZonaC.TabIndex = 0
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn6.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn7.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn9.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn10.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabZonaU
        '
        Me.TabZonaU.Controls.Add(Me.DGVCondFlechaMaximaZonaU)
        Me.TabZonaU.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaU.Name = "TabZonaU"
        Me.TabZonaU.Size = New System.Drawing.Size(645, 132)
        Me.TabZonaU.TabIndex = 3
        Me.TabZonaU.Text = "Zona Usuario"
        Me.TabZonaU.UseVisualStyleBackColor = True
        '
        'DGVCondFlechaMaximaZonaU
        '
        Me.DGVCondFlechaMaximaZonaU.AllowUserToAddRows = False
        Me.DGVCondFlechaMaximaZonaU.AllowUserToDeleteRows = False
        Me.DGVCondFlechaMaximaZonaU.AllowUserToResizeRows = False
        Me.DGVCondFlechaMaximaZonaU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondFlechaMaximaZonaU.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondFlechaMaximaZonaU.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondFlechaMaximaZonaU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVCondFlechaMaximaZonaU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondFlechaMaximaZonaU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.DGVCondFlechaMaximaZonaU.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondFlechaMaximaZonaU.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondFlechaMaximaZonaU.Name = "DGVCondFlechaMaximaZonaU"
        Me.DGVCondFlechaMaximaZonaU.RowHeadersWidth = 24
        Me.DGVCondFlechaMaximaZonaU.RowTemplate.Height = 24
        Me.DGVCondFlechaMaximaZonaU.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondFlechaMaximaZonaU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondFlechaMaximaZonaU.Size = New System.Drawing.Size(632, 119)
        Me.DGVCondFlechaMaximaZonaU.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn11.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn12.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn14.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn15.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn3.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 204
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn8.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 204
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn13.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 204
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn16.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 204
        '
        'LimiteColumn
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.LimiteColumn.DefaultCellStyle = DataGridViewCellStyle21
        Me.LimiteColumn.HeaderText = "Límite"
        Me.LimiteColumn.Name = "LimiteColumn"
        Me.LimiteColumn.ReadOnly = True
        Me.LimiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TemperaturaColumn
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TemperaturaColumn.DefaultCellStyle = DataGridViewCellStyle22
        Me.TemperaturaColumn.HeaderText = "Temperatura (ºC)"
        Me.TemperaturaColumn.Name = "TemperaturaColumn"
        Me.TemperaturaColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VelVientoColumn
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VelVientoColumn.DefaultCellStyle = DataGridViewCellStyle23
        Me.VelVientoColumn.HeaderText = "Presión viento (>=0)"
        Me.VelVientoColumn.Name = "VelVientoColumn"
        Me.VelVientoColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'HieloColumn
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HieloColumn.DefaultCellStyle = DataGridViewCellStyle24
        Me.HieloColumn.HeaderText = "Hielo (>=0)"
        Me.HieloColumn.Name = "HieloColumn"
        Me.HieloColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FCondicionesFlechaMaxima
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(670, 227)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesFlechaMaxima"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones flecha máxima"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.TabZonas.ResumeLayout(False)
        Me.TabZonaA.ResumeLayout(False)
        CType(Me.DGVCondFlechaMaximaZonaA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaB.ResumeLayout(False)
        CType(Me.DGVCondFlechaMaximaZonaB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaC.ResumeLayout(False)
        CType(Me.DGVCondFlechaMaximaZonaC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaU.ResumeLayout(False)
        CType(Me.DGVCondFlechaMaximaZonaU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents TabZonas As System.Windows.Forms.TabControl
    Friend WithEvents TabZonaA As System.Windows.Forms.TabPage
    Friend WithEvents DGVCondFlechaMaximaZonaA As System.Windows.Forms.DataGridView
    Friend WithEvents TabZonaB As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaC As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaU As System.Windows.Forms.TabPage
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DGVCondFlechaMaximaZonaB As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCondFlechaMaximaZonaC As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCondFlechaMaximaZonaU As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LimiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TemperaturaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VelVientoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HieloColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
