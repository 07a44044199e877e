Partial Class FListadoApoyos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FListadoApoyos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BExportar = New System.Windows.Forms.Button
        Me.BResetearApoyosSeleccionados = New System.Windows.Forms.Button
        Me.BRenumerar = New System.Windows.Forms.Button
        Me.BAceptar = New System.Windows.Forms.Button
        Me.BCancelar = New System.Windows.Forms.Button
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.PBImgApoyoPerfil = New System.Windows.Forms.PictureBox
        Me.GBAnguloTipo = New System.Windows.Forms.GroupBox
        Me.RBAnguloTipo = New System.Windows.Forms.RadioButton
        Me.ListaImagenes2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GBAnguloMagnitud = New System.Windows.Forms.GroupBox
        Me.RBAnguloMagnitud = New System.Windows.Forms.RadioButton
        Me.GBAltura = New System.Windows.Forms.GroupBox
        Me.RBAlturasSueloPuntoEngrape = New System.Windows.Forms.RadioButton
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.TablaApoyosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSApoyos = New System.Data.DataSet
        Me.TablaApoyos = New System.Data.DataTable
        Me.DenominacionColumn = New System.Data.DataColumn
        Me.TipoColumn = New System.Data.DataColumn
        Me.SeguridadColumn = New System.Data.DataColumn
        Me.AnguloColumn = New System.Data.DataColumn
        Me.AlturaUtilDataColumn = New System.Data.DataColumn
        Me.VanoAnteriorDataColumn = New System.Data.DataColumn
        Me.VanoPosteriorDataColumn = New System.Data.DataColumn
        Me.VanoMedioDataColumn = New System.Data.DataColumn
        Me.NDataColumn = New System.Data.DataColumn
        Me.ADataColumn = New System.Data.DataColumn
        Me.BDataColumn = New System.Data.DataColumn
        Me.CDataColumn = New System.Data.DataColumn
        Me.GDataColumn = New System.Data.DataColumn
        Me.HDataColumn = New System.Data.DataColumn
        Me.JDataColumn = New System.Data.DataColumn
        Me.DataColumn1 = New System.Data.DataColumn
        Me.bNumApoyo = New System.Windows.Forms.ToolStripLabel
        Me.bIrAPrimerApoyo = New System.Windows.Forms.ToolStripButton
        Me.bIrAAnteriorApoyo = New System.Windows.Forms.ToolStripButton
        Me.Separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.bIrAPosicionApoyo = New System.Windows.Forms.ToolStripTextBox
        Me.Separador2 = New System.Windows.Forms.ToolStripSeparator
        Me.bIrASiguienteApoyo = New System.Windows.Forms.ToolStripButton
        Me.bIrAUltimoApoyo = New System.Windows.Forms.ToolStripButton
        Me.Separador3 = New System.Windows.Forms.ToolStripSeparator
        Me.RBConservarTerreno = New System.Windows.Forms.RadioButton
        Me.RBconservarN = New System.Windows.Forms.RadioButton
        Me.DGVApoyos = New System.Windows.Forms.DataGridView
        Me.DenominaciónDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.SeguridadDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.AnguloDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlturaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VanoAnteriorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VanoPosteriorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VanoMedioDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ADataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BResetearCabezas = New System.Windows.Forms.Button
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        CType(Me.PBImgApoyoPerfil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAnguloTipo.SuspendLayout()
        Me.GBAnguloMagnitud.SuspendLayout()
        Me.GBAltura.SuspendLayout()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        CType(Me.TablaApoyosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablaApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVApoyos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "exportar.png")
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BResetearCabezas)
        Me.PanelBotones.Controls.Add(Me.BExportar)
        Me.PanelBotones.Controls.Add(Me.BResetearApoyosSeleccionados)
        Me.PanelBotones.Controls.Add(Me.BRenumerar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 544)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(927, 61)
        Me.PanelBotones.TabIndex = 1
        '
        'BExportar
        '
        Me.BExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExportar.ImageIndex = 2
        Me.BExportar.ImageList = Me.ListaImagenes
        Me.BExportar.Location = New System.Drawing.Point(604, 16)
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(98, 28)
        Me.BExportar.TabIndex = 4
        Me.BExportar.Text = "Exportar"
        Me.BExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BExportar.UseVisualStyleBackColor = True
        '
        'BResetearApoyosSeleccionados
        '
        Me.BResetearApoyosSeleccionados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BResetearApoyosSeleccionados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BResetearApoyosSeleccionados.Location = New System.Drawing.Point(99, 16)
        Me.BResetearApoyosSeleccionados.Margin = New System.Windows.Forms.Padding(4)
        Me.BResetearApoyosSeleccionados.Name = "BResetearApoyosSeleccionados"
        Me.BResetearApoyosSeleccionados.Size = New System.Drawing.Size(226, 28)
        Me.BResetearApoyosSeleccionados.TabIndex = 3
        Me.BResetearApoyosSeleccionados.Text = "Resetear apoyos seleccionados"
        Me.BResetearApoyosSeleccionados.UseVisualStyleBackColor = True
        '
        'BRenumerar
        '
        Me.BRenumerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRenumerar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRenumerar.Location = New System.Drawing.Point(497, 16)
        Me.BRenumerar.Margin = New System.Windows.Forms.Padding(4)
        Me.BRenumerar.Name = "BRenumerar"
        Me.BRenumerar.Size = New System.Drawing.Size(100, 28)
        Me.BRenumerar.TabIndex = 0
        Me.BRenumerar.Text = "Renumerar"
        Me.BRenumerar.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(709, 16)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(98, 28)
        Me.BAceptar.TabIndex = 1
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
        Me.BCancelar.Location = New System.Drawing.Point(815, 16)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(98, 28)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.PBImgApoyoPerfil)
        Me.PanelContenido.Controls.Add(Me.GBAnguloTipo)
        Me.PanelContenido.Controls.Add(Me.GBAnguloMagnitud)
        Me.PanelContenido.Controls.Add(Me.GBAltura)
        Me.PanelContenido.Controls.Add(Me.Navegador)
        Me.PanelContenido.Controls.Add(Me.RBConservarTerreno)
        Me.PanelContenido.Controls.Add(Me.RBconservarN)
        Me.PanelContenido.Controls.Add(Me.DGVApoyos)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(927, 544)
        Me.PanelContenido.TabIndex = 0
        '
        'PBImgApoyoPerfil
        '
        Me.PBImgApoyoPerfil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBImgApoyoPerfil.BackColor = System.Drawing.Color.Black
        Me.PBImgApoyoPerfil.Location = New System.Drawing.Point(648, 11)
        Me.PBImgApoyoPerfil.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PBImgApoyoPerfil.Name = "PBImgApoyoPerfil"
        Me.PBImgApoyoPerfil.Size = New System.Drawing.Size(265, 204)
        Me.PBImgApoyoPerfil.TabIndex = 59
        Me.PBImgApoyoPerfil.TabStop = False
        '
        'GBAnguloTipo
        '
        Me.GBAnguloTipo.Controls.Add(Me.RBAnguloTipo)
        Me.GBAnguloTipo.Location = New System.Drawing.Point(225, 11)
        Me.GBAnguloTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBAnguloTipo.Name = "GBAnguloTipo"
        Me.GBAnguloTipo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBAnguloTipo.Size = New System.Drawing.Size(204, 204)
        Me.GBAnguloTipo.TabIndex = 2
        Me.GBAnguloTipo.TabStop = False
        Me.GBAnguloTipo.Text = " Ángulo tipo "
        '
        'RBAnguloTipo
        '
        Me.RBAnguloTipo.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBAnguloTipo.BackColor = System.Drawing.SystemColors.Control
        Me.RBAnguloTipo.Checked = True
        Me.RBAnguloTipo.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RBAnguloTipo.ImageIndex = 2
        Me.RBAnguloTipo.ImageList = Me.ListaImagenes2
        Me.RBAnguloTipo.Location = New System.Drawing.Point(11, 23)
        Me.RBAnguloTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAnguloTipo.Name = "RBAnguloTipo"
        Me.RBAnguloTipo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBAnguloTipo.Size = New System.Drawing.Size(182, 167)
        Me.RBAnguloTipo.TabIndex = 0
        Me.RBAnguloTipo.TabStop = True
        Me.RBAnguloTipo.Text = "Comprendido"
        Me.RBAnguloTipo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBAnguloTipo.UseVisualStyleBackColor = True
        '
        'ListaImagenes2
        '
        Me.ListaImagenes2.ImageStream = CType(resources.GetObject("ListaImagenes2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes2.TransparentColor = System.Drawing.Color.Empty
        Me.ListaImagenes2.Images.SetKeyName(0, "angulo90.bmp")
        Me.ListaImagenes2.Images.SetKeyName(1, "angulo100.bmp")
        Me.ListaImagenes2.Images.SetKeyName(2, "comprendido.bmp")
        Me.ListaImagenes2.Images.SetKeyName(3, "desvio.bmp")
        Me.ListaImagenes2.Images.SetKeyName(4, "suelo punto engrape.bmp")
        Me.ListaImagenes2.Images.SetKeyName(5, "suelo cruceta inferior.bmp")
        '
        'GBAnguloMagnitud
        '
        Me.GBAnguloMagnitud.Controls.Add(Me.RBAnguloMagnitud)
        Me.GBAnguloMagnitud.Location = New System.Drawing.Point(13, 11)
        Me.GBAnguloMagnitud.Margin = New System.Windows.Forms.Padding(4)
        Me.GBAnguloMagnitud.Name = "GBAnguloMagnitud"
        Me.GBAnguloMagnitud.Padding = New System.Windows.Forms.Padding(4)
        Me.GBAnguloMagnitud.Size = New System.Drawing.Size(204, 204)
        Me.GBAnguloMagnitud.TabIndex = 1
        Me.GBAnguloMagnitud.TabStop = False
        Me.GBAnguloMagnitud.Text = " Ángulo magnitud "
        '
        'RBAnguloMagnitud
        '
        Me.RBAnguloMagnitud.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.RBAnguloMagnitud.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBAnguloMagnitud.BackColor = System.Drawing.SystemColors.Control
        Me.RBAnguloMagnitud.Checked = True
        Me.RBAnguloMagnitud.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RBAnguloMagnitud.ImageIndex = 0
        Me.RBAnguloMagnitud.ImageList = Me.ListaImagenes2
        Me.RBAnguloMagnitud.Location = New System.Drawing.Point(11, 23)
        Me.RBAnguloMagnitud.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAnguloMagnitud.Name = "RBAnguloMagnitud"
        Me.RBAnguloMagnitud.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBAnguloMagnitud.Size = New System.Drawing.Size(182, 167)
        Me.RBAnguloMagnitud.TabIndex = 0
        Me.RBAnguloMagnitud.TabStop = True
        Me.RBAnguloMagnitud.Text = "Sexagesimal"
        Me.RBAnguloMagnitud.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBAnguloMagnitud.UseVisualStyleBackColor = True
        '
        'GBAltura
        '
        Me.GBAltura.Controls.Add(Me.RBAlturasSueloPuntoEngrape)
        Me.GBAltura.Location = New System.Drawing.Point(437, 11)
        Me.GBAltura.Margin = New System.Windows.Forms.Padding(4)
        Me.GBAltura.Name = "GBAltura"
        Me.GBAltura.Padding = New System.Windows.Forms.Padding(4)
        Me.GBAltura.Size = New System.Drawing.Size(204, 204)
        Me.GBAltura.TabIndex = 3
        Me.GBAltura.TabStop = False
        Me.GBAltura.Text = " Altura "
        '
        'RBAlturasSueloPuntoEngrape
        '
        Me.RBAlturasSueloPuntoEngrape.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.RBAlturasSueloPuntoEngrape.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBAlturasSueloPuntoEngrape.BackColor = System.Drawing.SystemColors.Control
        Me.RBAlturasSueloPuntoEngrape.Checked = True
        Me.RBAlturasSueloPuntoEngrape.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RBAlturasSueloPuntoEngrape.ImageIndex = 4
        Me.RBAlturasSueloPuntoEngrape.ImageList = Me.ListaImagenes2
        Me.RBAlturasSueloPuntoEngrape.Location = New System.Drawing.Point(11, 23)
        Me.RBAlturasSueloPuntoEngrape.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAlturasSueloPuntoEngrape.Name = "RBAlturasSueloPuntoEngrape"
        Me.RBAlturasSueloPuntoEngrape.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBAlturasSueloPuntoEngrape.Size = New System.Drawing.Size(182, 167)
        Me.RBAlturasSueloPuntoEngrape.TabIndex = 0
        Me.RBAlturasSueloPuntoEngrape.TabStop = True
        Me.RBAlturasSueloPuntoEngrape.Text = "Suelo - punto engrape"
        Me.RBAlturasSueloPuntoEngrape.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBAlturasSueloPuntoEngrape.UseVisualStyleBackColor = True
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Navegador.BindingSource = Me.TablaApoyosBindingSource
        Me.Navegador.CountItem = Me.bNumApoyo
        Me.Navegador.DeleteItem = Nothing
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bIrAPrimerApoyo, Me.bIrAAnteriorApoyo, Me.Separador1, Me.bIrAPosicionApoyo, Me.bNumApoyo, Me.Separador2, Me.bIrASiguienteApoyo, Me.bIrAUltimoApoyo, Me.Separador3})
        Me.Navegador.Location = New System.Drawing.Point(375, 494)
        Me.Navegador.MoveFirstItem = Me.bIrAPrimerApoyo
        Me.Navegador.MoveLastItem = Me.bIrAUltimoApoyo
        Me.Navegador.MoveNextItem = Me.bIrASiguienteApoyo
        Me.Navegador.MovePreviousItem = Me.bIrAAnteriorApoyo
        Me.Navegador.Name = "Navegador"
        Me.Navegador.PositionItem = Me.bIrAPosicionApoyo
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Navegador.Size = New System.Drawing.Size(228, 27)
        Me.Navegador.TabIndex = 6
        Me.Navegador.Text = "Navegador"
        '
        'TablaApoyosBindingSource
        '
        Me.TablaApoyosBindingSource.DataSource = Me.DSApoyos
        Me.TablaApoyosBindingSource.DataMember = "TablaApoyos"
        '
        'DSApoyos
        '
        Me.DSApoyos.DataSetName = "DSApoyos"
        Me.DSApoyos.Tables.AddRange(New System.Data.DataTable() {Me.TablaApoyos})
        '
        'TablaApoyos
        '
        Me.TablaApoyos.Columns.AddRange(New System.Data.DataColumn() {Me.DenominacionColumn, Me.TipoColumn, Me.SeguridadColumn, Me.AnguloColumn, Me.AlturaUtilDataColumn, Me.VanoAnteriorDataColumn, Me.VanoPosteriorDataColumn, Me.VanoMedioDataColumn, Me.NDataColumn, Me.ADataColumn, Me.BDataColumn, Me.CDataColumn, Me.GDataColumn, Me.HDataColumn, Me.JDataColumn, Me.DataColumn1})
        Me.TablaApoyos.TableName = "TablaApoyos"
        '
        'DenominacionColumn
        '
        Me.DenominacionColumn.Caption = "Denominación"
        Me.DenominacionColumn.ColumnName = "Denominación"
        '
        'TipoColumn
        '
        Me.TipoColumn.Caption = "Tipo"
        Me.TipoColumn.ColumnName = "Tipo"
        '
        'SeguridadColumn
        '
        Me.SeguridadColumn.ColumnName = "Seguridad"
        '
        'AnguloColumn
        '
        Me.AnguloColumn.ColumnName = "Ángulo"
        '
        'AlturaUtilDataColumn
        '
        Me.AlturaUtilDataColumn.ColumnName = "Altura"
        '
        'VanoAnteriorDataColumn
        '
        Me.VanoAnteriorDataColumn.ColumnName = "Vano anterior"
        '
        'VanoPosteriorDataColumn
        '
        Me.VanoPosteriorDataColumn.ColumnName = "Vano posterior"
        '
        'VanoMedioDataColumn
        '
        Me.VanoMedioDataColumn.ColumnName = "Vano medio"
        '
        'NDataColumn
        '
        Me.NDataColumn.ColumnName = "N"
        '
        'ADataColumn
        '
        Me.ADataColumn.Caption = "A"
        Me.ADataColumn.ColumnName = "A"
        '
        'BDataColumn
        '
        Me.BDataColumn.Caption = "B"
        Me.BDataColumn.ColumnName = "B"
        '
        'CDataColumn
        '
        Me.CDataColumn.Caption = "C"
        Me.CDataColumn.ColumnName = "C"
        '
        'GDataColumn
        '
        Me.GDataColumn.Caption = "G"
        Me.GDataColumn.ColumnName = "G"
        '
        'HDataColumn
        '
        Me.HDataColumn.Caption = "H"
        Me.HDataColumn.ColumnName = "H"
        '
        'JDataColumn
        '
        Me.JDataColumn.Caption = "J"
        Me.JDataColumn.ColumnName = "J"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Cumplir Ángulo de protección"
        Me.DataColumn1.ColumnName = "Cumplir ángulo de protección"
        Me.DataColumn1.DataType = GetType(Boolean)
        Me.DataColumn1.DefaultValue = True
        '
        'bNumApoyo
        '
        Me.bNumApoyo.Name = "bNumApoyo"
        Me.bNumApoyo.Size = New System.Drawing.Size(48, 24)
        Me.bNumApoyo.Text = "de {0}"
        Me.bNumApoyo.ToolTipText = "Número total de apoyos"
        '
        'bIrAPrimerApoyo
        '
        Me.bIrAPrimerApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAPrimerApoyo.Image = CType(resources.GetObject("bIrAPrimerApoyo.Image"), System.Drawing.Image)
        Me.bIrAPrimerApoyo.Name = "bIrAPrimerApoyo"
        Me.bIrAPrimerApoyo.RightToLeftAutoMirrorImage = True
        Me.bIrAPrimerApoyo.Size = New System.Drawing.Size(23, 24)
        Me.bIrAPrimerApoyo.Text = "Ir al principio"
        '
        'bIrAAnteriorApoyo
        '
        Me.bIrAAnteriorApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAAnteriorApoyo.Image = CType(resources.GetObject("bIrAAnteriorApoyo.Image"), System.Drawing.Image)
        Me.bIrAAnteriorApoyo.Name = "bIrAAnteriorApoyo"
        Me.bIrAAnteriorApoyo.RightToLeftAutoMirrorImage = True
        Me.bIrAAnteriorApoyo.Size = New System.Drawing.Size(23, 24)
        Me.bIrAAnteriorApoyo.Text = "Retroceder"
        '
        'Separador1
        '
        Me.Separador1.Name = "Separador1"
        Me.Separador1.Size = New System.Drawing.Size(6, 27)
        '
        'bIrAPosicionApoyo
        '
        Me.bIrAPosicionApoyo.AccessibleName = "Posición"
        Me.bIrAPosicionApoyo.AutoSize = False
        Me.bIrAPosicionApoyo.Name = "bIrAPosicionApoyo"
        Me.bIrAPosicionApoyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bIrAPosicionApoyo.Size = New System.Drawing.Size(65, 27)
        Me.bIrAPosicionApoyo.Text = "0"
        Me.bIrAPosicionApoyo.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.bIrAPosicionApoyo.ToolTipText = "Ir a ..."
        '
        'Separador2
        '
        Me.Separador2.Name = "Separador2"
        Me.Separador2.Size = New System.Drawing.Size(6, 27)
        '
        'bIrASiguienteApoyo
        '
        Me.bIrASiguienteApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrASiguienteApoyo.Image = CType(resources.GetObject("bIrASiguienteApoyo.Image"), System.Drawing.Image)
        Me.bIrASiguienteApoyo.Name = "bIrASiguienteApoyo"
        Me.bIrASiguienteApoyo.RightToLeftAutoMirrorImage = True
        Me.bIrASiguienteApoyo.Size = New System.Drawing.Size(23, 24)
        Me.bIrASiguienteApoyo.Text = "Avanzar"
        '
        'bIrAUltimoApoyo
        '
        Me.bIrAUltimoApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bIrAUltimoApoyo.Image = CType(resources.GetObject("bIrAUltimoApoyo.Image"), System.Drawing.Image)
        Me.bIrAUltimoApoyo.Name = "bIrAUltimoApoyo"
        Me.bIrAUltimoApoyo.RightToLeftAutoMirrorImage = True
        Me.bIrAUltimoApoyo.Size = New System.Drawing.Size(23, 24)
        Me.bIrAUltimoApoyo.Text = "Ir al final"
        '
        'Separador3
        '
        Me.Separador3.Name = "Separador3"
        Me.Separador3.Size = New System.Drawing.Size(6, 27)
        '
        'RBConservarTerreno
        '
        Me.RBConservarTerreno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RBConservarTerreno.AutoSize = True
        Me.RBConservarTerreno.Location = New System.Drawing.Point(15, 514)
        Me.RBConservarTerreno.Margin = New System.Windows.Forms.Padding(4)
        Me.RBConservarTerreno.Name = "RBConservarTerreno"
        Me.RBConservarTerreno.Size = New System.Drawing.Size(144, 21)
        Me.RBConservarTerreno.TabIndex = 5
        Me.RBConservarTerreno.TabStop = True
        Me.RBConservarTerreno.Text = "Conservar terreno"
        Me.RBConservarTerreno.UseVisualStyleBackColor = True
        '
        'RBconservarN
        '
        Me.RBconservarN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RBconservarN.AutoSize = True
        Me.RBconservarN.Location = New System.Drawing.Point(15, 486)
        Me.RBconservarN.Margin = New System.Windows.Forms.Padding(4)
        Me.RBconservarN.Name = "RBconservarN"
        Me.RBconservarN.Size = New System.Drawing.Size(108, 21)
        Me.RBconservarN.TabIndex = 4
        Me.RBconservarN.TabStop = True
        Me.RBconservarN.Text = "Conservar N"
        Me.RBconservarN.UseVisualStyleBackColor = True
        '
        'DGVApoyos
        '
        Me.DGVApoyos.AllowUserToAddRows = False
        Me.DGVApoyos.AllowUserToDeleteRows = False
        Me.DGVApoyos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVApoyos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVApoyos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVApoyos.AutoGenerateColumns = False
        Me.DGVApoyos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVApoyos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVApoyos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVApoyos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVApoyos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DenominaciónDataGridViewTextBoxColumn, Me.TipoDataGridViewComboBoxColumn, Me.SeguridadDataGridViewTextBoxColumn, Me.AnguloDataGridViewTextBoxColumn, Me.AlturaDataGridViewTextBoxColumn, Me.VanoAnteriorDataGridViewTextBoxColumn, Me.VanoPosteriorDataGridViewTextBoxColumn, Me.VanoMedioDataGridViewTextBoxColumn, Me.NDataGridViewTextBoxColumn, Me.ADataGridViewTextBoxColumn, Me.BDataGridViewTextBoxColumn, Me.CDataGridViewTextBoxColumn, Me.GDataGridViewTextBoxColumn, Me.HDataGridViewTextBoxColumn, Me.JDataGridViewTextBoxColumn, Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn})
        Me.DGVApoyos.DataSource = Me.TablaApoyosBindingSource
        Me.DGVApoyos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVApoyos.Location = New System.Drawing.Point(13, 232)
        Me.DGVApoyos.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVApoyos.MultiSelect = False
        Me.DGVApoyos.Name = "DGVApoyos"
        Me.DGVApoyos.RowHeadersWidth = 24
        Me.DGVApoyos.RowTemplate.Height = 24
        Me.DGVApoyos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVApoyos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVApoyos.Size = New System.Drawing.Size(900, 246)
        Me.DGVApoyos.TabIndex = 0
        '
        'DenominaciónDataGridViewTextBoxColumn
        '
        Me.DenominaciónDataGridViewTextBoxColumn.DataPropertyName = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.HeaderText = "Denominación"
        Me.DenominaciónDataGridViewTextBoxColumn.Name = "DenominaciónDataGridViewTextBoxColumn"
        Me.DenominaciónDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TipoDataGridViewComboBoxColumn
        '
        Me.TipoDataGridViewComboBoxColumn.DataPropertyName = "Tipo"
        Me.TipoDataGridViewComboBoxColumn.HeaderText = "Tipo"
        Me.TipoDataGridViewComboBoxColumn.Name = "TipoDataGridViewComboBoxColumn"
        Me.TipoDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'SeguridadDataGridViewTextBoxColumn
        '
        Me.SeguridadDataGridViewTextBoxColumn.DataPropertyName = "Seguridad"
        Me.SeguridadDataGridViewTextBoxColumn.HeaderText = "Seguridad"
        Me.SeguridadDataGridViewTextBoxColumn.Name = "SeguridadDataGridViewTextBoxColumn"
        Me.SeguridadDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'AnguloDataGridViewTextBoxColumn
        '
        Me.AnguloDataGridViewTextBoxColumn.DataPropertyName = "Ángulo"
        Me.AnguloDataGridViewTextBoxColumn.HeaderText = "Ángulo"
        Me.AnguloDataGridViewTextBoxColumn.Name = "AnguloDataGridViewTextBoxColumn"
        Me.AnguloDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlturaDataGridViewTextBoxColumn
        '
        Me.AlturaDataGridViewTextBoxColumn.DataPropertyName = "Altura"
        Me.AlturaDataGridViewTextBoxColumn.HeaderText = "Altura"
        Me.AlturaDataGridViewTextBoxColumn.Name = "AlturaDataGridViewTextBoxColumn"
        Me.AlturaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VanoAnteriorDataGridViewTextBoxColumn
        '
        Me.VanoAnteriorDataGridViewTextBoxColumn.DataPropertyName = "Vano anterior"
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Yellow
        Me.VanoAnteriorDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.VanoAnteriorDataGridViewTextBoxColumn.HeaderText = "Vano anterior"
        Me.VanoAnteriorDataGridViewTextBoxColumn.Name = "VanoAnteriorDataGridViewTextBoxColumn"
        Me.VanoAnteriorDataGridViewTextBoxColumn.ReadOnly = True
        Me.VanoAnteriorDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VanoPosteriorDataGridViewTextBoxColumn
        '
        Me.VanoPosteriorDataGridViewTextBoxColumn.DataPropertyName = "Vano posterior"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Yellow
        Me.VanoPosteriorDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.VanoPosteriorDataGridViewTextBoxColumn.HeaderText = "Vano posterior"
        Me.VanoPosteriorDataGridViewTextBoxColumn.Name = "VanoPosteriorDataGridViewTextBoxColumn"
        Me.VanoPosteriorDataGridViewTextBoxColumn.ReadOnly = True
        Me.VanoPosteriorDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VanoMedioDataGridViewTextBoxColumn
        '
        Me.VanoMedioDataGridViewTextBoxColumn.DataPropertyName = "Vano medio"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Yellow
        Me.VanoMedioDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.VanoMedioDataGridViewTextBoxColumn.HeaderText = "Vano medio"
        Me.VanoMedioDataGridViewTextBoxColumn.Name = "VanoMedioDataGridViewTextBoxColumn"
        Me.VanoMedioDataGridViewTextBoxColumn.ReadOnly = True
        Me.VanoMedioDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NDataGridViewTextBoxColumn
        '
        Me.NDataGridViewTextBoxColumn.DataPropertyName = "N"
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Yellow
        Me.NDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.NDataGridViewTextBoxColumn.HeaderText = "N"
        Me.NDataGridViewTextBoxColumn.Name = "NDataGridViewTextBoxColumn"
        Me.NDataGridViewTextBoxColumn.ReadOnly = True
        Me.NDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NDataGridViewTextBoxColumn.ToolTipText = "N"
        '
        'ADataGridViewTextBoxColumn
        '
        Me.ADataGridViewTextBoxColumn.DataPropertyName = "A"
        Me.ADataGridViewTextBoxColumn.HeaderText = "a (m)"
        Me.ADataGridViewTextBoxColumn.Name = "ADataGridViewTextBoxColumn"
        Me.ADataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ADataGridViewTextBoxColumn.ToolTipText = "a (m)"
        '
        'BDataGridViewTextBoxColumn
        '
        Me.BDataGridViewTextBoxColumn.DataPropertyName = "B"
        Me.BDataGridViewTextBoxColumn.HeaderText = "b (m)"
        Me.BDataGridViewTextBoxColumn.Name = "BDataGridViewTextBoxColumn"
        Me.BDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BDataGridViewTextBoxColumn.ToolTipText = "b (m)"
        '
        'CDataGridViewTextBoxColumn
        '
        Me.CDataGridViewTextBoxColumn.DataPropertyName = "C"
        Me.CDataGridViewTextBoxColumn.HeaderText = "c (m)"
        Me.CDataGridViewTextBoxColumn.Name = "CDataGridViewTextBoxColumn"
        Me.CDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDataGridViewTextBoxColumn.ToolTipText = "c (m)"
        '
        'GDataGridViewTextBoxColumn
        '
        Me.GDataGridViewTextBoxColumn.DataPropertyName = "G"
        Me.GDataGridViewTextBoxColumn.HeaderText = "g (m)"
        Me.GDataGridViewTextBoxColumn.Name = "GDataGridViewTextBoxColumn"
        Me.GDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GDataGridViewTextBoxColumn.ToolTipText = "g (m)"
        '
        'HDataGridViewTextBoxColumn
        '
        Me.HDataGridViewTextBoxColumn.DataPropertyName = "H"
        Me.HDataGridViewTextBoxColumn.HeaderText = "h (m)"
        Me.HDataGridViewTextBoxColumn.Name = "HDataGridViewTextBoxColumn"
        Me.HDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HDataGridViewTextBoxColumn.ToolTipText = "h (m)"
        '
        'JDataGridViewTextBoxColumn
        '
        Me.JDataGridViewTextBoxColumn.DataPropertyName = "J"
        Me.JDataGridViewTextBoxColumn.HeaderText = "j (m)"
        Me.JDataGridViewTextBoxColumn.Name = "JDataGridViewTextBoxColumn"
        Me.JDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.JDataGridViewTextBoxColumn.ToolTipText = "j (m)"
        '
        'CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn
        '
        Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn.DataPropertyName = "Cumplir ángulo de protección"
        Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn.HeaderText = "Cumplir ángulo de protección"
        Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn.Name = "CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn"
        Me.CumplirÁnguloDeProtecciónDataGridViewCheckBoxColumn.ToolTipText = "Cumplir ángulo de protección"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Denominación"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn1.FillWeight = 150.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Denominación"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ángulo"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ángulo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Altura"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Altura"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Vano anterior"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn4.HeaderText = "Vano anterior"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Vano posterior"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn5.HeaderText = "Vano posterior"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 51
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Vano medio"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn6.HeaderText = "Vano medio"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "N"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Yellow
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn7.FillWeight = 90.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "N"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.ToolTipText = "N"
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn8.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn8.HeaderText = "A"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.ToolTipText = "a (m)"
        Me.DataGridViewTextBoxColumn8.Width = 30
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn9.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn9.HeaderText = "B"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.ToolTipText = "b (m)"
        Me.DataGridViewTextBoxColumn9.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn10.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn10.HeaderText = "C"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.ToolTipText = "c (m)"
        Me.DataGridViewTextBoxColumn10.Width = 31
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn11.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn11.HeaderText = "G"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.ToolTipText = "g (m)"
        Me.DataGridViewTextBoxColumn11.Width = 30
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn12.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn12.HeaderText = "H"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.ToolTipText = "h (m)"
        Me.DataGridViewTextBoxColumn12.Width = 30
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Denominación"
        Me.DataGridViewTextBoxColumn13.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "J"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.ToolTipText = "j (m)"
        Me.DataGridViewTextBoxColumn13.Width = 30
        '
        'BResetearCabezas
        '
        Me.BResetearCabezas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BResetearCabezas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BResetearCabezas.Location = New System.Drawing.Point(333, 16)
        Me.BResetearCabezas.Margin = New System.Windows.Forms.Padding(4)
        Me.BResetearCabezas.Name = "BResetearCabezas"
        Me.BResetearCabezas.Size = New System.Drawing.Size(156, 28)
        Me.BResetearCabezas.TabIndex = 5
        Me.BResetearCabezas.Text = "Resetear cabezas"
        Me.BResetearCabezas.UseVisualStyleBackColor = True
        '
        'FListadoApoyos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(927, 605)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(945, 650)
        Me.Name = "FListadoApoyos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Listado de apoyos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        CType(Me.PBImgApoyoPerfil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAnguloTipo.ResumeLayout(False)
        Me.GBAnguloMagnitud.ResumeLayout(False)
        Me.GBAltura.ResumeLayout(False)
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        CType(Me.TablaApoyosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablaApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVApoyos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
