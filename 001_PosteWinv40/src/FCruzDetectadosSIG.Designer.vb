<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCruzDetectadosSIG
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCruzDetectadosSIG))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.PanelContenido = New System.Windows.Forms.Panel()
    Me.LInfo = New System.Windows.Forms.Label()
    Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.BSCruzamientos = New System.Windows.Forms.BindingSource(Me.components)
    Me.DSCruzamientos = New System.Data.DataSet()
    Me.TablaCruzamientos = New System.Data.DataTable()
    Me.DataColumn2 = New System.Data.DataColumn()
    Me.DataColumn3 = New System.Data.DataColumn()
    Me.DataColumn4 = New System.Data.DataColumn()
    Me.DataColumn5 = New System.Data.DataColumn()
    Me.DataColumn1 = New System.Data.DataColumn()
    Me.BNumCruzamientos = New System.Windows.Forms.ToolStripLabel()
    Me.BIrAPrimerCruzamiento = New System.Windows.Forms.ToolStripButton()
    Me.BIrAAnteriorCruzamiento = New System.Windows.Forms.ToolStripButton()
    Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.BIrACruzamiento = New System.Windows.Forms.ToolStripTextBox()
    Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.BIrASiguienteCruzamiento = New System.Windows.Forms.ToolStripButton()
    Me.BIrAUltimoCruzamiento = New System.Windows.Forms.ToolStripButton()
    Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.DGVCruzamientos = New System.Windows.Forms.DataGridView()
    Me.TipoCruzamientoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AnchuraDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AlturaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.PanelBotones = New System.Windows.Forms.Panel()
    Me.BAceptar = New System.Windows.Forms.Button()
    Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
    Me.BCancelar = New System.Windows.Forms.Button()
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ControlErrores = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.LError = New System.Windows.Forms.Label()
    Me.PanelContenido.SuspendLayout()
    CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Navegador.SuspendLayout()
    CType(Me.BSCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DSCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TablaCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DGVCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelBotones.SuspendLayout()
    CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PanelContenido
    '
    Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
    Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PanelContenido.Controls.Add(Me.LError)
    Me.PanelContenido.Controls.Add(Me.LInfo)
    Me.PanelContenido.Controls.Add(Me.Navegador)
    Me.PanelContenido.Controls.Add(Me.DGVCruzamientos)
    Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
    Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
    Me.PanelContenido.Name = "PanelContenido"
    Me.PanelContenido.Size = New System.Drawing.Size(582, 398)
    Me.PanelContenido.TabIndex = 2
    '
    'LInfo
    '
    Me.LInfo.AutoSize = True
    Me.LInfo.Location = New System.Drawing.Point(10, 7)
    Me.LInfo.Name = "LInfo"
    Me.LInfo.Size = New System.Drawing.Size(306, 17)
    Me.LInfo.TabIndex = 2
    Me.LInfo.Text = "Se han detectado los siguientes cruzamientos :"
    '
    'Navegador
    '
    Me.Navegador.AddNewItem = Nothing
    Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
    Me.Navegador.BindingSource = Me.BSCruzamientos
    Me.Navegador.CountItem = Me.BNumCruzamientos
    Me.Navegador.DeleteItem = Nothing
    Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
    Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimerCruzamiento, Me.BIrAAnteriorCruzamiento, Me.BindingNavigatorSeparator, Me.BIrACruzamiento, Me.BNumCruzamientos, Me.BindingNavigatorSeparator1, Me.BIrASiguienteCruzamiento, Me.BIrAUltimoCruzamiento, Me.BindingNavigatorSeparator2})
    Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
    Me.Navegador.Location = New System.Drawing.Point(159, 359)
    Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
    Me.Navegador.MoveFirstItem = Me.BIrAPrimerCruzamiento
    Me.Navegador.MoveLastItem = Me.BIrAUltimoCruzamiento
    Me.Navegador.MoveNextItem = Me.BIrASiguienteCruzamiento
    Me.Navegador.MovePreviousItem = Me.BIrAAnteriorCruzamiento
    Me.Navegador.Name = "Navegador"
    Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
    Me.Navegador.PositionItem = Me.BIrACruzamiento
    Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
    Me.Navegador.Size = New System.Drawing.Size(227, 27)
    Me.Navegador.TabIndex = 1
    '
    'BSCruzamientos
    '
    Me.BSCruzamientos.DataSource = Me.DSCruzamientos
    Me.BSCruzamientos.DataMember = "TablaCruzamientos"
    Me.BSCruzamientos.Sort = ""
    '
    'DSCruzamientos
    '
    Me.DSCruzamientos.DataSetName = "NewDataSet"
    Me.DSCruzamientos.Tables.AddRange(New System.Data.DataTable() {Me.TablaCruzamientos})
    '
    'TablaCruzamientos
    '
    Me.TablaCruzamientos.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn1})
    Me.TablaCruzamientos.TableName = "TablaCruzamientos"
    '
    'DataColumn2
    '
    Me.DataColumn2.Caption = "Tipo cruzamiento"
    Me.DataColumn2.ColumnName = "Tipo cruzamiento"
    '
    'DataColumn3
    '
    Me.DataColumn3.Caption = "Denominacion"
    Me.DataColumn3.ColumnName = "Denominación"
    '
    'DataColumn4
    '
    Me.DataColumn4.Caption = "Distancia al punto origen"
    Me.DataColumn4.ColumnName = "Distancia al punto origen"
    Me.DataColumn4.DataType = GetType(Double)
    '
    'DataColumn5
    '
    Me.DataColumn5.Caption = "Anchura"
    Me.DataColumn5.ColumnName = "Anchura"
    '
    'DataColumn1
    '
    Me.DataColumn1.Caption = "Altura"
    Me.DataColumn1.ColumnName = "Altura"
    Me.DataColumn1.DataType = GetType(Double)
    '
    'BNumCruzamientos
    '
    Me.BNumCruzamientos.Name = "BNumCruzamientos"
    Me.BNumCruzamientos.Size = New System.Drawing.Size(48, 24)
    Me.BNumCruzamientos.Text = "de {0}"
    Me.BNumCruzamientos.ToolTipText = "Número total de cruzamientos"
    '
    'BIrAPrimerCruzamiento
    '
    Me.BIrAPrimerCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BIrAPrimerCruzamiento.Image = CType(resources.GetObject("BIrAPrimerCruzamiento.Image"), System.Drawing.Image)
    Me.BIrAPrimerCruzamiento.Name = "BIrAPrimerCruzamiento"
    Me.BIrAPrimerCruzamiento.RightToLeftAutoMirrorImage = True
    Me.BIrAPrimerCruzamiento.Size = New System.Drawing.Size(23, 24)
    Me.BIrAPrimerCruzamiento.Text = "Ir al principio"
    '
    'BIrAAnteriorCruzamiento
    '
    Me.BIrAAnteriorCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BIrAAnteriorCruzamiento.Image = CType(resources.GetObject("BIrAAnteriorCruzamiento.Image"), System.Drawing.Image)
    Me.BIrAAnteriorCruzamiento.Name = "BIrAAnteriorCruzamiento"
    Me.BIrAAnteriorCruzamiento.RightToLeftAutoMirrorImage = True
    Me.BIrAAnteriorCruzamiento.Size = New System.Drawing.Size(23, 24)
    Me.BIrAAnteriorCruzamiento.Text = "Retroceder"
    '
    'BindingNavigatorSeparator
    '
    Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
    Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
    '
    'BIrACruzamiento
    '
    Me.BIrACruzamiento.AccessibleName = "Posición"
    Me.BIrACruzamiento.AutoSize = False
    Me.BIrACruzamiento.Name = "BIrACruzamiento"
    Me.BIrACruzamiento.Size = New System.Drawing.Size(65, 27)
    Me.BIrACruzamiento.Text = "0"
    Me.BIrACruzamiento.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.BIrACruzamiento.ToolTipText = "Ir a ..."
    '
    'BindingNavigatorSeparator1
    '
    Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
    Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
    '
    'BIrASiguienteCruzamiento
    '
    Me.BIrASiguienteCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BIrASiguienteCruzamiento.Image = CType(resources.GetObject("BIrASiguienteCruzamiento.Image"), System.Drawing.Image)
    Me.BIrASiguienteCruzamiento.Name = "BIrASiguienteCruzamiento"
    Me.BIrASiguienteCruzamiento.RightToLeftAutoMirrorImage = True
    Me.BIrASiguienteCruzamiento.Size = New System.Drawing.Size(23, 24)
    Me.BIrASiguienteCruzamiento.Text = "Avanzar"
    '
    'BIrAUltimoCruzamiento
    '
    Me.BIrAUltimoCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BIrAUltimoCruzamiento.Image = CType(resources.GetObject("BIrAUltimoCruzamiento.Image"), System.Drawing.Image)
    Me.BIrAUltimoCruzamiento.Name = "BIrAUltimoCruzamiento"
    Me.BIrAUltimoCruzamiento.RightToLeftAutoMirrorImage = True
    Me.BIrAUltimoCruzamiento.Size = New System.Drawing.Size(23, 24)
    Me.BIrAUltimoCruzamiento.Text = "Ir al final"
    '
    'BindingNavigatorSeparator2
    '
    Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
    Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
    '
    'DGVCruzamientos
    '
    Me.DGVCruzamientos.AllowUserToAddRows = False
    Me.DGVCruzamientos.AllowUserToDeleteRows = False
    Me.DGVCruzamientos.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.DGVCruzamientos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DGVCruzamientos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DGVCruzamientos.AutoGenerateColumns = False
    Me.DGVCruzamientos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.DGVCruzamientos.BackgroundColor = System.Drawing.Color.White
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGVCruzamientos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.DGVCruzamientos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGVCruzamientos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoCruzamientoDataGridViewTextBoxColumn, Me.DenominaciónDataGridViewTextBoxColumn, Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn, Me.AnchuraDataGridViewTextBoxColumn, Me.AlturaDataGridViewTextBoxColumn})
    Me.DGVCruzamientos.DataSource = Me.BSCruzamientos
    Me.DGVCruzamientos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DGVCruzamientos.Location = New System.Drawing.Point(13, 28)
    Me.DGVCruzamientos.Margin = New System.Windows.Forms.Padding(4)
    Me.DGVCruzamientos.MultiSelect = False
    Me.DGVCruzamientos.Name = "DGVCruzamientos"
    Me.DGVCruzamientos.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DGVCruzamientos.RowHeadersWidth = 22
    Me.DGVCruzamientos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.DGVCruzamientos.RowTemplate.Height = 24
    Me.DGVCruzamientos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.DGVCruzamientos.Size = New System.Drawing.Size(553, 319)
    Me.DGVCruzamientos.TabIndex = 0
    '
    'TipoCruzamientoDataGridViewTextBoxColumn
    '
    Me.TipoCruzamientoDataGridViewTextBoxColumn.DataPropertyName = "Tipo cruzamiento"
    Me.TipoCruzamientoDataGridViewTextBoxColumn.HeaderText = "Tipo cruzamiento"
    Me.TipoCruzamientoDataGridViewTextBoxColumn.Name = "TipoCruzamientoDataGridViewTextBoxColumn"
    Me.TipoCruzamientoDataGridViewTextBoxColumn.ReadOnly = True
    Me.TipoCruzamientoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'DenominaciónDataGridViewTextBoxColumn
    '
    Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
    Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
    Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
    Me.DenominaciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'DistanciaAlPuntoOrigenDataGridViewTextBoxColumn
    '
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.DataPropertyName = "Distancia al punto origen"
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.HeaderText = "Distancia al punto origen"
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.Name = "DistanciaAlPuntoOrigenDataGridViewTextBoxColumn"
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.ReadOnly = True
    Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'AnchuraDataGridViewTextBoxColumn
    '
    Me.AnchuraDataGridViewTextBoxColumn.DataPropertyName = "Anchura"
    Me.AnchuraDataGridViewTextBoxColumn.HeaderText = "Anchura"
    Me.AnchuraDataGridViewTextBoxColumn.Name = "AnchuraDataGridViewTextBoxColumn"
    Me.AnchuraDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'AlturaDataGridViewTextBoxColumn
    '
    Me.AlturaDataGridViewTextBoxColumn.DataPropertyName = "Altura"
    Me.AlturaDataGridViewTextBoxColumn.HeaderText = "Altura"
    Me.AlturaDataGridViewTextBoxColumn.Name = "AlturaDataGridViewTextBoxColumn"
    Me.AlturaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'PanelBotones
    '
    Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
    Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PanelBotones.Controls.Add(Me.BAceptar)
    Me.PanelBotones.Controls.Add(Me.BCancelar)
    Me.PanelBotones.Location = New System.Drawing.Point(0, 398)
    Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelBotones.Name = "PanelBotones"
    Me.PanelBotones.Size = New System.Drawing.Size(582, 57)
    Me.PanelBotones.TabIndex = 3
    '
    'BAceptar
    '
    Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
    Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BAceptar.ImageIndex = 0
    Me.BAceptar.ImageList = Me.ListaImagenes
    Me.BAceptar.Location = New System.Drawing.Point(358, 12)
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
    Me.BCancelar.Location = New System.Drawing.Point(466, 12)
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
    Me.DataGridViewTextBoxColumn1.DataPropertyName = "Tipo cruzamiento"
    Me.DataGridViewTextBoxColumn1.HeaderText = "Tipo de cruzamiento"
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.ReadOnly = True
    Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn1.Width = 132
    '
    'DataGridViewTextBoxColumn2
    '
    Me.DataGridViewTextBoxColumn2.DataPropertyName = "Denominación"
    Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    Me.DataGridViewTextBoxColumn2.ReadOnly = True
    Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn2.Width = 101
    '
    'DataGridViewTextBoxColumn3
    '
    Me.DataGridViewTextBoxColumn3.DataPropertyName = "Distancia al punto origen"
    Me.DataGridViewTextBoxColumn3.HeaderText = "Distancia al origen"
    Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
    Me.DataGridViewTextBoxColumn3.ReadOnly = True
    Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn3.Width = 132
    '
    'DataGridViewTextBoxColumn4
    '
    Me.DataGridViewTextBoxColumn4.DataPropertyName = "Anchura"
    Me.DataGridViewTextBoxColumn4.HeaderText = "Anchura"
    Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
    Me.DataGridViewTextBoxColumn4.ReadOnly = True
    Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn4.Width = 132
    '
    'DataGridViewTextBoxColumn5
    '
    Me.DataGridViewTextBoxColumn5.DataPropertyName = "Altura"
    Me.DataGridViewTextBoxColumn5.HeaderText = "Altura"
    Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
    Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.DataGridViewTextBoxColumn5.Width = 106
    '
    'ControlErrores
    '
    Me.ControlErrores.BlinkRate = 250
    Me.ControlErrores.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
    Me.ControlErrores.ContainerControl = Me
    '
    'LError
    '
    Me.LError.AutoSize = True
    Me.LError.Location = New System.Drawing.Point(10, 359)
    Me.LError.Name = "LError"
    Me.LError.Size = New System.Drawing.Size(0, 17)
    Me.LError.TabIndex = 3
    '
    'FCruzDetectadosSIG
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(582, 455)
    Me.Controls.Add(Me.PanelContenido)
    Me.Controls.Add(Me.PanelBotones)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(600, 500)
    Me.Name = "FCruzDetectadosSIG"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Cruzamientos detectados"
    Me.TopMost = True
    Me.PanelContenido.ResumeLayout(False)
    Me.PanelContenido.PerformLayout()
    CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Navegador.ResumeLayout(False)
    Me.Navegador.PerformLayout()
    CType(Me.BSCruzamientos, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DSCruzamientos, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TablaCruzamientos, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DGVCruzamientos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelBotones.ResumeLayout(False)
    CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents PanelContenido As System.Windows.Forms.Panel
  Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
  Friend WithEvents BNumCruzamientos As System.Windows.Forms.ToolStripLabel
  Friend WithEvents BIrAPrimerCruzamiento As System.Windows.Forms.ToolStripButton
  Friend WithEvents BIrAAnteriorCruzamiento As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents BIrACruzamiento As System.Windows.Forms.ToolStripTextBox
  Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents BIrASiguienteCruzamiento As System.Windows.Forms.ToolStripButton
  Friend WithEvents BIrAUltimoCruzamiento As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents DGVCruzamientos As System.Windows.Forms.DataGridView
  Friend WithEvents PanelBotones As System.Windows.Forms.Panel
  Friend WithEvents BAceptar As System.Windows.Forms.Button
  Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
  Friend WithEvents BCancelar As System.Windows.Forms.Button
  Friend WithEvents LInfo As System.Windows.Forms.Label
  Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DSCruzamientos As System.Data.DataSet
  Friend WithEvents TablaCruzamientos As System.Data.DataTable
  Friend WithEvents DataColumn2 As System.Data.DataColumn
  Friend WithEvents DataColumn3 As System.Data.DataColumn
  Friend WithEvents DataColumn4 As System.Data.DataColumn
  Friend WithEvents DataColumn5 As System.Data.DataColumn
  Friend WithEvents BSCruzamientos As System.Windows.Forms.BindingSource
  Friend WithEvents DataColumn1 As System.Data.DataColumn
  Friend WithEvents TipoCruzamientoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DistanciaAlPuntoOrigenDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents AnchuraDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents AlturaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents LError As System.Windows.Forms.Label
  Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
End Class
