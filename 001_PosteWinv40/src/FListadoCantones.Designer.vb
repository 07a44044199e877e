<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FListadoCantones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FListadoCantones))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BExportar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.LBConductores = New System.Windows.Forms.ListBox()
        Me.PanelDER = New System.Windows.Forms.Panel()
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BSCantones = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSCantones = New System.Data.DataSet()
        Me.TablaCantones = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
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
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.bNumVano = New System.Windows.Forms.ToolStripLabel()
        Me.bIrAPrimerVano = New System.Windows.Forms.ToolStripButton()
        Me.bIrAAnteriorVano = New System.Windows.Forms.ToolStripButton()
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrAPosicionVano = New System.Windows.Forms.ToolStripTextBox()
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bIrASiguienteVano = New System.Windows.Forms.ToolStripButton()
        Me.bIrAUltimoVano = New System.Windows.Forms.ToolStripButton()
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DGVCantones = New System.Windows.Forms.DataGridView()
        Me.CantonDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ApOrFinDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongitudmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZonaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CondDisponibleDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cond1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenseCond1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadCond1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cond2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenseCond2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadCond2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cond3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenseCond3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadCond3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cond4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenseCond4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadCond4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cond5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenseCond5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadCond5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.PanelIZQ.SuspendLayout()
        Me.PanelDER.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.BSCantones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCantones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaCantones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCantones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BExportar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 429)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(683, 61)
        Me.PanelBotones.TabIndex = 1
        '
        'BExportar
        '
        Me.BExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExportar.ImageIndex = 2
        Me.BExportar.ImageList = Me.ListaImagenes
        Me.BExportar.Location = New System.Drawing.Point(359, 16)
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(98, 28)
        Me.BExportar.TabIndex = 3
        Me.BExportar.Text = "Exportar"
        Me.BExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BExportar.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Enabled = False
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(464, 16)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(98, 28)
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
        Me.ListaImagenes.Images.SetKeyName(2, "exportar.png")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(570, 16)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(98, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(683, 429)
        Me.PanelContenido.TabIndex = 0
        '
        'PanelIZQ
        '
        Me.PanelIZQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.LBConductores)
        Me.PanelIZQ.Location = New System.Drawing.Point(0, 0)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(159, 423)
        Me.PanelIZQ.TabIndex = 0
        '
        'LBConductores
        '
        Me.LBConductores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBConductores.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.LBConductores.FormattingEnabled = True
        Me.LBConductores.HorizontalScrollbar = True
        Me.LBConductores.ItemHeight = 16
        Me.LBConductores.Location = New System.Drawing.Point(13, 12)
        Me.LBConductores.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBConductores.Name = "LBConductores"
        Me.LBConductores.Size = New System.Drawing.Size(132, 388)
        Me.LBConductores.TabIndex = 0
        '
        'PanelDER
        '
        Me.PanelDER.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDER.Controls.Add(Me.Navegador)
        Me.PanelDER.Controls.Add(Me.DGVCantones)
        Me.PanelDER.Location = New System.Drawing.Point(160, -1)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(522, 424)
        Me.PanelDER.TabIndex = 1
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.BSCantones
        Me.Navegador.CountItem = Me.bNumVano
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bIrAPrimerVano, Me.bIrAAnteriorVano, Me.Separador1, Me.bIrAPosicionVano, Me.bNumVano, Me.Separador2, Me.bIrASiguienteVano, Me.bIrAUltimoVano, Me.Separador3})
        Me.Navegador.Location = New System.Drawing.Point(118, 388)
        Me.Navegador.MoveFirstItem = Me.bIrAPrimerVano
        Me.Navegador.MoveLastItem = Me.bIrAUltimoVano
        Me.Navegador.MoveNextItem = Me.bIrASiguienteVano
        Me.Navegador.MovePreviousItem = Me.bIrAAnteriorVano
        Me.Navegador.Name = "Navegador"
        Me.Navegador.PositionItem = Me.bIrAPosicionVano
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Navegador.Size = New System.Drawing.Size(228, 27)
        Me.Navegador.TabIndex = 1
        Me.Navegador.Text = "Navegador"
        '
        'BSCantones
        '
        Me.BSCantones.AllowNew = False
        Me.BSCantones.DataSource = Me.DSCantones
        Me.BSCantones.DataMember = "TablaCantones"
        '
        'DSCantones
        '
        Me.DSCantones.DataSetName = "DSVanos"
        Me.DSCantones.Tables.AddRange(New System.Data.DataTable() {Me.TablaCantones})
        '
        'TablaCantones
        '
        Me.TablaCantones.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn14, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20})
        Me.TablaCantones.TableName = "TablaCantones"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Canton"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Ap. Or.-Fin"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "Zona"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Cond. disponible"
        Me.DataColumn3.DataType = GetType(Boolean)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Cond. 1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Tense cond. 1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Unidad cond. 1"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Cond. 2"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Tense cond. 2"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Unidad cond. 2"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Cond. 3"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Tense cond. 3"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Unidad cond. 3"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "Cond. 4"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Tense cond. 4"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "Unidad cond. 4"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "Cond. 5"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Tense cond. 5"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Unidad cond. 5"
        '
        'DataColumn20
        '
        Me.DataColumn20.Caption = "Longitud (m)"
        Me.DataColumn20.ColumnName = "Longitud (m)"
        '
        'bNumVano
        '
        Me.bNumVano.Name = "bNumVano"
        Me.bNumVano.Size = New System.Drawing.Size(48, 24)
        Me.bNumVano.Text = "de {0}"
        Me.bNumVano.ToolTipText = "Número total de vanos"
        '
        'bIrAPrimerVano
        '
        Me.bIrAPrimerVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAPrimerVano.Image = CType(resources.GetObject("bIrAPrimerVano.Image"), System.Drawing.Image)
        Me.bIrAPrimerVano.Name = "bIrAPrimerVano"
        Me.bIrAPrimerVano.RightToLeftAutoMirrorImage = True
        Me.bIrAPrimerVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAPrimerVano.Text = "Ir al principio"
        '
        'bIrAAnteriorVano
        '
        Me.bIrAAnteriorVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAAnteriorVano.Image = CType(resources.GetObject("bIrAAnteriorVano.Image"), System.Drawing.Image)
        Me.bIrAAnteriorVano.Name = "bIrAAnteriorVano"
        Me.bIrAAnteriorVano.RightToLeftAutoMirrorImage = True
        Me.bIrAAnteriorVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAAnteriorVano.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'bIrAPosicionVano
        '
        Me.bIrAPosicionVano.AccessibleName = "Posición"
        Me.bIrAPosicionVano.AutoSize = False
        Me.bIrAPosicionVano.Name = "bIrAPosicionVano"
        Me.bIrAPosicionVano.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bIrAPosicionVano.Size = New System.Drawing.Size(65, 27)
        Me.bIrAPosicionVano.Text = "0"
        Me.bIrAPosicionVano.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bIrAPosicionVano.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'bIrASiguienteVano
        '
        Me.bIrASiguienteVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrASiguienteVano.Image = CType(resources.GetObject("bIrASiguienteVano.Image"), System.Drawing.Image)
        Me.bIrASiguienteVano.Name = "bIrASiguienteVano"
        Me.bIrASiguienteVano.RightToLeftAutoMirrorImage = True
        Me.bIrASiguienteVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrASiguienteVano.Text = "Avanzar"
        '
        'bIrAUltimoVano
        '
        Me.bIrAUltimoVano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAUltimoVano.Image = CType(resources.GetObject("bIrAUltimoVano.Image"), System.Drawing.Image)
        Me.bIrAUltimoVano.Name = "bIrAUltimoVano"
        Me.bIrAUltimoVano.RightToLeftAutoMirrorImage = True
        Me.bIrAUltimoVano.Size = New System.Drawing.Size(23, 24)
        Me.bIrAUltimoVano.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'DGVCantones
        '
        Me.DGVCantones.AllowUserToAddRows = False
        Me.DGVCantones.AllowUserToDeleteRows = False
        Me.DGVCantones.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCantones.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVCantones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCantones.AutoGenerateColumns = False
        Me.DGVCantones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCantones.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCantones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCantones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCantones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CantonDataGridViewTextBoxColumn, Me.ApOrFinDataGridViewTextBoxColumn, Me.LongitudmDataGridViewTextBoxColumn, Me.ZonaDataGridViewTextBoxColumn, Me.CondDisponibleDataGridViewCheckBoxColumn, Me.Cond1DataGridViewTextBoxColumn, Me.TenseCond1DataGridViewTextBoxColumn, Me.UnidadCond1DataGridViewTextBoxColumn, Me.Cond2DataGridViewTextBoxColumn, Me.TenseCond2DataGridViewTextBoxColumn, Me.UnidadCond2DataGridViewTextBoxColumn, Me.Cond3DataGridViewTextBoxColumn, Me.TenseCond3DataGridViewTextBoxColumn, Me.UnidadCond3DataGridViewTextBoxColumn, Me.Cond4DataGridViewTextBoxColumn, Me.TenseCond4DataGridViewTextBoxColumn, Me.UnidadCond4DataGridViewTextBoxColumn, Me.Cond5DataGridViewTextBoxColumn, Me.TenseCond5DataGridViewTextBoxColumn, Me.UnidadCond5DataGridViewTextBoxColumn})
        Me.DGVCantones.DataSource = Me.BSCantones
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVCantones.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVCantones.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCantones.Location = New System.Drawing.Point(11, 14)
        Me.DGVCantones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DGVCantones.MultiSelect = False
        Me.DGVCantones.Name = "DGVCantones"
        Me.DGVCantones.RowHeadersWidth = 24
        Me.DGVCantones.RowTemplate.Height = 24
        Me.DGVCantones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCantones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCantones.Size = New System.Drawing.Size(495, 366)
        Me.DGVCantones.TabIndex = 0
        '
        'CantonDataGridViewTextBoxColumn
        '
        Me.CantonDataGridViewTextBoxColumn.DataPropertyName = "Canton"
        Me.CantonDataGridViewTextBoxColumn.HeaderText = "Cantón"
        Me.CantonDataGridViewTextBoxColumn.Name = "CantonDataGridViewTextBoxColumn"
        Me.CantonDataGridViewTextBoxColumn.ReadOnly = True
        Me.CantonDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CantonDataGridViewTextBoxColumn.ToolTipText = "Cantón"
        '
        'ApOrFinDataGridViewTextBoxColumn
        '
        Me.ApOrFinDataGridViewTextBoxColumn.DataPropertyName = "Ap. Or.-Fin"
        Me.ApOrFinDataGridViewTextBoxColumn.HeaderText = "Ap. Or.-Fin"
        Me.ApOrFinDataGridViewTextBoxColumn.Name = "ApOrFinDataGridViewTextBoxColumn"
        Me.ApOrFinDataGridViewTextBoxColumn.ReadOnly = True
        Me.ApOrFinDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ApOrFinDataGridViewTextBoxColumn.ToolTipText = "Ap. Or.-Fin"
        '
        'LongitudmDataGridViewTextBoxColumn
        '
        Me.LongitudmDataGridViewTextBoxColumn.DataPropertyName = "Longitud (m)"
        Me.LongitudmDataGridViewTextBoxColumn.HeaderText = "Longitud (m)"
        Me.LongitudmDataGridViewTextBoxColumn.Name = "LongitudmDataGridViewTextBoxColumn"
        Me.LongitudmDataGridViewTextBoxColumn.ReadOnly = True
        Me.LongitudmDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LongitudmDataGridViewTextBoxColumn.ToolTipText = "Longitud (m)"
        '
        'ZonaDataGridViewTextBoxColumn
        '
        Me.ZonaDataGridViewTextBoxColumn.DataPropertyName = "Zona"
        Me.ZonaDataGridViewTextBoxColumn.HeaderText = "Zona"
        Me.ZonaDataGridViewTextBoxColumn.Name = "ZonaDataGridViewTextBoxColumn"
        Me.ZonaDataGridViewTextBoxColumn.ReadOnly = True
        Me.ZonaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZonaDataGridViewTextBoxColumn.ToolTipText = "Zona"
        '
        'CondDisponibleDataGridViewCheckBoxColumn
        '
        Me.CondDisponibleDataGridViewCheckBoxColumn.DataPropertyName = "Cond. disponible"
        Me.CondDisponibleDataGridViewCheckBoxColumn.HeaderText = "Cond. disponible"
        Me.CondDisponibleDataGridViewCheckBoxColumn.Name = "CondDisponibleDataGridViewCheckBoxColumn"
        Me.CondDisponibleDataGridViewCheckBoxColumn.ToolTipText = "Cond. disponible"
        '
        'Cond1DataGridViewTextBoxColumn
        '
        Me.Cond1DataGridViewTextBoxColumn.DataPropertyName = "Cond. 1"
        Me.Cond1DataGridViewTextBoxColumn.HeaderText = "Cond. 1"
        Me.Cond1DataGridViewTextBoxColumn.Name = "Cond1DataGridViewTextBoxColumn"
        Me.Cond1DataGridViewTextBoxColumn.ReadOnly = True
        Me.Cond1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cond1DataGridViewTextBoxColumn.ToolTipText = "Cond. 1"
        '
        'TenseCond1DataGridViewTextBoxColumn
        '
        Me.TenseCond1DataGridViewTextBoxColumn.DataPropertyName = "Tense cond. 1"
        Me.TenseCond1DataGridViewTextBoxColumn.HeaderText = "Tense"
        Me.TenseCond1DataGridViewTextBoxColumn.Name = "TenseCond1DataGridViewTextBoxColumn"
        Me.TenseCond1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TenseCond1DataGridViewTextBoxColumn.ToolTipText = "Tense Cond.1"
        '
        'UnidadCond1DataGridViewTextBoxColumn
        '
        Me.UnidadCond1DataGridViewTextBoxColumn.DataPropertyName = "Unidad cond. 1"
        Me.UnidadCond1DataGridViewTextBoxColumn.HeaderText = ""
        Me.UnidadCond1DataGridViewTextBoxColumn.Name = "UnidadCond1DataGridViewTextBoxColumn"
        Me.UnidadCond1DataGridViewTextBoxColumn.ReadOnly = True
        Me.UnidadCond1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cond2DataGridViewTextBoxColumn
        '
        Me.Cond2DataGridViewTextBoxColumn.DataPropertyName = "Cond. 2"
        Me.Cond2DataGridViewTextBoxColumn.HeaderText = "Cond. 2"
        Me.Cond2DataGridViewTextBoxColumn.Name = "Cond2DataGridViewTextBoxColumn"
        Me.Cond2DataGridViewTextBoxColumn.ReadOnly = True
        Me.Cond2DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cond2DataGridViewTextBoxColumn.ToolTipText = "Cond. 2"
        '
        'TenseCond2DataGridViewTextBoxColumn
        '
        Me.TenseCond2DataGridViewTextBoxColumn.DataPropertyName = "Tense cond. 2"
        Me.TenseCond2DataGridViewTextBoxColumn.HeaderText = "Tense"
        Me.TenseCond2DataGridViewTextBoxColumn.Name = "TenseCond2DataGridViewTextBoxColumn"
        Me.TenseCond2DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TenseCond2DataGridViewTextBoxColumn.ToolTipText = "Tense Cond.2"
        '
        'UnidadCond2DataGridViewTextBoxColumn
        '
        Me.UnidadCond2DataGridViewTextBoxColumn.DataPropertyName = "Unidad cond. 2"
        Me.UnidadCond2DataGridViewTextBoxColumn.HeaderText = ""
        Me.UnidadCond2DataGridViewTextBoxColumn.Name = "UnidadCond2DataGridViewTextBoxColumn"
        Me.UnidadCond2DataGridViewTextBoxColumn.ReadOnly = True
        Me.UnidadCond2DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cond3DataGridViewTextBoxColumn
        '
        Me.Cond3DataGridViewTextBoxColumn.DataPropertyName = "Cond. 3"
        Me.Cond3DataGridViewTextBoxColumn.HeaderText = "Cond. 3"
        Me.Cond3DataGridViewTextBoxColumn.Name = "Cond3DataGridViewTextBoxColumn"
        Me.Cond3DataGridViewTextBoxColumn.ReadOnly = True
        Me.Cond3DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cond3DataGridViewTextBoxColumn.ToolTipText = "Cond. 3"
        '
        'TenseCond3DataGridViewTextBoxColumn
        '
        Me.TenseCond3DataGridViewTextBoxColumn.DataPropertyName = "Tense cond. 3"
        Me.TenseCond3DataGridViewTextBoxColumn.HeaderText = "Tense"
        Me.TenseCond3DataGridViewTextBoxColumn.Name = "TenseCond3DataGridViewTextBoxColumn"
        Me.TenseCond3DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TenseCond3DataGridViewTextBoxColumn.ToolTipText = "Tense Cond.3"
        '
        'UnidadCond3DataGridViewTextBoxColumn
        '
        Me.UnidadCond3DataGridViewTextBoxColumn.DataPropertyName = "Unidad cond. 3"
        Me.UnidadCond3DataGridViewTextBoxColumn.HeaderText = ""
        Me.UnidadCond3DataGridViewTextBoxColumn.Name = "UnidadCond3DataGridViewTextBoxColumn"
        Me.UnidadCond3DataGridViewTextBoxColumn.ReadOnly = True
        Me.UnidadCond3DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cond4DataGridViewTextBoxColumn
        '
        Me.Cond4DataGridViewTextBoxColumn.DataPropertyName = "Cond. 4"
        Me.Cond4DataGridViewTextBoxColumn.HeaderText = "Cond. 4"
        Me.Cond4DataGridViewTextBoxColumn.Name = "Cond4DataGridViewTextBoxColumn"
        Me.Cond4DataGridViewTextBoxColumn.ReadOnly = True
        Me.Cond4DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cond4DataGridViewTextBoxColumn.ToolTipText = "Cond. 4"
        '
        'TenseCond4DataGridViewTextBoxColumn
        '
        Me.TenseCond4DataGridViewTextBoxColumn.DataPropertyName = "Tense cond. 4"
        Me.TenseCond4DataGridViewTextBoxColumn.HeaderText = "Tense"
        Me.TenseCond4DataGridViewTextBoxColumn.Name = "TenseCond4DataGridViewTextBoxColumn"
        Me.TenseCond4DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TenseCond4DataGridViewTextBoxColumn.ToolTipText = "Tense Cond.4"
        '
        'UnidadCond4DataGridViewTextBoxColumn
        '
        Me.UnidadCond4DataGridViewTextBoxColumn.DataPropertyName = "Unidad cond. 4"
        Me.UnidadCond4DataGridViewTextBoxColumn.HeaderText = ""
        Me.UnidadCond4DataGridViewTextBoxColumn.Name = "UnidadCond4DataGridViewTextBoxColumn"
        Me.UnidadCond4DataGridViewTextBoxColumn.ReadOnly = True
        Me.UnidadCond4DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cond5DataGridViewTextBoxColumn
        '
        Me.Cond5DataGridViewTextBoxColumn.DataPropertyName = "Cond. 5"
        Me.Cond5DataGridViewTextBoxColumn.HeaderText = "Cond. 5"
        Me.Cond5DataGridViewTextBoxColumn.Name = "Cond5DataGridViewTextBoxColumn"
        Me.Cond5DataGridViewTextBoxColumn.ReadOnly = True
        Me.Cond5DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cond5DataGridViewTextBoxColumn.ToolTipText = "Cond. 5"
        '
        'TenseCond5DataGridViewTextBoxColumn
        '
        Me.TenseCond5DataGridViewTextBoxColumn.DataPropertyName = "Tense cond. 5"
        Me.TenseCond5DataGridViewTextBoxColumn.HeaderText = "Tense"
        Me.TenseCond5DataGridViewTextBoxColumn.Name = "TenseCond5DataGridViewTextBoxColumn"
        Me.TenseCond5DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TenseCond5DataGridViewTextBoxColumn.ToolTipText = "Tense Cond. 5"
        '
        'UnidadCond5DataGridViewTextBoxColumn
        '
        Me.UnidadCond5DataGridViewTextBoxColumn.DataPropertyName = "Unidad cond. 5"
        Me.UnidadCond5DataGridViewTextBoxColumn.HeaderText = ""
        Me.UnidadCond5DataGridViewTextBoxColumn.Name = "UnidadCond5DataGridViewTextBoxColumn"
        Me.UnidadCond5DataGridViewTextBoxColumn.ReadOnly = True
        Me.UnidadCond5DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Canton"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "Canton"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Cantón"
        Me.DataGridViewTextBoxColumn1.Width = 24
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ap. Or.-Fin"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ap. Or.-Fin"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Ap. Or.-Fin"
        Me.DataGridViewTextBoxColumn2.Width = 25
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Zona"
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn3.HeaderText = "Zona"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Longitud (m)"
        Me.DataGridViewTextBoxColumn3.Width = 24
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Cond. 1"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cond. 1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Zona"
        Me.DataGridViewTextBoxColumn4.Width = 24
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Tense cond. 1"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tense"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.ToolTipText = "Cond. 1"
        Me.DataGridViewTextBoxColumn5.Width = 25
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Unidad cond. 1"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.ToolTipText = "Tense"
        Me.DataGridViewTextBoxColumn6.Width = 24
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cond. 2"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cond. 2"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 24
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Tense cond. 2"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tense"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.ToolTipText = "Cond. 2"
        Me.DataGridViewTextBoxColumn8.Width = 26
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Unidad cond. 2"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn9.HeaderText = ""
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.ToolTipText = "Tense"
        Me.DataGridViewTextBoxColumn9.Width = 25
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Cond. 3"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn10.HeaderText = "Cond. 3"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 25
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Tense cond. 3"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tense"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.ToolTipText = "Cond. 3"
        Me.DataGridViewTextBoxColumn11.Width = 25
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Unidad cond. 3"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.ToolTipText = "Tense"
        Me.DataGridViewTextBoxColumn12.Width = 26
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Cond. 4"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn13.HeaderText = "Cond. 4"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 25
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Tense cond. 4"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Tense"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.ToolTipText = "Cond. 4"
        Me.DataGridViewTextBoxColumn14.Width = 25
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Unidad cond. 4"
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn15.HeaderText = ""
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.ToolTipText = "Tense"
        Me.DataGridViewTextBoxColumn15.Width = 24
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Cond. 5"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn16.HeaderText = "Cond. 5"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 25
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Tense cond. 5"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn17.HeaderText = "Tense"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.ToolTipText = "Cond. 5"
        Me.DataGridViewTextBoxColumn17.Width = 26
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Unidad cond. 5"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.ToolTipText = "Tense"
        Me.DataGridViewTextBoxColumn18.Width = 25
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Unidad cond. 5"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Unidad cond. 5"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 23
        '
        'FListadoCantones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(683, 490)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FListadoCantones"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de cantones"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.BSCantones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSCantones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaCantones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCantones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LBConductores As System.Windows.Forms.ListBox
    Friend WithEvents DGVCantones As System.Windows.Forms.DataGridView
    Friend WithEvents Navegador As System.Windows.Forms.BindingNavigator
    Friend WithEvents BSCantones As System.Windows.Forms.BindingSource
    Friend WithEvents DSCantones As System.Data.DataSet
    Friend WithEvents bNumVano As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bIrAPrimerVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAAnteriorVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrAPosicionVano As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Separador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bIrASiguienteVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents bIrAUltimoVano As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TablaCantones As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents PanelIZQ As System.Windows.Forms.Panel
    Friend WithEvents PanelDER As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantonDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ApOrFinDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongitudmDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CondDisponibleDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cond1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenseCond1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadCond1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cond2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenseCond2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadCond2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cond3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenseCond3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadCond3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cond4DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenseCond4DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadCond4DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cond5DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenseCond5DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadCond5DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BExportar As System.Windows.Forms.Button
End Class
