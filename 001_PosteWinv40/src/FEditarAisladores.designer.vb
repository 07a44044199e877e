<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarAisladores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarAisladores))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bAnadirAislador = New System.Windows.Forms.ToolStripButton()
        Me.AisladoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSAisladores = New PosteWin_v4._0.DBMS_Evravel_DataSet()
        Me.bNumAislador = New System.Windows.Forms.ToolStripLabel()
        Me.bEliminarAislador = New System.Windows.Forms.ToolStripButton()
        Me.bIrAPrimerAislador = New System.Windows.Forms.ToolStripButton()
        Me.bIrAAnteriorAislador = New System.Windows.Forms.ToolStripButton()
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrAPosicionAislador = New System.Windows.Forms.ToolStripTextBox()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrASiguienteAislador = New System.Windows.Forms.ToolStripButton()
        Me.bIrAUltimoAislador = New System.Windows.Forms.ToolStripButton()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DGVTablaAisladores = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesokgDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongitudmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuperficieExpuestamDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.AisladoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelContenido.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.AisladoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSAisladores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTablaAisladores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.DGVTablaAisladores)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(683, 351)
        Me.PanelContenido.TabIndex = 0
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Me.bAnadirAislador
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.AisladoresBindingSource
        Me.Navegador.CountItem = Me.bNumAislador
        Me.Navegador.DeleteItem = Me.bEliminarAislador
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bIrAPrimerAislador, Me.bIrAAnteriorAislador, Me.Separador1, Me.bIrAPosicionAislador, Me.bNumAislador, Me.Separador2, Me.bIrASiguienteAislador, Me.bIrAUltimoAislador, Me.Separador3, Me.bAnadirAislador, Me.bEliminarAislador})
        Me.Navegador.Location = New System.Drawing.Point(153, 312)
        Me.Navegador.MoveFirstItem = Me.bIrAPrimerAislador
        Me.Navegador.MoveLastItem = Me.bIrAUltimoAislador
        Me.Navegador.MoveNextItem = Me.bIrASiguienteAislador
        Me.Navegador.MovePreviousItem = Me.bIrAAnteriorAislador
        Me.Navegador.Name = "Navegador"
        Me.Navegador.PositionItem = Me.bIrAPosicionAislador
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Navegador.Size = New System.Drawing.Size(274, 27)
        Me.Navegador.TabIndex = 1
        Me.Navegador.Text = "Navegador"
        '
        'bAnadirAislador
        '
        Me.bAnadirAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bAnadirAislador.Image = My.Resources.Resources.edit_add
        Me.bAnadirAislador.Name = "bAnadirAislador"
        Me.bAnadirAislador.RightToLeftAutoMirrorImage = True
        Me.bAnadirAislador.Size = New System.Drawing.Size(23, 24)
        Me.bAnadirAislador.Text = "Agregar nuevo conductor"
        '
        'AisladoresBindingSource
        '
        Me.AisladoresBindingSource.DataMember = "Aisladores"
        Me.AisladoresBindingSource.DataSource = Me.DSAisladores
        '
        'DSAisladores
        '
        Me.DSAisladores.DataSetName = "AisladoresDataSet"
        Me.DSAisladores.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bNumAislador
        '
        Me.bNumAislador.Name = "bNumAislador"
        Me.bNumAislador.Size = New System.Drawing.Size(48, 24)
        Me.bNumAislador.Text = "de {0}"
        Me.bNumAislador.ToolTipText = "Número total de conductores"
        '
        'bEliminarAislador
        '
        Me.bEliminarAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bEliminarAislador.Image = My.Resources.Resources.edit_remove
        Me.bEliminarAislador.Name = "bEliminarAislador"
        Me.bEliminarAislador.RightToLeftAutoMirrorImage = True
        Me.bEliminarAislador.Size = New System.Drawing.Size(23, 24)
        Me.bEliminarAislador.Text = "Eliminar conductor"
        '
        'bIrAPrimerAislador
        '
        Me.bIrAPrimerAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAPrimerAislador.Image = CType(resources.GetObject("bIrAPrimerAislador.Image"), System.Drawing.Image)
        Me.bIrAPrimerAislador.Name = "bIrAPrimerAislador"
        Me.bIrAPrimerAislador.RightToLeftAutoMirrorImage = True
        Me.bIrAPrimerAislador.Size = New System.Drawing.Size(23, 24)
        Me.bIrAPrimerAislador.Text = "Ir al principio"
        '
        'bIrAAnteriorAislador
        '
        Me.bIrAAnteriorAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAAnteriorAislador.Image = CType(resources.GetObject("bIrAAnteriorAislador.Image"), System.Drawing.Image)
        Me.bIrAAnteriorAislador.Name = "bIrAAnteriorAislador"
        Me.bIrAAnteriorAislador.RightToLeftAutoMirrorImage = True
        Me.bIrAAnteriorAislador.Size = New System.Drawing.Size(23, 24)
        Me.bIrAAnteriorAislador.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'bIrAPosicionAislador
        '
        Me.bIrAPosicionAislador.AccessibleName = "Posición"
        Me.bIrAPosicionAislador.AutoSize = False
        Me.bIrAPosicionAislador.Name = "bIrAPosicionAislador"
        Me.bIrAPosicionAislador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bIrAPosicionAislador.Size = New System.Drawing.Size(65, 27)
        Me.bIrAPosicionAislador.Text = "0"
        Me.bIrAPosicionAislador.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bIrAPosicionAislador.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'bIrASiguienteAislador
        '
        Me.bIrASiguienteAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrASiguienteAislador.Image = CType(resources.GetObject("bIrASiguienteAislador.Image"), System.Drawing.Image)
        Me.bIrASiguienteAislador.Name = "bIrASiguienteAislador"
        Me.bIrASiguienteAislador.RightToLeftAutoMirrorImage = True
        Me.bIrASiguienteAislador.Size = New System.Drawing.Size(23, 24)
        Me.bIrASiguienteAislador.Text = "Avanzar"
        '
        'bIrAUltimoAislador
        '
        Me.bIrAUltimoAislador.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAUltimoAislador.Image = CType(resources.GetObject("bIrAUltimoAislador.Image"), System.Drawing.Image)
        Me.bIrAUltimoAislador.Name = "bIrAUltimoAislador"
        Me.bIrAUltimoAislador.RightToLeftAutoMirrorImage = True
        Me.bIrAUltimoAislador.Size = New System.Drawing.Size(23, 24)
        Me.bIrAUltimoAislador.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'DGVTablaAisladores
        '
        Me.DGVTablaAisladores.AllowUserToAddRows = False
        Me.DGVTablaAisladores.AllowUserToDeleteRows = False
        Me.DGVTablaAisladores.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVTablaAisladores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVTablaAisladores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVTablaAisladores.AutoGenerateColumns = False
        Me.DGVTablaAisladores.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTablaAisladores.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTablaAisladores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVTablaAisladores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTablaAisladores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.DenominaciónDataGridViewTextBoxColumn, Me.PesokgDataGridViewTextBoxColumn, Me.LongitudmDataGridViewTextBoxColumn, Me.SuperficieExpuestamDataGridViewTextBoxColumn})
        Me.DGVTablaAisladores.DataSource = Me.AisladoresBindingSource
        Me.DGVTablaAisladores.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVTablaAisladores.Location = New System.Drawing.Point(15, 14)
        Me.DGVTablaAisladores.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVTablaAisladores.MultiSelect = False
        Me.DGVTablaAisladores.Name = "DGVTablaAisladores"
        Me.DGVTablaAisladores.RowHeadersWidth = 24
        Me.DGVTablaAisladores.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVTablaAisladores.RowTemplate.Height = 24
        Me.DGVTablaAisladores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVTablaAisladores.Size = New System.Drawing.Size(653, 284)
        Me.DGVTablaAisladores.TabIndex = 0
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.Visible = False
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        '
        'PesokgDataGridViewTextBoxColumn
        '
        Me.PesokgDataGridViewTextBoxColumn.DataPropertyName = "Peso (kg)"
        Me.PesokgDataGridViewTextBoxColumn.HeaderText = "Peso (kg)"
        Me.PesokgDataGridViewTextBoxColumn.Name = "PesokgDataGridViewTextBoxColumn"
        '
        'LongitudmDataGridViewTextBoxColumn
        '
        Me.LongitudmDataGridViewTextBoxColumn.DataPropertyName = "Longitud (m)"
        Me.LongitudmDataGridViewTextBoxColumn.HeaderText = "Longitud (m)"
        Me.LongitudmDataGridViewTextBoxColumn.Name = "LongitudmDataGridViewTextBoxColumn"
        '
        'SuperficieExpuestamDataGridViewTextBoxColumn
        '
        Me.SuperficieExpuestamDataGridViewTextBoxColumn.DataPropertyName = "Superficie expuesta (m²)"
        Me.SuperficieExpuestamDataGridViewTextBoxColumn.HeaderText = "Superficie expuesta (m²)"
        Me.SuperficieExpuestamDataGridViewTextBoxColumn.Name = "SuperficieExpuestamDataGridViewTextBoxColumn"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 351)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(683, 54)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(455, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomRight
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
        Me.BCancelar.Location = New System.Drawing.Point(566, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'AisladoresTableAdapter
        '
        Me.AisladoresTableAdapter.ClearBeforeFill = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 157
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Peso (kg)"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Peso (kg)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 158
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Longitud (m)"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Longitud (m)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 157
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Superficie expuesta (m²)"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Superficie expuesta (m²)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 157
        '
        'FEditarAisladores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(683, 405)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FEditarAisladores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Configuración de los aisladores"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.AisladoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSAisladores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTablaAisladores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents DGVTablaAisladores As System.Windows.Forms.DataGridView
    Friend WithEvents DSAisladores As PosteWin_v4._0.DBMS_Evravel_DataSet
    Friend WithEvents AisladoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AisladoresTableAdapter As PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents bAnadirAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents bNumAislador As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bEliminarAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAPrimerAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAAnteriorAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrAPosicionAislador As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrASiguienteAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAUltimoAislador As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenominacionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PesoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongitudColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SuperficieExpuestaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenominaciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PesokgDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongitudmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SuperficieExpuestamDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
