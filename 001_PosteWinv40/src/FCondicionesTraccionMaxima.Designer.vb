<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesTraccionMaxima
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesTraccionMaxima))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.TabZonaA = New System.Windows.Forms.TabPage()
        Me.DGVCondTraccionMaximaZonaA = New System.Windows.Forms.DataGridView()
        Me.TabZonaB = New System.Windows.Forms.TabPage()
        Me.DGVCondTraccionMaximaZonaB = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabZonaC = New System.Windows.Forms.TabPage()
        Me.DGVCondTraccionMaximaZonaC = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabZonaU = New System.Windows.Forms.TabPage()
        Me.DGVCondTraccionMaximaZonaU = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LimiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TemperaturaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VelVientoColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HieloColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.TabZonaA.SuspendLayout()
        CType(Me.DGVCondTraccionMaximaZonaA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaB.SuspendLayout()
        CType(Me.DGVCondTraccionMaximaZonaB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaC.SuspendLayout()
        CType(Me.DGVCondTraccionMaximaZonaC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZonaU.SuspendLayout()
        CType(Me.DGVCondTraccionMaximaZonaU, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelContenido.Size = New System.Drawing.Size(672, 284)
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
        Me.TabZonas.Size = New System.Drawing.Size(649, 158)
        Me.TabZonas.TabIndex = 0
        '
        'TabZonaA
        '
        Me.TabZonaA.Controls.Add(Me.DGVCondTraccionMaximaZonaA)
        Me.TabZonaA.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaA.Name = "TabZonaA"
        Me.TabZonaA.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaA.Size = New System.Drawing.Size(641, 132)
        Me.TabZonaA.TabIndex = 0
        Me.TabZonaA.Text = "Zona A"
        Me.TabZonaA.UseVisualStyleBackColor = True
        '
        'DGVCondTraccionMaximaZonaA
        '
        Me.DGVCondTraccionMaximaZonaA.AllowUserToAddRows = False
        Me.DGVCondTraccionMaximaZonaA.AllowUserToDeleteRows = False
        Me.DGVCondTraccionMaximaZonaA.AllowUserToResizeRows = False
        Me.DGVCondTraccionMaximaZonaA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondTraccionMaximaZonaA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondTraccionMaximaZonaA.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondTraccionMaximaZonaA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCondTraccionMaximaZonaA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondTraccionMaximaZonaA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LimiteColumn, Me.TemperaturaColumn, Me.VelVientoColumn, Me.HieloColumn})
        Me.DGVCondTraccionMaximaZonaA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondTraccionMaximaZonaA.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondTraccionMaximaZonaA.Name = "DGVCondTraccionMaximaZonaA"
        Me.DGVCondTraccionMaximaZonaA.RowHeadersWidth = 24
        Me.DGVCondTraccionMaximaZonaA.RowTemplate.Height = 24
        Me.DGVCondTraccionMaximaZonaA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondTraccionMaximaZonaA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondTraccionMaximaZonaA.Size = New System.Drawing.Size(628, 119)
        Me.DGVCondTraccionMaximaZonaA.TabIndex = 0
        '
        'TabZonaB
        '
        Me.TabZonaB.Controls.Add(Me.DGVCondTraccionMaximaZonaB)
        Me.TabZonaB.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaB.Name = "TabZonaB"
        Me.TabZonaB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaB.Size = New System.Drawing.Size(641, 132)
        Me.TabZonaB.TabIndex = 1
        Me.TabZonaB.Text = "Zona B"
        Me.TabZonaB.UseVisualStyleBackColor = True
        '
        'DGVCondTraccionMaximaZonaB
        '
        Me.DGVCondTraccionMaximaZonaB.AllowUserToAddRows = False
        Me.DGVCondTraccionMaximaZonaB.AllowUserToDeleteRows = False
        Me.DGVCondTraccionMaximaZonaB.AllowUserToResizeRows = False
        Me.DGVCondTraccionMaximaZonaB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondTraccionMaximaZonaB.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondTraccionMaximaZonaB.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondTraccionMaximaZonaB.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVCondTraccionMaximaZonaB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondTraccionMaximaZonaB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.DGVCondTraccionMaximaZonaB.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondTraccionMaximaZonaB.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondTraccionMaximaZonaB.Name = "DGVCondTraccionMaximaZonaB"
        Me.DGVCondTraccionMaximaZonaB.RowHeadersWidth = 24
        Me.DGVCondTraccionMaximaZonaB.RowTemplate.Height = 24
        Me.DGVCondTraccionMaximaZonaB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondTraccionMaximaZonaB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondTraccionMaximaZonaB.Size = New System.Drawing.Size(628, 119)
        Me.DGVCondTraccionMaximaZonaB.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn1.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn2.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle11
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
        Me.TabZonaC.Controls.Add(Me.DGVCondTraccionMaximaZonaC)
        Me.TabZonaC.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaC.Name = "TabZonaC"
        Me.TabZonaC.Size = New System.Drawing.Size(641, 132)
        Me.TabZonaC.TabIndex = 2
        Me.TabZonaC.Text = "Zona C"
        Me.TabZonaC.UseVisualStyleBackColor = True
        '
        'DGVCondTraccionMaximaZonaC
        '
        Me.DGVCondTraccionMaximaZonaC.AllowUserToAddRows = False
        Me.DGVCondTraccionMaximaZonaC.AllowUserToDeleteRows = False
        Me.DGVCondTraccionMaximaZonaC.AllowUserToResizeRows = False
        Me.DGVCondTraccionMaximaZonaC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondTraccionMaximaZonaC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondTraccionMaximaZonaC.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondTraccionMaximaZonaC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVCondTraccionMaximaZonaC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondTraccionMaximaZonaC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.DGVCondTraccionMaximaZonaC.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondTraccionMaximaZonaC.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondTraccionMaximaZonaC.Name = "DGVCondTraccionMaximaZonaC"
        Me.DGVCondTraccionMaximaZonaC.RowHeadersWidth = 24
        Me.DGVCondTraccionMaximaZonaC.RowTemplate.Height = 24
        Me.DGVCondTraccionMaximaZonaC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondTraccionMaximaZonaC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondTraccionMaximaZonaC.Size = New System.Drawing.Size(628, 119)
        Me.DGVCondTraccionMaximaZonaC.TabIndex = 0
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn10.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabZonaU
        '
        Me.TabZonaU.Controls.Add(Me.DGVCondTraccionMaximaZonaU)
        Me.TabZonaU.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaU.Name = "TabZonaU"
        Me.TabZonaU.Size = New System.Drawing.Size(641, 132)
        Me.TabZonaU.TabIndex = 3
        Me.TabZonaU.Text = "Zona Usuario"
        Me.TabZonaU.UseVisualStyleBackColor = True
        '
        'DGVCondTraccionMaximaZonaU
        '
        Me.DGVCondTraccionMaximaZonaU.AllowUserToAddRows = False
        Me.DGVCondTraccionMaximaZonaU.AllowUserToDeleteRows = False
        Me.DGVCondTraccionMaximaZonaU.AllowUserToResizeRows = False
        Me.DGVCondTraccionMaximaZonaU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCondTraccionMaximaZonaU.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondTraccionMaximaZonaU.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondTraccionMaximaZonaU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVCondTraccionMaximaZonaU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondTraccionMaximaZonaU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.DGVCondTraccionMaximaZonaU.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondTraccionMaximaZonaU.Location = New System.Drawing.Point(6, 6)
        Me.DGVCondTraccionMaximaZonaU.Name = "DGVCondTraccionMaximaZonaU"
        Me.DGVCondTraccionMaximaZonaU.RowHeadersWidth = 24
        Me.DGVCondTraccionMaximaZonaU.RowTemplate.Height = 24
        Me.DGVCondTraccionMaximaZonaU.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondTraccionMaximaZonaU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondTraccionMaximaZonaU.Size = New System.Drawing.Size(628, 119)
        Me.DGVCondTraccionMaximaZonaU.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn11.HeaderText = "Límite"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn12.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn14.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn15.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LimiteColumn
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.LimiteColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.LimiteColumn.HeaderText = "Límite"
        Me.LimiteColumn.Name = "LimiteColumn"
        Me.LimiteColumn.ReadOnly = True
        Me.LimiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TemperaturaColumn
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TemperaturaColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.TemperaturaColumn.HeaderText = "Temperatura (ºC)"
        Me.TemperaturaColumn.Name = "TemperaturaColumn"
        Me.TemperaturaColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VelVientoColumn
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VelVientoColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.VelVientoColumn.HeaderText = "Presión viento (>=0)"
        Me.VelVientoColumn.Name = "VelVientoColumn"
        Me.VelVientoColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'HieloColumn
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HieloColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.HieloColumn.HeaderText = "Hielo (>=0)"
        Me.HieloColumn.Name = "HieloColumn"
        Me.HieloColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FCondicionesTraccionMaxima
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
        Me.Name = "FCondicionesTraccionMaxima"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones tracción máxima"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.TabZonas.ResumeLayout(False)
        Me.TabZonaA.ResumeLayout(False)
        CType(Me.DGVCondTraccionMaximaZonaA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaB.ResumeLayout(False)
        CType(Me.DGVCondTraccionMaximaZonaB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaC.ResumeLayout(False)
        CType(Me.DGVCondTraccionMaximaZonaC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZonaU.ResumeLayout(False)
        CType(Me.DGVCondTraccionMaximaZonaU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents TabZonas As System.Windows.Forms.TabControl
    Friend WithEvents TabZonaA As System.Windows.Forms.TabPage
    Friend WithEvents DGVCondTraccionMaximaZonaA As System.Windows.Forms.DataGridView
    Friend WithEvents TabZonaB As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaC As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaU As System.Windows.Forms.TabPage
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DGVCondTraccionMaximaZonaB As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCondTraccionMaximaZonaC As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCondTraccionMaximaZonaU As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LimiteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TemperaturaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VelVientoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HieloColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
