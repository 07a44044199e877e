Partial Class FPlanos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPlanos))
        Me.Contenedor = New System.Windows.Forms.ToolStripContainer()
        Me.Planos = New System.Windows.Forms.SplitContainer()
        Me.PanelImagenActivoPlanta = New System.Windows.Forms.Panel()
        Me.ImagenControlActivado = New System.Windows.Forms.PictureBox()
        Me.PlantaGUI = New AxVECAD_OCXLib.AxVecad()
        Me.PanelImagenActivoPerfil = New System.Windows.Forms.Panel()
        Me.ImagenControlDesActivado = New System.Windows.Forms.PictureBox()
        Me.PerfilGUI = New AxVECAD_OCXLib.AxVecad()
        Me.BarraHerramientasPlanos = New System.Windows.Forms.ToolStrip()
        Me.BAumentarZoom = New System.Windows.Forms.ToolStripButton()
        Me.BDisminuirZoom = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BZoomCompleto = New System.Windows.Forms.ToolStripButton()
        Me.BZoomMouse = New System.Windows.Forms.ToolStripButton()
        Me.BSeleccionarArea = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BKCatenaria = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarCatenariasModoA = New System.Windows.Forms.ToolStripButton()
        Me.BInsertarCatenariasModoB = New System.Windows.Forms.ToolStripButton()
        Me.BInsertarAlturaConstante = New System.Windows.Forms.ToolStripButton()
        Me.BInsertarVanoConstante = New System.Windows.Forms.ToolStripButton()
        Me.BInsertarVanoAlturaConstante = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarApoyo = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarApoyo = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BMoverApoyoConCambioDeAltura = New System.Windows.Forms.ToolStripButton()
        Me.BMoverApoyoSinCambioDeAltura = New System.Windows.Forms.ToolStripButton()
        Me.BMoverApoyoModoTangente = New System.Windows.Forms.ToolStripButton()
        Me.BMoverApoyoModoManual = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BEliminarCatenaria = New System.Windows.Forms.ToolStripButton()
        Me.BBorrarReplanteo = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInvertirTextoPlanta = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BCambiarColorPlanta = New System.Windows.Forms.ToolStripButton()
        Me.BRedibujarPlanos = New System.Windows.Forms.ToolStripButton()
        Me.BBarraVPlanosSeparador9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BMedirDistancia = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToEndPoint = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToMidPoint = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToCenter = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToIntersection = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToPerpendicular = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToTangent = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToNearest = New System.Windows.Forms.ToolStripButton()
        Me.BSnapToNone = New System.Windows.Forms.ToolStripButton()
        Me.PopUpApoyo = New System.Windows.Forms.ToolTip(Me.components)
        Me.Contenedor.ContentPanel.SuspendLayout()
        Me.Contenedor.TopToolStripPanel.SuspendLayout()
        Me.Contenedor.SuspendLayout()
        CType(Me.Planos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Planos.Panel1.SuspendLayout()
        Me.Planos.Panel2.SuspendLayout()
        Me.Planos.SuspendLayout()
        Me.PanelImagenActivoPlanta.SuspendLayout()
        CType(Me.ImagenControlActivado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlantaGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelImagenActivoPerfil.SuspendLayout()
        CType(Me.ImagenControlDesActivado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerfilGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraHerramientasPlanos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Contenedor
        '
        Me.Contenedor.AllowDrop = True
        '
        'Contenedor.ContentPanel
        '
        Me.Contenedor.ContentPanel.AllowDrop = True
        Me.Contenedor.ContentPanel.Controls.Add(Me.Planos)
        Me.Contenedor.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Contenedor.ContentPanel.Size = New System.Drawing.Size(1012, 719)
        Me.Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contenedor.LeftToolStripPanelVisible = False
        Me.Contenedor.Location = New System.Drawing.Point(0, 0)
        Me.Contenedor.Margin = New System.Windows.Forms.Padding(0)
        Me.Contenedor.Name = "Contenedor"
        Me.Contenedor.RightToolStripPanelVisible = False
        Me.Contenedor.Size = New System.Drawing.Size(1012, 750)
        Me.Contenedor.TabIndex = 0
        Me.Contenedor.Text = "ToolStripContainer1"
        '
        'Contenedor.TopToolStripPanel
        '
        Me.Contenedor.TopToolStripPanel.BackColor = System.Drawing.Color.Silver
        Me.Contenedor.TopToolStripPanel.Controls.Add(Me.BarraHerramientasPlanos)
        '
        'Planos
        '
        Me.Planos.BackColor = System.Drawing.SystemColors.Control
        Me.Planos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Planos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Planos.Location = New System.Drawing.Point(0, 0)
        Me.Planos.Margin = New System.Windows.Forms.Padding(0)
        Me.Planos.Name = "Planos"
        Me.Planos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Planos.Panel1
        '
        Me.Planos.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Planos.Panel1.Controls.Add(Me.PanelImagenActivoPlanta)
        Me.Planos.Panel1.Controls.Add(Me.PlantaGUI)
        Me.Planos.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'Planos.Panel2
        '
        Me.Planos.Panel2.Controls.Add(Me.PanelImagenActivoPerfil)
        Me.Planos.Panel2.Controls.Add(Me.PerfilGUI)
        Me.Planos.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Planos.Size = New System.Drawing.Size(1012, 719)
        Me.Planos.SplitterDistance = 331
        Me.Planos.SplitterWidth = 6
        Me.Planos.TabIndex = 0
        '
        'PanelImagenActivoPlanta
        '
        Me.PanelImagenActivoPlanta.BackColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivoPlanta.Controls.Add(Me.ImagenControlActivado)
        Me.PanelImagenActivoPlanta.ForeColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivoPlanta.Location = New System.Drawing.Point(0, 0)
        Me.PanelImagenActivoPlanta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelImagenActivoPlanta.Name = "PanelImagenActivoPlanta"
        Me.PanelImagenActivoPlanta.Size = New System.Drawing.Size(37, 39)
        Me.PanelImagenActivoPlanta.TabIndex = 0
        '
        'ImagenControlActivado
        '
        Me.ImagenControlActivado.BackColor = System.Drawing.Color.Transparent
        Me.ImagenControlActivado.BackgroundImage = CType(resources.GetObject("ImagenControlActivado.BackgroundImage"), System.Drawing.Image)
        Me.ImagenControlActivado.Image = CType(resources.GetObject("ImagenControlActivado.Image"), System.Drawing.Image)
        Me.ImagenControlActivado.Location = New System.Drawing.Point(0, 0)
        Me.ImagenControlActivado.Margin = New System.Windows.Forms.Padding(0)
        Me.ImagenControlActivado.Name = "ImagenControlActivado"
        Me.ImagenControlActivado.Size = New System.Drawing.Size(37, 39)
        Me.ImagenControlActivado.TabIndex = 2
        Me.ImagenControlActivado.TabStop = False
        '
        'PlantaGUI
        '
        Me.PlantaGUI.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.PlantaGUI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlantaGUI.Enabled = True
        Me.PlantaGUI.Location = New System.Drawing.Point(0, 0)
        Me.PlantaGUI.Margin = New System.Windows.Forms.Padding(0)
        Me.PlantaGUI.Name = "PlantaGUI"
        Me.PlantaGUI.OcxState = CType(resources.GetObject("PlantaGUI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PlantaGUI.Size = New System.Drawing.Size(1008, 327)
        Me.PlantaGUI.TabIndex = 1
        Me.PlantaGUI.UseWaitCursor = True
        '
        'PanelImagenActivoPerfil
        '
        Me.PanelImagenActivoPerfil.BackColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivoPerfil.Controls.Add(Me.ImagenControlDesActivado)
        Me.PanelImagenActivoPerfil.ForeColor = System.Drawing.Color.Transparent
        Me.PanelImagenActivoPerfil.Location = New System.Drawing.Point(0, 0)
        Me.PanelImagenActivoPerfil.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelImagenActivoPerfil.Name = "PanelImagenActivoPerfil"
        Me.PanelImagenActivoPerfil.Size = New System.Drawing.Size(37, 39)
        Me.PanelImagenActivoPerfil.TabIndex = 2
        '
        'ImagenControlDesActivado
        '
        Me.ImagenControlDesActivado.BackColor = System.Drawing.Color.Transparent
        Me.ImagenControlDesActivado.BackgroundImage = CType(resources.GetObject("ImagenControlDesActivado.BackgroundImage"), System.Drawing.Image)
        Me.ImagenControlDesActivado.Image = CType(resources.GetObject("ImagenControlDesActivado.Image"), System.Drawing.Image)
        Me.ImagenControlDesActivado.Location = New System.Drawing.Point(0, 0)
        Me.ImagenControlDesActivado.Margin = New System.Windows.Forms.Padding(0)
        Me.ImagenControlDesActivado.Name = "ImagenControlDesActivado"
        Me.ImagenControlDesActivado.Size = New System.Drawing.Size(37, 39)
        Me.ImagenControlDesActivado.TabIndex = 2
        Me.ImagenControlDesActivado.TabStop = False
        '
        'PerfilGUI
        '
        Me.PerfilGUI.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.PerfilGUI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PerfilGUI.Enabled = True
        Me.PerfilGUI.Location = New System.Drawing.Point(0, 0)
        Me.PerfilGUI.Margin = New System.Windows.Forms.Padding(0)
        Me.PerfilGUI.Name = "PerfilGUI"
        Me.PerfilGUI.OcxState = CType(resources.GetObject("PerfilGUI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PerfilGUI.Size = New System.Drawing.Size(1008, 378)
        Me.PerfilGUI.TabIndex = 3
        '
        'BarraHerramientasPlanos
        '
        Me.BarraHerramientasPlanos.BackColor = System.Drawing.SystemColors.Control
        Me.BarraHerramientasPlanos.Dock = System.Windows.Forms.DockStyle.None
        Me.BarraHerramientasPlanos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BarraHerramientasPlanos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BAumentarZoom, Me.BDisminuirZoom, Me.BBarraVPlanosSeparador1, Me.BZoomCompleto, Me.BZoomMouse, Me.BSeleccionarArea, Me.BBarraVPlanosSeparador2, Me.BKCatenaria, Me.BBarraVPlanosSeparador3, Me.BInsertarCatenariasModoA, Me.BInsertarCatenariasModoB, Me.BInsertarAlturaConstante, Me.BInsertarVanoConstante, Me.BInsertarVanoAlturaConstante, Me.BBarraVPlanosSeparador4, Me.BInsertarApoyo, Me.BEliminarApoyo, Me.BBarraVPlanosSeparador5, Me.BMoverApoyoConCambioDeAltura, Me.BMoverApoyoSinCambioDeAltura, Me.BMoverApoyoModoTangente, Me.BMoverApoyoModoManual, Me.BBarraVPlanosSeparador6, Me.BEliminarCatenaria, Me.BBorrarReplanteo, Me.BBarraVPlanosSeparador7, Me.BInvertirTextoPlanta, Me.BBarraVPlanosSeparador8, Me.BCambiarColorPlanta, Me.BRedibujarPlanos, Me.BBarraVPlanosSeparador9, Me.BMedirDistancia, Me.BSnapToEndPoint, Me.BSnapToMidPoint, Me.BSnapToCenter, Me.BSnapToIntersection, Me.BSnapToPerpendicular, Me.BSnapToTangent, Me.BSnapToNearest, Me.BSnapToNone})
        Me.BarraHerramientasPlanos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.BarraHerramientasPlanos.Location = New System.Drawing.Point(0, 0)
        Me.BarraHerramientasPlanos.Name = "BarraHerramientasPlanos"
        Me.BarraHerramientasPlanos.Padding = New System.Windows.Forms.Padding(0)
        Me.BarraHerramientasPlanos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.BarraHerramientasPlanos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BarraHerramientasPlanos.Size = New System.Drawing.Size(1012, 31)
        Me.BarraHerramientasPlanos.Stretch = True
        Me.BarraHerramientasPlanos.TabIndex = 10
        '
        'BAumentarZoom
        '
        Me.BAumentarZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BAumentarZoom.Image = CType(resources.GetObject("BAumentarZoom.Image"), System.Drawing.Image)
        Me.BAumentarZoom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BAumentarZoom.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BAumentarZoom.Name = "BAumentarZoom"
        Me.BAumentarZoom.Size = New System.Drawing.Size(24, 28)
        Me.BAumentarZoom.Text = "Aumentar Zoom"
        '
        'BDisminuirZoom
        '
        Me.BDisminuirZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BDisminuirZoom.Image = CType(resources.GetObject("BDisminuirZoom.Image"), System.Drawing.Image)
        Me.BDisminuirZoom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BDisminuirZoom.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BDisminuirZoom.Name = "BDisminuirZoom"
        Me.BDisminuirZoom.Size = New System.Drawing.Size(24, 28)
        Me.BDisminuirZoom.Text = "Reducir Zoom"
        '
        'BBarraVPlanosSeparador1
        '
        Me.BBarraVPlanosSeparador1.Name = "BBarraVPlanosSeparador1"
        Me.BBarraVPlanosSeparador1.Size = New System.Drawing.Size(6, 31)
        '
        'BZoomCompleto
        '
        Me.BZoomCompleto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomCompleto.Image = CType(resources.GetObject("BZoomCompleto.Image"), System.Drawing.Image)
        Me.BZoomCompleto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BZoomCompleto.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BZoomCompleto.Name = "BZoomCompleto"
        Me.BZoomCompleto.Size = New System.Drawing.Size(28, 28)
        Me.BZoomCompleto.Text = "Zoom Completo"
        '
        'BZoomMouse
        '
        Me.BZoomMouse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomMouse.Image = CType(resources.GetObject("BZoomMouse.Image"), System.Drawing.Image)
        Me.BZoomMouse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BZoomMouse.Name = "BZoomMouse"
        Me.BZoomMouse.Size = New System.Drawing.Size(24, 28)
        Me.BZoomMouse.Text = "Zoom click izquierdo"
        '
        'BSeleccionarArea
        '
        Me.BSeleccionarArea.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSeleccionarArea.Image = Global.PosteWin_v4._0.My.Resources.Resources.SELECCIONARAREA
        Me.BSeleccionarArea.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSeleccionarArea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSeleccionarArea.Name = "BSeleccionarArea"
        Me.BSeleccionarArea.Size = New System.Drawing.Size(28, 28)
        Me.BSeleccionarArea.Text = "Seleccionar área"
        '
        'BBarraVPlanosSeparador2
        '
        Me.BBarraVPlanosSeparador2.Name = "BBarraVPlanosSeparador2"
        Me.BBarraVPlanosSeparador2.Size = New System.Drawing.Size(6, 31)
        '
        'BKCatenaria
        '
        Me.BKCatenaria.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BKCatenaria.Image = CType(resources.GetObject("BKCatenaria.Image"), System.Drawing.Image)
        Me.BKCatenaria.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BKCatenaria.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.BKCatenaria.Name = "BKCatenaria"
        Me.BKCatenaria.Size = New System.Drawing.Size(24, 28)
        Me.BKCatenaria.Text = "Datos de partida para el replanteo"
        '
        'BBarraVPlanosSeparador3
        '
        Me.BBarraVPlanosSeparador3.Name = "BBarraVPlanosSeparador3"
        Me.BBarraVPlanosSeparador3.Size = New System.Drawing.Size(6, 31)
        '
        'BInsertarCatenariasModoA
        '
        Me.BInsertarCatenariasModoA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarCatenariasModoA.Image = CType(resources.GetObject("BInsertarCatenariasModoA.Image"), System.Drawing.Image)
        Me.BInsertarCatenariasModoA.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BInsertarCatenariasModoA.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.BInsertarCatenariasModoA.Name = "BInsertarCatenariasModoA"
        Me.BInsertarCatenariasModoA.Size = New System.Drawing.Size(24, 28)
        Me.BInsertarCatenariasModoA.Text = "Insertar catenarias modo manual"
        '
        'BInsertarCatenariasModoB
        '
        Me.BInsertarCatenariasModoB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarCatenariasModoB.Image = Global.PosteWin_v4._0.My.Resources.Resources.CATENARIAMODOTANGENTE
        Me.BInsertarCatenariasModoB.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BInsertarCatenariasModoB.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.BInsertarCatenariasModoB.Name = "BInsertarCatenariasModoB"
        Me.BInsertarCatenariasModoB.Size = New System.Drawing.Size(28, 28)
        Me.BInsertarCatenariasModoB.Text = "Insertar catenarias modo tangente"
        '
        'BInsertarAlturaConstante
        '
        Me.BInsertarAlturaConstante.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarAlturaConstante.Image = Global.PosteWin_v4._0.My.Resources.Resources.alturaConstante
        Me.BInsertarAlturaConstante.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarAlturaConstante.Name = "BInsertarAlturaConstante"
        Me.BInsertarAlturaConstante.Size = New System.Drawing.Size(23, 28)
        Me.BInsertarAlturaConstante.Text = "Insertar catenarias con apoyos de altura constante"
        '
        'BInsertarVanoConstante
        '
        Me.BInsertarVanoConstante.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarVanoConstante.Image = Global.PosteWin_v4._0.My.Resources.Resources.vanoConstante
        Me.BInsertarVanoConstante.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarVanoConstante.Name = "BInsertarVanoConstante"
        Me.BInsertarVanoConstante.Size = New System.Drawing.Size(23, 28)
        Me.BInsertarVanoConstante.Text = "Insertar catenarias con vanos constantes"
        '
        'BInsertarVanoAlturaConstante
        '
        Me.BInsertarVanoAlturaConstante.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarVanoAlturaConstante.Image = Global.PosteWin_v4._0.My.Resources.Resources.vanoConstantealturaAprox
        Me.BInsertarVanoAlturaConstante.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarVanoAlturaConstante.Name = "BInsertarVanoAlturaConstante"
        Me.BInsertarVanoAlturaConstante.Size = New System.Drawing.Size(23, 28)
        Me.BInsertarVanoAlturaConstante.Text = "Insertar catenarias con vanos constantes y alturas iguales"
        '
        'BBarraVPlanosSeparador4
        '
        Me.BBarraVPlanosSeparador4.Name = "BBarraVPlanosSeparador4"
        Me.BBarraVPlanosSeparador4.Size = New System.Drawing.Size(6, 31)
        '
        'BInsertarApoyo
        '
        Me.BInsertarApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarApoyo.Image = CType(resources.GetObject("BInsertarApoyo.Image"), System.Drawing.Image)
        Me.BInsertarApoyo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BInsertarApoyo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BInsertarApoyo.Name = "BInsertarApoyo"
        Me.BInsertarApoyo.Size = New System.Drawing.Size(24, 28)
        Me.BInsertarApoyo.Text = "Insertar apoyo"
        '
        'BEliminarApoyo
        '
        Me.BEliminarApoyo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarApoyo.Image = CType(resources.GetObject("BEliminarApoyo.Image"), System.Drawing.Image)
        Me.BEliminarApoyo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BEliminarApoyo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BEliminarApoyo.Name = "BEliminarApoyo"
        Me.BEliminarApoyo.Size = New System.Drawing.Size(24, 28)
        Me.BEliminarApoyo.Text = "Eliminar apoyo"
        '
        'BBarraVPlanosSeparador5
        '
        Me.BBarraVPlanosSeparador5.Name = "BBarraVPlanosSeparador5"
        Me.BBarraVPlanosSeparador5.Size = New System.Drawing.Size(6, 31)
        '
        'BMoverApoyoConCambioDeAltura
        '
        Me.BMoverApoyoConCambioDeAltura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BMoverApoyoConCambioDeAltura.Image = Global.PosteWin_v4._0.My.Resources.Resources.MOVERLIBRE
        Me.BMoverApoyoConCambioDeAltura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BMoverApoyoConCambioDeAltura.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BMoverApoyoConCambioDeAltura.Name = "BMoverApoyoConCambioDeAltura"
        Me.BMoverApoyoConCambioDeAltura.Size = New System.Drawing.Size(28, 28)
        Me.BMoverApoyoConCambioDeAltura.Text = "Mover apoyo (con cambio de altura)"
        '
        'BMoverApoyoSinCambioDeAltura
        '
        Me.BMoverApoyoSinCambioDeAltura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BMoverApoyoSinCambioDeAltura.Image = Global.PosteWin_v4._0.My.Resources.Resources.MOVERH
        Me.BMoverApoyoSinCambioDeAltura.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BMoverApoyoSinCambioDeAltura.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BMoverApoyoSinCambioDeAltura.Name = "BMoverApoyoSinCambioDeAltura"
        Me.BMoverApoyoSinCambioDeAltura.Size = New System.Drawing.Size(28, 28)
        Me.BMoverApoyoSinCambioDeAltura.Text = "Mover apoyo (sin cambio de altura)"
        '
        'BMoverApoyoModoTangente
        '
        Me.BMoverApoyoModoTangente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BMoverApoyoModoTangente.Image = Global.PosteWin_v4._0.My.Resources.Resources.MOVERTANGENTE
        Me.BMoverApoyoModoTangente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BMoverApoyoModoTangente.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BMoverApoyoModoTangente.Name = "BMoverApoyoModoTangente"
        Me.BMoverApoyoModoTangente.Size = New System.Drawing.Size(28, 28)
        Me.BMoverApoyoModoTangente.Text = "Mover apoyo con catenarias tangentes al terreno"
        '
        'BMoverApoyoModoManual
        '
        Me.BMoverApoyoModoManual.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BMoverApoyoModoManual.Image = Global.PosteWin_v4._0.My.Resources.Resources.MOVERMANUAL
        Me.BMoverApoyoModoManual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BMoverApoyoModoManual.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BMoverApoyoModoManual.Name = "BMoverApoyoModoManual"
        Me.BMoverApoyoModoManual.Size = New System.Drawing.Size(28, 28)
        Me.BMoverApoyoModoManual.Text = "Mover apoyo manualmente"
        '
        'BBarraVPlanosSeparador6
        '
        Me.BBarraVPlanosSeparador6.Name = "BBarraVPlanosSeparador6"
        Me.BBarraVPlanosSeparador6.Size = New System.Drawing.Size(6, 31)
        '
        'BEliminarCatenaria
        '
        Me.BEliminarCatenaria.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarCatenaria.Image = CType(resources.GetObject("BEliminarCatenaria.Image"), System.Drawing.Image)
        Me.BEliminarCatenaria.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BEliminarCatenaria.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BEliminarCatenaria.Name = "BEliminarCatenaria"
        Me.BEliminarCatenaria.Size = New System.Drawing.Size(24, 28)
        Me.BEliminarCatenaria.Text = "Borrar catenaria"
        '
        'BBorrarReplanteo
        '
        Me.BBorrarReplanteo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBorrarReplanteo.Image = CType(resources.GetObject("BBorrarReplanteo.Image"), System.Drawing.Image)
        Me.BBorrarReplanteo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BBorrarReplanteo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BBorrarReplanteo.Name = "BBorrarReplanteo"
        Me.BBorrarReplanteo.Size = New System.Drawing.Size(24, 28)
        Me.BBorrarReplanteo.Text = "Borrar replanteo"
        '
        'BBarraVPlanosSeparador7
        '
        Me.BBarraVPlanosSeparador7.Name = "BBarraVPlanosSeparador7"
        Me.BBarraVPlanosSeparador7.Size = New System.Drawing.Size(6, 31)
        '
        'BInvertirTextoPlanta
        '
        Me.BInvertirTextoPlanta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInvertirTextoPlanta.Image = Global.PosteWin_v4._0.My.Resources.Resources.INVERTIR
        Me.BInvertirTextoPlanta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInvertirTextoPlanta.Name = "BInvertirTextoPlanta"
        Me.BInvertirTextoPlanta.Size = New System.Drawing.Size(23, 28)
        Me.BInvertirTextoPlanta.Text = "Invertir texto de la planta (Excepto denominación del apoyo)"
        '
        'BBarraVPlanosSeparador8
        '
        Me.BBarraVPlanosSeparador8.Name = "BBarraVPlanosSeparador8"
        Me.BBarraVPlanosSeparador8.Size = New System.Drawing.Size(6, 31)
        '
        'BCambiarColorPlanta
        '
        Me.BCambiarColorPlanta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCambiarColorPlanta.Image = Global.PosteWin_v4._0.My.Resources.Resources.CAMBIARCOLOR
        Me.BCambiarColorPlanta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCambiarColorPlanta.Name = "BCambiarColorPlanta"
        Me.BCambiarColorPlanta.Size = New System.Drawing.Size(23, 28)
        Me.BCambiarColorPlanta.Text = "Cambiar color de las entidades no relevantes del trazado de la planta"
        '
        'BRedibujarPlanos
        '
        Me.BRedibujarPlanos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BRedibujarPlanos.Image = Global.PosteWin_v4._0.My.Resources.Resources.REDIBUJAR
        Me.BRedibujarPlanos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRedibujarPlanos.Name = "BRedibujarPlanos"
        Me.BRedibujarPlanos.Size = New System.Drawing.Size(23, 28)
        Me.BRedibujarPlanos.Text = "Redibujar"
        '
        'BBarraVPlanosSeparador9
        '
        Me.BBarraVPlanosSeparador9.Name = "BBarraVPlanosSeparador9"
        Me.BBarraVPlanosSeparador9.Size = New System.Drawing.Size(6, 31)
        '
        'BMedirDistancia
        '
        Me.BMedirDistancia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BMedirDistancia.Image = CType(resources.GetObject("BMedirDistancia.Image"), System.Drawing.Image)
        Me.BMedirDistancia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BMedirDistancia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BMedirDistancia.Name = "BMedirDistancia"
        Me.BMedirDistancia.Size = New System.Drawing.Size(24, 28)
        Me.BMedirDistancia.Text = "Medir distancias"
        '
        'BSnapToEndPoint
        '
        Me.BSnapToEndPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToEndPoint.Image = CType(resources.GetObject("BSnapToEndPoint.Image"), System.Drawing.Image)
        Me.BSnapToEndPoint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToEndPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToEndPoint.Name = "BSnapToEndPoint"
        Me.BSnapToEndPoint.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToEndPoint.Text = "Snap al punto final"
        '
        'BSnapToMidPoint
        '
        Me.BSnapToMidPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToMidPoint.Image = CType(resources.GetObject("BSnapToMidPoint.Image"), System.Drawing.Image)
        Me.BSnapToMidPoint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToMidPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToMidPoint.Name = "BSnapToMidPoint"
        Me.BSnapToMidPoint.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToMidPoint.Text = "Snap al punto medio"
        '
        'BSnapToCenter
        '
        Me.BSnapToCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToCenter.Image = CType(resources.GetObject("BSnapToCenter.Image"), System.Drawing.Image)
        Me.BSnapToCenter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToCenter.Name = "BSnapToCenter"
        Me.BSnapToCenter.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToCenter.Text = "Snap al centro"
        '
        'BSnapToIntersection
        '
        Me.BSnapToIntersection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToIntersection.Image = CType(resources.GetObject("BSnapToIntersection.Image"), System.Drawing.Image)
        Me.BSnapToIntersection.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToIntersection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToIntersection.Name = "BSnapToIntersection"
        Me.BSnapToIntersection.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToIntersection.Text = "Snap a la intersección"
        '
        'BSnapToPerpendicular
        '
        Me.BSnapToPerpendicular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToPerpendicular.Image = CType(resources.GetObject("BSnapToPerpendicular.Image"), System.Drawing.Image)
        Me.BSnapToPerpendicular.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToPerpendicular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToPerpendicular.Name = "BSnapToPerpendicular"
        Me.BSnapToPerpendicular.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToPerpendicular.Text = "Snap para la perpendicular"
        '
        'BSnapToTangent
        '
        Me.BSnapToTangent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToTangent.Image = CType(resources.GetObject("BSnapToTangent.Image"), System.Drawing.Image)
        Me.BSnapToTangent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToTangent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToTangent.Name = "BSnapToTangent"
        Me.BSnapToTangent.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToTangent.Text = "Snap para la tangente"
        '
        'BSnapToNearest
        '
        Me.BSnapToNearest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToNearest.Image = CType(resources.GetObject("BSnapToNearest.Image"), System.Drawing.Image)
        Me.BSnapToNearest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToNearest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToNearest.Name = "BSnapToNearest"
        Me.BSnapToNearest.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToNearest.Text = "Snap para el más cercano"
        '
        'BSnapToNone
        '
        Me.BSnapToNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSnapToNone.Image = CType(resources.GetObject("BSnapToNone.Image"), System.Drawing.Image)
        Me.BSnapToNone.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BSnapToNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSnapToNone.Name = "BSnapToNone"
        Me.BSnapToNone.Size = New System.Drawing.Size(24, 28)
        Me.BSnapToNone.Text = "Snap a ninguno"
        '
        'PopUpApoyo
        '
        Me.PopUpApoyo.AutomaticDelay = 0
        Me.PopUpApoyo.AutoPopDelay = 0
        Me.PopUpApoyo.InitialDelay = 0
        Me.PopUpApoyo.IsBalloon = True
        Me.PopUpApoyo.ReshowDelay = 0
        Me.PopUpApoyo.Tag = ""
        '
        'FPlanos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(1012, 750)
        Me.ControlBox = False
        Me.Controls.Add(Me.Contenedor)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FPlanos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Planos"
        Me.Contenedor.ContentPanel.ResumeLayout(False)
        Me.Contenedor.TopToolStripPanel.ResumeLayout(False)
        Me.Contenedor.TopToolStripPanel.PerformLayout()
        Me.Contenedor.ResumeLayout(False)
        Me.Contenedor.PerformLayout()
        Me.Planos.Panel1.ResumeLayout(False)
        Me.Planos.Panel2.ResumeLayout(False)
        CType(Me.Planos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Planos.ResumeLayout(False)
        Me.PanelImagenActivoPlanta.ResumeLayout(False)
        CType(Me.ImagenControlActivado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlantaGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelImagenActivoPerfil.ResumeLayout(False)
        CType(Me.ImagenControlDesActivado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerfilGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraHerramientasPlanos.ResumeLayout(False)
        Me.BarraHerramientasPlanos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
