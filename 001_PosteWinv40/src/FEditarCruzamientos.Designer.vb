<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarCruzamientos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarCruzamientos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BSCruzamientos = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSCruzamientos = New System.Data.DataSet
        Me.TablaCruzamientos = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.BNumCruzamientos = New System.Windows.Forms.ToolStripLabel
        Me.BEliminarCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.BIrAPrimerCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.BIrAAnteriorCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BIrACruzamiento = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BIrASiguienteCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.BIrAUltimoCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BAgregarNuevoCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BPropiedadesCruzamiento = New System.Windows.Forms.ToolStripButton
        Me.DGVCruzamientos = New System.Windows.Forms.DataGridView
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoCruzamientoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BAceptar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button
        Me.PanelContenido.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BSCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCruzamientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.DGVCruzamientos)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(782, 348)
        Me.PanelContenido.TabIndex = 0
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BSCruzamientos
        Me.Navegador.CountItem = Me.BNumCruzamientos
        Me.Navegador.DeleteItem = Me.BEliminarCruzamiento
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimerCruzamiento, Me.BIrAAnteriorCruzamiento, Me.BindingNavigatorSeparator, Me.BIrACruzamiento, Me.BNumCruzamientos, Me.BindingNavigatorSeparator1, Me.BIrASiguienteCruzamiento, Me.BIrAUltimoCruzamiento, Me.BindingNavigatorSeparator2, Me.BAgregarNuevoCruzamiento, Me.BEliminarCruzamiento, Me.ToolStripSeparator1, Me.BPropiedadesCruzamiento})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(199, 311)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimerCruzamiento
        Me.Navegador.MoveLastItem = Me.BIrAUltimoCruzamiento
        Me.Navegador.MoveNextItem = Me.BIrASiguienteCruzamiento
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorCruzamiento
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrACruzamiento
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(302, 27)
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
        Me.DSCruzamientos.DataSetName = "DSCruzamientos"
        Me.DSCruzamientos.Tables.AddRange(New System.Data.DataTable() {Me.TablaCruzamientos})
        '
        'TablaCruzamientos
        '
        Me.TablaCruzamientos.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.TablaCruzamientos.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ID"}, False)})
        Me.TablaCruzamientos.TableName = "TablaCruzamientos"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ID"
        Me.DataColumn1.DataType = GetType(System.UInt64)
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
        Me.DataColumn4.DataType = GetType(Long)
        '
        'BNumCruzamientos
        '
        Me.BNumCruzamientos.Name = "BNumCruzamientos"
        Me.BNumCruzamientos.Size = New System.Drawing.Size(48, 24)
        Me.BNumCruzamientos.Text = "de {0}"
        Me.BNumCruzamientos.ToolTipText = "Número total de cruzamientos"
        '
        'BEliminarCruzamiento
        '
        Me.BEliminarCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarCruzamiento.Image = My.Resources.Resources.edit_remove
        Me.BEliminarCruzamiento.Name = "BEliminarCruzamiento"
        Me.BEliminarCruzamiento.RightToLeftAutoMirrorImage = True
        Me.BEliminarCruzamiento.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarCruzamiento.Text = "Eliminar"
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
        Me.BIrACruzamiento.Tag = "Ir a ..."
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
        'BAgregarNuevoCruzamiento
        '
        Me.BAgregarNuevoCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevoCruzamiento.Image = My.Resources.Resources.edit_add
        Me.BAgregarNuevoCruzamiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevoCruzamiento.Name = "BAgregarNuevoCruzamiento"
        Me.BAgregarNuevoCruzamiento.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarNuevoCruzamiento.Text = "Agregar nuevo cruzamiento"
        Me.BAgregarNuevoCruzamiento.ToolTipText = "Agregar nuevo cruzamiento"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BPropiedadesCruzamiento
        '
        Me.BPropiedadesCruzamiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BPropiedadesCruzamiento.Image = My.Resources.Resources.playlist
        Me.BPropiedadesCruzamiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BPropiedadesCruzamiento.Name = "BPropiedadesCruzamiento"
        Me.BPropiedadesCruzamiento.Size = New System.Drawing.Size(23, 24)
        Me.BPropiedadesCruzamiento.Text = "Propiedades del cruzamiento"
        '
        'DGVCruzamientos
        '
        Me.DGVCruzamientos.AllowUserToAddRows = False
        Me.DGVCruzamientos.AllowUserToDeleteRows = False
        Me.DGVCruzamientos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCruzamientos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCruzamientos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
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
        Me.DGVCruzamientos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.TipoCruzamientoDataGridViewTextBoxColumn, Me.DenominaciónDataGridViewTextBoxColumn, Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn})
        Me.DGVCruzamientos.DataSource = Me.BSCruzamientos
        Me.DGVCruzamientos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVCruzamientos.Location = New System.Drawing.Point(13, 12)
        Me.DGVCruzamientos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCruzamientos.MultiSelect = False
        Me.DGVCruzamientos.Name = "DGVCruzamientos"
        Me.DGVCruzamientos.ReadOnly = True
        Me.DGVCruzamientos.RowHeadersWidth = 24
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCruzamientos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVCruzamientos.RowTemplate.Height = 24
        Me.DGVCruzamientos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVCruzamientos.Size = New System.Drawing.Size(753, 285)
        Me.DGVCruzamientos.TabIndex = 0
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TipoCruzamientoDataGridViewTextBoxColumn
        '
        Me.TipoCruzamientoDataGridViewTextBoxColumn.DataPropertyName = "Tipo cruzamiento"
        Me.TipoCruzamientoDataGridViewTextBoxColumn.HeaderText = "Tipo cruzamiento"
        Me.TipoCruzamientoDataGridViewTextBoxColumn.Name = "TipoCruzamientoDataGridViewTextBoxColumn"
        Me.TipoCruzamientoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        Me.DenominaciónDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DistanciaAlPuntoOrigenDataGridViewTextBoxColumn
        '
        Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.DataPropertyName = "Distancia al punto origen"
        Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.HeaderText = "Distancia al punto origen"
        Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.Name = "DistanciaAlPuntoOrigenDataGridViewTextBoxColumn"
        Me.DistanciaAlPuntoOrigenDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 348)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(782, 57)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(558, 12)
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
        Me.BCancelar.Location = New System.Drawing.Point(666, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FEditarCruzamientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(782, 405)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FEditarCruzamientos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cruzamientos"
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents DGVCruzamientos As System.Windows.Forms.DataGridView
    Friend WithEvents BNumCruzamientos As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BEliminarCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAPrimerCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrACruzamiento As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguienteCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DSCruzamientos As System.Data.DataSet
    Friend WithEvents BSCruzamientos As System.Windows.Forms.BindingSource
    Friend WithEvents TablaCruzamientos As System.Data.DataTable
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BAgregarNuevoCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents BPropiedadesCruzamiento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCruzamientoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DistanciaAlPuntoOrigenDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
