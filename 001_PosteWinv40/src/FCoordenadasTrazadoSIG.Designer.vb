<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCoordenadasTrazadoSIG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCoordenadasTrazadoSIG))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BSCoordenadas = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSCoordenadas = New System.Data.DataSet()
        Me.TablaCoordenadas = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.BNumPunto = New System.Windows.Forms.ToolStripLabel()
        Me.BEliminarPunto = New System.Windows.Forms.ToolStripButton()
        Me.BIrAPrimerPunto = New System.Windows.Forms.ToolStripButton()
        Me.BIrAAnteriorPunto = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrAPunto = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrASiguientePunto = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoPunto = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarNuevoPunto = New System.Windows.Forms.ToolStripButton()
        Me.BAgregarNuevoPunto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DGVCoordendasUTM = New System.Windows.Forms.DataGridView()
        Me.XDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelContenido.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BSCoordenadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCoordenadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaCoordenadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCoordendasUTM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.DGVCoordendasUTM)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(378, 360)
        Me.PanelContenido.TabIndex = 2
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.BindingSource = Me.BSCoordenadas
        Me.Navegador.CountItem = Me.BNumPunto
        Me.Navegador.DeleteItem = Me.BEliminarPunto
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimerPunto, Me.BIrAAnteriorPunto, Me.BindingNavigatorSeparator, Me.BIrAPunto, Me.BNumPunto, Me.BindingNavigatorSeparator1, Me.BIrASiguientePunto, Me.BIrAUltimoPunto, Me.BindingNavigatorSeparator2, Me.BInsertarNuevoPunto, Me.BAgregarNuevoPunto, Me.ToolStripSeparator1, Me.BEliminarPunto})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(11, 323)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimerPunto
        Me.Navegador.MoveLastItem = Me.BIrAUltimoPunto
        Me.Navegador.MoveNextItem = Me.BIrASiguientePunto
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorPunto
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrAPunto
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(302, 27)
        Me.Navegador.TabIndex = 2
        '
        'BSCoordenadas
        '
        Me.BSCoordenadas.DataSource = Me.DSCoordenadas
        Me.BSCoordenadas.DataMember = "TablaCoordenadas"
        Me.BSCoordenadas.Sort = ""
        '
        'DSCoordenadas
        '
        Me.DSCoordenadas.DataSetName = "DSCoordenadas"
        Me.DSCoordenadas.Tables.AddRange(New System.Data.DataTable() {Me.TablaCoordenadas})
        '
        'TablaCoordenadas
        '
        Me.TablaCoordenadas.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.TablaCoordenadas.TableName = "TablaCoordenadas"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "X"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Y"
        '
        'BNumPunto
        '
        Me.BNumPunto.Name = "BNumPunto"
        Me.BNumPunto.Size = New System.Drawing.Size(48, 24)
        Me.BNumPunto.Text = "de {0}"
        Me.BNumPunto.ToolTipText = "Número total de coordenadas UTM"
        '
        'BEliminarPunto
        '
        Me.BEliminarPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarPunto.Image = My.Resources.Resources.edit_remove
        Me.BEliminarPunto.Name = "BEliminarPunto"
        Me.BEliminarPunto.RightToLeftAutoMirrorImage = True
        Me.BEliminarPunto.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarPunto.Text = "Eliminar coordenada"
        '
        'BIrAPrimerPunto
        '
        Me.BIrAPrimerPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimerPunto.Image = CType(resources.GetObject("BIrAPrimerPunto.Image"), System.Drawing.Image)
        Me.BIrAPrimerPunto.Name = "BIrAPrimerPunto"
        Me.BIrAPrimerPunto.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimerPunto.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimerPunto.Text = "Ir al principio"
        '
        'BIrAAnteriorPunto
        '
        Me.BIrAAnteriorPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorPunto.Image = CType(resources.GetObject("BIrAAnteriorPunto.Image"), System.Drawing.Image)
        Me.BIrAAnteriorPunto.Name = "BIrAAnteriorPunto"
        Me.BIrAAnteriorPunto.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorPunto.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorPunto.Text = "Retroceder"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'BIrAPunto
        '
        Me.BIrAPunto.AccessibleName = "Posición"
        Me.BIrAPunto.AutoSize = False
        Me.BIrAPunto.Name = "BIrAPunto"
        Me.BIrAPunto.Size = New System.Drawing.Size(65, 27)
        Me.BIrAPunto.Tag = "Ir a ..."
        Me.BIrAPunto.Text = "0"
        Me.BIrAPunto.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BIrAPunto.ToolTipText = "Ir a ..."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BIrASiguientePunto
        '
        Me.BIrASiguientePunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrASiguientePunto.Image = CType(resources.GetObject("BIrASiguientePunto.Image"), System.Drawing.Image)
        Me.BIrASiguientePunto.Name = "BIrASiguientePunto"
        Me.BIrASiguientePunto.RightToLeftAutoMirrorImage = True
        Me.BIrASiguientePunto.Size = New System.Drawing.Size(23, 24)
        Me.BIrASiguientePunto.Text = "Avanzar"
        '
        'BIrAUltimoPunto
        '
        Me.BIrAUltimoPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAUltimoPunto.Image = CType(resources.GetObject("BIrAUltimoPunto.Image"), System.Drawing.Image)
        Me.BIrAUltimoPunto.Name = "BIrAUltimoPunto"
        Me.BIrAUltimoPunto.RightToLeftAutoMirrorImage = True
        Me.BIrAUltimoPunto.Size = New System.Drawing.Size(23, 24)
        Me.BIrAUltimoPunto.Text = "Ir al final"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'BInsertarNuevoPunto
        '
        Me.BInsertarNuevoPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarNuevoPunto.Image = My.Resources.Resources.db_comit
        Me.BInsertarNuevoPunto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarNuevoPunto.Name = "BInsertarNuevoPunto"
        Me.BInsertarNuevoPunto.Size = New System.Drawing.Size(23, 24)
        Me.BInsertarNuevoPunto.Text = "ToolStripButton1"
        '
        'BAgregarNuevoPunto
        '
        Me.BAgregarNuevoPunto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevoPunto.Image = My.Resources.Resources.edit_add
        Me.BAgregarNuevoPunto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevoPunto.Name = "BAgregarNuevoPunto"
        Me.BAgregarNuevoPunto.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarNuevoPunto.Text = "Agregar nueva coordenada"
        Me.BAgregarNuevoPunto.ToolTipText = "Agregar nueva coordenada"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'DGVCoordendasUTM
        '
        Me.DGVCoordendasUTM.AllowUserToAddRows = False
        Me.DGVCoordendasUTM.AllowUserToDeleteRows = False
        Me.DGVCoordendasUTM.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCoordendasUTM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCoordendasUTM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCoordendasUTM.AutoGenerateColumns = False
        Me.DGVCoordendasUTM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCoordendasUTM.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCoordendasUTM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCoordendasUTM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCoordendasUTM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XDataGridViewTextBoxColumn, Me.YDataGridViewTextBoxColumn})
        Me.DGVCoordendasUTM.DataSource = Me.BSCoordenadas
        Me.DGVCoordendasUTM.Location = New System.Drawing.Point(11, 11)
        Me.DGVCoordendasUTM.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCoordendasUTM.MultiSelect = False
        Me.DGVCoordendasUTM.Name = "DGVCoordendasUTM"
        Me.DGVCoordendasUTM.RowHeadersWidth = 22
        Me.DGVCoordendasUTM.RowTemplate.Height = 24
        Me.DGVCoordendasUTM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCoordendasUTM.Size = New System.Drawing.Size(352, 307)
        Me.DGVCoordendasUTM.TabIndex = 1
        '
        'XDataGridViewTextBoxColumn
        '
        Me.XDataGridViewTextBoxColumn.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn.Name = "XDataGridViewTextBoxColumn"
        Me.XDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'YDataGridViewTextBoxColumn
        '
        Me.YDataGridViewTextBoxColumn.DataPropertyName = "Y"
        Me.YDataGridViewTextBoxColumn.HeaderText = "Y"
        Me.YDataGridViewTextBoxColumn.Name = "YDataGridViewTextBoxColumn"
        Me.YDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 360)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(378, 51)
        Me.PanelBotones.TabIndex = 3
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(263, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(155, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "X"
        Me.DataGridViewTextBoxColumn1.HeaderText = "X"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 157
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Y"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Y"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 156
        '
        'FCoordenadasTrazadoSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(378, 411)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCoordenadasTrazadoSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Coordenadas UTM del trazado"
        Me.TopMost = True
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BSCoordenadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSCoordenadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaCoordenadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCoordendasUTM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BNumPunto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BEliminarPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAPrimerPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrAPunto As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguientePunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNuevoPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents DGVCoordendasUTM As System.Windows.Forms.DataGridView
    Friend WithEvents DSCoordenadas As System.Data.DataSet
    Friend WithEvents TablaCoordenadas As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents BSCoordenadas As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BInsertarNuevoPunto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
