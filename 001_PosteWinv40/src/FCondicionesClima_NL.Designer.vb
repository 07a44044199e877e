<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesClima_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesClima_NL))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DSClima = New System.Data.DataSet()
        Me.DataTableClima = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BindingSourceClima = New System.Windows.Forms.BindingSource(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.DGVClima = New System.Windows.Forms.DataGridView()
        Me.TBValorCordeDiametroCable = New System.Windows.Forms.TextBox()
        Me.LVAlorCordeDiametroCable = New System.Windows.Forms.Label()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BNumClima = New System.Windows.Forms.ToolStripLabel()
        Me.BIrAPrimerClima = New System.Windows.Forms.ToolStripButton()
        Me.BIrAAnteriorClima = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrAClima = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BIrASiguienteClima = New System.Windows.Forms.ToolStripButton()
        Me.BIrAUltimoClima = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBajarCondClima = New System.Windows.Forms.ToolStripButton()
        Me.BSubirCondClima = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAgregarNuevoClima = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarClima = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescripciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DSClima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableClima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceClima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        CType(Me.DGVClima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        Me.SuspendLayout()
        '
        'DSClima
        '
        Me.DSClima.DataSetName = "DSZonas"
        Me.DSClima.Tables.AddRange(New System.Data.DataTable() {Me.DataTableClima})
        '
        'DataTableClima
        '
        Me.DataTableClima.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12})
        Me.DataTableClima.TableName = "Clima"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Descripción"
        Me.DataColumn1.ColumnName = "Descripción"
        Me.DataColumn1.DefaultValue = ""
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "PresionVientoConductorDMenor"
        Me.DataColumn2.ColumnName = "PresionVientoConductorDMenor"
        Me.DataColumn2.DefaultValue = "0"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "PresionVientoConductorDMayor"
        Me.DataColumn3.ColumnName = "PresionVientoConductorDMayor"
        Me.DataColumn3.DefaultValue = "0"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Presión viento (daN/m^2) Torre"
        Me.DataColumn4.ColumnName = "Presión viento (daN/m^2) Torre"
        Me.DataColumn4.DefaultValue = "0"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Presión viento (daN/m^2) Contrapeso"
        Me.DataColumn5.ColumnName = "Presión viento (daN/m^2) Contrapeso"
        Me.DataColumn5.DefaultValue = "0"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Presión viento (daN/m^2) Aisladores"
        Me.DataColumn6.DefaultValue = "0"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Espesor de hielo (cm)"
        Me.DataColumn7.DefaultValue = "0"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Peso a través de formula (x*(d)^0.5) (daN/m)"
        Me.DataColumn8.DefaultValue = "0"
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Densidad hielo (Kg/m^3)"
        Me.DataColumn9.ColumnName = "Densidad hielo (Kg/m^3)"
        Me.DataColumn9.DefaultValue = "0"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Carga hielo adicional (daN/m)"
        Me.DataColumn10.ColumnName = "Carga hielo adicional (daN/m)"
        Me.DataColumn10.DefaultValue = "0"
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "Temperatura (ºC)"
        Me.DataColumn11.ColumnName = "Temperatura (ºC)"
        Me.DataColumn11.DefaultValue = "0"
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "refObj"
        Me.DataColumn12.ColumnName = "refObj"
        Me.DataColumn12.DataType = GetType(Object)
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BindingSourceClima
        '
        Me.BindingSourceClima.DataSource = Me.DSClima
        Me.BindingSourceClima.DataMember = "Clima"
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
        Me.PanelBotones.TabIndex = 5
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(510, 9)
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
        Me.BCancelar.Location = New System.Drawing.Point(618, 9)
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
        Me.PanelContenido.Controls.Add(Me.TBValorCordeDiametroCable)
        Me.PanelContenido.Controls.Add(Me.LVAlorCordeDiametroCable)
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(732, 405)
        Me.PanelContenido.TabIndex = 4
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(13, 37)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(705, 278)
        Me.TCControlZonas.TabIndex = 5
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.DGVClima)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(697, 249)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'DGVClima
        '
        Me.DGVClima.AllowUserToAddRows = False
        Me.DGVClima.AllowUserToDeleteRows = False
        Me.DGVClima.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVClima.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVClima.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVClima.AutoGenerateColumns = False
        Me.DGVClima.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVClima.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVClima.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVClima.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVClima.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescripciónDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn, Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn14, Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.DGVClima.DataSource = Me.BindingSourceClima
        Me.DGVClima.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVClima.GridColor = System.Drawing.SystemColors.Control
        Me.DGVClima.Location = New System.Drawing.Point(7, 7)
        Me.DGVClima.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVClima.MultiSelect = False
        Me.DGVClima.Name = "DGVClima"
        Me.DGVClima.RowHeadersWidth = 24
        Me.DGVClima.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVClima.RowTemplate.Height = 24
        Me.DGVClima.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVClima.Size = New System.Drawing.Size(683, 235)
        Me.DGVClima.TabIndex = 0
        '
        'TBValorCordeDiametroCable
        '
        Me.TBValorCordeDiametroCable.Location = New System.Drawing.Point(303, 8)
        Me.TBValorCordeDiametroCable.Name = "TBValorCordeDiametroCable"
        Me.TBValorCordeDiametroCable.Size = New System.Drawing.Size(100, 22)
        Me.TBValorCordeDiametroCable.TabIndex = 4
        Me.TBValorCordeDiametroCable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVAlorCordeDiametroCable
        '
        Me.LVAlorCordeDiametroCable.AutoSize = True
        Me.LVAlorCordeDiametroCable.Location = New System.Drawing.Point(10, 11)
        Me.LVAlorCordeDiametroCable.Name = "LVAlorCordeDiametroCable"
        Me.LVAlorCordeDiametroCable.Size = New System.Drawing.Size(295, 17)
        Me.LVAlorCordeDiametroCable.TabIndex = 3
        Me.LVAlorCordeDiametroCable.Text = "Valor de corte ( Diámetro del cable en mm. ) :"
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BindingSourceClima
        Me.Navegador.CountItem = Me.BNumClima
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BIrAPrimerClima, Me.BIrAAnteriorClima, Me.BindingNavigatorSeparator, Me.BIrAClima, Me.BNumClima, Me.BindingNavigatorSeparator1, Me.BIrASiguienteClima, Me.BIrAUltimoClima, Me.BindingNavigatorSeparator2, Me.BBajarCondClima, Me.BSubirCondClima, Me.ToolStripSeparator1, Me.BAgregarNuevoClima, Me.BEliminarClima})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(224, 323)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(4)
        Me.Navegador.MoveFirstItem = Me.BIrAPrimerClima
        Me.Navegador.MoveLastItem = Me.BIrAUltimoClima
        Me.Navegador.MoveNextItem = Me.BIrASiguienteClima
        Me.Navegador.MovePreviousItem = Me.BIrAAnteriorClima
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Me.BIrAClima
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(325, 27)
        Me.Navegador.TabIndex = 2
        '
        'BNumClima
        '
        Me.BNumClima.Name = "BNumClima"
        Me.BNumClima.Size = New System.Drawing.Size(48, 24)
        Me.BNumClima.Text = "de {0}"
        Me.BNumClima.ToolTipText = "Número total de cruzamientos"
        '
        'BIrAPrimerClima
        '
        Me.BIrAPrimerClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAPrimerClima.Image = CType(resources.GetObject("BIrAPrimerClima.Image"), System.Drawing.Image)
        Me.BIrAPrimerClima.Name = "BIrAPrimerClima"
        Me.BIrAPrimerClima.RightToLeftAutoMirrorImage = True
        Me.BIrAPrimerClima.Size = New System.Drawing.Size(23, 24)
        Me.BIrAPrimerClima.Text = "Ir al principio"
        '
        'BIrAAnteriorClima
        '
        Me.BIrAAnteriorClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAAnteriorClima.Image = CType(resources.GetObject("BIrAAnteriorClima.Image"), System.Drawing.Image)
        Me.BIrAAnteriorClima.Name = "BIrAAnteriorClima"
        Me.BIrAAnteriorClima.RightToLeftAutoMirrorImage = True
        Me.BIrAAnteriorClima.Size = New System.Drawing.Size(23, 24)
        Me.BIrAAnteriorClima.Text = "Retroceder"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'BIrAClima
        '
        Me.BIrAClima.AccessibleName = "Posición"
        Me.BIrAClima.AutoSize = False
        Me.BIrAClima.Name = "BIrAClima"
        Me.BIrAClima.Size = New System.Drawing.Size(65, 27)
        Me.BIrAClima.Tag = "Ir a ..."
        Me.BIrAClima.Text = "0"
        Me.BIrAClima.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BIrAClima.ToolTipText = "Ir a ..."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BIrASiguienteClima
        '
        Me.BIrASiguienteClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrASiguienteClima.Image = CType(resources.GetObject("BIrASiguienteClima.Image"), System.Drawing.Image)
        Me.BIrASiguienteClima.Name = "BIrASiguienteClima"
        Me.BIrASiguienteClima.RightToLeftAutoMirrorImage = True
        Me.BIrASiguienteClima.Size = New System.Drawing.Size(23, 24)
        Me.BIrASiguienteClima.Text = "Avanzar"
        '
        'BIrAUltimoClima
        '
        Me.BIrAUltimoClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BIrAUltimoClima.Image = CType(resources.GetObject("BIrAUltimoClima.Image"), System.Drawing.Image)
        Me.BIrAUltimoClima.Name = "BIrAUltimoClima"
        Me.BIrAUltimoClima.RightToLeftAutoMirrorImage = True
        Me.BIrAUltimoClima.Size = New System.Drawing.Size(23, 24)
        Me.BIrAUltimoClima.Text = "Ir al final"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'BBajarCondClima
        '
        Me.BBajarCondClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBajarCondClima.Image = CType(resources.GetObject("BBajarCondClima.Image"), System.Drawing.Image)
        Me.BBajarCondClima.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BBajarCondClima.Name = "BBajarCondClima"
        Me.BBajarCondClima.Size = New System.Drawing.Size(23, 24)
        Me.BBajarCondClima.ToolTipText = "Bajar condición de clima"
        '
        'BSubirCondClima
        '
        Me.BSubirCondClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSubirCondClima.Image = CType(resources.GetObject("BSubirCondClima.Image"), System.Drawing.Image)
        Me.BSubirCondClima.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BSubirCondClima.Name = "BSubirCondClima"
        Me.BSubirCondClima.Size = New System.Drawing.Size(23, 24)
        Me.BSubirCondClima.Text = "Subir condición de clima"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'BAgregarNuevoClima
        '
        Me.BAgregarNuevoClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevoClima.Image = Global.PosteWin_v4._0.My.Resources.Resources.edit_add
        Me.BAgregarNuevoClima.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevoClima.Name = "BAgregarNuevoClima"
        Me.BAgregarNuevoClima.Size = New System.Drawing.Size(23, 24)
        Me.BAgregarNuevoClima.Text = "Agregar nueva condición de clima"
        Me.BAgregarNuevoClima.ToolTipText = "Agregar nueva condición de clima"
        '
        'BEliminarClima
        '
        Me.BEliminarClima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarClima.Image = Global.PosteWin_v4._0.My.Resources.Resources.edit_remove
        Me.BEliminarClima.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarClima.Name = "BEliminarClima"
        Me.BEliminarClima.Size = New System.Drawing.Size(23, 24)
        Me.BEliminarClima.Text = "Eliminar condición de clima"
        Me.BEliminarClima.ToolTipText = "Eliminar condición de clima"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Descripción"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Descripción"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "PresionVientoConductorDMenor"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "PresionVientoConductorDMenor"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 69
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "PresionVientoConductorDMayor"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "PresionVientoConductorDMayor"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Presión viento (daN/m^2) Torre"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "Presión viento (daN/m^2) Torre"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Presión viento (daN/m^2) Torre"
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Espesor de hielo (cm)"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "Espesor de hielo (cm)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.ToolTipText = "Espesor del hielo (cm)"
        Me.DataGridViewTextBoxColumn5.Width = 69
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Peso a través de formula (x*(d)^0.5) (daN)"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.HeaderText = "Peso a través de formula (x*(d)^0.5) (daN)"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.ToolTipText = "Peso a través de formula (x*(d)^0.5) (daN)"
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Densidad hielo (Kg/m^3)"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Densidad hielo (Kg/m^3)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.ToolTipText = "Densidad hielo (Kg/m^3)"
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Carga hielo adicional (daN/m)"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn8.HeaderText = "Carga hielo adicional (daN/m)"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.ToolTipText = "Carga hielo adicional (daN/m)"
        Me.DataGridViewTextBoxColumn8.Width = 69
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Temperatura (ºC)"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn9.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.ToolTipText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "refObj"
        Me.DataGridViewTextBoxColumn10.HeaderText = "refObj"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 59
        '
        'DescripciónDataGridViewTextBoxColumn
        '
        Me.DescripciónDataGridViewTextBoxColumn.DataPropertyName = "Descripción"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DescripciónDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.DescripciónDataGridViewTextBoxColumn.HeaderText = "Descripción"
        Me.DescripciónDataGridViewTextBoxColumn.Name = "DescripciónDataGridViewTextBoxColumn"
        Me.DescripciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "PresionVientoConductorDMenor"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn11.HeaderText = "PresionVientoConductorDMenor"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PresionVientoConductorDMayor"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn12.HeaderText = "PresionVientoConductorDMayor"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Presión viento (daN/m^2) Torre"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn13.HeaderText = "Presión viento (daN/m^2) Torre"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn
        '
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn.DataPropertyName = "Presión viento (daN/m^2) Contrapeso"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn.HeaderText = "Presión viento (daN/m^2) Contrapeso"
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn.Name = "PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn"
        Me.PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn
        '
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn.DataPropertyName = "Presión viento (daN/m^2) Aisladores"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn.HeaderText = "Presión viento (daN/m^2) Aisladores"
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn.Name = "PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn"
        Me.PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Espesor de hielo (cm)"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn14.HeaderText = "Espesor de hielo (cm)"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn
        '
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn.DataPropertyName = "Peso a través de formula (x*(d)^0.5) (daN/m)"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn.HeaderText = "Peso a través de formula (x*(d)^0.5) (daN/m)"
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn.Name = "PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn"
        Me.PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Densidad hielo (Kg/m^3)"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn15.HeaderText = "Densidad hielo (Kg/m^3)"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Carga hielo adicional (daN/m)"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn16.HeaderText = "Carga hielo adicional (daN/m)"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Temperatura (ºC)"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn17.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "refObj"
        Me.DataGridViewTextBoxColumn18.HeaderText = "refObj"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'FCondicionesClima_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 405)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "FCondicionesClima_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones de clima"
        CType(Me.DSClima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableClima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceClima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        CType(Me.DGVClima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DSClima As System.Data.DataSet
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BindingSourceClima As System.Windows.Forms.BindingSource
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents DGVClima As System.Windows.Forms.DataGridView
    Friend WithEvents DataTableClima As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BNumClima As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BIrAPrimerClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAAnteriorClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrAClima As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BIrASiguienteClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents BIrAUltimoClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BAgregarNuevoClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBValorCordeDiametroCable As System.Windows.Forms.TextBox
    Friend WithEvents LVAlorCordeDiametroCable As System.Windows.Forms.Label
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEliminarClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresionVientoConductorDMenorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresionVientoConductorDMayorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresiónVientodaNm2TorreDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspesorDeHielocmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PesoATravésDeFormulaxd05daNDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DensidadHieloKgm3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CargaHieloAdicionaldaNmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TemperaturaºCDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AplicarCoefSegDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CoefSegDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefObjDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BBajarCondClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSubirCondClima As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DescripciónDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresiónVientodaNm2ContrapesoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresiónVientodaNm2AisladoresDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PesoATravésDeFormulaxd05daNmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
