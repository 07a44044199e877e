Partial Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarApoyo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DUDNivel = New System.Windows.Forms.DomainUpDown
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BIrSiguiente = New System.Windows.Forms.Button
        Me.BIrAnterior = New System.Windows.Forms.Button
        Me.BAceptar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button
        Me.ControlErrores = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.RTBComentario = New System.Windows.Forms.RichTextBox
        Me.LMensajeError = New System.Windows.Forms.Label
        Me.DGVPuntosCable = New System.Windows.Forms.DataGridView
        Me.Punto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cond_Anterior = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CondPosterior = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Alfa1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NPosterior = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContraPeso = New PosteWin_v4._0.NumericUpDownColumn
        Me.PBImgApoyoPlanta = New System.Windows.Forms.PictureBox
        Me.PBImgApoyoPerfil = New System.Windows.Forms.PictureBox
        Me.TBDistanciaEntreFases = New System.Windows.Forms.TextBox
        Me.LDistanciaEntreFases = New System.Windows.Forms.Label
        Me.CBFuncion = New System.Windows.Forms.ComboBox
        Me.CBCircuitoPredominante = New System.Windows.Forms.ComboBox
        Me.CBArmado = New System.Windows.Forms.ComboBox
        Me.CBSeguridad = New System.Windows.Forms.ComboBox
        Me.TBN = New System.Windows.Forms.TextBox
        Me.TBAngulo = New System.Windows.Forms.TextBox
        Me.TBAnguloDesvioCadena = New System.Windows.Forms.TextBox
        Me.TBDistOrigen = New System.Windows.Forms.TextBox
        Me.TBVanoPosterior = New System.Windows.Forms.TextBox
        Me.TBVanoAnterior = New System.Windows.Forms.TextBox
        Me.TBAlturaUtil = New System.Windows.Forms.TextBox
        Me.TBDenominacion = New System.Windows.Forms.TextBox
        Me.GBTerrenoPredominante = New System.Windows.Forms.GroupBox
        Me.TBSigmaTerreno = New System.Windows.Forms.TextBox
        Me.CBKTerreno = New System.Windows.Forms.ComboBox
        Me.LAlfaTerreno = New System.Windows.Forms.Label
        Me.LSigmaTerreno = New System.Windows.Forms.Label
        Me.LKTerreno = New System.Windows.Forms.Label
        Me.TBAlfaTerreno = New System.Windows.Forms.TextBox
        Me.LN = New System.Windows.Forms.Label
        Me.LAngulo = New System.Windows.Forms.Label
        Me.LArmado = New System.Windows.Forms.Label
        Me.LCircuitoPredominante = New System.Windows.Forms.Label
        Me.LSeguridad = New System.Windows.Forms.Label
        Me.LAnguloDesvioCadena = New System.Windows.Forms.Label
        Me.LDistOrigen = New System.Windows.Forms.Label
        Me.LVanoPosterior = New System.Windows.Forms.Label
        Me.LVanoAnterior = New System.Windows.Forms.Label
        Me.LAlturaUtil = New System.Windows.Forms.Label
        Me.LFuncion = New System.Windows.Forms.Label
        Me.LDenominacion = New System.Windows.Forms.Label
        Me.LB = New System.Windows.Forms.Label
        Me.TBB = New System.Windows.Forms.TextBox
        Me.TBH = New System.Windows.Forms.TextBox
        Me.TBC = New System.Windows.Forms.TextBox
        Me.TBG = New System.Windows.Forms.TextBox
        Me.LA = New System.Windows.Forms.Label
        Me.LC = New System.Windows.Forms.Label
        Me.LG = New System.Windows.Forms.Label
        Me.TBA = New System.Windows.Forms.TextBox
        Me.LH = New System.Windows.Forms.Label
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.PanelIZQ = New System.Windows.Forms.Panel
        Me.CBCumplirAngProteccion = New System.Windows.Forms.CheckBox
        Me.TBJ = New System.Windows.Forms.TextBox
        Me.LJ = New System.Windows.Forms.Label
        Me.BGuardarCabeza = New System.Windows.Forms.Button
        Me.BCargarCabeza = New System.Windows.Forms.Button
        Me.DGVCoordPuntosCables = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LSentido = New System.Windows.Forms.Label
        Me.CBSentido = New System.Windows.Forms.ComboBox
        Me.LComentario = New System.Windows.Forms.Label
        Me.PanelDER = New System.Windows.Forms.Panel
        Me.CBAlturaApoyoElegido = New System.Windows.Forms.ComboBox
        Me.BResetApoyoElegido = New System.Windows.Forms.Button
        Me.DGVAbaniqueoAutomatico = New System.Windows.Forms.DataGridView
        Me.Puntos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Abaniqueo = New PosteWin_v4._0.NumericUpDownColumn
        Me.CBAbaniqueoAutomatico = New System.Windows.Forms.CheckBox
        Me.LDistMinFases = New System.Windows.Forms.Label
        Me.TBDistMinFases = New System.Windows.Forms.TextBox
        Me.LDenomApoyoElegido = New System.Windows.Forms.Label
        Me.LFamiliaApoyoElegido = New System.Windows.Forms.Label
        Me.LAlturaApoyoElegido = New System.Windows.Forms.Label
        Me.LDenomArmadoApElegido = New System.Windows.Forms.Label
        Me.LTipoCrucetaApElegido = New System.Windows.Forms.Label
        Me.CBFamiliaApoyoElegido = New System.Windows.Forms.ComboBox
        Me.CBDenomApoyoElegido = New System.Windows.Forms.ComboBox
        Me.CBDenomArmadoApElegido = New System.Windows.Forms.ComboBox
        Me.TBTipoCrucetaApElegido = New System.Windows.Forms.TextBox
        Me.PanelDGV = New System.Windows.Forms.Panel
        Me.DGVPuntosCableEspeciales = New System.Windows.Forms.DataGridView
        Me.PuntoEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CondAnteriorEspecial = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CondPosteriorEspecial = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CondDerivacionEspecial = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.VanoAnteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VanoPosteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VanoDerivacionEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlfaAnteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlfaPosteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlfaDerivacionEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NAnteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NPosteriorEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NDerivacionEspecial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nivel = New PosteWin_v4._0.NumericUpDownColumn
        Me.CrucetaEspecial = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Navegador = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BEliminarPuntoCable = New System.Windows.Forms.ToolStripButton
        Me.BAgregarNuevoPuntoCable = New System.Windows.Forms.ToolStripButton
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
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumericUpDownColumn1 = New PosteWin_v4._0.NumericUpDownColumn
        Me.PanelBotones.SuspendLayout()
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPuntosCable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBImgApoyoPlanta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBImgApoyoPerfil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBTerrenoPredominante.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.PanelIZQ.SuspendLayout()
        CType(Me.DGVCoordPuntosCables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDER.SuspendLayout()
        CType(Me.DGVAbaniqueoAutomatico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDGV.SuspendLayout()
        CType(Me.DGVPuntosCableEspeciales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Navegador.SuspendLayout()
        Me.SuspendLayout()
        '
        'DUDNivel
        '
        Me.DUDNivel.Location = New System.Drawing.Point(378, 439)
        Me.DUDNivel.Margin = New System.Windows.Forms.Padding(2)
        Me.DUDNivel.Name = "DUDNivel"
        Me.DUDNivel.ReadOnly = True
        Me.DUDNivel.Size = New System.Drawing.Size(46, 20)
        Me.DUDNivel.TabIndex = 32
        Me.DUDNivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBotones.Controls.Add(Me.BIrSiguiente)
        Me.PanelBotones.Controls.Add(Me.BIrAnterior)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 671)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(756, 40)
        Me.PanelBotones.TabIndex = 3
        '
        'BIrSiguiente
        '
        Me.BIrSiguiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BIrSiguiente.BackColor = System.Drawing.SystemColors.Control
        Me.BIrSiguiente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BIrSiguiente.ImageIndex = 0
        Me.BIrSiguiente.Location = New System.Drawing.Point(88, 7)
        Me.BIrSiguiente.Name = "BIrSiguiente"
        Me.BIrSiguiente.Size = New System.Drawing.Size(75, 23)
        Me.BIrSiguiente.TabIndex = 3
        Me.BIrSiguiente.Text = "Siguiente"
        Me.BIrSiguiente.UseVisualStyleBackColor = False
        '
        'BIrAnterior
        '
        Me.BIrAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BIrAnterior.BackColor = System.Drawing.SystemColors.Control
        Me.BIrAnterior.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BIrAnterior.ImageIndex = 0
        Me.BIrAnterior.Location = New System.Drawing.Point(8, 7)
        Me.BIrAnterior.Name = "BIrAnterior"
        Me.BIrAnterior.Size = New System.Drawing.Size(75, 23)
        Me.BIrAnterior.TabIndex = 2
        Me.BIrAnterior.Text = "Anterior"
        Me.BIrAnterior.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(591, 7)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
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
        Me.BCancelar.Location = New System.Drawing.Point(671, 7)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'ControlErrores
        '
        Me.ControlErrores.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ControlErrores.ContainerControl = Me
        '
        'RTBComentario
        '
        Me.RTBComentario.Location = New System.Drawing.Point(224, 197)
        Me.RTBComentario.Margin = New System.Windows.Forms.Padding(2)
        Me.RTBComentario.Name = "RTBComentario"
        Me.RTBComentario.Size = New System.Drawing.Size(204, 67)
        Me.RTBComentario.TabIndex = 30
        Me.RTBComentario.Text = ""
        '
        'LMensajeError
        '
        Me.LMensajeError.AutoSize = True
        Me.LMensajeError.ForeColor = System.Drawing.Color.Red
        Me.LMensajeError.Location = New System.Drawing.Point(8, 442)
        Me.LMensajeError.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LMensajeError.Name = "LMensajeError"
        Me.LMensajeError.Size = New System.Drawing.Size(71, 13)
        Me.LMensajeError.TabIndex = 31
        Me.LMensajeError.Text = "Mensaje error"
        '
        'DGVPuntosCable
        '
        Me.DGVPuntosCable.AllowUserToAddRows = False
        Me.DGVPuntosCable.AllowUserToDeleteRows = False
        Me.DGVPuntosCable.AllowUserToResizeRows = False
        Me.DGVPuntosCable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPuntosCable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVPuntosCable.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPuntosCable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVPuntosCable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPuntosCable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Punto, Me.Cond_Anterior, Me.CondPosterior, Me.Alfa1, Me.NAnterior, Me.NPosterior, Me.ContraPeso})
        Me.DGVPuntosCable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVPuntosCable.Location = New System.Drawing.Point(8, 6)
        Me.DGVPuntosCable.Margin = New System.Windows.Forms.Padding(2)
        Me.DGVPuntosCable.MultiSelect = False
        Me.DGVPuntosCable.Name = "DGVPuntosCable"
        Me.DGVPuntosCable.RowHeadersWidth = 22
        Me.DGVPuntosCable.RowTemplate.Height = 24
        Me.DGVPuntosCable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPuntosCable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVPuntosCable.Size = New System.Drawing.Size(739, 165)
        Me.DGVPuntosCable.TabIndex = 2
        '
        'Punto
        '
        Me.Punto.HeaderText = "Punto"
        Me.Punto.Name = "Punto"
        Me.Punto.ReadOnly = True
        Me.Punto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cond_Anterior
        '
        Me.Cond_Anterior.HeaderText = "Cond. Anterior"
        Me.Cond_Anterior.Name = "Cond_Anterior"
        Me.Cond_Anterior.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CondPosterior
        '
        Me.CondPosterior.HeaderText = "Cond. Posterior"
        Me.CondPosterior.Name = "CondPosterior"
        Me.CondPosterior.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Alfa1
        '
        Me.Alfa1.HeaderText = "α ( Sex. )"
        Me.Alfa1.Name = "Alfa1"
        Me.Alfa1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAnterior
        '
        Me.NAnterior.HeaderText = "N Anterior"
        Me.NAnterior.Name = "NAnterior"
        Me.NAnterior.ReadOnly = True
        Me.NAnterior.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NPosterior
        '
        Me.NPosterior.HeaderText = "N Posterior"
        Me.NPosterior.Name = "NPosterior"
        Me.NPosterior.ReadOnly = True
        Me.NPosterior.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContraPeso
        '
        Me.ContraPeso.HeaderText = "ContraPeso"
        Me.ContraPeso.Name = "ContraPeso"
        '
        'PBImgApoyoPlanta
        '
        Me.PBImgApoyoPlanta.BackColor = System.Drawing.Color.Black
        Me.PBImgApoyoPlanta.Location = New System.Drawing.Point(10, 268)
        Me.PBImgApoyoPlanta.Margin = New System.Windows.Forms.Padding(2)
        Me.PBImgApoyoPlanta.Name = "PBImgApoyoPlanta"
        Me.PBImgApoyoPlanta.Size = New System.Drawing.Size(199, 166)
        Me.PBImgApoyoPlanta.TabIndex = 59
        Me.PBImgApoyoPlanta.TabStop = False
        '
        'PBImgApoyoPerfil
        '
        Me.PBImgApoyoPerfil.BackColor = System.Drawing.Color.Black
        Me.PBImgApoyoPerfil.Location = New System.Drawing.Point(225, 268)
        Me.PBImgApoyoPerfil.Margin = New System.Windows.Forms.Padding(2)
        Me.PBImgApoyoPerfil.Name = "PBImgApoyoPerfil"
        Me.PBImgApoyoPerfil.Size = New System.Drawing.Size(199, 166)
        Me.PBImgApoyoPerfil.TabIndex = 58
        Me.PBImgApoyoPerfil.TabStop = False
        '
        'TBDistanciaEntreFases
        '
        Me.TBDistanciaEntreFases.Enabled = False
        Me.TBDistanciaEntreFases.Location = New System.Drawing.Point(119, 81)
        Me.TBDistanciaEntreFases.Name = "TBDistanciaEntreFases"
        Me.TBDistanciaEntreFases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDistanciaEntreFases.Size = New System.Drawing.Size(91, 20)
        Me.TBDistanciaEntreFases.TabIndex = 7
        Me.TBDistanciaEntreFases.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistanciaEntreFases
        '
        Me.LDistanciaEntreFases.AutoSize = True
        Me.LDistanciaEntreFases.Location = New System.Drawing.Point(7, 84)
        Me.LDistanciaEntreFases.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDistanciaEntreFases.Name = "LDistanciaEntreFases"
        Me.LDistanciaEntreFases.Size = New System.Drawing.Size(106, 13)
        Me.LDistanciaEntreFases.TabIndex = 6
        Me.LDistanciaEntreFases.Text = "Distancia entre fases"
        '
        'CBFuncion
        '
        Me.CBFuncion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFuncion.FormattingEnabled = True
        Me.CBFuncion.Location = New System.Drawing.Point(271, 105)
        Me.CBFuncion.Name = "CBFuncion"
        Me.CBFuncion.Size = New System.Drawing.Size(156, 21)
        Me.CBFuncion.TabIndex = 24
        '
        'CBCircuitoPredominante
        '
        Me.CBCircuitoPredominante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCircuitoPredominante.Enabled = False
        Me.CBCircuitoPredominante.FormattingEnabled = True
        Me.CBCircuitoPredominante.Location = New System.Drawing.Point(119, 55)
        Me.CBCircuitoPredominante.Name = "CBCircuitoPredominante"
        Me.CBCircuitoPredominante.Size = New System.Drawing.Size(91, 21)
        Me.CBCircuitoPredominante.TabIndex = 5
        '
        'CBArmado
        '
        Me.CBArmado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBArmado.FormattingEnabled = True
        Me.CBArmado.Location = New System.Drawing.Point(270, 131)
        Me.CBArmado.Name = "CBArmado"
        Me.CBArmado.Size = New System.Drawing.Size(157, 21)
        Me.CBArmado.TabIndex = 26
        '
        'CBSeguridad
        '
        Me.CBSeguridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSeguridad.FormattingEnabled = True
        Me.CBSeguridad.Location = New System.Drawing.Point(119, 154)
        Me.CBSeguridad.Name = "CBSeguridad"
        Me.CBSeguridad.Size = New System.Drawing.Size(91, 21)
        Me.CBSeguridad.TabIndex = 11
        '
        'TBN
        '
        Me.TBN.Enabled = False
        Me.TBN.Location = New System.Drawing.Point(119, 105)
        Me.TBN.Name = "TBN"
        Me.TBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBN.Size = New System.Drawing.Size(91, 20)
        Me.TBN.TabIndex = 9
        Me.TBN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBAngulo
        '
        Me.TBAngulo.Enabled = False
        Me.TBAngulo.Location = New System.Drawing.Point(336, 55)
        Me.TBAngulo.Name = "TBAngulo"
        Me.TBAngulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAngulo.Size = New System.Drawing.Size(91, 20)
        Me.TBAngulo.TabIndex = 20
        Me.TBAngulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBAnguloDesvioCadena
        '
        Me.TBAnguloDesvioCadena.Enabled = False
        Me.TBAnguloDesvioCadena.Location = New System.Drawing.Point(336, 32)
        Me.TBAnguloDesvioCadena.Name = "TBAnguloDesvioCadena"
        Me.TBAnguloDesvioCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAnguloDesvioCadena.Size = New System.Drawing.Size(91, 20)
        Me.TBAnguloDesvioCadena.TabIndex = 18
        Me.TBAnguloDesvioCadena.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBDistOrigen
        '
        Me.TBDistOrigen.Enabled = False
        Me.TBDistOrigen.Location = New System.Drawing.Point(119, 31)
        Me.TBDistOrigen.Name = "TBDistOrigen"
        Me.TBDistOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDistOrigen.Size = New System.Drawing.Size(91, 20)
        Me.TBDistOrigen.TabIndex = 3
        Me.TBDistOrigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVanoPosterior
        '
        Me.TBVanoPosterior.Enabled = False
        Me.TBVanoPosterior.Location = New System.Drawing.Point(336, 7)
        Me.TBVanoPosterior.Name = "TBVanoPosterior"
        Me.TBVanoPosterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBVanoPosterior.Size = New System.Drawing.Size(91, 20)
        Me.TBVanoPosterior.TabIndex = 16
        Me.TBVanoPosterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVanoAnterior
        '
        Me.TBVanoAnterior.Enabled = False
        Me.TBVanoAnterior.Location = New System.Drawing.Point(336, 81)
        Me.TBVanoAnterior.Name = "TBVanoAnterior"
        Me.TBVanoAnterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBVanoAnterior.Size = New System.Drawing.Size(91, 20)
        Me.TBVanoAnterior.TabIndex = 22
        Me.TBVanoAnterior.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBAlturaUtil
        '
        Me.TBAlturaUtil.Location = New System.Drawing.Point(119, 129)
        Me.TBAlturaUtil.Name = "TBAlturaUtil"
        Me.TBAlturaUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAlturaUtil.Size = New System.Drawing.Size(91, 20)
        Me.TBAlturaUtil.TabIndex = 13
        Me.TBAlturaUtil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBDenominacion
        '
        Me.TBDenominacion.Location = New System.Drawing.Point(119, 7)
        Me.TBDenominacion.Name = "TBDenominacion"
        Me.TBDenominacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDenominacion.Size = New System.Drawing.Size(91, 20)
        Me.TBDenominacion.TabIndex = 1
        Me.TBDenominacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBTerrenoPredominante
        '
        Me.GBTerrenoPredominante.Controls.Add(Me.TBSigmaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.CBKTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LAlfaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LSigmaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LKTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.TBAlfaTerreno)
        Me.GBTerrenoPredominante.Location = New System.Drawing.Point(9, 176)
        Me.GBTerrenoPredominante.Name = "GBTerrenoPredominante"
        Me.GBTerrenoPredominante.Size = New System.Drawing.Size(200, 87)
        Me.GBTerrenoPredominante.TabIndex = 14
        Me.GBTerrenoPredominante.TabStop = False
        Me.GBTerrenoPredominante.Text = " Terreno"
        '
        'TBSigmaTerreno
        '
        Me.TBSigmaTerreno.Location = New System.Drawing.Point(110, 38)
        Me.TBSigmaTerreno.Name = "TBSigmaTerreno"
        Me.TBSigmaTerreno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBSigmaTerreno.Size = New System.Drawing.Size(83, 20)
        Me.TBSigmaTerreno.TabIndex = 3
        Me.TBSigmaTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBKTerreno
        '
        Me.CBKTerreno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBKTerreno.FormattingEnabled = True
        Me.CBKTerreno.Location = New System.Drawing.Point(110, 12)
        Me.CBKTerreno.Name = "CBKTerreno"
        Me.CBKTerreno.Size = New System.Drawing.Size(83, 21)
        Me.CBKTerreno.TabIndex = 1
        '
        'LAlfaTerreno
        '
        Me.LAlfaTerreno.AutoSize = True
        Me.LAlfaTerreno.Location = New System.Drawing.Point(15, 66)
        Me.LAlfaTerreno.Name = "LAlfaTerreno"
        Me.LAlfaTerreno.Size = New System.Drawing.Size(67, 13)
        Me.LAlfaTerreno.TabIndex = 4
        Me.LAlfaTerreno.Text = "α ( Kg / cm )"
        '
        'LSigmaTerreno
        '
        Me.LSigmaTerreno.AutoSize = True
        Me.LSigmaTerreno.Location = New System.Drawing.Point(15, 41)
        Me.LSigmaTerreno.Name = "LSigmaTerreno"
        Me.LSigmaTerreno.Size = New System.Drawing.Size(72, 13)
        Me.LSigmaTerreno.TabIndex = 2
        Me.LSigmaTerreno.Text = "σ ( kg / cm ² )"
        '
        'LKTerreno
        '
        Me.LKTerreno.AutoSize = True
        Me.LKTerreno.Location = New System.Drawing.Point(15, 15)
        Me.LKTerreno.Name = "LKTerreno"
        Me.LKTerreno.Size = New System.Drawing.Size(72, 13)
        Me.LKTerreno.TabIndex = 0
        Me.LKTerreno.Text = "K ( kg / cm ³ )"
        '
        'TBAlfaTerreno
        '
        Me.TBAlfaTerreno.Location = New System.Drawing.Point(110, 62)
        Me.TBAlfaTerreno.Name = "TBAlfaTerreno"
        Me.TBAlfaTerreno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAlfaTerreno.Size = New System.Drawing.Size(83, 20)
        Me.TBAlfaTerreno.TabIndex = 5
        Me.TBAlfaTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LN
        '
        Me.LN.AutoSize = True
        Me.LN.Location = New System.Drawing.Point(7, 107)
        Me.LN.Name = "LN"
        Me.LN.Size = New System.Drawing.Size(15, 13)
        Me.LN.TabIndex = 8
        Me.LN.Text = "N"
        '
        'LAngulo
        '
        Me.LAngulo.AutoSize = True
        Me.LAngulo.Location = New System.Drawing.Point(221, 58)
        Me.LAngulo.Name = "LAngulo"
        Me.LAngulo.Size = New System.Drawing.Size(40, 13)
        Me.LAngulo.TabIndex = 19
        Me.LAngulo.Text = "Ángulo"
        '
        'LArmado
        '
        Me.LArmado.AutoSize = True
        Me.LArmado.Location = New System.Drawing.Point(221, 133)
        Me.LArmado.Name = "LArmado"
        Me.LArmado.Size = New System.Drawing.Size(43, 13)
        Me.LArmado.TabIndex = 25
        Me.LArmado.Text = "Armado"
        '
        'LCircuitoPredominante
        '
        Me.LCircuitoPredominante.AutoSize = True
        Me.LCircuitoPredominante.Location = New System.Drawing.Point(7, 58)
        Me.LCircuitoPredominante.Name = "LCircuitoPredominante"
        Me.LCircuitoPredominante.Size = New System.Drawing.Size(109, 13)
        Me.LCircuitoPredominante.TabIndex = 4
        Me.LCircuitoPredominante.Text = "Circuito predominante"
        '
        'LSeguridad
        '
        Me.LSeguridad.AutoSize = True
        Me.LSeguridad.Location = New System.Drawing.Point(7, 156)
        Me.LSeguridad.Name = "LSeguridad"
        Me.LSeguridad.Size = New System.Drawing.Size(55, 13)
        Me.LSeguridad.TabIndex = 10
        Me.LSeguridad.Text = "Seguridad"
        '
        'LAnguloDesvioCadena
        '
        Me.LAnguloDesvioCadena.AutoSize = True
        Me.LAnguloDesvioCadena.Location = New System.Drawing.Point(220, 33)
        Me.LAnguloDesvioCadena.Name = "LAnguloDesvioCadena"
        Me.LAnguloDesvioCadena.Size = New System.Drawing.Size(104, 13)
        Me.LAnguloDesvioCadena.TabIndex = 17
        Me.LAnguloDesvioCadena.Text = "Áng. desvío cadena"
        '
        'LDistOrigen
        '
        Me.LDistOrigen.AutoSize = True
        Me.LDistOrigen.Location = New System.Drawing.Point(7, 33)
        Me.LDistOrigen.Name = "LDistOrigen"
        Me.LDistOrigen.Size = New System.Drawing.Size(111, 13)
        Me.LDistOrigen.TabIndex = 2
        Me.LDistOrigen.Text = "Distancia al origen (m)"
        '
        'LVanoPosterior
        '
        Me.LVanoPosterior.AutoSize = True
        Me.LVanoPosterior.Location = New System.Drawing.Point(220, 10)
        Me.LVanoPosterior.Name = "LVanoPosterior"
        Me.LVanoPosterior.Size = New System.Drawing.Size(92, 13)
        Me.LVanoPosterior.TabIndex = 15
        Me.LVanoPosterior.Text = "Vano posterior (m)"
        '
        'LVanoAnterior
        '
        Me.LVanoAnterior.AutoSize = True
        Me.LVanoAnterior.Location = New System.Drawing.Point(221, 84)
        Me.LVanoAnterior.Name = "LVanoAnterior"
        Me.LVanoAnterior.Size = New System.Drawing.Size(87, 13)
        Me.LVanoAnterior.TabIndex = 21
        Me.LVanoAnterior.Text = "Vano anterior (m)"
        '
        'LAlturaUtil
        '
        Me.LAlturaUtil.AutoSize = True
        Me.LAlturaUtil.Location = New System.Drawing.Point(7, 132)
        Me.LAlturaUtil.Name = "LAlturaUtil"
        Me.LAlturaUtil.Size = New System.Drawing.Size(67, 13)
        Me.LAlturaUtil.TabIndex = 12
        Me.LAlturaUtil.Text = "Altura útil (m)"
        '
        'LFuncion
        '
        Me.LFuncion.AutoSize = True
        Me.LFuncion.Location = New System.Drawing.Point(221, 107)
        Me.LFuncion.Name = "LFuncion"
        Me.LFuncion.Size = New System.Drawing.Size(45, 13)
        Me.LFuncion.TabIndex = 23
        Me.LFuncion.Text = "Función"
        '
        'LDenominacion
        '
        Me.LDenominacion.AutoSize = True
        Me.LDenominacion.Location = New System.Drawing.Point(7, 10)
        Me.LDenominacion.Name = "LDenominacion"
        Me.LDenominacion.Size = New System.Drawing.Size(75, 13)
        Me.LDenominacion.TabIndex = 0
        Me.LDenominacion.Text = "Denominación"
        '
        'LB
        '
        Me.LB.AutoSize = True
        Me.LB.Location = New System.Drawing.Point(2, 32)
        Me.LB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(30, 13)
        Me.LB.TabIndex = 2
        Me.LB.Text = "b (m)"
        '
        'TBB
        '
        Me.TBB.Location = New System.Drawing.Point(88, 31)
        Me.TBB.Margin = New System.Windows.Forms.Padding(2)
        Me.TBB.Name = "TBB"
        Me.TBB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBB.Size = New System.Drawing.Size(58, 20)
        Me.TBB.TabIndex = 3
        Me.TBB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBH
        '
        Me.TBH.Location = New System.Drawing.Point(88, 99)
        Me.TBH.Margin = New System.Windows.Forms.Padding(2)
        Me.TBH.Name = "TBH"
        Me.TBH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBH.Size = New System.Drawing.Size(58, 20)
        Me.TBH.TabIndex = 9
        Me.TBH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBC
        '
        Me.TBC.Location = New System.Drawing.Point(88, 54)
        Me.TBC.Margin = New System.Windows.Forms.Padding(2)
        Me.TBC.Name = "TBC"
        Me.TBC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBC.Size = New System.Drawing.Size(58, 20)
        Me.TBC.TabIndex = 5
        Me.TBC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBG
        '
        Me.TBG.Location = New System.Drawing.Point(88, 76)
        Me.TBG.Margin = New System.Windows.Forms.Padding(2)
        Me.TBG.Name = "TBG"
        Me.TBG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBG.Size = New System.Drawing.Size(58, 20)
        Me.TBG.TabIndex = 7
        Me.TBG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LA
        '
        Me.LA.AutoSize = True
        Me.LA.Location = New System.Drawing.Point(2, 10)
        Me.LA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LA.Name = "LA"
        Me.LA.Size = New System.Drawing.Size(33, 13)
        Me.LA.TabIndex = 0
        Me.LA.Text = "a (m )"
        '
        'LC
        '
        Me.LC.AutoSize = True
        Me.LC.Location = New System.Drawing.Point(2, 56)
        Me.LC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LC.Name = "LC"
        Me.LC.Size = New System.Drawing.Size(30, 13)
        Me.LC.TabIndex = 4
        Me.LC.Text = "c (m)"
        '
        'LG
        '
        Me.LG.AutoSize = True
        Me.LG.Location = New System.Drawing.Point(2, 79)
        Me.LG.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LG.Name = "LG"
        Me.LG.Size = New System.Drawing.Size(30, 13)
        Me.LG.TabIndex = 6
        Me.LG.Text = "g (m)"
        '
        'TBA
        '
        Me.TBA.Location = New System.Drawing.Point(88, 7)
        Me.TBA.Margin = New System.Windows.Forms.Padding(2)
        Me.TBA.Name = "TBA"
        Me.TBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBA.Size = New System.Drawing.Size(58, 20)
        Me.TBA.TabIndex = 1
        Me.TBA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LH
        '
        Me.LH.AutoSize = True
        Me.LH.Location = New System.Drawing.Point(2, 102)
        Me.LH.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LH.Name = "LH"
        Me.LH.Size = New System.Drawing.Size(30, 13)
        Me.LH.TabIndex = 8
        Me.LH.Text = "h (m)"
        '
        'PanelContenido
        '
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Controls.Add(Me.PanelDGV)
        Me.PanelContenido.Controls.Add(Me.PanelBotones)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(756, 711)
        Me.PanelContenido.TabIndex = 0
        '
        'PanelIZQ
        '
        Me.PanelIZQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelIZQ.Controls.Add(Me.CBCumplirAngProteccion)
        Me.PanelIZQ.Controls.Add(Me.TBJ)
        Me.PanelIZQ.Controls.Add(Me.LJ)
        Me.PanelIZQ.Controls.Add(Me.BGuardarCabeza)
        Me.PanelIZQ.Controls.Add(Me.BCargarCabeza)
        Me.PanelIZQ.Controls.Add(Me.DGVCoordPuntosCables)
        Me.PanelIZQ.Controls.Add(Me.GBTerrenoPredominante)
        Me.PanelIZQ.Controls.Add(Me.LFuncion)
        Me.PanelIZQ.Controls.Add(Me.LAlturaUtil)
        Me.PanelIZQ.Controls.Add(Me.LDenominacion)
        Me.PanelIZQ.Controls.Add(Me.LVanoAnterior)
        Me.PanelIZQ.Controls.Add(Me.LVanoPosterior)
        Me.PanelIZQ.Controls.Add(Me.LDistOrigen)
        Me.PanelIZQ.Controls.Add(Me.LAnguloDesvioCadena)
        Me.PanelIZQ.Controls.Add(Me.LSeguridad)
        Me.PanelIZQ.Controls.Add(Me.LCircuitoPredominante)
        Me.PanelIZQ.Controls.Add(Me.DUDNivel)
        Me.PanelIZQ.Controls.Add(Me.LSentido)
        Me.PanelIZQ.Controls.Add(Me.LArmado)
        Me.PanelIZQ.Controls.Add(Me.LN)
        Me.PanelIZQ.Controls.Add(Me.LAngulo)
        Me.PanelIZQ.Controls.Add(Me.TBDenominacion)
        Me.PanelIZQ.Controls.Add(Me.TBVanoAnterior)
        Me.PanelIZQ.Controls.Add(Me.TBAlturaUtil)
        Me.PanelIZQ.Controls.Add(Me.CBSeguridad)
        Me.PanelIZQ.Controls.Add(Me.TBDistOrigen)
        Me.PanelIZQ.Controls.Add(Me.TBVanoPosterior)
        Me.PanelIZQ.Controls.Add(Me.TBAnguloDesvioCadena)
        Me.PanelIZQ.Controls.Add(Me.TBAngulo)
        Me.PanelIZQ.Controls.Add(Me.TBN)
        Me.PanelIZQ.Controls.Add(Me.CBCircuitoPredominante)
        Me.PanelIZQ.Controls.Add(Me.CBSentido)
        Me.PanelIZQ.Controls.Add(Me.CBArmado)
        Me.PanelIZQ.Controls.Add(Me.PBImgApoyoPlanta)
        Me.PanelIZQ.Controls.Add(Me.LMensajeError)
        Me.PanelIZQ.Controls.Add(Me.CBFuncion)
        Me.PanelIZQ.Controls.Add(Me.LDistanciaEntreFases)
        Me.PanelIZQ.Controls.Add(Me.PBImgApoyoPerfil)
        Me.PanelIZQ.Controls.Add(Me.TBDistanciaEntreFases)
        Me.PanelIZQ.Controls.Add(Me.RTBComentario)
        Me.PanelIZQ.Controls.Add(Me.LComentario)
        Me.PanelIZQ.Location = New System.Drawing.Point(0, 0)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(600, 465)
        Me.PanelIZQ.TabIndex = 0
        '
        'CBCumplirAngProteccion
        '
        Me.CBCumplirAngProteccion.AutoSize = True
        Me.CBCumplirAngProteccion.Location = New System.Drawing.Point(9, 155)
        Me.CBCumplirAngProteccion.Margin = New System.Windows.Forms.Padding(2)
        Me.CBCumplirAngProteccion.Name = "CBCumplirAngProteccion"
        Me.CBCumplirAngProteccion.Size = New System.Drawing.Size(163, 17)
        Me.CBCumplirAngProteccion.TabIndex = 62
        Me.CBCumplirAngProteccion.Text = "Cumplir ángulo de protección"
        Me.CBCumplirAngProteccion.UseVisualStyleBackColor = True
        '
        'TBJ
        '
        Me.TBJ.Location = New System.Drawing.Point(260, 438)
        Me.TBJ.Margin = New System.Windows.Forms.Padding(2)
        Me.TBJ.Name = "TBJ"
        Me.TBJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBJ.Size = New System.Drawing.Size(58, 20)
        Me.TBJ.TabIndex = 25
        Me.TBJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LJ
        '
        Me.LJ.AutoSize = True
        Me.LJ.Location = New System.Drawing.Point(223, 440)
        Me.LJ.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LJ.Name = "LJ"
        Me.LJ.Size = New System.Drawing.Size(29, 13)
        Me.LJ.TabIndex = 25
        Me.LJ.Text = "j (m):"
        '
        'BGuardarCabeza
        '
        Me.BGuardarCabeza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGuardarCabeza.Location = New System.Drawing.Point(537, 436)
        Me.BGuardarCabeza.Margin = New System.Windows.Forms.Padding(2)
        Me.BGuardarCabeza.Name = "BGuardarCabeza"
        Me.BGuardarCabeza.Size = New System.Drawing.Size(56, 24)
        Me.BGuardarCabeza.TabIndex = 61
        Me.BGuardarCabeza.Text = "Guardar"
        Me.BGuardarCabeza.UseVisualStyleBackColor = True
        '
        'BCargarCabeza
        '
        Me.BCargarCabeza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCargarCabeza.Location = New System.Drawing.Point(476, 436)
        Me.BCargarCabeza.Margin = New System.Windows.Forms.Padding(2)
        Me.BCargarCabeza.Name = "BCargarCabeza"
        Me.BCargarCabeza.Size = New System.Drawing.Size(56, 24)
        Me.BCargarCabeza.TabIndex = 60
        Me.BCargarCabeza.Text = "Cargar"
        Me.BCargarCabeza.UseVisualStyleBackColor = True
        '
        'DGVCoordPuntosCables
        '
        Me.DGVCoordPuntosCables.AllowUserToAddRows = False
        Me.DGVCoordPuntosCables.AllowUserToDeleteRows = False
        Me.DGVCoordPuntosCables.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVCoordPuntosCables.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVCoordPuntosCables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVCoordPuntosCables.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCoordPuntosCables.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGVCoordPuntosCables.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVCoordPuntosCables.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVCoordPuntosCables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCoordPuntosCables.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.Column1, Me.Column2})
        Me.DGVCoordPuntosCables.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCoordPuntosCables.Location = New System.Drawing.Point(431, 6)
        Me.DGVCoordPuntosCables.Margin = New System.Windows.Forms.Padding(2)
        Me.DGVCoordPuntosCables.MultiSelect = False
        Me.DGVCoordPuntosCables.Name = "DGVCoordPuntosCables"
        Me.DGVCoordPuntosCables.RowHeadersVisible = False
        Me.DGVCoordPuntosCables.RowHeadersWidth = 22
        Me.DGVCoordPuntosCables.RowTemplate.Height = 24
        Me.DGVCoordPuntosCables.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVCoordPuntosCables.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVCoordPuntosCables.Size = New System.Drawing.Size(162, 428)
        Me.DGVCoordPuntosCables.TabIndex = 33
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.FillWeight = 75.0!
        Me.DataGridViewTextBoxColumn15.HeaderText = "Punto Cable"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        Me.Column1.HeaderText = "X (m)"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.HeaderText = "Y (m)"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LSentido
        '
        Me.LSentido.AutoSize = True
        Me.LSentido.Location = New System.Drawing.Point(221, 156)
        Me.LSentido.Name = "LSentido"
        Me.LSentido.Size = New System.Drawing.Size(43, 13)
        Me.LSentido.TabIndex = 27
        Me.LSentido.Text = "Sentido"
        Me.LSentido.Visible = False
        '
        'CBSentido
        '
        Me.CBSentido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSentido.FormattingEnabled = True
        Me.CBSentido.Items.AddRange(New Object() {"Izquierda", "Derecha"})
        Me.CBSentido.Location = New System.Drawing.Point(336, 156)
        Me.CBSentido.Name = "CBSentido"
        Me.CBSentido.Size = New System.Drawing.Size(91, 21)
        Me.CBSentido.TabIndex = 28
        Me.CBSentido.Visible = False
        '
        'LComentario
        '
        Me.LComentario.AutoSize = True
        Me.LComentario.Location = New System.Drawing.Point(220, 176)
        Me.LComentario.Name = "LComentario"
        Me.LComentario.Size = New System.Drawing.Size(63, 13)
        Me.LComentario.TabIndex = 29
        Me.LComentario.Text = "Comentario "
        '
        'PanelDER
        '
        Me.PanelDER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDER.Controls.Add(Me.CBAlturaApoyoElegido)
        Me.PanelDER.Controls.Add(Me.BResetApoyoElegido)
        Me.PanelDER.Controls.Add(Me.DGVAbaniqueoAutomatico)
        Me.PanelDER.Controls.Add(Me.CBAbaniqueoAutomatico)
        Me.PanelDER.Controls.Add(Me.LH)
        Me.PanelDER.Controls.Add(Me.TBA)
        Me.PanelDER.Controls.Add(Me.LG)
        Me.PanelDER.Controls.Add(Me.LC)
        Me.PanelDER.Controls.Add(Me.LA)
        Me.PanelDER.Controls.Add(Me.TBG)
        Me.PanelDER.Controls.Add(Me.TBC)
        Me.PanelDER.Controls.Add(Me.TBH)
        Me.PanelDER.Controls.Add(Me.TBB)
        Me.PanelDER.Controls.Add(Me.LB)
        Me.PanelDER.Controls.Add(Me.LDistMinFases)
        Me.PanelDER.Controls.Add(Me.TBDistMinFases)
        Me.PanelDER.Controls.Add(Me.LDenomApoyoElegido)
        Me.PanelDER.Controls.Add(Me.LFamiliaApoyoElegido)
        Me.PanelDER.Controls.Add(Me.LAlturaApoyoElegido)
        Me.PanelDER.Controls.Add(Me.LDenomArmadoApElegido)
        Me.PanelDER.Controls.Add(Me.LTipoCrucetaApElegido)
        Me.PanelDER.Controls.Add(Me.CBFamiliaApoyoElegido)
        Me.PanelDER.Controls.Add(Me.CBDenomApoyoElegido)
        Me.PanelDER.Controls.Add(Me.CBDenomArmadoApElegido)
        Me.PanelDER.Controls.Add(Me.TBTipoCrucetaApElegido)
        Me.PanelDER.Location = New System.Drawing.Point(603, 0)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(155, 465)
        Me.PanelDER.TabIndex = 1
        '
        'CBAlturaApoyoElegido
        '
        Me.CBAlturaApoyoElegido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBAlturaApoyoElegido.FormattingEnabled = True
        Me.CBAlturaApoyoElegido.Location = New System.Drawing.Point(70, 288)
        Me.CBAlturaApoyoElegido.Name = "CBAlturaApoyoElegido"
        Me.CBAlturaApoyoElegido.Size = New System.Drawing.Size(77, 21)
        Me.CBAlturaApoyoElegido.TabIndex = 25
        '
        'BResetApoyoElegido
        '
        Me.BResetApoyoElegido.Location = New System.Drawing.Point(88, 159)
        Me.BResetApoyoElegido.Margin = New System.Windows.Forms.Padding(2)
        Me.BResetApoyoElegido.Name = "BResetApoyoElegido"
        Me.BResetApoyoElegido.Size = New System.Drawing.Size(56, 19)
        Me.BResetApoyoElegido.TabIndex = 24
        Me.BResetApoyoElegido.Text = "Reset"
        Me.BResetApoyoElegido.UseVisualStyleBackColor = True
        '
        'DGVAbaniqueoAutomatico
        '
        Me.DGVAbaniqueoAutomatico.AllowUserToAddRows = False
        Me.DGVAbaniqueoAutomatico.AllowUserToDeleteRows = False
        Me.DGVAbaniqueoAutomatico.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVAbaniqueoAutomatico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVAbaniqueoAutomatico.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVAbaniqueoAutomatico.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGVAbaniqueoAutomatico.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVAbaniqueoAutomatico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVAbaniqueoAutomatico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAbaniqueoAutomatico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Puntos, Me.Abaniqueo})
        Me.DGVAbaniqueoAutomatico.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVAbaniqueoAutomatico.Location = New System.Drawing.Point(5, 367)
        Me.DGVAbaniqueoAutomatico.Margin = New System.Windows.Forms.Padding(2)
        Me.DGVAbaniqueoAutomatico.MultiSelect = False
        Me.DGVAbaniqueoAutomatico.Name = "DGVAbaniqueoAutomatico"
        Me.DGVAbaniqueoAutomatico.RowHeadersVisible = False
        Me.DGVAbaniqueoAutomatico.RowTemplate.Height = 24
        Me.DGVAbaniqueoAutomatico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVAbaniqueoAutomatico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVAbaniqueoAutomatico.Size = New System.Drawing.Size(140, 88)
        Me.DGVAbaniqueoAutomatico.TabIndex = 23
        '
        'Puntos
        '
        Me.Puntos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Puntos.FillWeight = 75.0!
        Me.Puntos.HeaderText = "Puntos"
        Me.Puntos.Name = "Puntos"
        Me.Puntos.ReadOnly = True
        Me.Puntos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Abaniqueo
        '
        Me.Abaniqueo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Abaniqueo.HeaderText = "Abaniqueo"
        Me.Abaniqueo.Name = "Abaniqueo"
        Me.Abaniqueo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CBAbaniqueoAutomatico
        '
        Me.CBAbaniqueoAutomatico.AutoSize = True
        Me.CBAbaniqueoAutomatico.Location = New System.Drawing.Point(5, 346)
        Me.CBAbaniqueoAutomatico.Margin = New System.Windows.Forms.Padding(2)
        Me.CBAbaniqueoAutomatico.Name = "CBAbaniqueoAutomatico"
        Me.CBAbaniqueoAutomatico.Size = New System.Drawing.Size(151, 17)
        Me.CBAbaniqueoAutomatico.TabIndex = 22
        Me.CBAbaniqueoAutomatico.Text = "Pos. automático de cables"
        Me.CBAbaniqueoAutomatico.UseVisualStyleBackColor = True
        '
        'LDistMinFases
        '
        Me.LDistMinFases.AutoSize = True
        Me.LDistMinFases.Location = New System.Drawing.Point(3, 119)
        Me.LDistMinFases.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDistMinFases.Name = "LDistMinFases"
        Me.LDistMinFases.Size = New System.Drawing.Size(120, 13)
        Me.LDistMinFases.TabIndex = 10
        Me.LDistMinFases.Text = "Dist. mínima entre fases"
        '
        'TBDistMinFases
        '
        Me.TBDistMinFases.Location = New System.Drawing.Point(88, 136)
        Me.TBDistMinFases.Margin = New System.Windows.Forms.Padding(2)
        Me.TBDistMinFases.Name = "TBDistMinFases"
        Me.TBDistMinFases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDistMinFases.Size = New System.Drawing.Size(58, 20)
        Me.TBDistMinFases.TabIndex = 11
        Me.TBDistMinFases.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDenomApoyoElegido
        '
        Me.LDenomApoyoElegido.AutoSize = True
        Me.LDenomApoyoElegido.Location = New System.Drawing.Point(3, 204)
        Me.LDenomApoyoElegido.Name = "LDenomApoyoElegido"
        Me.LDenomApoyoElegido.Size = New System.Drawing.Size(75, 13)
        Me.LDenomApoyoElegido.TabIndex = 14
        Me.LDenomApoyoElegido.Text = "Denominación"
        '
        'LFamiliaApoyoElegido
        '
        Me.LFamiliaApoyoElegido.AutoSize = True
        Me.LFamiliaApoyoElegido.Location = New System.Drawing.Point(2, 164)
        Me.LFamiliaApoyoElegido.Name = "LFamiliaApoyoElegido"
        Me.LFamiliaApoyoElegido.Size = New System.Drawing.Size(39, 13)
        Me.LFamiliaApoyoElegido.TabIndex = 12
        Me.LFamiliaApoyoElegido.Text = "Familia"
        '
        'LAlturaApoyoElegido
        '
        Me.LAlturaApoyoElegido.AutoSize = True
        Me.LAlturaApoyoElegido.Location = New System.Drawing.Point(3, 291)
        Me.LAlturaApoyoElegido.Name = "LAlturaApoyoElegido"
        Me.LAlturaApoyoElegido.Size = New System.Drawing.Size(34, 13)
        Me.LAlturaApoyoElegido.TabIndex = 17
        Me.LAlturaApoyoElegido.Text = "Altura"
        '
        'LDenomArmadoApElegido
        '
        Me.LDenomArmadoApElegido.AutoSize = True
        Me.LDenomArmadoApElegido.Location = New System.Drawing.Point(3, 247)
        Me.LDenomArmadoApElegido.Name = "LDenomArmadoApElegido"
        Me.LDenomArmadoApElegido.Size = New System.Drawing.Size(113, 13)
        Me.LDenomArmadoApElegido.TabIndex = 18
        Me.LDenomArmadoApElegido.Text = "Denominación armado"
        '
        'LTipoCrucetaApElegido
        '
        Me.LTipoCrucetaApElegido.AutoSize = True
        Me.LTipoCrucetaApElegido.Location = New System.Drawing.Point(2, 306)
        Me.LTipoCrucetaApElegido.Name = "LTipoCrucetaApElegido"
        Me.LTipoCrucetaApElegido.Size = New System.Drawing.Size(67, 13)
        Me.LTipoCrucetaApElegido.TabIndex = 20
        Me.LTipoCrucetaApElegido.Text = "Tipo cruceta"
        '
        'CBFamiliaApoyoElegido
        '
        Me.CBFamiliaApoyoElegido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFamiliaApoyoElegido.FormattingEnabled = True
        Me.CBFamiliaApoyoElegido.Location = New System.Drawing.Point(4, 181)
        Me.CBFamiliaApoyoElegido.Name = "CBFamiliaApoyoElegido"
        Me.CBFamiliaApoyoElegido.Size = New System.Drawing.Size(141, 21)
        Me.CBFamiliaApoyoElegido.Sorted = True
        Me.CBFamiliaApoyoElegido.TabIndex = 13
        '
        'CBDenomApoyoElegido
        '
        Me.CBDenomApoyoElegido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBDenomApoyoElegido.FormattingEnabled = True
        Me.CBDenomApoyoElegido.Location = New System.Drawing.Point(5, 221)
        Me.CBDenomApoyoElegido.Name = "CBDenomApoyoElegido"
        Me.CBDenomApoyoElegido.Size = New System.Drawing.Size(140, 21)
        Me.CBDenomApoyoElegido.TabIndex = 15
        '
        'CBDenomArmadoApElegido
        '
        Me.CBDenomArmadoApElegido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBDenomArmadoApElegido.FormattingEnabled = True
        Me.CBDenomArmadoApElegido.Location = New System.Drawing.Point(5, 264)
        Me.CBDenomArmadoApElegido.Name = "CBDenomArmadoApElegido"
        Me.CBDenomArmadoApElegido.Size = New System.Drawing.Size(141, 21)
        Me.CBDenomArmadoApElegido.TabIndex = 19
        '
        'TBTipoCrucetaApElegido
        '
        Me.TBTipoCrucetaApElegido.Location = New System.Drawing.Point(4, 323)
        Me.TBTipoCrucetaApElegido.Margin = New System.Windows.Forms.Padding(2)
        Me.TBTipoCrucetaApElegido.Name = "TBTipoCrucetaApElegido"
        Me.TBTipoCrucetaApElegido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBTipoCrucetaApElegido.Size = New System.Drawing.Size(141, 20)
        Me.TBTipoCrucetaApElegido.TabIndex = 21
        Me.TBTipoCrucetaApElegido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelDGV
        '
        Me.PanelDGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDGV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDGV.Controls.Add(Me.DGVPuntosCableEspeciales)
        Me.PanelDGV.Controls.Add(Me.DGVPuntosCable)
        Me.PanelDGV.Controls.Add(Me.Navegador)
        Me.PanelDGV.Location = New System.Drawing.Point(0, 470)
        Me.PanelDGV.Name = "PanelDGV"
        Me.PanelDGV.Size = New System.Drawing.Size(758, 198)
        Me.PanelDGV.TabIndex = 2
        '
        'DGVPuntosCableEspeciales
        '
        Me.DGVPuntosCableEspeciales.AllowUserToAddRows = False
        Me.DGVPuntosCableEspeciales.AllowUserToDeleteRows = False
        Me.DGVPuntosCableEspeciales.AllowUserToResizeRows = False
        Me.DGVPuntosCableEspeciales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPuntosCableEspeciales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVPuntosCableEspeciales.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGVPuntosCableEspeciales.BackgroundColor = System.Drawing.Color.White
        Me.DGVPuntosCableEspeciales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPuntosCableEspeciales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVPuntosCableEspeciales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPuntosCableEspeciales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PuntoEspecial, Me.CondAnteriorEspecial, Me.CondPosteriorEspecial, Me.CondDerivacionEspecial, Me.VanoAnteriorEspecial, Me.VanoPosteriorEspecial, Me.VanoDerivacionEspecial, Me.AlfaAnteriorEspecial, Me.AlfaPosteriorEspecial, Me.AlfaDerivacionEspecial, Me.NAnteriorEspecial, Me.NPosteriorEspecial, Me.NDerivacionEspecial, Me.Nivel, Me.CrucetaEspecial})
        Me.DGVPuntosCableEspeciales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVPuntosCableEspeciales.Location = New System.Drawing.Point(7, 6)
        Me.DGVPuntosCableEspeciales.Margin = New System.Windows.Forms.Padding(2)
        Me.DGVPuntosCableEspeciales.MultiSelect = False
        Me.DGVPuntosCableEspeciales.Name = "DGVPuntosCableEspeciales"
        Me.DGVPuntosCableEspeciales.RowHeadersVisible = False
        Me.DGVPuntosCableEspeciales.RowHeadersWidth = 22
        Me.DGVPuntosCableEspeciales.RowTemplate.Height = 24
        Me.DGVPuntosCableEspeciales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPuntosCableEspeciales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVPuntosCableEspeciales.Size = New System.Drawing.Size(740, 166)
        Me.DGVPuntosCableEspeciales.TabIndex = 0
        '
        'PuntoEspecial
        '
        Me.PuntoEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PuntoEspecial.FillWeight = 85.0!
        Me.PuntoEspecial.HeaderText = "Punto"
        Me.PuntoEspecial.MinimumWidth = 20
        Me.PuntoEspecial.Name = "PuntoEspecial"
        Me.PuntoEspecial.ReadOnly = True
        Me.PuntoEspecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PuntoEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CondAnteriorEspecial
        '
        Me.CondAnteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CondAnteriorEspecial.DefaultCellStyle = DataGridViewCellStyle4
        Me.CondAnteriorEspecial.FillWeight = 220.0!
        Me.CondAnteriorEspecial.HeaderText = "Cond. Anterior"
        Me.CondAnteriorEspecial.Name = "CondAnteriorEspecial"
        Me.CondAnteriorEspecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CondPosteriorEspecial
        '
        Me.CondPosteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CondPosteriorEspecial.DefaultCellStyle = DataGridViewCellStyle5
        Me.CondPosteriorEspecial.FillWeight = 220.0!
        Me.CondPosteriorEspecial.HeaderText = "Cond. Posterior"
        Me.CondPosteriorEspecial.Name = "CondPosteriorEspecial"
        Me.CondPosteriorEspecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CondDerivacionEspecial
        '
        Me.CondDerivacionEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CondDerivacionEspecial.DefaultCellStyle = DataGridViewCellStyle6
        Me.CondDerivacionEspecial.FillWeight = 220.0!
        Me.CondDerivacionEspecial.HeaderText = "Cond. Derivación"
        Me.CondDerivacionEspecial.Name = "CondDerivacionEspecial"
        Me.CondDerivacionEspecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'VanoAnteriorEspecial
        '
        Me.VanoAnteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.VanoAnteriorEspecial.DefaultCellStyle = DataGridViewCellStyle13
        Me.VanoAnteriorEspecial.HeaderText = "Vano Ant. (m)"
        Me.VanoAnteriorEspecial.Name = "VanoAnteriorEspecial"
        Me.VanoAnteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VanoPosteriorEspecial
        '
        Me.VanoPosteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.VanoPosteriorEspecial.DefaultCellStyle = DataGridViewCellStyle14
        Me.VanoPosteriorEspecial.HeaderText = "Vano Post.(m)"
        Me.VanoPosteriorEspecial.Name = "VanoPosteriorEspecial"
        Me.VanoPosteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VanoDerivacionEspecial
        '
        Me.VanoDerivacionEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.VanoDerivacionEspecial.DefaultCellStyle = DataGridViewCellStyle9
        Me.VanoDerivacionEspecial.HeaderText = "Vano Der.(m)"
        Me.VanoDerivacionEspecial.Name = "VanoDerivacionEspecial"
        Me.VanoDerivacionEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlfaAnteriorEspecial
        '
        Me.AlfaAnteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.AlfaAnteriorEspecial.DefaultCellStyle = DataGridViewCellStyle10
        Me.AlfaAnteriorEspecial.FillWeight = 90.0!
        Me.AlfaAnteriorEspecial.HeaderText = "α Ant. (Desv.)"
        Me.AlfaAnteriorEspecial.Name = "AlfaAnteriorEspecial"
        Me.AlfaAnteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlfaPosteriorEspecial
        '
        Me.AlfaPosteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AlfaPosteriorEspecial.DefaultCellStyle = DataGridViewCellStyle11
        Me.AlfaPosteriorEspecial.FillWeight = 90.0!
        Me.AlfaPosteriorEspecial.HeaderText = "α Post. (Desv.)"
        Me.AlfaPosteriorEspecial.Name = "AlfaPosteriorEspecial"
        Me.AlfaPosteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlfaDerivacionEspecial
        '
        Me.AlfaDerivacionEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AlfaDerivacionEspecial.DefaultCellStyle = DataGridViewCellStyle15
        Me.AlfaDerivacionEspecial.HeaderText = "α Der. (Desv.)"
        Me.AlfaDerivacionEspecial.Name = "AlfaDerivacionEspecial"
        Me.AlfaDerivacionEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAnteriorEspecial
        '
        Me.NAnteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NAnteriorEspecial.DefaultCellStyle = DataGridViewCellStyle16
        Me.NAnteriorEspecial.HeaderText = "Desnivel Ant.(m)"
        Me.NAnteriorEspecial.Name = "NAnteriorEspecial"
        Me.NAnteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NPosteriorEspecial
        '
        Me.NPosteriorEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NPosteriorEspecial.DefaultCellStyle = DataGridViewCellStyle17
        Me.NPosteriorEspecial.HeaderText = "Desnivel Post.(m)"
        Me.NPosteriorEspecial.Name = "NPosteriorEspecial"
        Me.NPosteriorEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NDerivacionEspecial
        '
        Me.NDerivacionEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NDerivacionEspecial.DefaultCellStyle = DataGridViewCellStyle18
        Me.NDerivacionEspecial.FillWeight = 85.0!
        Me.NDerivacionEspecial.HeaderText = "Desnivel Der.(m)"
        Me.NDerivacionEspecial.Name = "NDerivacionEspecial"
        Me.NDerivacionEspecial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Nivel
        '
        Me.Nivel.HeaderText = "Nivel"
        Me.Nivel.Name = "Nivel"
        Me.Nivel.ReadOnly = True
        Me.Nivel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CrucetaEspecial
        '
        Me.CrucetaEspecial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CrucetaEspecial.FillWeight = 150.0!
        Me.CrucetaEspecial.HeaderText = "Cruceta"
        Me.CrucetaEspecial.Name = "CrucetaEspecial"
        Me.CrucetaEspecial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Navegador
        '
        Me.Navegador.AddNewItem = Nothing
        Me.Navegador.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Navegador.CountItem = Nothing
        Me.Navegador.DeleteItem = Me.BEliminarPuntoCable
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.None
        Me.Navegador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navegador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BAgregarNuevoPuntoCable, Me.BEliminarPuntoCable})
        Me.Navegador.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Navegador.Location = New System.Drawing.Point(700, 169)
        Me.Navegador.Margin = New System.Windows.Forms.Padding(3)
        Me.Navegador.MoveFirstItem = Nothing
        Me.Navegador.MoveLastItem = Nothing
        Me.Navegador.MoveNextItem = Nothing
        Me.Navegador.MovePreviousItem = Nothing
        Me.Navegador.Name = "Navegador"
        Me.Navegador.Padding = New System.Windows.Forms.Padding(0)
        Me.Navegador.PositionItem = Nothing
        Me.Navegador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Navegador.Size = New System.Drawing.Size(48, 25)
        Me.Navegador.TabIndex = 1
        '
        'BEliminarPuntoCable
        '
        Me.BEliminarPuntoCable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarPuntoCable.Image = CType(resources.GetObject("BEliminarPuntoCable.Image"), System.Drawing.Image)
        Me.BEliminarPuntoCable.Name = "BEliminarPuntoCable"
        Me.BEliminarPuntoCable.RightToLeftAutoMirrorImage = True
        Me.BEliminarPuntoCable.Size = New System.Drawing.Size(23, 22)
        Me.BEliminarPuntoCable.Text = "Eliminar cable"
        '
        'BAgregarNuevoPuntoCable
        '
        Me.BAgregarNuevoPuntoCable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAgregarNuevoPuntoCable.Image = CType(resources.GetObject("BAgregarNuevoPuntoCable.Image"), System.Drawing.Image)
        Me.BAgregarNuevoPuntoCable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAgregarNuevoPuntoCable.Name = "BAgregarNuevoPuntoCable"
        Me.BAgregarNuevoPuntoCable.Size = New System.Drawing.Size(23, 22)
        Me.BAgregarNuevoPuntoCable.Text = "Agregar nuevo cable"
        Me.BAgregarNuevoPuntoCable.ToolTipText = "Agregar nuevo cruzamiento"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Punto"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 84
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "α2 ( Sex. )"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 84
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "α1 ( Sex. )"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 84
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "N Anterior"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 83
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "N Posterior"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 84
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "N Anterior"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 64
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "N Posterior"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 65
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "N Derivación"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 64
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Nivel"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 65
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Cruceta"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 65
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Punto"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 110
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "α ( Sex. )"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 111
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "N Anterior"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 111
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "N Posterior"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 110
        '
        'NumericUpDownColumn1
        '
        Me.NumericUpDownColumn1.HeaderText = "ContraPeso"
        Me.NumericUpDownColumn1.Name = "NumericUpDownColumn1"
        Me.NumericUpDownColumn1.Width = 111
        '
        'FEditarApoyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(756, 711)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(772, 737)
        Me.Name = "FEditarApoyo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Propiedades del apoyo"
        Me.PanelBotones.ResumeLayout(False)
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPuntosCable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBImgApoyoPlanta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBImgApoyoPerfil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBTerrenoPredominante.ResumeLayout(False)
        Me.GBTerrenoPredominante.PerformLayout()
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        CType(Me.DGVCoordPuntosCables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        CType(Me.DGVAbaniqueoAutomatico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDGV.ResumeLayout(False)
        Me.PanelDGV.PerformLayout()
        CType(Me.DGVPuntosCableEspeciales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Navegador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Navegador.ResumeLayout(False)
        Me.Navegador.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
