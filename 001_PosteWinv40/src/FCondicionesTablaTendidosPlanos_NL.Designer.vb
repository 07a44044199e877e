<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesTablaTendidosPlanos_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesTablaTendidosPlanos_NL))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.DGVTablaTendidos = New System.Windows.Forms.DataGridView()
        Me.CondiciónDeClimaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CondiciónCableDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BindingSourceTendidosPlanos = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSTendidosPlanos = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        CType(Me.DGVTablaTendidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTendidosPlanos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSTendidosPlanos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 416)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(406, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(290, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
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
        Me.BAceptar.Location = New System.Drawing.Point(182, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(12, 12)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(380, 397)
        Me.TCControlZonas.TabIndex = 6
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.DGVTablaTendidos)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(372, 368)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'DGVTablaTendidos
        '
        Me.DGVTablaTendidos.AllowUserToAddRows = False
        Me.DGVTablaTendidos.AllowUserToDeleteRows = False
        Me.DGVTablaTendidos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVTablaTendidos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVTablaTendidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVTablaTendidos.AutoGenerateColumns = False
        Me.DGVTablaTendidos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVTablaTendidos.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTablaTendidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVTablaTendidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTablaTendidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CondiciónDeClimaDataGridViewTextBoxColumn, Me.CondiciónCableDataGridViewTextBoxColumn})
        Me.DGVTablaTendidos.DataSource = Me.BindingSourceTendidosPlanos
        Me.DGVTablaTendidos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVTablaTendidos.GridColor = System.Drawing.SystemColors.Control
        Me.DGVTablaTendidos.Location = New System.Drawing.Point(7, 7)
        Me.DGVTablaTendidos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVTablaTendidos.MultiSelect = False
        Me.DGVTablaTendidos.Name = "DGVTablaTendidos"
        Me.DGVTablaTendidos.RowHeadersWidth = 24
        Me.DGVTablaTendidos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVTablaTendidos.RowTemplate.Height = 24
        Me.DGVTablaTendidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVTablaTendidos.Size = New System.Drawing.Size(358, 354)
        Me.DGVTablaTendidos.TabIndex = 1
        '
        'CondiciónDeClimaDataGridViewTextBoxColumn
        '
        Me.CondiciónDeClimaDataGridViewTextBoxColumn.DataPropertyName = "Condición de clima"
        Me.CondiciónDeClimaDataGridViewTextBoxColumn.HeaderText = "Condición de clima"
        Me.CondiciónDeClimaDataGridViewTextBoxColumn.Name = "CondiciónDeClimaDataGridViewTextBoxColumn"
        Me.CondiciónDeClimaDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CondiciónDeClimaDataGridViewTextBoxColumn.ToolTipText = "Condición de clima"
        '
        'CondiciónCableDataGridViewTextBoxColumn
        '
        Me.CondiciónCableDataGridViewTextBoxColumn.DataPropertyName = "Condición cable"
        Me.CondiciónCableDataGridViewTextBoxColumn.HeaderText = "Condición cable"
        Me.CondiciónCableDataGridViewTextBoxColumn.Name = "CondiciónCableDataGridViewTextBoxColumn"
        Me.CondiciónCableDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CondiciónCableDataGridViewTextBoxColumn.ToolTipText = "Condición cable"
        '
        'BindingSourceTendidosPlanos
        '
        Me.BindingSourceTendidosPlanos.DataSource = Me.DSTendidosPlanos
        Me.BindingSourceTendidosPlanos.DataMember = "Table1"
        '
        'DSTendidosPlanos
        '
        Me.DSTendidosPlanos.DataSetName = "DSTendidosPlanos"
        Me.DSTendidosPlanos.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn2, Me.DataColumn3})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Condición de clima"
        Me.DataColumn2.ColumnName = "Condición de clima"
        Me.DataColumn2.DefaultValue = """"""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Condición cable"
        Me.DataColumn3.ColumnName = "Condición cable"
        Me.DataColumn3.DefaultValue = """"""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Condición de clima"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Condición de clima"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 205
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Condición cable"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Condición cable"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 204
        '
        'FCondicionesTablaTendidosPlanos_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 467)
        Me.Controls.Add(Me.TCControlZonas)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesTablaTendidosPlanos_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones tabla tendidos planos"
        Me.PanelBotones.ResumeLayout(False)
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        CType(Me.DGVTablaTendidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTendidosPlanos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSTendidosPlanos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents DGVTablaTendidos As System.Windows.Forms.DataGridView
    Friend WithEvents DSTendidosPlanos As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents BindingSourceTendidosPlanos As System.Windows.Forms.BindingSource
    Friend WithEvents CondiciónDeClimaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CondiciónCableDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
