<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarAisladores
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
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarAisladores))
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LDisponibles = New System.Windows.Forms.Label()
        Me.DGVAisladoresDisponibles = New System.Windows.Forms.DataGridView()
        Me.AisladoresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DBMS_Evravel_DataSet = New PosteWin_v4._0.DBMS_Evravel_DataSet()
        Me.BAnadirAisladorALinea = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BEditAisladorDisponible = New System.Windows.Forms.Button()
        Me.BEliminarAisladorDeLinea = New System.Windows.Forms.Button()
        Me.DGVAisladoresEnLinea = New System.Windows.Forms.DataGridView()
        Me.BEditAisladorEnLinea = New System.Windows.Forms.Button()
        Me.lEnLinea = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.PanelDER = New System.Windows.Forms.Panel()
        Me.AisladoresTableAdapter = New PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DenominacionColumnDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DenominacionColumnLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVAisladoresDisponibles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AisladoresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBMS_Evravel_DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAisladoresEnLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.PanelIZQ.SuspendLayout()
        Me.PanelDER.SuspendLayout()
        Me.SuspendLayout()
        '
        'LDisponibles
        '
        Me.LDisponibles.AutoSize = True
        Me.LDisponibles.Location = New System.Drawing.Point(13, 7)
        Me.LDisponibles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDisponibles.Name = "LDisponibles"
        Me.LDisponibles.Size = New System.Drawing.Size(81, 17)
        Me.LDisponibles.TabIndex = 0
        Me.LDisponibles.Text = "Disponibles"
        '
        'DGVAisladoresDisponibles
        '
        Me.DGVAisladoresDisponibles.AllowUserToAddRows = False
        Me.DGVAisladoresDisponibles.AllowUserToDeleteRows = False
        Me.DGVAisladoresDisponibles.AllowUserToResizeRows = False
        DataGridViewCellStyle115.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVAisladoresDisponibles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle115
        Me.DGVAisladoresDisponibles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVAisladoresDisponibles.AutoGenerateColumns = False
        Me.DGVAisladoresDisponibles.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVAisladoresDisponibles.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle116.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle116.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle116.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle116.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle116.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVAisladoresDisponibles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle116
        Me.DGVAisladoresDisponibles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAisladoresDisponibles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominacionColumnDisponible})
        Me.DGVAisladoresDisponibles.DataSource = Me.AisladoresBindingSource
        Me.DGVAisladoresDisponibles.Location = New System.Drawing.Point(17, 32)
        Me.DGVAisladoresDisponibles.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVAisladoresDisponibles.MultiSelect = False
        Me.DGVAisladoresDisponibles.Name = "DGVAisladoresDisponibles"
        Me.DGVAisladoresDisponibles.ReadOnly = True
        Me.DGVAisladoresDisponibles.RowHeadersWidth = 25
        Me.DGVAisladoresDisponibles.RowTemplate.Height = 24
        Me.DGVAisladoresDisponibles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAisladoresDisponibles.ShowCellErrors = False
        Me.DGVAisladoresDisponibles.ShowRowErrors = False
        Me.DGVAisladoresDisponibles.Size = New System.Drawing.Size(267, 273)
        Me.DGVAisladoresDisponibles.TabIndex = 1
        '
        'AisladoresBindingSource
        '
        Me.AisladoresBindingSource.DataMember = "Aisladores"
        Me.AisladoresBindingSource.DataSource = Me.DBMS_Evravel_DataSet
        '
        'DBMS_Evravel_DataSet
        '
        Me.DBMS_Evravel_DataSet.DataSetName = "DBMS_Evravel_DataSet"
        Me.DBMS_Evravel_DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BAnadirAisladorALinea
        '
        Me.BAnadirAisladorALinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAnadirAisladorALinea.BackColor = System.Drawing.SystemColors.Control
        Me.BAnadirAisladorALinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAnadirAisladorALinea.Image = CType(resources.GetObject("BAnadirAisladorALinea.Image"), System.Drawing.Image)
        Me.BAnadirAisladorALinea.Location = New System.Drawing.Point(288, 103)
        Me.BAnadirAisladorALinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BAnadirAisladorALinea.Name = "BAnadirAisladorALinea"
        Me.BAnadirAisladorALinea.Size = New System.Drawing.Size(44, 28)
        Me.BAnadirAisladorALinea.TabIndex = 2
        Me.BAnadirAisladorALinea.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Rehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Dehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "Editar.bmp")
        Me.ListaImagenes.Images.SetKeyName(3, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(4, "Cancelar.bmp")
        '
        'BEditAisladorDisponible
        '
        Me.BEditAisladorDisponible.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditAisladorDisponible.BackColor = System.Drawing.SystemColors.Control
        Me.BEditAisladorDisponible.ImageIndex = 2
        Me.BEditAisladorDisponible.ImageList = Me.ListaImagenes
        Me.BEditAisladorDisponible.Location = New System.Drawing.Point(16, 313)
        Me.BEditAisladorDisponible.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditAisladorDisponible.Name = "BEditAisladorDisponible"
        Me.BEditAisladorDisponible.Size = New System.Drawing.Size(44, 28)
        Me.BEditAisladorDisponible.TabIndex = 2
        Me.BEditAisladorDisponible.UseVisualStyleBackColor = False
        '
        'BEliminarAisladorDeLinea
        '
        Me.BEliminarAisladorDeLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEliminarAisladorDeLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEliminarAisladorDeLinea.Image = CType(resources.GetObject("BEliminarAisladorDeLinea.Image"), System.Drawing.Image)
        Me.BEliminarAisladorDeLinea.Location = New System.Drawing.Point(288, 153)
        Me.BEliminarAisladorDeLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEliminarAisladorDeLinea.Name = "BEliminarAisladorDeLinea"
        Me.BEliminarAisladorDeLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEliminarAisladorDeLinea.TabIndex = 3
        Me.BEliminarAisladorDeLinea.UseVisualStyleBackColor = False
        '
        'DGVAisladoresEnLinea
        '
        Me.DGVAisladoresEnLinea.AllowUserToAddRows = False
        Me.DGVAisladoresEnLinea.AllowUserToDeleteRows = False
        Me.DGVAisladoresEnLinea.AllowUserToResizeRows = False
        DataGridViewCellStyle117.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVAisladoresEnLinea.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle117
        Me.DGVAisladoresEnLinea.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVAisladoresEnLinea.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVAisladoresEnLinea.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle118.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle118.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle118.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle118.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle118.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVAisladoresEnLinea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle118
        Me.DGVAisladoresEnLinea.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAisladoresEnLinea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominacionColumnLinea})
        Me.DGVAisladoresEnLinea.Location = New System.Drawing.Point(19, 32)
        Me.DGVAisladoresEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVAisladoresEnLinea.MultiSelect = False
        Me.DGVAisladoresEnLinea.Name = "DGVAisladoresEnLinea"
        Me.DGVAisladoresEnLinea.ReadOnly = True
        Me.DGVAisladoresEnLinea.RowHeadersWidth = 25
        Me.DGVAisladoresEnLinea.RowTemplate.Height = 24
        Me.DGVAisladoresEnLinea.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAisladoresEnLinea.ShowCellErrors = False
        Me.DGVAisladoresEnLinea.ShowRowErrors = False
        Me.DGVAisladoresEnLinea.Size = New System.Drawing.Size(269, 273)
        Me.DGVAisladoresEnLinea.TabIndex = 1
        '
        'BEditAisladorEnLinea
        '
        Me.BEditAisladorEnLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BEditAisladorEnLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEditAisladorEnLinea.ImageIndex = 2
        Me.BEditAisladorEnLinea.ImageList = Me.ListaImagenes
        Me.BEditAisladorEnLinea.Location = New System.Drawing.Point(19, 313)
        Me.BEditAisladorEnLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditAisladorEnLinea.Name = "BEditAisladorEnLinea"
        Me.BEditAisladorEnLinea.Size = New System.Drawing.Size(44, 28)
        Me.BEditAisladorEnLinea.TabIndex = 2
        Me.BEditAisladorEnLinea.UseVisualStyleBackColor = False
        '
        'lEnLinea
        '
        Me.lEnLinea.AutoSize = True
        Me.lEnLinea.Location = New System.Drawing.Point(15, 7)
        Me.lEnLinea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lEnLinea.Name = "lEnLinea"
        Me.lEnLinea.Size = New System.Drawing.Size(59, 17)
        Me.lEnLinea.TabIndex = 0
        Me.lEnLinea.Text = "En línea"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 4
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(530, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 3
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(421, 10)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelBotones
        '
        Me.PanelBotones.AutoSize = True
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 356)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(647, 53)
        Me.PanelBotones.TabIndex = 0
        '
        'PanelContenido
        '
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(647, 356)
        Me.PanelContenido.TabIndex = 0
        '
        'PanelIZQ
        '
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.BEliminarAisladorDeLinea)
        Me.PanelIZQ.Controls.Add(Me.BEditAisladorDisponible)
        Me.PanelIZQ.Controls.Add(Me.LDisponibles)
        Me.PanelIZQ.Controls.Add(Me.BAnadirAisladorALinea)
        Me.PanelIZQ.Controls.Add(Me.DGVAisladoresDisponibles)
        Me.PanelIZQ.Location = New System.Drawing.Point(0, 2)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(340, 351)
        Me.PanelIZQ.TabIndex = 0
        '
        'PanelDER
        '
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDER.Controls.Add(Me.DGVAisladoresEnLinea)
        Me.PanelDER.Controls.Add(Me.BEditAisladorEnLinea)
        Me.PanelDER.Controls.Add(Me.lEnLinea)
        Me.PanelDER.Location = New System.Drawing.Point(341, 2)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(305, 351)
        Me.PanelDER.TabIndex = 1
        '
        'AisladoresTableAdapter
        '
        Me.AisladoresTableAdapter.ClearBeforeFill = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 240
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 242
        '
        'DenominacionColumnDisponible
        '
        Me.DenominacionColumnDisponible.DataPropertyName = "Denominación"
        Me.DenominacionColumnDisponible.HeaderText = "Denominación"
        Me.DenominacionColumnDisponible.Name = "DenominacionColumnDisponible"
        Me.DenominacionColumnDisponible.ReadOnly = True
        Me.DenominacionColumnDisponible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DenominacionColumnLinea
        '
        Me.DenominacionColumnLinea.HeaderText = "Denominación"
        Me.DenominacionColumnLinea.Name = "DenominacionColumnLinea"
        Me.DenominacionColumnLinea.ReadOnly = True
        Me.DenominacionColumnLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FSeleccionarAisladores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(647, 409)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSeleccionarAisladores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Selección aisladores"
        CType(Me.DGVAisladoresDisponibles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AisladoresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBMS_Evravel_DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAisladoresEnLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BEliminarAisladorDeLinea As System.Windows.Forms.Button
    Friend WithEvents lEnLinea As System.Windows.Forms.Label
    Friend WithEvents BEditAisladorDisponible As System.Windows.Forms.Button
    Friend WithEvents BEditAisladorEnLinea As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAnadirAisladorALinea As System.Windows.Forms.Button
    Friend WithEvents DGVAisladoresDisponibles As System.Windows.Forms.DataGridView
    Friend WithEvents DGVAisladoresEnLinea As System.Windows.Forms.DataGridView
    Friend WithEvents LDisponibles As System.Windows.Forms.Label
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents DBMS_Evravel_DataSet As PosteWin_v4._0.DBMS_Evravel_DataSet
    Friend WithEvents AisladoresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelIZQ As System.Windows.Forms.Panel
    Friend WithEvents PanelDER As System.Windows.Forms.Panel
    Friend WithEvents AisladoresTableAdapter As PosteWin_v4._0.DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter
    Friend WithEvents DenominacionColumnDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenominacionColumnLinea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
