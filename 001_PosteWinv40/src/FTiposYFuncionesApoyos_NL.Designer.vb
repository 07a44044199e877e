<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTiposYFuncionesApoyos_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTiposYFuncionesApoyos_NL))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingSourceApoyos = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSApoyos = New System.Data.DataSet()
        Me.DataTableApoyos = New System.Data.DataTable()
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
        Me.BAgregarNuevoTipoDeApoyo = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarTipoApoyo = New System.Windows.Forms.ToolStripButton()
        Me.DGVTiposApoyos = New System.Windows.Forms.DataGridView()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDeCadenaDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.InicioFinDeLíneaDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ApoyoEspecialDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.RefObjDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelContenido.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BindingSourceApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTiposApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.DGVTiposApoyos)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(532, 310)
        Me.PanelContenido.TabIndex = 6
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BindingSourceApoyos
        Me.Navegador.CountItem = Me.BNumZonas
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimeraZona, Me.BIrAAnteriorZona, Me.BindingNavigatorSeparator, Me.BIrAZona, Me.BNumZonas, Me.BindingNavigatorSeparator1, Me.BIrASiguienteZona, Me.BIrAUltimaZona, Me.BindingNavigatorSeparator2, Me.BAgregarNuevoTipoDeApoyo, Me.BEliminarTipoApoyo})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(104, 273)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimeraZona
        Me.Navegador.MoveLastItem = Me.BIrAUltimaZona
        Me.Navegador.MoveNextItem = Me.BIrASiguienteZona
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorZona
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrAZona
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(273, 27)
        Me.Navegador.TabIndex = 1
        '
        'BindingSourceApoyos
        '
        Me.BindingSourceApoyos.DataSource = Me.DSApoyos
        Me.BindingSourceApoyos.DataMember = "Apoyos"
        '
        'DSApoyos
        '
        Me.DSApoyos.DataSetName = "DSApoyos"
        Me.DSApoyos.Tables.AddRange(New System.Data.DataTable() {Me.DataTableApoyos})
        '
        'DataTableApoyos
        '
        Me.DataTableApoyos.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.DataTableApoyos.TableName = "Apoyos"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Denominación"
        Me.DataColumn1.ColumnName = "Denominación"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Tipo de cadena"
        Me.DataColumn2.ColumnName = "Tipo de cadena"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Inicio-Fin de línea"
        Me.DataColumn3.ColumnName = "Inicio-Fin de línea"
        Me.DataColumn3.DataType = GetType(Boolean)
        Me.DataColumn3.DefaultValue = False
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
        'BAgregarNuevoTipoDeApoyo
        '
        Me.BAgregarNuevoTipoDeApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevoTipoDeApoyo.Image = My.Resources.Resources.edit_add
        Me.BAgregarNuevoTipoDeApoyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevoTipoDeApoyo.Name = "BAgregarNuevoTipoDeApoyo"
        Me.BAgregarNuevoTipoDeApoyo.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarNuevoTipoDeApoyo.Text = "Agregar nuevo tipo de apoyo"
        Me.BAgregarNuevoTipoDeApoyo.ToolTipText = "Agregar nuevo tipo de apoyo"
        '
        'BEliminarTipoApoyo
        '
        Me.BEliminarTipoApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarTipoApoyo.Image = My.Resources.Resources.edit_remove
        Me.BEliminarTipoApoyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarTipoApoyo.Name = "BEliminarTipoApoyo"
        Me.BEliminarTipoApoyo.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarTipoApoyo.Text = "Eliminar tipo de apoyo"
        '
        'DGVTiposApoyos
        '
        Me.DGVTiposApoyos.AllowUserToAddRows = False
        Me.DGVTiposApoyos.AllowUserToDeleteRows = False
        Me.DGVTiposApoyos.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVTiposApoyos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVTiposApoyos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVTiposApoyos.AutoGenerateColumns = False
        Me.DGVTiposApoyos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTiposApoyos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTiposApoyos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVTiposApoyos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTiposApoyos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominaciónDataGridViewTextBoxColumn, Me.TipoDeCadenaDataGridViewComboBoxColumn, Me.InicioFinDeLíneaDataGridViewCheckBoxColumn, Me.ApoyoEspecialDataGridViewCheckBoxColumn, Me.DataGridViewCheckBoxColumn1, Me.RefObjDataGridViewTextBoxColumn})
        Me.DGVTiposApoyos.DataSource = Me.BindingSourceApoyos
        Me.DGVTiposApoyos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVTiposApoyos.GridColor = System.Drawing.SystemColors.Control
        Me.DGVTiposApoyos.Location = New System.Drawing.Point(13, 12)
        Me.DGVTiposApoyos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVTiposApoyos.MultiSelect = False
        Me.DGVTiposApoyos.Name = "DGVTiposApoyos"
        Me.DGVTiposApoyos.RowHeadersWidth = 24
        Me.DGVTiposApoyos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVTiposApoyos.RowTemplate.Height = 24
        Me.DGVTiposApoyos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVTiposApoyos.Size = New System.Drawing.Size(503, 253)
        Me.DGVTiposApoyos.TabIndex = 0
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 310)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(532, 45)
        Me.PanelBotones.TabIndex = 7
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(308, 7)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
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
        Me.BCancelar.Location = New System.Drawing.Point(416, 7)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Width = 239
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Tipodecadena"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tipodecadena"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Tipo de cadena"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "esBorrable"
        Me.DataGridViewTextBoxColumn3.HeaderText = "esBorrable"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 119
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Apoyo especial"
        Me.DataColumn4.ColumnName = "Apoyo especial"
        Me.DataColumn4.DataType = GetType(Boolean)
        Me.DataColumn4.DefaultValue = False
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "esBorrable"
        Me.DataColumn5.ColumnName = "esBorrable"
        Me.DataColumn5.DataType = GetType(Boolean)
        Me.DataColumn5.DefaultValue = False
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "refObj"
        Me.DataColumn6.ColumnName = "refObj"
        Me.DataColumn6.DataType = GetType(Object)
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        Me.DenominaciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TipoDeCadenaDataGridViewComboBoxColumn
        '
        Me.TipoDeCadenaDataGridViewComboBoxColumn.DataPropertyName = "Tipo de cadena"
        Me.TipoDeCadenaDataGridViewComboBoxColumn.HeaderText = "Tipo de cadena"
        Me.TipoDeCadenaDataGridViewComboBoxColumn.Name = "TipoDeCadenaDataGridViewComboBoxColumn"
        Me.TipoDeCadenaDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'InicioFinDeLíneaDataGridViewCheckBoxColumn
        '
        Me.InicioFinDeLíneaDataGridViewCheckBoxColumn.DataPropertyName = "Inicio-Fin de línea"
        Me.InicioFinDeLíneaDataGridViewCheckBoxColumn.HeaderText = "Inicio-Fin de línea"
        Me.InicioFinDeLíneaDataGridViewCheckBoxColumn.Name = "InicioFinDeLíneaDataGridViewCheckBoxColumn"
        '
        'ApoyoEspecialDataGridViewCheckBoxColumn
        '
        Me.ApoyoEspecialDataGridViewCheckBoxColumn.DataPropertyName = "Apoyo especial"
        Me.ApoyoEspecialDataGridViewCheckBoxColumn.HeaderText = "Apoyo especial"
        Me.ApoyoEspecialDataGridViewCheckBoxColumn.Name = "ApoyoEspecialDataGridViewCheckBoxColumn"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "esBorrable"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "esBorrable"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Visible = False
        '
        'RefObjDataGridViewTextBoxColumn
        '
        Me.RefObjDataGridViewTextBoxColumn.DataPropertyName = "refObj"
        Me.RefObjDataGridViewTextBoxColumn.HeaderText = "refObj"
        Me.RefObjDataGridViewTextBoxColumn.Name = "RefObjDataGridViewTextBoxColumn"
        Me.RefObjDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RefObjDataGridViewTextBoxColumn.Visible = False
        '
        'FTiposYFuncionesApoyos_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 355)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "FTiposYFuncionesApoyos_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Tipos de apoyos"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BindingSourceApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTiposApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingSourceApoyos As System.Windows.Forms.BindingSource
    Friend WithEvents BNumZonas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimeraZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrAZona As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguienteZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimaZona As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNuevoTipoDeApoyo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BEliminarTipoApoyo As System.Windows.Forms.ToolStripButton
    Friend WithEvents DSApoyos As System.Data.DataSet
    Friend WithEvents DataTableApoyos As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DGVTiposApoyos As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents EsBorrableDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EsBorrableDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDeCadenaDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents InicioFinDeLíneaDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ApoyoEspecialDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents RefObjDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
