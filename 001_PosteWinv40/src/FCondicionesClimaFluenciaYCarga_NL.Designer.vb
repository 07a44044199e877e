<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesClimaFluenciaYCarga_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesClimaFluenciaYCarga_NL))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.LCasosClimaFluenciaLenta = New System.Windows.Forms.Label()
        Me.CBCasosClimaFluenciaLenta = New System.Windows.Forms.ComboBox()
        Me.DGVCondClimaDespuesCarga = New System.Windows.Forms.DataGridView()
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BindingSourceClimaDespuesDeCarga = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSClimaDespuesDeCarga = New System.Data.DataSet()
        Me.DataTable = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        CType(Me.DGVCondClimaDespuesCarga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceClimaDespuesDeCarga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSClimaDespuesDeCarga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 284)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(642, 45)
        Me.PanelBotones.TabIndex = 7
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(417, 9)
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
        Me.BCancelar.Location = New System.Drawing.Point(525, 9)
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
        Me.PanelContenido.Controls.Add(Me.TCControlZonas)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(642, 329)
        Me.PanelContenido.TabIndex = 6
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(13, 11)
        Me.TCControlZonas.Margin = New System.Windows.Forms.Padding(4)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(612, 263)
        Me.TCControlZonas.TabIndex = 5
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.LCasosClimaFluenciaLenta)
        Me.Zona.Controls.Add(Me.CBCasosClimaFluenciaLenta)
        Me.Zona.Controls.Add(Me.DGVCondClimaDespuesCarga)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Margin = New System.Windows.Forms.Padding(4)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(4)
        Me.Zona.Size = New System.Drawing.Size(604, 234)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'LCasosClimaFluenciaLenta
        '
        Me.LCasosClimaFluenciaLenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCasosClimaFluenciaLenta.AutoSize = True
        Me.LCasosClimaFluenciaLenta.Location = New System.Drawing.Point(178, 10)
        Me.LCasosClimaFluenciaLenta.Name = "LCasosClimaFluenciaLenta"
        Me.LCasosClimaFluenciaLenta.Size = New System.Drawing.Size(224, 17)
        Me.LCasosClimaFluenciaLenta.TabIndex = 3
        Me.LCasosClimaFluenciaLenta.Text = "Casos de clima para fluencia lenta"
        '
        'CBCasosClimaFluenciaLenta
        '
        Me.CBCasosClimaFluenciaLenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBCasosClimaFluenciaLenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCasosClimaFluenciaLenta.FormattingEnabled = True
        Me.CBCasosClimaFluenciaLenta.Location = New System.Drawing.Point(406, 7)
        Me.CBCasosClimaFluenciaLenta.Name = "CBCasosClimaFluenciaLenta"
        Me.CBCasosClimaFluenciaLenta.Size = New System.Drawing.Size(191, 24)
        Me.CBCasosClimaFluenciaLenta.TabIndex = 4
        '
        'DGVCondClimaDespuesCarga
        '
        Me.DGVCondClimaDespuesCarga.AllowUserToAddRows = False
        Me.DGVCondClimaDespuesCarga.AllowUserToDeleteRows = False
        Me.DGVCondClimaDespuesCarga.AllowUserToResizeRows = False
        Me.DGVCondClimaDespuesCarga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVCondClimaDespuesCarga.AutoGenerateColumns = False
        Me.DGVCondClimaDespuesCarga.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCondClimaDespuesCarga.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGVCondClimaDespuesCarga.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCondClimaDespuesCarga.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCondClimaDespuesCarga.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCondClimaDespuesCarga.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn})
        Me.DGVCondClimaDespuesCarga.DataSource = Me.BindingSourceClimaDespuesDeCarga
        Me.DGVCondClimaDespuesCarga.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCondClimaDespuesCarga.Location = New System.Drawing.Point(8, 38)
        Me.DGVCondClimaDespuesCarga.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCondClimaDespuesCarga.Name = "DGVCondClimaDespuesCarga"
        Me.DGVCondClimaDespuesCarga.RowHeadersWidth = 24
        Me.DGVCondClimaDespuesCarga.RowTemplate.Height = 24
        Me.DGVCondClimaDespuesCarga.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCondClimaDespuesCarga.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCondClimaDespuesCarga.Size = New System.Drawing.Size(588, 188)
        Me.DGVCondClimaDespuesCarga.TabIndex = 0
        '
        'CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn
        '
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.DataPropertyName = "Casos de clima para después de carga"
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.HeaderText = "Casos de clima para después de carga"
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.Name = "CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn"
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn.ToolTipText = "Casos de clima para después de carga"
        '
        'BindingSourceClimaDespuesDeCarga
        '
        Me.BindingSourceClimaDespuesDeCarga.DataSource = Me.DSClimaDespuesDeCarga
        Me.BindingSourceClimaDespuesDeCarga.DataMember = "Table"
        '
        'DSClimaDespuesDeCarga
        '
        Me.DSClimaDespuesDeCarga.DataSetName = "NewDataSet"
        Me.DSClimaDespuesDeCarga.Tables.AddRange(New System.Data.DataTable() {Me.DataTable})
        '
        'DataTable
        '
        Me.DataTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.DataTable.TableName = "Table"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Casos de clima para después de carga"
        Me.DataColumn1.DefaultValue = """"""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Casos de clima para después de carga"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Casos de clima para después de carga"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 628
        '
        'FCondicionesClimaFluenciaYCarga_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(642, 329)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "FCondicionesClimaFluenciaYCarga_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones de clima para fluencia y carga"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.Zona.PerformLayout()
        CType(Me.DGVCondClimaDespuesCarga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceClimaDespuesDeCarga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSClimaDespuesDeCarga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LCasosClimaFluenciaLenta As System.Windows.Forms.Label
    Friend WithEvents CBCasosClimaFluenciaLenta As System.Windows.Forms.ComboBox
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents DGVCondClimaDespuesCarga As System.Windows.Forms.DataGridView
    Friend WithEvents DSClimaDespuesDeCarga As System.Data.DataSet
    Friend WithEvents DataTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSourceClimaDespuesDeCarga As System.Windows.Forms.BindingSource
    Friend WithEvents CasosDeClimaParaDespuésDeCargaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
