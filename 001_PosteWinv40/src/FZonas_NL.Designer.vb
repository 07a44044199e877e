<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZonas_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZonas_NL))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingSourceZonas = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSZonas = New System.Data.DataSet()
        Me.DTZonas = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.BNumZonas = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimeraZona = New System.Windows.Forms.ToolStripButton()
        Me.BIrAAnteriorZona = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrAZona = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrASiguienteZona = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimaZona = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAgregarNuevaZona = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarZona = New System.Windows.Forms.ToolStripButton()
        Me.DGVZonas = New System.Windows.Forms.DataGridView()
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescripciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EsBorrable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BindingSourceZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 360)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(732, 45)
        Me.PanelBotones.TabIndex = 3
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(508, 7)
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
        Me.BCancelar.Location = New System.Drawing.Point(616, 7)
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
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.DGVZonas)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(732, 405)
        Me.PanelContenido.TabIndex = 2
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BindingSourceZonas
        Me.Navegador.CountItem = Me.BNumZonas
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimeraZona, Me.BIrAAnteriorZona, Me.BindingNavigatorSeparator, Me.BIrAZona, Me.BNumZonas, Me.BindingNavigatorSeparator1, Me.BIrASiguienteZona, Me.BIrAUltimaZona, Me.BindingNavigatorSeparator2, Me.BAgregarNuevaZona, Me.BEliminarZona})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(213, 323)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimeraZona
        Me.Navegador.MoveLastItem = Me.BIrAUltimaZona
        Me.Navegador.MoveNextItem = Me.BIrASiguienteZona
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorZona
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrAZona
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(304, 27)
        Me.Navegador.TabIndex = 1
        '
        'BindingSourceZonas
        '
        Me.BindingSourceZonas.DataSource = Me.DSZonas
        Me.BindingSourceZonas.DataMember = "Zonas"
        '
        'DSZonas
        '
        Me.DSZonas.DataSetName = "DSZonas"
        Me.DSZonas.Tables.AddRange(New System.Data.DataTable() {Me.DTZonas})
        '
        'DTZonas
        '
        Me.DTZonas.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.DTZonas.TableName = "Zonas"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Denominacion"
        Me.DataColumn1.ColumnName = "Denominación"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Descripcion"
        Me.DataColumn2.ColumnName = "Descripción"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "EsBorrable"
        Me.DataColumn3.ColumnName = "EsBorrable"
        Me.DataColumn3.DataType = GetType(Boolean)
        Me.DataColumn3.DefaultValue = True
        Me.DataColumn3.ReadOnly = True
        '
        'BNumZonas
        '
        Me.BNumZonas.Name = "BNumZonas"
        Me.BNumZonas.Size = New System.Drawing.Size(48, 24)
        Me.BNumZonas.Text = "de {0}"
        Me.BNumZonas.ToolTipText = "Número total de cruzamientos"
        '
        'BIrAPrimeraZona
        '
        Me.BIrAPrimeraZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimeraZona.Image = CType(resources.GetObject("BIrAPrimeraZona.Image"), System.Drawing.Image)
        Me.BIrAPrimeraZona.Name = "BIrAPrimeraZona"
        Me.BIrAPrimeraZona.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimeraZona.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimeraZona.Text = "Ir al principio"
        '
        'BIrAAnteriorZona
        '
        Me.BIrAAnteriorZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorZona.Image = CType(resources.GetObject("BIrAAnteriorZona.Image"), System.Drawing.Image)
        Me.BIrAAnteriorZona.Name = "BIrAAnteriorZona"
        Me.BIrAAnteriorZona.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorZona.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorZona.Text = "Retroceder"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'BIrAZona
        '
        Me.BIrAZona.AccessibleName = "Posición"
        Me.BIrAZona.AutoSize = False
        Me.BIrAZona.Name = "BIrAZona"
        Me.BIrAZona.Size = New System.Drawing.Size(65, 27)
        Me.BIrAZona.Tag = "Ir a ..."
        Me.BIrAZona.Text = "0"
        Me.BIrAZona.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BIrAZona.ToolTipText = "Ir a ..."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BIrASiguienteZona
        '
        Me.BIrASiguienteZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrASiguienteZona.Image = CType(resources.GetObject("BIrASiguienteZona.Image"), System.Drawing.Image)
        Me.BIrASiguienteZona.Name = "BIrASiguienteZona"
        Me.BIrASiguienteZona.RightToLeftAutoMirrorImage = True
        Me.BIrASiguienteZona.Size = New System.Drawing.Size(23, 24)
        Me.BIrASiguienteZona.Text = "Avanzar"
        '
        'BIrAUltimaZona
        '
        Me.BIrAUltimaZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAUltimaZona.Image = CType(resources.GetObject("BIrAUltimaZona.Image"), System.Drawing.Image)
        Me.BIrAUltimaZona.Name = "BIrAUltimaZona"
        Me.BIrAUltimaZona.RightToLeftAutoMirrorImage = True
        Me.BIrAUltimaZona.Size = New System.Drawing.Size(23, 24)
        Me.BIrAUltimaZona.Text = "Ir al final"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'BAgregarNuevaZona
        '
        Me.BAgregarNuevaZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevaZona.Image = My.Resources.Resources.edit_add
        Me.BAgregarNuevaZona.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevaZona.Name = "BAgregarNuevaZona"
        Me.BAgregarNuevaZona.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarNuevaZona.Text = "Agregar nueva zona"
        Me.BAgregarNuevaZona.ToolTipText = "Agregar nueva zona"
        '
        'BEliminarZona
        '
        Me.BEliminarZona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarZona.Image = My.Resources.Resources.edit_remove
        Me.BEliminarZona.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarZona.Name = "BEliminarZona"
        Me.BEliminarZona.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarZona.Text = "Eliminar zona"
        '
        'DGVZonas
        '
        Me.DGVZonas.AllowUserToAddRows = False
        Me.DGVZonas.AllowUserToDeleteRows = False
        Me.DGVZonas.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVZonas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVZonas.AutoGenerateColumns = False
        Me.DGVZonas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVZonas.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVZonas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVZonas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVZonas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominaciónDataGridViewTextBoxColumn, Me.DescripciónDataGridViewTextBoxColumn, Me.EsBorrable})
        Me.DGVZonas.DataSource = Me.BindingSourceZonas
        Me.DGVZonas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVZonas.GridColor = System.Drawing.SystemColors.Control
        Me.DGVZonas.Location = New System.Drawing.Point(13, 12)
        Me.DGVZonas.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVZonas.MultiSelect = False
        Me.DGVZonas.Name = "DGVZonas"
        Me.DGVZonas.RowHeadersWidth = 24
        Me.DGVZonas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVZonas.RowTemplate.Height = 24
        Me.DGVZonas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVZonas.Size = New System.Drawing.Size(703, 303)
        Me.DGVZonas.TabIndex = 0
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        Me.DenominaciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DenominaciónDataGridViewTextBoxColumn.ToolTipText = "Denominación"
        '
        'DescripciónDataGridViewTextBoxColumn
        '
        Me.DescripciónDataGridViewTextBoxColumn.DataPropertyName = "Descripción"
        Me.DescripciónDataGridViewTextBoxColumn.HeaderText = "Descripción"
        Me.DescripciónDataGridViewTextBoxColumn.Name = "DescripciónDataGridViewTextBoxColumn"
        Me.DescripciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DescripciónDataGridViewTextBoxColumn.ToolTipText = "Descripción"
        '
        'EsBorrable
        '
        Me.EsBorrable.DataPropertyName = "EsBorrable"
        Me.EsBorrable.HeaderText = "EsBorrable"
        Me.EsBorrable.Name = "EsBorrable"
        Me.EsBorrable.ReadOnly = True
        Me.EsBorrable.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Width = 340
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Descripción"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Descripción"
        Me.DataGridViewTextBoxColumn2.Width = 339
        '
        'FZonas_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(732, 405)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "FZonas_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración de zonas"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BindingSourceZonas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSZonas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTZonas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVZonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BNumZonas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeraZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrAZona As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguienteZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimaZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNuevaZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents DGVZonas As System.Windows.Forms.DataGridView
    Friend WithEvents DSZonas As System.Data.DataSet
    Friend WithEvents DTZonas As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents BindingSourceZonas As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEliminarZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescripciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EsBorrable As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
