Partial Class FPropiedadesConductorSeleccionado
    Inherits System.Windows.Forms.Form

    'InitializeComponent requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPropiedadesConductorSeleccionado))
        Me.LNombre = New System.Windows.Forms.Label()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBNumCablesLinea = New System.Windows.Forms.TextBox()
        Me.LNumCablesLinea = New System.Windows.Forms.Label()
        Me.BAisladorSuspension = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAisladorAmarre = New System.Windows.Forms.Button()
        Me.LAisladorSuspension = New System.Windows.Forms.Label()
        Me.CBAisladoresSuspension = New System.Windows.Forms.ComboBox()
        Me.CBAisladoresAmarre = New System.Windows.Forms.ComboBox()
        Me.LAisladorAmarre = New System.Windows.Forms.Label()
        Me.CBFuncionCable = New System.Windows.Forms.ComboBox()
        Me.TBNombreUNE = New System.Windows.Forms.TextBox()
        Me.TBNombre = New System.Windows.Forms.TextBox()
        Me.LCondLimTense = New System.Windows.Forms.Label()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.ZonaA = New System.Windows.Forms.TabPage()
        Me.GBZonaACond1 = New System.Windows.Forms.GroupBox()
        Me.LZonaACond1 = New System.Windows.Forms.Label()
        Me.TBZonaACond1 = New System.Windows.Forms.TextBox()
        Me.LZonaACond1_ = New System.Windows.Forms.Label()
        Me.GBZonaACond2 = New System.Windows.Forms.GroupBox()
        Me.LZonaACond2 = New System.Windows.Forms.Label()
        Me.TBZonaACond2 = New System.Windows.Forms.TextBox()
        Me.LZonaACond2_ = New System.Windows.Forms.Label()
        Me.GBZonaACond3 = New System.Windows.Forms.GroupBox()
        Me.LZonaACond3 = New System.Windows.Forms.Label()
        Me.TBZonaACond3 = New System.Windows.Forms.TextBox()
        Me.LZonaACond3_ = New System.Windows.Forms.Label()
        Me.GBZonaACond4 = New System.Windows.Forms.GroupBox()
        Me.LZonaACond4 = New System.Windows.Forms.Label()
        Me.TBZonaACond4 = New System.Windows.Forms.TextBox()
        Me.LZonaACond4_ = New System.Windows.Forms.Label()
        Me.GBZonaACond5 = New System.Windows.Forms.GroupBox()
        Me.LZonaACond5 = New System.Windows.Forms.Label()
        Me.TBZonaACond5 = New System.Windows.Forms.TextBox()
        Me.LZonaACond5_ = New System.Windows.Forms.Label()
        Me.ZonaB = New System.Windows.Forms.TabPage()
        Me.GBZonaBCond1 = New System.Windows.Forms.GroupBox()
        Me.LZonaBCond1 = New System.Windows.Forms.Label()
        Me.TBZonaBCond1 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond1_ = New System.Windows.Forms.Label()
        Me.GBZonaBCond2 = New System.Windows.Forms.GroupBox()
        Me.LZonaBCond2 = New System.Windows.Forms.Label()
        Me.TBZonaBCond2 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond2_ = New System.Windows.Forms.Label()
        Me.GBZonaBCond3 = New System.Windows.Forms.GroupBox()
        Me.LZonaBCond3 = New System.Windows.Forms.Label()
        Me.TBZonaBCond3 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond3_ = New System.Windows.Forms.Label()
        Me.GBZonaBCond4 = New System.Windows.Forms.GroupBox()
        Me.LZonaBCond4 = New System.Windows.Forms.Label()
        Me.TBZonaBCond4 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond4_ = New System.Windows.Forms.Label()
        Me.GBZonaBCond5 = New System.Windows.Forms.GroupBox()
        Me.TBZonaBCond5 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond5 = New System.Windows.Forms.Label()
        Me.LZonaBCond5_ = New System.Windows.Forms.Label()
        Me.ZonaC = New System.Windows.Forms.TabPage()
        Me.GBZonaCCond1 = New System.Windows.Forms.GroupBox()
        Me.LZonaCCond1 = New System.Windows.Forms.Label()
        Me.TBZonaCCond1 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond1_ = New System.Windows.Forms.Label()
        Me.GBZonaCCond2 = New System.Windows.Forms.GroupBox()
        Me.LZonaCCond2 = New System.Windows.Forms.Label()
        Me.TBZonaCCond2 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond2_ = New System.Windows.Forms.Label()
        Me.GBZonaCCond3 = New System.Windows.Forms.GroupBox()
        Me.LZonaCCond3 = New System.Windows.Forms.Label()
        Me.TBZonaCCond3 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond3_ = New System.Windows.Forms.Label()
        Me.GBZonaCCond4 = New System.Windows.Forms.GroupBox()
        Me.LZonaCCond4 = New System.Windows.Forms.Label()
        Me.TBZonaCCond4 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond4_ = New System.Windows.Forms.Label()
        Me.GBZonaCCond5 = New System.Windows.Forms.GroupBox()
        Me.TBZonaCCond5 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond5 = New System.Windows.Forms.Label()
        Me.LZonaCCond5_ = New System.Windows.Forms.Label()
        Me.ZonaUsuario = New System.Windows.Forms.TabPage()
        Me.GBZonaUCond1 = New System.Windows.Forms.GroupBox()
        Me.LZonaUCond1 = New System.Windows.Forms.Label()
        Me.TBZonaUcond1 = New System.Windows.Forms.TextBox()
        Me.LZonaUCond1_ = New System.Windows.Forms.Label()
        Me.GBZonaUCond2 = New System.Windows.Forms.GroupBox()
        Me.LZonaUCond2 = New System.Windows.Forms.Label()
        Me.TBZonaUcond2 = New System.Windows.Forms.TextBox()
        Me.LZonaUCond2_ = New System.Windows.Forms.Label()
        Me.GBZonaUCond3 = New System.Windows.Forms.GroupBox()
        Me.LZonaUCond3 = New System.Windows.Forms.Label()
        Me.TBZonaUcond3 = New System.Windows.Forms.TextBox()
        Me.LZonaUCond3_ = New System.Windows.Forms.Label()
        Me.GBZonaUCond4 = New System.Windows.Forms.GroupBox()
        Me.LZonaUCond4 = New System.Windows.Forms.Label()
        Me.TBZonaUcond4 = New System.Windows.Forms.TextBox()
        Me.LZonaUCond4_ = New System.Windows.Forms.Label()
        Me.GBZonaUCond5 = New System.Windows.Forms.GroupBox()
        Me.LZonaUCond5 = New System.Windows.Forms.Label()
        Me.TBZonaUcond5 = New System.Windows.Forms.TextBox()
        Me.LZonaUCond5_ = New System.Windows.Forms.Label()
        Me.LFuncion = New System.Windows.Forms.Label()
        Me.LNombreUNE = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.ZonaA.SuspendLayout()
        Me.GBZonaACond1.SuspendLayout()
        Me.GBZonaACond2.SuspendLayout()
        Me.GBZonaACond3.SuspendLayout()
        Me.GBZonaACond4.SuspendLayout()
        Me.GBZonaACond5.SuspendLayout()
        Me.ZonaB.SuspendLayout()
        Me.GBZonaBCond1.SuspendLayout()
        Me.GBZonaBCond2.SuspendLayout()
        Me.GBZonaBCond3.SuspendLayout()
        Me.GBZonaBCond4.SuspendLayout()
        Me.GBZonaBCond5.SuspendLayout()
        Me.ZonaC.SuspendLayout()
        Me.GBZonaCCond1.SuspendLayout()
        Me.GBZonaCCond2.SuspendLayout()
        Me.GBZonaCCond3.SuspendLayout()
        Me.GBZonaCCond4.SuspendLayout()
        Me.GBZonaCCond5.SuspendLayout()
        Me.ZonaUsuario.SuspendLayout()
        Me.GBZonaUCond1.SuspendLayout()
        Me.GBZonaUCond2.SuspendLayout()
        Me.GBZonaUCond3.SuspendLayout()
        Me.GBZonaUCond4.SuspendLayout()
        Me.GBZonaUCond5.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'LNombre
        '
        Me.LNombre.AutoSize = True
        Me.LNombre.Location = New System.Drawing.Point(8, 9)
        Me.LNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(58, 17)
        Me.LNombre.TabIndex = 0
        Me.LNombre.Text = "Nombre"
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBNumCablesLinea)
        Me.PanelContenido.Controls.Add(Me.LNumCablesLinea)
        Me.PanelContenido.Controls.Add(Me.BAisladorSuspension)
        Me.PanelContenido.Controls.Add(Me.BAisladorAmarre)
        Me.PanelContenido.Controls.Add(Me.LAisladorSuspension)
        Me.PanelContenido.Controls.Add(Me.CBAisladoresSuspension)
        Me.PanelContenido.Controls.Add(Me.CBAisladoresAmarre)
        Me.PanelContenido.Controls.Add(Me.LAisladorAmarre)
        Me.PanelContenido.Controls.Add(Me.CBFuncionCable)
        Me.PanelContenido.Controls.Add(Me.TBNombreUNE)
        Me.PanelContenido.Controls.Add(Me.TBNombre)
        Me.PanelContenido.Controls.Add(Me.LCondLimTense)
        Me.PanelContenido.Controls.Add(Me.TabZonas)
        Me.PanelContenido.Controls.Add(Me.LFuncion)
        Me.PanelContenido.Controls.Add(Me.LNombreUNE)
        Me.PanelContenido.Controls.Add(Me.LNombre)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(620, 569)
        Me.PanelContenido.TabIndex = 0
        '
        'TBNumCablesLinea
        '
        Me.TBNumCablesLinea.Location = New System.Drawing.Point(370, 67)
        Me.TBNumCablesLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNumCablesLinea.Name = "TBNumCablesLinea"
        Me.TBNumCablesLinea.Size = New System.Drawing.Size(223, 22)
        Me.TBNumCablesLinea.TabIndex = 5
        Me.TBNumCablesLinea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LNumCablesLinea
        '
        Me.LNumCablesLinea.AutoSize = True
        Me.LNumCablesLinea.Location = New System.Drawing.Point(8, 70)
        Me.LNumCablesLinea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNumCablesLinea.Name = "LNumCablesLinea"
        Me.LNumCablesLinea.Size = New System.Drawing.Size(157, 17)
        Me.LNumCablesLinea.TabIndex = 4
        Me.LNumCablesLinea.Text = "Nº de cables en la línea"
        '
        'BAisladorSuspension
        '
        Me.BAisladorSuspension.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BAisladorSuspension.ImageIndex = 2
        Me.BAisladorSuspension.ImageList = Me.ListaImagenes
        Me.BAisladorSuspension.Location = New System.Drawing.Point(336, 158)
        Me.BAisladorSuspension.Margin = New System.Windows.Forms.Padding(4)
        Me.BAisladorSuspension.Name = "BAisladorSuspension"
        Me.BAisladorSuspension.Size = New System.Drawing.Size(27, 26)
        Me.BAisladorSuspension.TabIndex = 12
        Me.BAisladorSuspension.UseVisualStyleBackColor = True
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "EditarItem2.bmp")
        '
        'BAisladorAmarre
        '
        Me.BAisladorAmarre.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BAisladorAmarre.ImageIndex = 2
        Me.BAisladorAmarre.ImageList = Me.ListaImagenes
        Me.BAisladorAmarre.Location = New System.Drawing.Point(336, 127)
        Me.BAisladorAmarre.Margin = New System.Windows.Forms.Padding(4)
        Me.BAisladorAmarre.Name = "BAisladorAmarre"
        Me.BAisladorAmarre.Size = New System.Drawing.Size(27, 26)
        Me.BAisladorAmarre.TabIndex = 9
        Me.BAisladorAmarre.UseVisualStyleBackColor = True
        '
        'LAisladorSuspension
        '
        Me.LAisladorSuspension.AutoSize = True
        Me.LAisladorSuspension.Location = New System.Drawing.Point(8, 163)
        Me.LAisladorSuspension.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LAisladorSuspension.Name = "LAisladorSuspension"
        Me.LAisladorSuspension.Size = New System.Drawing.Size(135, 17)
        Me.LAisladorSuspension.TabIndex = 11
        Me.LAisladorSuspension.Text = "Aislador suspension"
        '
        'CBAisladoresSuspension
        '
        Me.CBAisladoresSuspension.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBAisladoresSuspension.FormattingEnabled = True
        Me.CBAisladoresSuspension.Location = New System.Drawing.Point(371, 160)
        Me.CBAisladoresSuspension.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAisladoresSuspension.Name = "CBAisladoresSuspension"
        Me.CBAisladoresSuspension.Size = New System.Drawing.Size(223, 24)
        Me.CBAisladoresSuspension.TabIndex = 13
        '
        'CBAisladoresAmarre
        '
        Me.CBAisladoresAmarre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBAisladoresAmarre.FormattingEnabled = True
        Me.CBAisladoresAmarre.Location = New System.Drawing.Point(371, 129)
        Me.CBAisladoresAmarre.Margin = New System.Windows.Forms.Padding(4)
        Me.CBAisladoresAmarre.Name = "CBAisladoresAmarre"
        Me.CBAisladoresAmarre.Size = New System.Drawing.Size(223, 24)
        Me.CBAisladoresAmarre.TabIndex = 10
        '
        'LAisladorAmarre
        '
        Me.LAisladorAmarre.AutoSize = True
        Me.LAisladorAmarre.Location = New System.Drawing.Point(8, 132)
        Me.LAisladorAmarre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LAisladorAmarre.Name = "LAisladorAmarre"
        Me.LAisladorAmarre.Size = New System.Drawing.Size(108, 17)
        Me.LAisladorAmarre.TabIndex = 8
        Me.LAisladorAmarre.Text = "Aislador amarre"
        '
        'CBFuncionCable
        '
        Me.CBFuncionCable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFuncionCable.FormattingEnabled = True
        Me.CBFuncionCable.ItemHeight = 16
        Me.CBFuncionCable.Location = New System.Drawing.Point(370, 97)
        Me.CBFuncionCable.Margin = New System.Windows.Forms.Padding(4)
        Me.CBFuncionCable.Name = "CBFuncionCable"
        Me.CBFuncionCable.Size = New System.Drawing.Size(223, 24)
        Me.CBFuncionCable.Sorted = True
        Me.CBFuncionCable.TabIndex = 7
        '
        'TBNombreUNE
        '
        Me.TBNombreUNE.Enabled = False
        Me.TBNombreUNE.Location = New System.Drawing.Point(371, 37)
        Me.TBNombreUNE.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNombreUNE.Name = "TBNombreUNE"
        Me.TBNombreUNE.ReadOnly = True
        Me.TBNombreUNE.Size = New System.Drawing.Size(223, 22)
        Me.TBNombreUNE.TabIndex = 3
        Me.TBNombreUNE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBNombre
        '
        Me.TBNombre.Enabled = False
        Me.TBNombre.Location = New System.Drawing.Point(371, 5)
        Me.TBNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNombre.Name = "TBNombre"
        Me.TBNombre.ReadOnly = True
        Me.TBNombre.Size = New System.Drawing.Size(223, 22)
        Me.TBNombre.TabIndex = 1
        Me.TBNombre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LCondLimTense
        '
        Me.LCondLimTense.AutoSize = True
        Me.LCondLimTense.Location = New System.Drawing.Point(8, 197)
        Me.LCondLimTense.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCondLimTense.Name = "LCondLimTense"
        Me.LCondLimTense.Size = New System.Drawing.Size(210, 17)
        Me.LCondLimTense.TabIndex = 14
        Me.LCondLimTense.Text = "Condiciones limitantes del tense"
        '
        'TabZonas
        '
        Me.TabZonas.Controls.Add(Me.ZonaA)
        Me.TabZonas.Controls.Add(Me.ZonaB)
        Me.TabZonas.Controls.Add(Me.ZonaC)
        Me.TabZonas.Controls.Add(Me.ZonaUsuario)
        Me.TabZonas.Location = New System.Drawing.Point(11, 218)
        Me.TabZonas.Margin = New System.Windows.Forms.Padding(4)
        Me.TabZonas.Name = "TabZonas"
        Me.TabZonas.SelectedIndex = 0
        Me.TabZonas.Size = New System.Drawing.Size(596, 336)
        Me.TabZonas.TabIndex = 15
        '
        'ZonaA
        '
        Me.ZonaA.Controls.Add(Me.GBZonaACond1)
        Me.ZonaA.Controls.Add(Me.GBZonaACond2)
        Me.ZonaA.Controls.Add(Me.GBZonaACond3)
        Me.ZonaA.Controls.Add(Me.GBZonaACond4)
        Me.ZonaA.Controls.Add(Me.GBZonaACond5)
        Me.ZonaA.Location = New System.Drawing.Point(4, 25)
        Me.ZonaA.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaA.Name = "ZonaA"
        Me.ZonaA.Padding = New System.Windows.Forms.Padding(4)
        Me.ZonaA.Size = New System.Drawing.Size(588, 307)
        Me.ZonaA.TabIndex = 0
        Me.ZonaA.Text = "Zona A"
        Me.ZonaA.UseVisualStyleBackColor = True
        '
        'GBZonaACond1
        '
        Me.GBZonaACond1.Controls.Add(Me.LZonaACond1)
        Me.GBZonaACond1.Controls.Add(Me.TBZonaACond1)
        Me.GBZonaACond1.Controls.Add(Me.LZonaACond1_)
        Me.GBZonaACond1.Location = New System.Drawing.Point(9, 8)
        Me.GBZonaACond1.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond1.Name = "GBZonaACond1"
        Me.GBZonaACond1.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond1.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaACond1.TabIndex = 0
        Me.GBZonaACond1.TabStop = False
        Me.GBZonaACond1.Text = " Condición 1 "
        '
        'LZonaACond1
        '
        Me.LZonaACond1.AutoSize = True
        Me.LZonaACond1.Location = New System.Drawing.Point(8, 24)
        Me.LZonaACond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond1.Name = "LZonaACond1"
        Me.LZonaACond1.Size = New System.Drawing.Size(19, 17)
        Me.LZonaACond1.TabIndex = 0
        Me.LZonaACond1.Text = "l1"
        '
        'TBZonaACond1
        '
        Me.TBZonaACond1.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaACond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond1.Name = "TBZonaACond1"
        Me.TBZonaACond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond1.TabIndex = 1
        Me.TBZonaACond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond1_
        '
        Me.LZonaACond1_.AutoSize = True
        Me.LZonaACond1_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaACond1_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond1_.Name = "LZonaACond1_"
        Me.LZonaACond1_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaACond1_.TabIndex = 2
        Me.LZonaACond1_.Text = "l1_"
        '
        'GBZonaACond2
        '
        Me.GBZonaACond2.Controls.Add(Me.LZonaACond2)
        Me.GBZonaACond2.Controls.Add(Me.TBZonaACond2)
        Me.GBZonaACond2.Controls.Add(Me.LZonaACond2_)
        Me.GBZonaACond2.Location = New System.Drawing.Point(8, 65)
        Me.GBZonaACond2.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond2.Name = "GBZonaACond2"
        Me.GBZonaACond2.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond2.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaACond2.TabIndex = 1
        Me.GBZonaACond2.TabStop = False
        Me.GBZonaACond2.Text = " Condición 2 "
        '
        'LZonaACond2
        '
        Me.LZonaACond2.AutoSize = True
        Me.LZonaACond2.Location = New System.Drawing.Point(8, 24)
        Me.LZonaACond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond2.Name = "LZonaACond2"
        Me.LZonaACond2.Size = New System.Drawing.Size(19, 17)
        Me.LZonaACond2.TabIndex = 0
        Me.LZonaACond2.Text = "l2"
        '
        'TBZonaACond2
        '
        Me.TBZonaACond2.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaACond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond2.Name = "TBZonaACond2"
        Me.TBZonaACond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond2.TabIndex = 1
        Me.TBZonaACond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond2_
        '
        Me.LZonaACond2_.AutoSize = True
        Me.LZonaACond2_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaACond2_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond2_.Name = "LZonaACond2_"
        Me.LZonaACond2_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaACond2_.TabIndex = 2
        Me.LZonaACond2_.Text = "l2_"
        '
        'GBZonaACond3
        '
        Me.GBZonaACond3.Controls.Add(Me.LZonaACond3)
        Me.GBZonaACond3.Controls.Add(Me.TBZonaACond3)
        Me.GBZonaACond3.Controls.Add(Me.LZonaACond3_)
        Me.GBZonaACond3.Location = New System.Drawing.Point(8, 123)
        Me.GBZonaACond3.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond3.Name = "GBZonaACond3"
        Me.GBZonaACond3.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond3.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaACond3.TabIndex = 2
        Me.GBZonaACond3.TabStop = False
        Me.GBZonaACond3.Text = " Condición 3 "
        '
        'LZonaACond3
        '
        Me.LZonaACond3.AutoSize = True
        Me.LZonaACond3.Location = New System.Drawing.Point(8, 24)
        Me.LZonaACond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond3.Name = "LZonaACond3"
        Me.LZonaACond3.Size = New System.Drawing.Size(19, 17)
        Me.LZonaACond3.TabIndex = 0
        Me.LZonaACond3.Text = "l3"
        '
        'TBZonaACond3
        '
        Me.TBZonaACond3.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaACond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond3.Name = "TBZonaACond3"
        Me.TBZonaACond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond3.TabIndex = 1
        Me.TBZonaACond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond3_
        '
        Me.LZonaACond3_.AutoSize = True
        Me.LZonaACond3_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaACond3_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond3_.Name = "LZonaACond3_"
        Me.LZonaACond3_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaACond3_.TabIndex = 0
        Me.LZonaACond3_.Text = "l3_"
        '
        'GBZonaACond4
        '
        Me.GBZonaACond4.Controls.Add(Me.LZonaACond4)
        Me.GBZonaACond4.Controls.Add(Me.TBZonaACond4)
        Me.GBZonaACond4.Controls.Add(Me.LZonaACond4_)
        Me.GBZonaACond4.Location = New System.Drawing.Point(8, 181)
        Me.GBZonaACond4.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond4.Name = "GBZonaACond4"
        Me.GBZonaACond4.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond4.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaACond4.TabIndex = 3
        Me.GBZonaACond4.TabStop = False
        Me.GBZonaACond4.Text = " Condición 4 "
        '
        'LZonaACond4
        '
        Me.LZonaACond4.AutoSize = True
        Me.LZonaACond4.Location = New System.Drawing.Point(8, 24)
        Me.LZonaACond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond4.Name = "LZonaACond4"
        Me.LZonaACond4.Size = New System.Drawing.Size(19, 17)
        Me.LZonaACond4.TabIndex = 0
        Me.LZonaACond4.Text = "l4"
        '
        'TBZonaACond4
        '
        Me.TBZonaACond4.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaACond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond4.Name = "TBZonaACond4"
        Me.TBZonaACond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond4.TabIndex = 1
        Me.TBZonaACond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond4_
        '
        Me.LZonaACond4_.AutoSize = True
        Me.LZonaACond4_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaACond4_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond4_.Name = "LZonaACond4_"
        Me.LZonaACond4_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaACond4_.TabIndex = 2
        Me.LZonaACond4_.Text = "l4_"
        '
        'GBZonaACond5
        '
        Me.GBZonaACond5.Controls.Add(Me.LZonaACond5)
        Me.GBZonaACond5.Controls.Add(Me.TBZonaACond5)
        Me.GBZonaACond5.Controls.Add(Me.LZonaACond5_)
        Me.GBZonaACond5.Location = New System.Drawing.Point(8, 239)
        Me.GBZonaACond5.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond5.Name = "GBZonaACond5"
        Me.GBZonaACond5.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaACond5.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaACond5.TabIndex = 4
        Me.GBZonaACond5.TabStop = False
        Me.GBZonaACond5.Text = " Condición 5 "
        '
        'LZonaACond5
        '
        Me.LZonaACond5.AutoSize = True
        Me.LZonaACond5.Location = New System.Drawing.Point(8, 24)
        Me.LZonaACond5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond5.Name = "LZonaACond5"
        Me.LZonaACond5.Size = New System.Drawing.Size(19, 17)
        Me.LZonaACond5.TabIndex = 0
        Me.LZonaACond5.Text = "l5"
        '
        'TBZonaACond5
        '
        Me.TBZonaACond5.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaACond5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond5.Name = "TBZonaACond5"
        Me.TBZonaACond5.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond5.TabIndex = 1
        Me.TBZonaACond5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond5_
        '
        Me.LZonaACond5_.AutoSize = True
        Me.LZonaACond5_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaACond5_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond5_.Name = "LZonaACond5_"
        Me.LZonaACond5_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaACond5_.TabIndex = 2
        Me.LZonaACond5_.Text = "l5_"
        '
        'ZonaB
        '
        Me.ZonaB.Controls.Add(Me.GBZonaBCond1)
        Me.ZonaB.Controls.Add(Me.GBZonaBCond2)
        Me.ZonaB.Controls.Add(Me.GBZonaBCond3)
        Me.ZonaB.Controls.Add(Me.GBZonaBCond4)
        Me.ZonaB.Controls.Add(Me.GBZonaBCond5)
        Me.ZonaB.Location = New System.Drawing.Point(4, 25)
        Me.ZonaB.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaB.Name = "ZonaB"
        Me.ZonaB.Padding = New System.Windows.Forms.Padding(4)
        Me.ZonaB.Size = New System.Drawing.Size(588, 307)
        Me.ZonaB.TabIndex = 1
        Me.ZonaB.Text = "ZonaB"
        Me.ZonaB.UseVisualStyleBackColor = True
        '
        'GBZonaBCond1
        '
        Me.GBZonaBCond1.Controls.Add(Me.LZonaBCond1)
        Me.GBZonaBCond1.Controls.Add(Me.TBZonaBCond1)
        Me.GBZonaBCond1.Controls.Add(Me.LZonaBCond1_)
        Me.GBZonaBCond1.Location = New System.Drawing.Point(9, 8)
        Me.GBZonaBCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond1.Name = "GBZonaBCond1"
        Me.GBZonaBCond1.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond1.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaBCond1.TabIndex = 1
        Me.GBZonaBCond1.TabStop = False
        Me.GBZonaBCond1.Text = " Condición 1 "
        '
        'LZonaBCond1
        '
        Me.LZonaBCond1.AutoSize = True
        Me.LZonaBCond1.Location = New System.Drawing.Point(8, 24)
        Me.LZonaBCond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond1.Name = "LZonaBCond1"
        Me.LZonaBCond1.Size = New System.Drawing.Size(19, 17)
        Me.LZonaBCond1.TabIndex = 0
        Me.LZonaBCond1.Text = "l1"
        '
        'TBZonaBCond1
        '
        Me.TBZonaBCond1.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaBCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond1.Name = "TBZonaBCond1"
        Me.TBZonaBCond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond1.TabIndex = 1
        Me.TBZonaBCond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond1_
        '
        Me.LZonaBCond1_.AutoSize = True
        Me.LZonaBCond1_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaBCond1_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond1_.Name = "LZonaBCond1_"
        Me.LZonaBCond1_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaBCond1_.TabIndex = 2
        Me.LZonaBCond1_.Text = "l1_"
        '
        'GBZonaBCond2
        '
        Me.GBZonaBCond2.Controls.Add(Me.LZonaBCond2)
        Me.GBZonaBCond2.Controls.Add(Me.TBZonaBCond2)
        Me.GBZonaBCond2.Controls.Add(Me.LZonaBCond2_)
        Me.GBZonaBCond2.Location = New System.Drawing.Point(8, 65)
        Me.GBZonaBCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond2.Name = "GBZonaBCond2"
        Me.GBZonaBCond2.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond2.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaBCond2.TabIndex = 1
        Me.GBZonaBCond2.TabStop = False
        Me.GBZonaBCond2.Text = " Condición 2 "
        '
        'LZonaBCond2
        '
        Me.LZonaBCond2.AutoSize = True
        Me.LZonaBCond2.Location = New System.Drawing.Point(8, 24)
        Me.LZonaBCond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond2.Name = "LZonaBCond2"
        Me.LZonaBCond2.Size = New System.Drawing.Size(19, 17)
        Me.LZonaBCond2.TabIndex = 0
        Me.LZonaBCond2.Text = "l2"
        '
        'TBZonaBCond2
        '
        Me.TBZonaBCond2.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaBCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond2.Name = "TBZonaBCond2"
        Me.TBZonaBCond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond2.TabIndex = 1
        Me.TBZonaBCond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond2_
        '
        Me.LZonaBCond2_.AutoSize = True
        Me.LZonaBCond2_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaBCond2_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond2_.Name = "LZonaBCond2_"
        Me.LZonaBCond2_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaBCond2_.TabIndex = 2
        Me.LZonaBCond2_.Text = "l2_"
        '
        'GBZonaBCond3
        '
        Me.GBZonaBCond3.Controls.Add(Me.LZonaBCond3)
        Me.GBZonaBCond3.Controls.Add(Me.TBZonaBCond3)
        Me.GBZonaBCond3.Controls.Add(Me.LZonaBCond3_)
        Me.GBZonaBCond3.Location = New System.Drawing.Point(8, 123)
        Me.GBZonaBCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond3.Name = "GBZonaBCond3"
        Me.GBZonaBCond3.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond3.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaBCond3.TabIndex = 2
        Me.GBZonaBCond3.TabStop = False
        Me.GBZonaBCond3.Text = " Condición 3 "
        '
        'LZonaBCond3
        '
        Me.LZonaBCond3.AutoSize = True
        Me.LZonaBCond3.Location = New System.Drawing.Point(8, 24)
        Me.LZonaBCond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond3.Name = "LZonaBCond3"
        Me.LZonaBCond3.Size = New System.Drawing.Size(19, 17)
        Me.LZonaBCond3.TabIndex = 0
        Me.LZonaBCond3.Text = "l3"
        '
        'TBZonaBCond3
        '
        Me.TBZonaBCond3.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaBCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond3.Name = "TBZonaBCond3"
        Me.TBZonaBCond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond3.TabIndex = 1
        Me.TBZonaBCond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond3_
        '
        Me.LZonaBCond3_.AutoSize = True
        Me.LZonaBCond3_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaBCond3_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond3_.Name = "LZonaBCond3_"
        Me.LZonaBCond3_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaBCond3_.TabIndex = 2
        Me.LZonaBCond3_.Text = "l3_"
        '
        'GBZonaBCond4
        '
        Me.GBZonaBCond4.Controls.Add(Me.LZonaBCond4)
        Me.GBZonaBCond4.Controls.Add(Me.TBZonaBCond4)
        Me.GBZonaBCond4.Controls.Add(Me.LZonaBCond4_)
        Me.GBZonaBCond4.Location = New System.Drawing.Point(8, 181)
        Me.GBZonaBCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond4.Name = "GBZonaBCond4"
        Me.GBZonaBCond4.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond4.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaBCond4.TabIndex = 3
        Me.GBZonaBCond4.TabStop = False
        Me.GBZonaBCond4.Text = " Condición 4 "
        '
        'LZonaBCond4
        '
        Me.LZonaBCond4.AutoSize = True
        Me.LZonaBCond4.Location = New System.Drawing.Point(8, 24)
        Me.LZonaBCond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond4.Name = "LZonaBCond4"
        Me.LZonaBCond4.Size = New System.Drawing.Size(19, 17)
        Me.LZonaBCond4.TabIndex = 0
        Me.LZonaBCond4.Text = "l4"
        '
        'TBZonaBCond4
        '
        Me.TBZonaBCond4.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaBCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond4.Name = "TBZonaBCond4"
        Me.TBZonaBCond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond4.TabIndex = 1
        Me.TBZonaBCond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond4_
        '
        Me.LZonaBCond4_.AutoSize = True
        Me.LZonaBCond4_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaBCond4_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond4_.Name = "LZonaBCond4_"
        Me.LZonaBCond4_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaBCond4_.TabIndex = 2
        Me.LZonaBCond4_.Text = "l4_"
        '
        'GBZonaBCond5
        '
        Me.GBZonaBCond5.Controls.Add(Me.TBZonaBCond5)
        Me.GBZonaBCond5.Controls.Add(Me.LZonaBCond5)
        Me.GBZonaBCond5.Controls.Add(Me.LZonaBCond5_)
        Me.GBZonaBCond5.Location = New System.Drawing.Point(8, 239)
        Me.GBZonaBCond5.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond5.Name = "GBZonaBCond5"
        Me.GBZonaBCond5.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaBCond5.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaBCond5.TabIndex = 4
        Me.GBZonaBCond5.TabStop = False
        Me.GBZonaBCond5.Text = " Condición 5 "
        '
        'TBZonaBCond5
        '
        Me.TBZonaBCond5.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaBCond5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond5.Name = "TBZonaBCond5"
        Me.TBZonaBCond5.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond5.TabIndex = 1
        Me.TBZonaBCond5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond5
        '
        Me.LZonaBCond5.AutoSize = True
        Me.LZonaBCond5.Location = New System.Drawing.Point(8, 24)
        Me.LZonaBCond5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond5.Name = "LZonaBCond5"
        Me.LZonaBCond5.Size = New System.Drawing.Size(19, 17)
        Me.LZonaBCond5.TabIndex = 0
        Me.LZonaBCond5.Text = "l5"
        '
        'LZonaBCond5_
        '
        Me.LZonaBCond5_.AutoSize = True
        Me.LZonaBCond5_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaBCond5_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond5_.Name = "LZonaBCond5_"
        Me.LZonaBCond5_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaBCond5_.TabIndex = 2
        Me.LZonaBCond5_.Text = "l5_"
        '
        'ZonaC
        '
        Me.ZonaC.Controls.Add(Me.GBZonaCCond1)
        Me.ZonaC.Controls.Add(Me.GBZonaCCond2)
        Me.ZonaC.Controls.Add(Me.GBZonaCCond3)
        Me.ZonaC.Controls.Add(Me.GBZonaCCond4)
        Me.ZonaC.Controls.Add(Me.GBZonaCCond5)
        Me.ZonaC.Location = New System.Drawing.Point(4, 25)
        Me.ZonaC.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaC.Name = "ZonaC"
        Me.ZonaC.Size = New System.Drawing.Size(588, 307)
        Me.ZonaC.TabIndex = 2
        Me.ZonaC.Text = "ZonaC"
        Me.ZonaC.UseVisualStyleBackColor = True
        '
        'GBZonaCCond1
        '
        Me.GBZonaCCond1.Controls.Add(Me.LZonaCCond1)
        Me.GBZonaCCond1.Controls.Add(Me.TBZonaCCond1)
        Me.GBZonaCCond1.Controls.Add(Me.LZonaCCond1_)
        Me.GBZonaCCond1.Location = New System.Drawing.Point(9, 8)
        Me.GBZonaCCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond1.Name = "GBZonaCCond1"
        Me.GBZonaCCond1.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond1.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaCCond1.TabIndex = 0
        Me.GBZonaCCond1.TabStop = False
        Me.GBZonaCCond1.Text = " Condición 1 "
        '
        'LZonaCCond1
        '
        Me.LZonaCCond1.AutoSize = True
        Me.LZonaCCond1.Location = New System.Drawing.Point(8, 24)
        Me.LZonaCCond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond1.Name = "LZonaCCond1"
        Me.LZonaCCond1.Size = New System.Drawing.Size(19, 17)
        Me.LZonaCCond1.TabIndex = 0
        Me.LZonaCCond1.Text = "l1"
        '
        'TBZonaCCond1
        '
        Me.TBZonaCCond1.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaCCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond1.Name = "TBZonaCCond1"
        Me.TBZonaCCond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond1.TabIndex = 1
        Me.TBZonaCCond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond1_
        '
        Me.LZonaCCond1_.AutoSize = True
        Me.LZonaCCond1_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaCCond1_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond1_.Name = "LZonaCCond1_"
        Me.LZonaCCond1_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaCCond1_.TabIndex = 2
        Me.LZonaCCond1_.Text = "l1_"
        '
        'GBZonaCCond2
        '
        Me.GBZonaCCond2.Controls.Add(Me.LZonaCCond2)
        Me.GBZonaCCond2.Controls.Add(Me.TBZonaCCond2)
        Me.GBZonaCCond2.Controls.Add(Me.LZonaCCond2_)
        Me.GBZonaCCond2.Location = New System.Drawing.Point(8, 65)
        Me.GBZonaCCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond2.Name = "GBZonaCCond2"
        Me.GBZonaCCond2.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond2.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaCCond2.TabIndex = 1
        Me.GBZonaCCond2.TabStop = False
        Me.GBZonaCCond2.Text = " Condición 2 "
        '
        'LZonaCCond2
        '
        Me.LZonaCCond2.AutoSize = True
        Me.LZonaCCond2.Location = New System.Drawing.Point(8, 24)
        Me.LZonaCCond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond2.Name = "LZonaCCond2"
        Me.LZonaCCond2.Size = New System.Drawing.Size(19, 17)
        Me.LZonaCCond2.TabIndex = 0
        Me.LZonaCCond2.Text = "l2"
        '
        'TBZonaCCond2
        '
        Me.TBZonaCCond2.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaCCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond2.Name = "TBZonaCCond2"
        Me.TBZonaCCond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond2.TabIndex = 1
        Me.TBZonaCCond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond2_
        '
        Me.LZonaCCond2_.AutoSize = True
        Me.LZonaCCond2_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaCCond2_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond2_.Name = "LZonaCCond2_"
        Me.LZonaCCond2_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaCCond2_.TabIndex = 2
        Me.LZonaCCond2_.Text = "l2_"
        '
        'GBZonaCCond3
        '
        Me.GBZonaCCond3.Controls.Add(Me.LZonaCCond3)
        Me.GBZonaCCond3.Controls.Add(Me.TBZonaCCond3)
        Me.GBZonaCCond3.Controls.Add(Me.LZonaCCond3_)
        Me.GBZonaCCond3.Location = New System.Drawing.Point(8, 123)
        Me.GBZonaCCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond3.Name = "GBZonaCCond3"
        Me.GBZonaCCond3.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond3.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaCCond3.TabIndex = 2
        Me.GBZonaCCond3.TabStop = False
        Me.GBZonaCCond3.Text = " Condición 3 "
        '
        'LZonaCCond3
        '
        Me.LZonaCCond3.AutoSize = True
        Me.LZonaCCond3.Location = New System.Drawing.Point(8, 24)
        Me.LZonaCCond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond3.Name = "LZonaCCond3"
        Me.LZonaCCond3.Size = New System.Drawing.Size(19, 17)
        Me.LZonaCCond3.TabIndex = 0
        Me.LZonaCCond3.Text = "l3"
        '
        'TBZonaCCond3
        '
        Me.TBZonaCCond3.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaCCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond3.Name = "TBZonaCCond3"
        Me.TBZonaCCond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond3.TabIndex = 1
        Me.TBZonaCCond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond3_
        '
        Me.LZonaCCond3_.AutoSize = True
        Me.LZonaCCond3_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaCCond3_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond3_.Name = "LZonaCCond3_"
        Me.LZonaCCond3_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaCCond3_.TabIndex = 2
        Me.LZonaCCond3_.Text = "l3_"
        '
        'GBZonaCCond4
        '
        Me.GBZonaCCond4.Controls.Add(Me.LZonaCCond4)
        Me.GBZonaCCond4.Controls.Add(Me.TBZonaCCond4)
        Me.GBZonaCCond4.Controls.Add(Me.LZonaCCond4_)
        Me.GBZonaCCond4.Location = New System.Drawing.Point(8, 181)
        Me.GBZonaCCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond4.Name = "GBZonaCCond4"
        Me.GBZonaCCond4.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond4.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaCCond4.TabIndex = 3
        Me.GBZonaCCond4.TabStop = False
        Me.GBZonaCCond4.Text = " Condición 4 "
        '
        'LZonaCCond4
        '
        Me.LZonaCCond4.AutoSize = True
        Me.LZonaCCond4.Location = New System.Drawing.Point(8, 24)
        Me.LZonaCCond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond4.Name = "LZonaCCond4"
        Me.LZonaCCond4.Size = New System.Drawing.Size(19, 17)
        Me.LZonaCCond4.TabIndex = 0
        Me.LZonaCCond4.Text = "l4"
        '
        'TBZonaCCond4
        '
        Me.TBZonaCCond4.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaCCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond4.Name = "TBZonaCCond4"
        Me.TBZonaCCond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond4.TabIndex = 1
        Me.TBZonaCCond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond4_
        '
        Me.LZonaCCond4_.AutoSize = True
        Me.LZonaCCond4_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaCCond4_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond4_.Name = "LZonaCCond4_"
        Me.LZonaCCond4_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaCCond4_.TabIndex = 2
        Me.LZonaCCond4_.Text = "l4_"
        '
        'GBZonaCCond5
        '
        Me.GBZonaCCond5.Controls.Add(Me.TBZonaCCond5)
        Me.GBZonaCCond5.Controls.Add(Me.LZonaCCond5)
        Me.GBZonaCCond5.Controls.Add(Me.LZonaCCond5_)
        Me.GBZonaCCond5.Location = New System.Drawing.Point(8, 239)
        Me.GBZonaCCond5.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond5.Name = "GBZonaCCond5"
        Me.GBZonaCCond5.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaCCond5.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaCCond5.TabIndex = 4
        Me.GBZonaCCond5.TabStop = False
        Me.GBZonaCCond5.Text = " Condición 5 "
        '
        'TBZonaCCond5
        '
        Me.TBZonaCCond5.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaCCond5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond5.Name = "TBZonaCCond5"
        Me.TBZonaCCond5.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond5.TabIndex = 1
        Me.TBZonaCCond5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond5
        '
        Me.LZonaCCond5.AutoSize = True
        Me.LZonaCCond5.Location = New System.Drawing.Point(8, 24)
        Me.LZonaCCond5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond5.Name = "LZonaCCond5"
        Me.LZonaCCond5.Size = New System.Drawing.Size(19, 17)
        Me.LZonaCCond5.TabIndex = 0
        Me.LZonaCCond5.Text = "l5"
        '
        'LZonaCCond5_
        '
        Me.LZonaCCond5_.AutoSize = True
        Me.LZonaCCond5_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaCCond5_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond5_.Name = "LZonaCCond5_"
        Me.LZonaCCond5_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaCCond5_.TabIndex = 2
        Me.LZonaCCond5_.Text = "l5_"
        '
        'ZonaUsuario
        '
        Me.ZonaUsuario.Controls.Add(Me.GBZonaUCond1)
        Me.ZonaUsuario.Controls.Add(Me.GBZonaUCond2)
        Me.ZonaUsuario.Controls.Add(Me.GBZonaUCond3)
        Me.ZonaUsuario.Controls.Add(Me.GBZonaUCond4)
        Me.ZonaUsuario.Controls.Add(Me.GBZonaUCond5)
        Me.ZonaUsuario.Location = New System.Drawing.Point(4, 25)
        Me.ZonaUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaUsuario.Name = "ZonaUsuario"
        Me.ZonaUsuario.Size = New System.Drawing.Size(588, 307)
        Me.ZonaUsuario.TabIndex = 3
        Me.ZonaUsuario.Text = "Zona Usuario"
        Me.ZonaUsuario.UseVisualStyleBackColor = True
        '
        'GBZonaUCond1
        '
        Me.GBZonaUCond1.Controls.Add(Me.LZonaUCond1)
        Me.GBZonaUCond1.Controls.Add(Me.TBZonaUcond1)
        Me.GBZonaUCond1.Controls.Add(Me.LZonaUCond1_)
        Me.GBZonaUCond1.Location = New System.Drawing.Point(9, 8)
        Me.GBZonaUCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond1.Name = "GBZonaUCond1"
        Me.GBZonaUCond1.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond1.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaUCond1.TabIndex = 0
        Me.GBZonaUCond1.TabStop = False
        Me.GBZonaUCond1.Text = " Condición 1 "
        '
        'LZonaUCond1
        '
        Me.LZonaUCond1.AutoSize = True
        Me.LZonaUCond1.Location = New System.Drawing.Point(8, 24)
        Me.LZonaUCond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond1.Name = "LZonaUCond1"
        Me.LZonaUCond1.Size = New System.Drawing.Size(19, 17)
        Me.LZonaUCond1.TabIndex = 0
        Me.LZonaUCond1.Text = "l1"
        '
        'TBZonaUcond1
        '
        Me.TBZonaUcond1.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaUcond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaUcond1.Name = "TBZonaUcond1"
        Me.TBZonaUcond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaUcond1.TabIndex = 1
        Me.TBZonaUcond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaUCond1_
        '
        Me.LZonaUCond1_.AutoSize = True
        Me.LZonaUCond1_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaUCond1_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond1_.Name = "LZonaUCond1_"
        Me.LZonaUCond1_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaUCond1_.TabIndex = 2
        Me.LZonaUCond1_.Text = "l1_"
        '
        'GBZonaUCond2
        '
        Me.GBZonaUCond2.Controls.Add(Me.LZonaUCond2)
        Me.GBZonaUCond2.Controls.Add(Me.TBZonaUcond2)
        Me.GBZonaUCond2.Controls.Add(Me.LZonaUCond2_)
        Me.GBZonaUCond2.Location = New System.Drawing.Point(8, 65)
        Me.GBZonaUCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond2.Name = "GBZonaUCond2"
        Me.GBZonaUCond2.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond2.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaUCond2.TabIndex = 0
        Me.GBZonaUCond2.TabStop = False
        Me.GBZonaUCond2.Text = " Condición 2 "
        '
        'LZonaUCond2
        '
        Me.LZonaUCond2.AutoSize = True
        Me.LZonaUCond2.Location = New System.Drawing.Point(8, 24)
        Me.LZonaUCond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond2.Name = "LZonaUCond2"
        Me.LZonaUCond2.Size = New System.Drawing.Size(19, 17)
        Me.LZonaUCond2.TabIndex = 0
        Me.LZonaUCond2.Text = "l2"
        '
        'TBZonaUcond2
        '
        Me.TBZonaUcond2.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaUcond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaUcond2.Name = "TBZonaUcond2"
        Me.TBZonaUcond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaUcond2.TabIndex = 1
        Me.TBZonaUcond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaUCond2_
        '
        Me.LZonaUCond2_.AutoSize = True
        Me.LZonaUCond2_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaUCond2_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond2_.Name = "LZonaUCond2_"
        Me.LZonaUCond2_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaUCond2_.TabIndex = 2
        Me.LZonaUCond2_.Text = "l2_"
        '
        'GBZonaUCond3
        '
        Me.GBZonaUCond3.Controls.Add(Me.LZonaUCond3)
        Me.GBZonaUCond3.Controls.Add(Me.TBZonaUcond3)
        Me.GBZonaUCond3.Controls.Add(Me.LZonaUCond3_)
        Me.GBZonaUCond3.Location = New System.Drawing.Point(8, 123)
        Me.GBZonaUCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond3.Name = "GBZonaUCond3"
        Me.GBZonaUCond3.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond3.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaUCond3.TabIndex = 1
        Me.GBZonaUCond3.TabStop = False
        Me.GBZonaUCond3.Text = " Condición 3 "
        '
        'LZonaUCond3
        '
        Me.LZonaUCond3.AutoSize = True
        Me.LZonaUCond3.Location = New System.Drawing.Point(8, 24)
        Me.LZonaUCond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond3.Name = "LZonaUCond3"
        Me.LZonaUCond3.Size = New System.Drawing.Size(19, 17)
        Me.LZonaUCond3.TabIndex = 0
        Me.LZonaUCond3.Text = "l3"
        '
        'TBZonaUcond3
        '
        Me.TBZonaUcond3.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaUcond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaUcond3.Name = "TBZonaUcond3"
        Me.TBZonaUcond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaUcond3.TabIndex = 1
        Me.TBZonaUcond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaUCond3_
        '
        Me.LZonaUCond3_.AutoSize = True
        Me.LZonaUCond3_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaUCond3_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond3_.Name = "LZonaUCond3_"
        Me.LZonaUCond3_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaUCond3_.TabIndex = 2
        Me.LZonaUCond3_.Text = "l3_"
        '
        'GBZonaUCond4
        '
        Me.GBZonaUCond4.Controls.Add(Me.LZonaUCond4)
        Me.GBZonaUCond4.Controls.Add(Me.TBZonaUcond4)
        Me.GBZonaUCond4.Controls.Add(Me.LZonaUCond4_)
        Me.GBZonaUCond4.Location = New System.Drawing.Point(8, 181)
        Me.GBZonaUCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond4.Name = "GBZonaUCond4"
        Me.GBZonaUCond4.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond4.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaUCond4.TabIndex = 2
        Me.GBZonaUCond4.TabStop = False
        Me.GBZonaUCond4.Text = " Condición 4 "
        '
        'LZonaUCond4
        '
        Me.LZonaUCond4.AutoSize = True
        Me.LZonaUCond4.Location = New System.Drawing.Point(8, 24)
        Me.LZonaUCond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond4.Name = "LZonaUCond4"
        Me.LZonaUCond4.Size = New System.Drawing.Size(19, 17)
        Me.LZonaUCond4.TabIndex = 0
        Me.LZonaUCond4.Text = "l4"
        '
        'TBZonaUcond4
        '
        Me.TBZonaUcond4.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaUcond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaUcond4.Name = "TBZonaUcond4"
        Me.TBZonaUcond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaUcond4.TabIndex = 1
        Me.TBZonaUcond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaUCond4_
        '
        Me.LZonaUCond4_.AutoSize = True
        Me.LZonaUCond4_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaUCond4_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond4_.Name = "LZonaUCond4_"
        Me.LZonaUCond4_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaUCond4_.TabIndex = 2
        Me.LZonaUCond4_.Text = "l4_"
        '
        'GBZonaUCond5
        '
        Me.GBZonaUCond5.Controls.Add(Me.LZonaUCond5)
        Me.GBZonaUCond5.Controls.Add(Me.TBZonaUcond5)
        Me.GBZonaUCond5.Controls.Add(Me.LZonaUCond5_)
        Me.GBZonaUCond5.Location = New System.Drawing.Point(8, 239)
        Me.GBZonaUCond5.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond5.Name = "GBZonaUCond5"
        Me.GBZonaUCond5.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaUCond5.Size = New System.Drawing.Size(569, 55)
        Me.GBZonaUCond5.TabIndex = 3
        Me.GBZonaUCond5.TabStop = False
        Me.GBZonaUCond5.Text = " Condición 5 "
        '
        'LZonaUCond5
        '
        Me.LZonaUCond5.AutoSize = True
        Me.LZonaUCond5.Location = New System.Drawing.Point(8, 24)
        Me.LZonaUCond5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond5.Name = "LZonaUCond5"
        Me.LZonaUCond5.Size = New System.Drawing.Size(19, 17)
        Me.LZonaUCond5.TabIndex = 0
        Me.LZonaUCond5.Text = "l5"
        '
        'TBZonaUcond5
        '
        Me.TBZonaUcond5.Location = New System.Drawing.Point(215, 21)
        Me.TBZonaUcond5.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaUcond5.Name = "TBZonaUcond5"
        Me.TBZonaUcond5.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaUcond5.TabIndex = 1
        Me.TBZonaUcond5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaUCond5_
        '
        Me.LZonaUCond5_.AutoSize = True
        Me.LZonaUCond5_.Location = New System.Drawing.Point(356, 24)
        Me.LZonaUCond5_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaUCond5_.Name = "LZonaUCond5_"
        Me.LZonaUCond5_.Size = New System.Drawing.Size(27, 17)
        Me.LZonaUCond5_.TabIndex = 2
        Me.LZonaUCond5_.Text = "l5_"
        '
        'LFuncion
        '
        Me.LFuncion.AutoSize = True
        Me.LFuncion.Location = New System.Drawing.Point(8, 100)
        Me.LFuncion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFuncion.Name = "LFuncion"
        Me.LFuncion.Size = New System.Drawing.Size(119, 17)
        Me.LFuncion.TabIndex = 6
        Me.LFuncion.Text = "Función del cable"
        '
        'LNombreUNE
        '
        Me.LNombreUNE.AutoSize = True
        Me.LNombreUNE.Location = New System.Drawing.Point(8, 41)
        Me.LNombreUNE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombreUNE.Name = "LNombreUNE"
        Me.LNombreUNE.Size = New System.Drawing.Size(91, 17)
        Me.LNombreUNE.TabIndex = 2
        Me.LNombreUNE.Text = "Nombre UNE"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 570)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(620, 54)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(385, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(495, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FPropiedadesConductorSeleccionado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(620, 624)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPropiedadesConductorSeleccionado"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Propiedades conductor seleccionado"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TabZonas.ResumeLayout(False)
        Me.ZonaA.ResumeLayout(False)
        Me.GBZonaACond1.ResumeLayout(False)
        Me.GBZonaACond1.PerformLayout()
        Me.GBZonaACond2.ResumeLayout(False)
        Me.GBZonaACond2.PerformLayout()
        Me.GBZonaACond3.ResumeLayout(False)
        Me.GBZonaACond3.PerformLayout()
        Me.GBZonaACond4.ResumeLayout(False)
        Me.GBZonaACond4.PerformLayout()
        Me.GBZonaACond5.ResumeLayout(False)
        Me.GBZonaACond5.PerformLayout()
        Me.ZonaB.ResumeLayout(False)
        Me.GBZonaBCond1.ResumeLayout(False)
        Me.GBZonaBCond1.PerformLayout()
        Me.GBZonaBCond2.ResumeLayout(False)
        Me.GBZonaBCond2.PerformLayout()
        Me.GBZonaBCond3.ResumeLayout(False)
        Me.GBZonaBCond3.PerformLayout()
        Me.GBZonaBCond4.ResumeLayout(False)
        Me.GBZonaBCond4.PerformLayout()
        Me.GBZonaBCond5.ResumeLayout(False)
        Me.GBZonaBCond5.PerformLayout()
        Me.ZonaC.ResumeLayout(False)
        Me.GBZonaCCond1.ResumeLayout(False)
        Me.GBZonaCCond1.PerformLayout()
        Me.GBZonaCCond2.ResumeLayout(False)
        Me.GBZonaCCond2.PerformLayout()
        Me.GBZonaCCond3.ResumeLayout(False)
        Me.GBZonaCCond3.PerformLayout()
        Me.GBZonaCCond4.ResumeLayout(False)
        Me.GBZonaCCond4.PerformLayout()
        Me.GBZonaCCond5.ResumeLayout(False)
        Me.GBZonaCCond5.PerformLayout()
        Me.ZonaUsuario.ResumeLayout(False)
        Me.GBZonaUCond1.ResumeLayout(False)
        Me.GBZonaUCond1.PerformLayout()
        Me.GBZonaUCond2.ResumeLayout(False)
        Me.GBZonaUCond2.PerformLayout()
        Me.GBZonaUCond3.ResumeLayout(False)
        Me.GBZonaUCond3.PerformLayout()
        Me.GBZonaUCond4.ResumeLayout(False)
        Me.GBZonaUCond4.PerformLayout()
        Me.GBZonaUCond5.ResumeLayout(False)
        Me.GBZonaUCond5.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
