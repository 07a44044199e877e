<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarPuntosTopograficos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarPuntosTopograficos))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BRenumerar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelTablaPuntosTop = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BSPuntosTopograficos = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSPuntosTopograficos = New System.Data.DataSet()
        Me.TablaPuntosTopograficos = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.BNumPuntosTopograficos = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimerPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.BIrAAnteriorPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrAPosicionPuntoTopografico = New System.Windows.Forms.ToolStripTextBox()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrASiguientePuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.BAgregarPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.Separador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BEliminarPuntoTopografico = New System.Windows.Forms.ToolStripButton()
        Me.DGVPuntosTopograficos = New System.Windows.Forms.DataGridView()
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DistanciaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnguloDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CotaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.NivelContaminaciónDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelTablaPuntosTop.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BSPuntosTopograficos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSPuntosTopograficos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaPuntosTopograficos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPuntosTopograficos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BRenumerar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 348)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(682, 57)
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
        Me.BCancelar.Location = New System.Drawing.Point(566, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BRenumerar
        '
        Me.BRenumerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRenumerar.BackColor = System.Drawing.SystemColors.Control
        Me.BRenumerar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRenumerar.ImageIndex = 0
        Me.BRenumerar.Location = New System.Drawing.Point(350, 12)
        Me.BRenumerar.Margin = New System.Windows.Forms.Padding(4)
        Me.BRenumerar.Name = "BRenumerar"
        Me.BRenumerar.Size = New System.Drawing.Size(100, 28)
        Me.BRenumerar.TabIndex = 0
        Me.BRenumerar.Text = "Renumerar denominación"
        Me.BRenumerar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(458, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelTablaPuntosTop
        '
        Me.PanelTablaPuntosTop.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTablaPuntosTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTablaPuntosTop.Controls.Add(Me.Navegador)
        Me.PanelTablaPuntosTop.Controls.Add(Me.DGVPuntosTopograficos)
        Me.PanelTablaPuntosTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTablaPuntosTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTablaPuntosTop.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelTablaPuntosTop.Name = "PanelTablaPuntosTop"
        Me.PanelTablaPuntosTop.Size = New System.Drawing.Size(682, 348)
        Me.PanelTablaPuntosTop.TabIndex = 0
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BSPuntosTopograficos
        Me.Navegador.CountItem = Me.BNumPuntosTopograficos
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimerPuntoTopografico, Me.BIrAAnteriorPuntoTopografico, Me.Separador1, Me.BIrAPosicionPuntoTopografico, Me.BNumPuntosTopograficos, Me.Separador2, Me.BIrASiguientePuntoTopografico, Me.BIrAUltimoPuntoTopografico, Me.Separador3, Me.BInsertarPuntoTopografico, Me.BAgregarPuntoTopografico, Me.Separador4, Me.BEliminarPuntoTopografico})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(148, 309)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimerPuntoTopografico
        Me.Navegador.MoveLastItem = Me.BIrAUltimoPuntoTopografico
        Me.Navegador.MoveNextItem = Me.BIrASiguientePuntoTopografico
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorPuntoTopografico
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrAPosicionPuntoTopografico
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(302, 27)
        Me.Navegador.TabIndex = 1
        '
        'BSPuntosTopograficos
        '
        Me.BSPuntosTopograficos.AllowNew = True
        Me.BSPuntosTopograficos.DataSource = Me.DSPuntosTopograficos
        Me.BSPuntosTopograficos.DataMember = "TablaPuntosTopograficos"
        '
        'DSPuntosTopograficos
        '
        Me.DSPuntosTopograficos.DataSetName = "NewDataSet"
        Me.DSPuntosTopograficos.Locale = New System.Globalization.CultureInfo("es-HN")
        Me.DSPuntosTopograficos.Tables.AddRange(New System.Data.DataTable() {Me.TablaPuntosTopograficos})
        '
        'TablaPuntosTopograficos
        '
        Me.TablaPuntosTopograficos.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.TablaPuntosTopograficos.TableName = "TablaPuntosTopograficos"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Denominación"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Distancia"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Ángulo"
        Me.DataColumn3.ColumnName = "Ángulo"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Cota"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Zona"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Nivel contaminación"
        '
        'BNumPuntosTopograficos
        '
        Me.BNumPuntosTopograficos.Name = "BNumPuntosTopograficos"
        Me.BNumPuntosTopograficos.Size = New System.Drawing.Size(48, 24)
        Me.BNumPuntosTopograficos.Text = "de {0}"
        Me.BNumPuntosTopograficos.ToolTipText = "Número total de puntos topográficos"
        '
        'BIrAPrimerPuntoTopografico
        '
        Me.BIrAPrimerPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimerPuntoTopografico.Image = CType(resources.GetObject("BIrAPrimerPuntoTopografico.Image"), System.Drawing.Image)
        Me.BIrAPrimerPuntoTopografico.Name = "BIrAPrimerPuntoTopografico"
        Me.BIrAPrimerPuntoTopografico.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimerPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimerPuntoTopografico.Text = "Ir al principio"
        '
        'BIrAAnteriorPuntoTopografico
        '
        Me.BIrAAnteriorPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorPuntoTopografico.Image = CType(resources.GetObject("BIrAAnteriorPuntoTopografico.Image"), System.Drawing.Image)
        Me.BIrAAnteriorPuntoTopografico.Name = "BIrAAnteriorPuntoTopografico"
        Me.BIrAAnteriorPuntoTopografico.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorPuntoTopografico.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'BIrAPosicionPuntoTopografico
        '
        Me.BIrAPosicionPuntoTopografico.AccessibleName = "Posición"
        Me.BIrAPosicionPuntoTopografico.AutoSize = False
        Me.BIrAPosicionPuntoTopografico.BackColor = System.Drawing.SystemColors.Window
        Me.BIrAPosicionPuntoTopografico.Name = "BIrAPosicionPuntoTopografico"
        Me.BIrAPosicionPuntoTopografico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIrAPosicionPuntoTopografico.Size = New System.Drawing.Size(65, 27)
        Me.BIrAPosicionPuntoTopografico.Text = "0"
        Me.BIrAPosicionPuntoTopografico.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BIrAPosicionPuntoTopografico.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'BIrASiguientePuntoTopografico
        '
        Me.BIrASiguientePuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrASiguientePuntoTopografico.Image = CType(resources.GetObject("BIrASiguientePuntoTopografico.Image"), System.Drawing.Image)
        Me.BIrASiguientePuntoTopografico.Name = "BIrASiguientePuntoTopografico"
        Me.BIrASiguientePuntoTopografico.RightToLeftAutoMirrorImage = True
        Me.BIrASiguientePuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BIrASiguientePuntoTopografico.Text = "Avanzar"
        '
        'BIrAUltimoPuntoTopografico
        '
        Me.BIrAUltimoPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAUltimoPuntoTopografico.Image = CType(resources.GetObject("BIrAUltimoPuntoTopografico.Image"), System.Drawing.Image)
        Me.BIrAUltimoPuntoTopografico.Name = "BIrAUltimoPuntoTopografico"
        Me.BIrAUltimoPuntoTopografico.RightToLeftAutoMirrorImage = True
        Me.BIrAUltimoPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BIrAUltimoPuntoTopografico.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'BInsertarPuntoTopografico
        '
        Me.BInsertarPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarPuntoTopografico.Image = My.Resources.Resources.db_comit
        Me.BInsertarPuntoTopografico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarPuntoTopografico.Name = "BInsertarPuntoTopografico"
        Me.BInsertarPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BInsertarPuntoTopografico.Text = "Insertar nuevo punto topográfico"
        '
        'BAgregarPuntoTopografico
        '
        Me.BAgregarPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarPuntoTopografico.Image = My.Resources.Resources.edit_add
        Me.BAgregarPuntoTopografico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarPuntoTopografico.Name = "BAgregarPuntoTopografico"
        Me.BAgregarPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarPuntoTopografico.Text = "Agregar nuevo punto topográfico"
        '
        'Separador4
        '
        Me.Separador4.Name = "Separador4"
        Me.Separador4.Size = New System.Drawing.Size(6, 27)
        '
        'BEliminarPuntoTopografico
        '
        Me.BEliminarPuntoTopografico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarPuntoTopografico.Image = My.Resources.Resources.edit_remove
        Me.BEliminarPuntoTopografico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarPuntoTopografico.Name = "BEliminarPuntoTopografico"
        Me.BEliminarPuntoTopografico.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarPuntoTopografico.Text = "Eliminar punto topográfico"
        '
        'DGVPuntosTopograficos
        '
        Me.DGVPuntosTopograficos.AllowUserToAddRows = False
        Me.DGVPuntosTopograficos.AllowUserToDeleteRows = False
        Me.DGVPuntosTopograficos.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVPuntosTopograficos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVPuntosTopograficos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPuntosTopograficos.AutoGenerateColumns = False
        Me.DGVPuntosTopograficos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVPuntosTopograficos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPuntosTopograficos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVPuntosTopograficos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPuntosTopograficos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominaciónDataGridViewTextBoxColumn, Me.DistanciaDataGridViewTextBoxColumn, Me.AnguloDataGridViewTextBoxColumn, Me.CotaDataGridViewTextBoxColumn, Me.ZonaDataGridViewComboBoxColumn, Me.NivelContaminaciónDataGridViewComboBoxColumn})
        Me.DGVPuntosTopograficos.DataSource = Me.BSPuntosTopograficos
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPuntosTopograficos.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGVPuntosTopograficos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVPuntosTopograficos.GridColor = System.Drawing.SystemColors.Control
        Me.DGVPuntosTopograficos.Location = New System.Drawing.Point(14, 11)
        Me.DGVPuntosTopograficos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVPuntosTopograficos.MultiSelect = False
        Me.DGVPuntosTopograficos.Name = "DGVPuntosTopograficos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPuntosTopograficos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVPuntosTopograficos.RowHeadersWidth = 22
        Me.DGVPuntosTopograficos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVPuntosTopograficos.RowTemplate.Height = 24
        Me.DGVPuntosTopograficos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVPuntosTopograficos.Size = New System.Drawing.Size(653, 285)
        Me.DGVPuntosTopograficos.TabIndex = 0
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DenominaciónDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        Me.DenominaciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DistanciaDataGridViewTextBoxColumn
        '
        Me.DistanciaDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DistanciaDataGridViewTextBoxColumn.DataPropertyName = "Distancia"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DistanciaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.DistanciaDataGridViewTextBoxColumn.HeaderText = "Distancia"
        Me.DistanciaDataGridViewTextBoxColumn.Name = "DistanciaDataGridViewTextBoxColumn"
        Me.DistanciaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AnguloDataGridViewTextBoxColumn
        '
        Me.AnguloDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AnguloDataGridViewTextBoxColumn.DataPropertyName = "Ángulo"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AnguloDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo"
        Me.AnguloDataGridViewTextBoxColumn.Name = "AnguloDataGridViewTextBoxColumn"
        Me.AnguloDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CotaDataGridViewTextBoxColumn
        '
        Me.CotaDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CotaDataGridViewTextBoxColumn.DataPropertyName = "Cota"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CotaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.CotaDataGridViewTextBoxColumn.HeaderText = "Cota"
        Me.CotaDataGridViewTextBoxColumn.Name = "CotaDataGridViewTextBoxColumn"
        Me.CotaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ZonaDataGridViewComboBoxColumn
        '
        Me.ZonaDataGridViewComboBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ZonaDataGridViewComboBoxColumn.DataPropertyName = "Zona"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZonaDataGridViewComboBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.ZonaDataGridViewComboBoxColumn.HeaderText = "Zona"
        Me.ZonaDataGridViewComboBoxColumn.Name = "ZonaDataGridViewComboBoxColumn"
        Me.ZonaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'NivelContaminaciónDataGridViewComboBoxColumn
        '
        Me.NivelContaminaciónDataGridViewComboBoxColumn.AutoComplete = False
        Me.NivelContaminaciónDataGridViewComboBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NivelContaminaciónDataGridViewComboBoxColumn.DataPropertyName = "Nivel contaminación"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NivelContaminaciónDataGridViewComboBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.NivelContaminaciónDataGridViewComboBoxColumn.HeaderText = "Nivel contaminación"
        Me.NivelContaminaciónDataGridViewComboBoxColumn.Name = "NivelContaminaciónDataGridViewComboBoxColumn"
        Me.NivelContaminaciónDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Denominación"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Distancia"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Distancia"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Ángulo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ángulo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Cota"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cota"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FEditarPuntosTopograficos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(682, 405)
        Me.Controls.Add(Me.PanelTablaPuntosTop)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "FEditarPuntosTopograficos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Puntos Topográficos"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelTablaPuntosTop.ResumeLayout(False)
        Me.PanelTablaPuntosTop.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BSPuntosTopograficos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSPuntosTopograficos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaPuntosTopograficos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPuntosTopograficos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents PanelTablaPuntosTop As System.Windows.Forms.Panel
    Friend WithEvents DGVPuntosTopograficos As System.Windows.Forms.DataGridView
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BNumPuntosTopograficos As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimerPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrAPosicionPuntoTopografico As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguientePuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DSPuntosTopograficos As System.Data.DataSet
    Friend WithEvents TablaPuntosTopograficos As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents BSPuntosTopograficos As System.Windows.Forms.BindingSource
    Friend WithEvents BInsertarPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BAgregarPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BRenumerar As System.Windows.Forms.Button
    Friend WithEvents Separador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BEliminarPuntoTopografico As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DistanciaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnguloDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CotaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents NivelContaminaciónDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
