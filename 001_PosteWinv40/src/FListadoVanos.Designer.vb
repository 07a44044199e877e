<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FListadoVanos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FListadoVanos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBRefApoyo = New System.Windows.Forms.GroupBox()
        Me.RBRefApoyo = New System.Windows.Forms.RadioButton()
        Me.ListaImagenes2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GBRefDesnivel = New System.Windows.Forms.GroupBox()
        Me.RBRefDesnivel = New System.Windows.Forms.RadioButton()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BSVanos = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSVanos = New System.Data.DataSet()
        Me.TablaVanos = New System.Data.DataTable()
        Me.IDColumn = New System.Data.DataColumn()
        Me.LongitudColumn = New System.Data.DataColumn()
        Me.DesnivelColumn = New System.Data.DataColumn()
        Me.CotaMasAltaColumn = New System.Data.DataColumn()
        Me.ZonaColumn = New System.Data.DataColumn()
        Me.bNumVano = New System.Windows.Forms.ToolStripLabel()
        Me.bIrAPrimerVano = New System.Windows.Forms.ToolStripButton()
        Me.bIrAAnteriorVano = New System.Windows.Forms.ToolStripButton()
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrAPosicionVano = New System.Windows.Forms.ToolStripTextBox()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrASiguienteVano = New System.Windows.Forms.ToolStripButton()
        Me.bIrAUltimoVano = New System.Windows.Forms.ToolStripButton()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarVano = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarVano = New System.Windows.Forms.ToolStripButton()
        Me.TBCotaTerrenoPrimerApoyo = New System.Windows.Forms.TextBox()
        Me.LCotaTerrenoPrimerApoyoMedida = New System.Windows.Forms.Label()
        Me.LCotaTerrenoPrimerApoyo = New System.Windows.Forms.Label()
        Me.DGVVanos = New System.Windows.Forms.DataGridView()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BExportar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VanoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongitudDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DesnivelDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CotaMásAltaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PanelContenido.SuspendLayout()
        Me.GBRefApoyo.SuspendLayout()
        Me.GBRefDesnivel.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BSVanos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSVanos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaVanos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVVanos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBRefApoyo)
        Me.PanelContenido.Controls.Add(Me.GBRefDesnivel)
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.TBCotaTerrenoPrimerApoyo)
        Me.PanelContenido.Controls.Add(Me.LCotaTerrenoPrimerApoyoMedida)
        Me.PanelContenido.Controls.Add(Me.LCotaTerrenoPrimerApoyo)
        Me.PanelContenido.Controls.Add(Me.DGVVanos)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(683, 444)
        Me.PanelContenido.TabIndex = 0
        '
        'GBRefApoyo
        '
        Me.GBRefApoyo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBRefApoyo.Controls.Add(Me.RBRefApoyo)
        Me.GBRefApoyo.Location = New System.Drawing.Point(491, 215)
        Me.GBRefApoyo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBRefApoyo.Name = "GBRefApoyo"
        Me.GBRefApoyo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBRefApoyo.Size = New System.Drawing.Size(177, 170)
        Me.GBRefApoyo.TabIndex = 5
        Me.GBRefApoyo.TabStop = False
        Me.GBRefApoyo.Text = " Referencia apoyo"
        '
        'RBRefApoyo
        '
        Me.RBRefApoyo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RBRefApoyo.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefApoyo.Checked = True
        Me.RBRefApoyo.ImageIndex = 2
        Me.RBRefApoyo.ImageList = Me.ListaImagenes2
        Me.RBRefApoyo.Location = New System.Drawing.Point(11, 23)
        Me.RBRefApoyo.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefApoyo.Name = "RBRefApoyo"
        Me.RBRefApoyo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefApoyo.Size = New System.Drawing.Size(155, 133)
        Me.RBRefApoyo.TabIndex = 0
        Me.RBRefApoyo.TabStop = True
        Me.RBRefApoyo.Text = "A suelo"
        Me.RBRefApoyo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefApoyo.UseVisualStyleBackColor = True
        '
        'ListaImagenes2
        '
        Me.ListaImagenes2.ImageStream = CType(resources.GetObject("ListaImagenes2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes2.TransparentColor = System.Drawing.Color.Empty
        Me.ListaImagenes2.Images.SetKeyName(0, "cota2-cota1.bmp")
        Me.ListaImagenes2.Images.SetKeyName(1, "cota1-cota2.bmp")
        Me.ListaImagenes2.Images.SetKeyName(2, "asuelo.bmp")
        Me.ListaImagenes2.Images.SetKeyName(3, "agrapa.bmp")
        '
        'GBRefDesnivel
        '
        Me.GBRefDesnivel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBRefDesnivel.Controls.Add(Me.RBRefDesnivel)
        Me.GBRefDesnivel.Location = New System.Drawing.Point(493, 37)
        Me.GBRefDesnivel.Margin = New System.Windows.Forms.Padding(4)
        Me.GBRefDesnivel.Name = "GBRefDesnivel"
        Me.GBRefDesnivel.Padding = New System.Windows.Forms.Padding(4)
        Me.GBRefDesnivel.Size = New System.Drawing.Size(177, 170)
        Me.GBRefDesnivel.TabIndex = 4
        Me.GBRefDesnivel.TabStop = False
        Me.GBRefDesnivel.Text = " Referencia desnivel "
        '
        'RBRefDesnivel
        '
        Me.RBRefDesnivel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RBRefDesnivel.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefDesnivel.Checked = True
        Me.RBRefDesnivel.ImageIndex = 1
        Me.RBRefDesnivel.ImageList = Me.ListaImagenes2
        Me.RBRefDesnivel.Location = New System.Drawing.Point(11, 23)
        Me.RBRefDesnivel.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefDesnivel.Name = "RBRefDesnivel"
        Me.RBRefDesnivel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefDesnivel.Size = New System.Drawing.Size(155, 133)
        Me.RBRefDesnivel.TabIndex = 0
        Me.RBRefDesnivel.TabStop = True
        Me.RBRefDesnivel.Text = "cota 1 - cota 2"
        Me.RBRefDesnivel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefDesnivel.UseVisualStyleBackColor = True
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BSVanos
        Me.Navegador.CountItem = Me.bNumVano
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bIrAPrimerVano, Me.bIrAAnteriorVano, Me.Separador1, Me.bIrAPosicionVano, Me.bNumVano, Me.Separador2, Me.bIrASiguienteVano, Me.bIrAUltimoVano, Me.Separador3, Me.BInsertarVano, Me.BEliminarVano})
        Me.Navegador.Location = New System.Drawing.Point(65, 402)
        Me.Navegador.MoveFirstItem = Me.bIrAPrimerVano
        Me.Navegador.MoveLastItem = Me.bIrAUltimoVano
        Me.Navegador.MoveNextItem = Me.bIrASiguienteVano
        Me.Navegador.MovePreviousItem = Me.bIrAAnteriorVano
        Me.Navegador.Name = "Navegador"
        Me.Navegador.PositionItem = Me.bIrAPosicionVano
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Navegador.Size = New System.Drawing.Size(274, 27)
        Me.Navegador.TabIndex = 6
        Me.Navegador.Text = "Navegador"
        '
        'BSVanos
        '
        Me.BSVanos.AllowNew = True
        Me.BSVanos.DataSource = Me.DSVanos
        Me.BSVanos.DataMember = "TablaVanos"
        '
        'DSVanos
        '
        Me.DSVanos.DataSetName = "DSVanos"
        Me.DSVanos.Tables.AddRange(New System.Data.DataTable() {Me.TablaVanos})
        '
        'TablaVanos
        '
        Me.TablaVanos.Columns.AddRange(New System.Data.DataColumn() {Me.IDColumn, Me.LongitudColumn, Me.DesnivelColumn, Me.CotaMasAltaColumn, Me.ZonaColumn})
        Me.TablaVanos.TableName = "TablaVanos"
        '
        'IDColumn
        '
        Me.IDColumn.ColumnName = "Vano"
        '
        'LongitudColumn
        '
        Me.LongitudColumn.ColumnName = "Longitud"
        Me.LongitudColumn.DefaultValue = "250"
        '
        'DesnivelColumn
        '
        Me.DesnivelColumn.ColumnName = "Desnivel"
        Me.DesnivelColumn.DefaultValue = "0"
        '
        'CotaMasAltaColumn
        '
        Me.CotaMasAltaColumn.ColumnName = "Cota más alta"
        '
        'ZonaColumn
        '
        Me.ZonaColumn.ColumnName = "Zona"
        '
        'bNumVano
        '
        Me.bNumVano.Name = "bNumVano"
        Me.bNumVano.Size = New System.Drawing.Size(48, 24)
        Me.bNumVano.Text = "de {0}"
        Me.bNumVano.ToolTipText = "Número total de vanos"
        '
        'bIrAPrimerVano
        '
        Me.bIrAPrimerVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAPrimerVano.Image = CType(resources.GetObject("bIrAPrimerVano.Image"), System.Drawing.Image)
        Me.bIrAPrimerVano.Name = "bIrAPrimerVano"
        Me.bIrAPrimerVano.RightToLeftAutoMirrorImage = True
        Me.bIrAPrimerVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAPrimerVano.Text = "Ir al principio"
        '
        'bIrAAnteriorVano
        '
        Me.bIrAAnteriorVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAAnteriorVano.Image = CType(resources.GetObject("bIrAAnteriorVano.Image"), System.Drawing.Image)
        Me.bIrAAnteriorVano.Name = "bIrAAnteriorVano"
        Me.bIrAAnteriorVano.RightToLeftAutoMirrorImage = True
        Me.bIrAAnteriorVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAAnteriorVano.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'bIrAPosicionVano
        '
        Me.bIrAPosicionVano.AccessibleName = "Posición"
        Me.bIrAPosicionVano.AutoSize = False
        Me.bIrAPosicionVano.Name = "bIrAPosicionVano"
        Me.bIrAPosicionVano.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bIrAPosicionVano.Size = New System.Drawing.Size(65, 27)
        Me.bIrAPosicionVano.Text = "0"
        Me.bIrAPosicionVano.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bIrAPosicionVano.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'bIrASiguienteVano
        '
        Me.bIrASiguienteVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrASiguienteVano.Image = CType(resources.GetObject("bIrASiguienteVano.Image"), System.Drawing.Image)
        Me.bIrASiguienteVano.Name = "bIrASiguienteVano"
        Me.bIrASiguienteVano.RightToLeftAutoMirrorImage = True
        Me.bIrASiguienteVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrASiguienteVano.Text = "Avanzar"
        '
        'bIrAUltimoVano
        '
        Me.bIrAUltimoVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAUltimoVano.Image = CType(resources.GetObject("bIrAUltimoVano.Image"), System.Drawing.Image)
        Me.bIrAUltimoVano.Name = "bIrAUltimoVano"
        Me.bIrAUltimoVano.RightToLeftAutoMirrorImage = True
        Me.bIrAUltimoVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAUltimoVano.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'BInsertarVano
        '
        Me.BInsertarVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarVano.Image = My.Resources.Resources.edit_add
        Me.BInsertarVano.Name = "BInsertarVano"
        Me.BInsertarVano.RightToLeftAutoMirrorImage = True
        Me.BInsertarVano.Size = New System.Drawing.Size(23, 24)
        Me.BInsertarVano.Text = "Insertar nuevo vano"
        '
        'BEliminarVano
        '
        Me.BEliminarVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarVano.Image = My.Resources.Resources.edit_remove
        Me.BEliminarVano.Name = "BEliminarVano"
        Me.BEliminarVano.RightToLeftAutoMirrorImage = True
        Me.BEliminarVano.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarVano.Text = "Eliminar vano"
        '
        'TBCotaTerrenoPrimerApoyo
        '
        Me.TBCotaTerrenoPrimerApoyo.Location = New System.Drawing.Point(172, 5)
        Me.TBCotaTerrenoPrimerApoyo.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCotaTerrenoPrimerApoyo.Name = "TBCotaTerrenoPrimerApoyo"
        Me.TBCotaTerrenoPrimerApoyo.Size = New System.Drawing.Size(132, 22)
        Me.TBCotaTerrenoPrimerApoyo.TabIndex = 2
        Me.TBCotaTerrenoPrimerApoyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LCotaTerrenoPrimerApoyoMedida
        '
        Me.LCotaTerrenoPrimerApoyoMedida.AutoSize = True
        Me.LCotaTerrenoPrimerApoyoMedida.Location = New System.Drawing.Point(312, 8)
        Me.LCotaTerrenoPrimerApoyoMedida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCotaTerrenoPrimerApoyoMedida.Name = "LCotaTerrenoPrimerApoyoMedida"
        Me.LCotaTerrenoPrimerApoyoMedida.Size = New System.Drawing.Size(37, 17)
        Me.LCotaTerrenoPrimerApoyoMedida.TabIndex = 2
        Me.LCotaTerrenoPrimerApoyoMedida.Text = "( m )"
        '
        'LCotaTerrenoPrimerApoyo
        '
        Me.LCotaTerrenoPrimerApoyo.AutoSize = True
        Me.LCotaTerrenoPrimerApoyo.Location = New System.Drawing.Point(14, 8)
        Me.LCotaTerrenoPrimerApoyo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCotaTerrenoPrimerApoyo.Name = "LCotaTerrenoPrimerApoyo"
        Me.LCotaTerrenoPrimerApoyo.Size = New System.Drawing.Size(151, 17)
        Me.LCotaTerrenoPrimerApoyo.TabIndex = 1
        Me.LCotaTerrenoPrimerApoyo.Text = "Cota terreno 1º apoyo "
        '
        'DGVVanos
        '
        Me.DGVVanos.AllowUserToAddRows = False
        Me.DGVVanos.AllowUserToDeleteRows = False
        Me.DGVVanos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVVanos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVVanos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVVanos.AutoGenerateColumns = False
        Me.DGVVanos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVVanos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVVanos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVVanos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVVanos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VanoDataGridViewTextBoxColumn, Me.LongitudDataGridViewTextBoxColumn, Me.DesnivelDataGridViewTextBoxColumn, Me.CotaMásAltaDataGridViewTextBoxColumn, Me.ZonaDataGridViewComboBoxColumn})
        Me.DGVVanos.DataSource = Me.BSVanos
        Me.DGVVanos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVVanos.GridColor = System.Drawing.SystemColors.Control
        Me.DGVVanos.Location = New System.Drawing.Point(17, 33)
        Me.DGVVanos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVVanos.MultiSelect = False
        Me.DGVVanos.Name = "DGVVanos"
        Me.DGVVanos.RowHeadersWidth = 24
        Me.DGVVanos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVVanos.RowTemplate.Height = 24
        Me.DGVVanos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVVanos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVVanos.Size = New System.Drawing.Size(466, 354)
        Me.DGVVanos.TabIndex = 0
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BExportar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 444)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(683, 61)
        Me.PanelBotones.TabIndex = 1
        '
        'BExportar
        '
        Me.BExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExportar.ImageIndex = 2
        Me.BExportar.ImageList = Me.ListaImagenes
        Me.BExportar.Location = New System.Drawing.Point(375, 16)
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(89, 28)
        Me.BExportar.TabIndex = 2
        Me.BExportar.Text = "Exportar"
        Me.BExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BExportar.UseVisualStyleBackColor = True
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "exportar.png")
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(471, 16)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(89, 28)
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
        Me.BCancelar.Location = New System.Drawing.Point(568, 16)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(89, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Vano"
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Vano"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 81
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Longitud"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Longitud"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 81
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Desnivel"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Desnivel"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 81
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Cota más alta"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cota más alta"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 88
        '
        'VanoDataGridViewTextBoxColumn
        '
        Me.VanoDataGridViewTextBoxColumn.DataPropertyName = "Vano"
        Me.VanoDataGridViewTextBoxColumn.HeaderText = "Vano"
        Me.VanoDataGridViewTextBoxColumn.Name = "VanoDataGridViewTextBoxColumn"
        Me.VanoDataGridViewTextBoxColumn.ReadOnly = True
        Me.VanoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LongitudDataGridViewTextBoxColumn
        '
        Me.LongitudDataGridViewTextBoxColumn.DataPropertyName = "Longitud"
        Me.LongitudDataGridViewTextBoxColumn.HeaderText = "Longitud"
        Me.LongitudDataGridViewTextBoxColumn.Name = "LongitudDataGridViewTextBoxColumn"
        Me.LongitudDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DesnivelDataGridViewTextBoxColumn
        '
        Me.DesnivelDataGridViewTextBoxColumn.DataPropertyName = "Desnivel"
        Me.DesnivelDataGridViewTextBoxColumn.HeaderText = "Desnivel"
        Me.DesnivelDataGridViewTextBoxColumn.Name = "DesnivelDataGridViewTextBoxColumn"
        Me.DesnivelDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CotaMásAltaDataGridViewTextBoxColumn
        '
        Me.CotaMásAltaDataGridViewTextBoxColumn.DataPropertyName = "Cota más alta"
        Me.CotaMásAltaDataGridViewTextBoxColumn.HeaderText = "Cota más alta"
        Me.CotaMásAltaDataGridViewTextBoxColumn.Name = "CotaMásAltaDataGridViewTextBoxColumn"
        Me.CotaMásAltaDataGridViewTextBoxColumn.ReadOnly = True
        Me.CotaMásAltaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ZonaDataGridViewComboBoxColumn
        '
        Me.ZonaDataGridViewComboBoxColumn.DataPropertyName = "Zona"
        Me.ZonaDataGridViewComboBoxColumn.HeaderText = "Zona"
        Me.ZonaDataGridViewComboBoxColumn.Name = "ZonaDataGridViewComboBoxColumn"
        Me.ZonaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FListadoVanos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(683, 505)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FListadoVanos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Listado vanos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.GBRefApoyo.ResumeLayout(False)
        Me.GBRefDesnivel.ResumeLayout(False)
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BSVanos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSVanos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaVanos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVVanos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents DGVVanos As System.Windows.Forms.DataGridView
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents TBCotaTerrenoPrimerApoyo As System.Windows.Forms.TextBox
    Friend WithEvents LCotaTerrenoPrimerApoyoMedida As System.Windows.Forms.Label
    Friend WithEvents LCotaTerrenoPrimerApoyo As System.Windows.Forms.Label
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BInsertarVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bNumVano As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BEliminarVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAPrimerVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAAnteriorVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrAPosicionVano As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrASiguienteVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAUltimoVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSVanos As System.Windows.Forms.BindingSource
    Friend WithEvents DSVanos As System.Data.DataSet
    Friend WithEvents TablaVanos As System.Data.DataTable
    Friend WithEvents IDColumn As System.Data.DataColumn
    Friend WithEvents LongitudColumn As System.Data.DataColumn
    Friend WithEvents DesnivelColumn As System.Data.DataColumn
    Friend WithEvents CotaMasAltaColumn As System.Data.DataColumn
    Friend WithEvents GBRefDesnivel As System.Windows.Forms.GroupBox
    Friend WithEvents RBRefDesnivel As System.Windows.Forms.RadioButton
    Friend WithEvents ListaImagenes2 As System.Windows.Forms.ImageList
    Friend WithEvents GBRefApoyo As System.Windows.Forms.GroupBox
    Friend WithEvents RBRefApoyo As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaColumn As System.Data.DataColumn
    Friend WithEvents BExportar As System.Windows.Forms.Button
    Friend WithEvents VanoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongitudDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesnivelDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CotaMásAltaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
