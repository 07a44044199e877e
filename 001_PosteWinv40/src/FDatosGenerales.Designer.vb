<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDatosGenerales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDatosGenerales))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBDistMinFases = New System.Windows.Forms.TextBox()
        Me.LDistMinEntreFases = New System.Windows.Forms.Label()
        Me.LDistMinApoyosExcep = New System.Windows.Forms.Label()
        Me.TBDistMinApoyos = New System.Windows.Forms.TextBox()
        Me.LDistMinApoyos = New System.Windows.Forms.Label()
        Me.GBTerrenoPredominante = New System.Windows.Forms.GroupBox()
        Me.TBAlfaTerreno = New System.Windows.Forms.TextBox()
        Me.TBSigmaTerreno = New System.Windows.Forms.TextBox()
        Me.CBKTerreno = New System.Windows.Forms.ComboBox()
        Me.LAlfaTerreno = New System.Windows.Forms.Label()
        Me.LSigmaTerreno = New System.Windows.Forms.Label()
        Me.LKTerreno = New System.Windows.Forms.Label()
        Me.GBArmados = New System.Windows.Forms.GroupBox()
        Me.NUDNumFases = New System.Windows.Forms.NumericUpDown()
        Me.LNumFases = New System.Windows.Forms.Label()
        Me.NUDNumPredCablesTierra = New System.Windows.Forms.DomainUpDown()
        Me.NUDNumConductoresFase = New System.Windows.Forms.DomainUpDown()
        Me.CBSentido = New System.Windows.Forms.ComboBox()
        Me.CBCrucetaPredominante = New System.Windows.Forms.ComboBox()
        Me.CBCircuitoPredominante = New System.Windows.Forms.ComboBox()
        Me.LSentido = New System.Windows.Forms.Label()
        Me.LPredCablesTierra = New System.Windows.Forms.Label()
        Me.LNumConductoresFase = New System.Windows.Forms.Label()
        Me.LCrucetaPredominante = New System.Windows.Forms.Label()
        Me.LCircuitoPredominante = New System.Windows.Forms.Label()
        Me.GBTensiones = New System.Windows.Forms.GroupBox()
        Me.CBEsLineaCategoriaEspecial = New System.Windows.Forms.CheckBox()
        Me.TBTensionMasElevada = New System.Windows.Forms.TextBox()
        Me.CBTensionNominal = New System.Windows.Forms.ComboBox()
        Me.LTensionMasElevada = New System.Windows.Forms.Label()
        Me.LTensionNominal = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ControlErrores = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.PanelContenido.SuspendLayout()
        Me.GBTerrenoPredominante.SuspendLayout()
        Me.GBArmados.SuspendLayout()
        CType(Me.NUDNumFases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBTensiones.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBDistMinFases)
        Me.PanelContenido.Controls.Add(Me.LDistMinEntreFases)
        Me.PanelContenido.Controls.Add(Me.LDistMinApoyosExcep)
        Me.PanelContenido.Controls.Add(Me.TBDistMinApoyos)
        Me.PanelContenido.Controls.Add(Me.LDistMinApoyos)
        Me.PanelContenido.Controls.Add(Me.GBTerrenoPredominante)
        Me.PanelContenido.Controls.Add(Me.GBArmados)
        Me.PanelContenido.Controls.Add(Me.GBTensiones)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(357, 440)
        Me.PanelContenido.TabIndex = 0
        '
        'TBDistMinFases
        '
        Me.TBDistMinFases.Location = New System.Drawing.Point(202, 371)
        Me.TBDistMinFases.Name = "TBDistMinFases"
        Me.TBDistMinFases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDistMinFases.Size = New System.Drawing.Size(122, 20)
        Me.TBDistMinFases.TabIndex = 4
        Me.TBDistMinFases.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistMinEntreFases
        '
        Me.LDistMinEntreFases.AutoSize = True
        Me.LDistMinEntreFases.Location = New System.Drawing.Point(25, 373)
        Me.LDistMinEntreFases.Name = "LDistMinEntreFases"
        Me.LDistMinEntreFases.Size = New System.Drawing.Size(143, 13)
        Me.LDistMinEntreFases.TabIndex = 3
        Me.LDistMinEntreFases.Text = "Distancia mínima entre fases"
        '
        'LDistMinApoyosExcep
        '
        Me.LDistMinApoyosExcep.AutoSize = True
        Me.LDistMinApoyosExcep.Location = New System.Drawing.Point(16, 411)
        Me.LDistMinApoyosExcep.Name = "LDistMinApoyosExcep"
        Me.LDistMinApoyosExcep.Size = New System.Drawing.Size(169, 13)
        Me.LDistMinApoyosExcep.TabIndex = 7
        Me.LDistMinApoyosExcep.Text = "(Excepto inicial, final y de ángulos)"
        '
        'TBDistMinApoyos
        '
        Me.TBDistMinApoyos.Location = New System.Drawing.Point(202, 395)
        Me.TBDistMinApoyos.Name = "TBDistMinApoyos"
        Me.TBDistMinApoyos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDistMinApoyos.Size = New System.Drawing.Size(122, 20)
        Me.TBDistMinApoyos.TabIndex = 6
        Me.TBDistMinApoyos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistMinApoyos
        '
        Me.LDistMinApoyos.AutoSize = True
        Me.LDistMinApoyos.Location = New System.Drawing.Point(25, 397)
        Me.LDistMinApoyos.Name = "LDistMinApoyos"
        Me.LDistMinApoyos.Size = New System.Drawing.Size(152, 13)
        Me.LDistMinApoyos.TabIndex = 5
        Me.LDistMinApoyos.Text = "Distancia mínima entre apoyos"
        '
        'GBTerrenoPredominante
        '
        Me.GBTerrenoPredominante.Controls.Add(Me.TBAlfaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.TBSigmaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.CBKTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LAlfaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LSigmaTerreno)
        Me.GBTerrenoPredominante.Controls.Add(Me.LKTerreno)
        Me.GBTerrenoPredominante.Location = New System.Drawing.Point(10, 275)
        Me.GBTerrenoPredominante.Name = "GBTerrenoPredominante"
        Me.GBTerrenoPredominante.Size = New System.Drawing.Size(334, 90)
        Me.GBTerrenoPredominante.TabIndex = 2
        Me.GBTerrenoPredominante.TabStop = False
        Me.GBTerrenoPredominante.Text = " Terreno predominante "
        '
        'TBAlfaTerreno
        '
        Me.TBAlfaTerreno.Location = New System.Drawing.Point(194, 65)
        Me.TBAlfaTerreno.Name = "TBAlfaTerreno"
        Me.TBAlfaTerreno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAlfaTerreno.Size = New System.Drawing.Size(122, 20)
        Me.TBAlfaTerreno.TabIndex = 5
        Me.TBAlfaTerreno.Text = "30"
        Me.TBAlfaTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBSigmaTerreno
        '
        Me.TBSigmaTerreno.Location = New System.Drawing.Point(194, 41)
        Me.TBSigmaTerreno.Name = "TBSigmaTerreno"
        Me.TBSigmaTerreno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBSigmaTerreno.Size = New System.Drawing.Size(122, 20)
        Me.TBSigmaTerreno.TabIndex = 3
        Me.TBSigmaTerreno.Text = "3"
        Me.TBSigmaTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBKTerreno
        '
        Me.CBKTerreno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBKTerreno.FormattingEnabled = True
        Me.CBKTerreno.Location = New System.Drawing.Point(193, 15)
        Me.CBKTerreno.Name = "CBKTerreno"
        Me.CBKTerreno.Size = New System.Drawing.Size(122, 21)
        Me.CBKTerreno.TabIndex = 1
        '
        'LAlfaTerreno
        '
        Me.LAlfaTerreno.AutoSize = True
        Me.LAlfaTerreno.Location = New System.Drawing.Point(15, 67)
        Me.LAlfaTerreno.Name = "LAlfaTerreno"
        Me.LAlfaTerreno.Size = New System.Drawing.Size(33, 13)
        Me.LAlfaTerreno.TabIndex = 4
        Me.LAlfaTerreno.Text = "α ( º )"
        '
        'LSigmaTerreno
        '
        Me.LSigmaTerreno.AutoSize = True
        Me.LSigmaTerreno.Location = New System.Drawing.Point(15, 43)
        Me.LSigmaTerreno.Name = "LSigmaTerreno"
        Me.LSigmaTerreno.Size = New System.Drawing.Size(72, 13)
        Me.LSigmaTerreno.TabIndex = 2
        Me.LSigmaTerreno.Text = "σ ( kg / cm ² )"
        '
        'LKTerreno
        '
        Me.LKTerreno.AutoSize = True
        Me.LKTerreno.Location = New System.Drawing.Point(15, 17)
        Me.LKTerreno.Name = "LKTerreno"
        Me.LKTerreno.Size = New System.Drawing.Size(72, 13)
        Me.LKTerreno.TabIndex = 0
        Me.LKTerreno.Text = "K ( kg / cm ³ )"
        '
        'GBArmados
        '
        Me.GBArmados.Controls.Add(Me.NUDNumFases)
        Me.GBArmados.Controls.Add(Me.LNumFases)
        Me.GBArmados.Controls.Add(Me.NUDNumPredCablesTierra)
        Me.GBArmados.Controls.Add(Me.NUDNumConductoresFase)
        Me.GBArmados.Controls.Add(Me.CBSentido)
        Me.GBArmados.Controls.Add(Me.CBCrucetaPredominante)
        Me.GBArmados.Controls.Add(Me.CBCircuitoPredominante)
        Me.GBArmados.Controls.Add(Me.LSentido)
        Me.GBArmados.Controls.Add(Me.LPredCablesTierra)
        Me.GBArmados.Controls.Add(Me.LNumConductoresFase)
        Me.GBArmados.Controls.Add(Me.LCrucetaPredominante)
        Me.GBArmados.Controls.Add(Me.LCircuitoPredominante)
        Me.GBArmados.Location = New System.Drawing.Point(10, 97)
        Me.GBArmados.Name = "GBArmados"
        Me.GBArmados.Size = New System.Drawing.Size(334, 172)
        Me.GBArmados.TabIndex = 1
        Me.GBArmados.TabStop = False
        Me.GBArmados.Text = " Armados "
        '
        'NUDNumFases
        '
        Me.NUDNumFases.Location = New System.Drawing.Point(194, 66)
        Me.NUDNumFases.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDNumFases.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUDNumFases.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDNumFases.Name = "NUDNumFases"
        Me.NUDNumFases.ReadOnly = True
        Me.NUDNumFases.Size = New System.Drawing.Size(120, 20)
        Me.NUDNumFases.TabIndex = 5
        Me.NUDNumFases.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LNumFases
        '
        Me.LNumFases.AutoSize = True
        Me.LNumFases.Location = New System.Drawing.Point(15, 67)
        Me.LNumFases.Name = "LNumFases"
        Me.LNumFases.Size = New System.Drawing.Size(87, 13)
        Me.LNumFases.TabIndex = 4
        Me.LNumFases.Text = "Número de fases"
        '
        'NUDNumPredCablesTierra
        '
        Me.NUDNumPredCablesTierra.Location = New System.Drawing.Point(194, 114)
        Me.NUDNumPredCablesTierra.Name = "NUDNumPredCablesTierra"
        Me.NUDNumPredCablesTierra.Size = New System.Drawing.Size(120, 20)
        Me.NUDNumPredCablesTierra.TabIndex = 9
        '
        'NUDNumConductoresFase
        '
        Me.NUDNumConductoresFase.BackColor = System.Drawing.SystemColors.Window
        Me.NUDNumConductoresFase.Location = New System.Drawing.Point(194, 89)
        Me.NUDNumConductoresFase.Name = "NUDNumConductoresFase"
        Me.NUDNumConductoresFase.ReadOnly = True
        Me.NUDNumConductoresFase.Size = New System.Drawing.Size(120, 20)
        Me.NUDNumConductoresFase.TabIndex = 7
        '
        'CBSentido
        '
        Me.CBSentido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSentido.FormattingEnabled = True
        Me.CBSentido.Items.AddRange(New Object() {"Izquierda" & Global.Microsoft.VisualBasic.ChrW(9), "Derecha"})
        Me.CBSentido.Location = New System.Drawing.Point(147, 140)
        Me.CBSentido.MaxDropDownItems = 10
        Me.CBSentido.Name = "CBSentido"
        Me.CBSentido.Size = New System.Drawing.Size(169, 21)
        Me.CBSentido.TabIndex = 11
        Me.CBSentido.Visible = False
        '
        'CBCrucetaPredominante
        '
        Me.CBCrucetaPredominante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCrucetaPredominante.FormattingEnabled = True
        Me.CBCrucetaPredominante.Location = New System.Drawing.Point(146, 41)
        Me.CBCrucetaPredominante.MaxDropDownItems = 10
        Me.CBCrucetaPredominante.Name = "CBCrucetaPredominante"
        Me.CBCrucetaPredominante.Size = New System.Drawing.Size(169, 21)
        Me.CBCrucetaPredominante.TabIndex = 3
        '
        'CBCircuitoPredominante
        '
        Me.CBCircuitoPredominante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCircuitoPredominante.FormattingEnabled = True
        Me.CBCircuitoPredominante.Location = New System.Drawing.Point(146, 15)
        Me.CBCircuitoPredominante.Name = "CBCircuitoPredominante"
        Me.CBCircuitoPredominante.Size = New System.Drawing.Size(169, 21)
        Me.CBCircuitoPredominante.TabIndex = 1
        '
        'LSentido
        '
        Me.LSentido.AutoSize = True
        Me.LSentido.Location = New System.Drawing.Point(15, 143)
        Me.LSentido.Name = "LSentido"
        Me.LSentido.Size = New System.Drawing.Size(43, 13)
        Me.LSentido.TabIndex = 10
        Me.LSentido.Text = "Sentido"
        Me.LSentido.Visible = False
        '
        'LPredCablesTierra
        '
        Me.LPredCablesTierra.AutoSize = True
        Me.LPredCablesTierra.Location = New System.Drawing.Point(15, 115)
        Me.LPredCablesTierra.Name = "LPredCablesTierra"
        Me.LPredCablesTierra.Size = New System.Drawing.Size(106, 13)
        Me.LPredCablesTierra.TabIndex = 8
        Me.LPredCablesTierra.Text = "Nº pred. cables tierra"
        '
        'LNumConductoresFase
        '
        Me.LNumConductoresFase.AutoSize = True
        Me.LNumConductoresFase.Location = New System.Drawing.Point(15, 91)
        Me.LNumConductoresFase.Name = "LNumConductoresFase"
        Me.LNumConductoresFase.Size = New System.Drawing.Size(122, 13)
        Me.LNumConductoresFase.TabIndex = 6
        Me.LNumConductoresFase.Text = "Nº conductores por fase"
        '
        'LCrucetaPredominante
        '
        Me.LCrucetaPredominante.AutoSize = True
        Me.LCrucetaPredominante.Location = New System.Drawing.Point(15, 43)
        Me.LCrucetaPredominante.Name = "LCrucetaPredominante"
        Me.LCrucetaPredominante.Size = New System.Drawing.Size(111, 13)
        Me.LCrucetaPredominante.TabIndex = 2
        Me.LCrucetaPredominante.Text = "Cruceta predominante"
        '
        'LCircuitoPredominante
        '
        Me.LCircuitoPredominante.AutoSize = True
        Me.LCircuitoPredominante.Location = New System.Drawing.Point(15, 17)
        Me.LCircuitoPredominante.Name = "LCircuitoPredominante"
        Me.LCircuitoPredominante.Size = New System.Drawing.Size(109, 13)
        Me.LCircuitoPredominante.TabIndex = 0
        Me.LCircuitoPredominante.Text = "Circuito predominante"
        '
        'GBTensiones
        '
        Me.GBTensiones.Controls.Add(Me.CBEsLineaCategoriaEspecial)
        Me.GBTensiones.Controls.Add(Me.TBTensionMasElevada)
        Me.GBTensiones.Controls.Add(Me.CBTensionNominal)
        Me.GBTensiones.Controls.Add(Me.LTensionMasElevada)
        Me.GBTensiones.Controls.Add(Me.LTensionNominal)
        Me.GBTensiones.Location = New System.Drawing.Point(10, 6)
        Me.GBTensiones.Name = "GBTensiones"
        Me.GBTensiones.Size = New System.Drawing.Size(334, 85)
        Me.GBTensiones.TabIndex = 0
        Me.GBTensiones.TabStop = False
        Me.GBTensiones.Text = " Tensiones "
        '
        'CBEsLineaCategoriaEspecial
        '
        Me.CBEsLineaCategoriaEspecial.AutoSize = True
        Me.CBEsLineaCategoriaEspecial.Location = New System.Drawing.Point(17, 64)
        Me.CBEsLineaCategoriaEspecial.Margin = New System.Windows.Forms.Padding(2)
        Me.CBEsLineaCategoriaEspecial.Name = "CBEsLineaCategoriaEspecial"
        Me.CBEsLineaCategoriaEspecial.Size = New System.Drawing.Size(169, 17)
        Me.CBEsLineaCategoriaEspecial.TabIndex = 4
        Me.CBEsLineaCategoriaEspecial.Text = "Es linea de categoría especial"
        Me.CBEsLineaCategoriaEspecial.UseVisualStyleBackColor = True
        '
        'TBTensionMasElevada
        '
        Me.TBTensionMasElevada.Location = New System.Drawing.Point(178, 41)
        Me.TBTensionMasElevada.Name = "TBTensionMasElevada"
        Me.TBTensionMasElevada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBTensionMasElevada.Size = New System.Drawing.Size(137, 20)
        Me.TBTensionMasElevada.TabIndex = 3
        Me.TBTensionMasElevada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBTensionNominal
        '
        Me.CBTensionNominal.FormattingEnabled = True
        Me.CBTensionNominal.Location = New System.Drawing.Point(178, 15)
        Me.CBTensionNominal.Name = "CBTensionNominal"
        Me.CBTensionNominal.Size = New System.Drawing.Size(137, 21)
        Me.CBTensionNominal.TabIndex = 1
        '
        'LTensionMasElevada
        '
        Me.LTensionMasElevada.AutoSize = True
        Me.LTensionMasElevada.Location = New System.Drawing.Point(15, 43)
        Me.LTensionMasElevada.Name = "LTensionMasElevada"
        Me.LTensionMasElevada.Size = New System.Drawing.Size(136, 13)
        Me.LTensionMasElevada.TabIndex = 2
        Me.LTensionMasElevada.Text = "Tensión más elevada ( kV )"
        '
        'LTensionNominal
        '
        Me.LTensionNominal.AutoSize = True
        Me.LTensionNominal.Location = New System.Drawing.Point(15, 17)
        Me.LTensionNominal.Name = "LTensionNominal"
        Me.LTensionNominal.Size = New System.Drawing.Size(106, 13)
        Me.LTensionNominal.TabIndex = 0
        Me.LTensionNominal.Text = "Tesión nominal ( kV )"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 438)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(356, 44)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(188, 12)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(269, 12)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'ControlErrores
        '
        Me.ControlErrores.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ControlErrores.ContainerControl = Me
        Me.ControlErrores.RightToLeft = True
        '
        'FDatosGenerales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(356, 482)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDatosGenerales"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Datos Generales"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.GBTerrenoPredominante.ResumeLayout(False)
        Me.GBTerrenoPredominante.PerformLayout()
        Me.GBArmados.ResumeLayout(False)
        Me.GBArmados.PerformLayout()
        CType(Me.NUDNumFases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBTensiones.ResumeLayout(False)
        Me.GBTensiones.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents GBTensiones As System.Windows.Forms.GroupBox
    Friend WithEvents GBTerrenoPredominante As System.Windows.Forms.GroupBox
    Friend WithEvents GBArmados As System.Windows.Forms.GroupBox
    Friend WithEvents LPredCablesTierra As System.Windows.Forms.Label
    Friend WithEvents LNumConductoresFase As System.Windows.Forms.Label
    Friend WithEvents LCrucetaPredominante As System.Windows.Forms.Label
    Friend WithEvents LCircuitoPredominante As System.Windows.Forms.Label
    Friend WithEvents LTensionMasElevada As System.Windows.Forms.Label
    Friend WithEvents LTensionNominal As System.Windows.Forms.Label
    Friend WithEvents LAlfaTerreno As System.Windows.Forms.Label
    Friend WithEvents LSigmaTerreno As System.Windows.Forms.Label
    Friend WithEvents LKTerreno As System.Windows.Forms.Label
    Friend WithEvents TBAlfaTerreno As System.Windows.Forms.TextBox
    Friend WithEvents TBSigmaTerreno As System.Windows.Forms.TextBox
    Friend WithEvents CBKTerreno As System.Windows.Forms.ComboBox
    Friend WithEvents NUDNumPredCablesTierra As System.Windows.Forms.DomainUpDown
    Friend WithEvents NUDNumConductoresFase As System.Windows.Forms.DomainUpDown
    Friend WithEvents CBCrucetaPredominante As System.Windows.Forms.ComboBox
    Friend WithEvents CBCircuitoPredominante As System.Windows.Forms.ComboBox
    Friend WithEvents TBTensionMasElevada As System.Windows.Forms.TextBox
    Friend WithEvents CBTensionNominal As System.Windows.Forms.ComboBox
    Friend WithEvents LDistMinApoyos As System.Windows.Forms.Label
    Friend WithEvents TBDistMinApoyos As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinApoyosExcep As System.Windows.Forms.Label
    Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
    Friend WithEvents CBEsLineaCategoriaEspecial As System.Windows.Forms.CheckBox
    Friend WithEvents LNumFases As System.Windows.Forms.Label
    Friend WithEvents NUDNumFases As System.Windows.Forms.NumericUpDown
    Friend WithEvents TBDistMinFases As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinEntreFases As System.Windows.Forms.Label
    Friend WithEvents CBSentido As System.Windows.Forms.ComboBox
    Friend WithEvents LSentido As System.Windows.Forms.Label
End Class
