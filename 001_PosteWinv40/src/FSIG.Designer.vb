Partial Class FSIG
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSIG))
        Me.BarraMenu = New System.Windows.Forms.MenuStrip()
        Me.BInsertarCapa = New System.Windows.Forms.ToolStripMenuItem()
        Me.BInsertarCapaArchivos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BInsertarCapaOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCoordenadasTrazado = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCruzamientos = New System.Windows.Forms.ToolStripMenuItem()
        Me.BContorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.BTrazaPerfil = New System.Windows.Forms.ToolStripMenuItem()
        Me.B3D = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarraEstado = New System.Windows.Forms.StatusStrip()
        Me.LBarraEstado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BarraProgreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.leyenda = New LegendControl.Legend()
        Me.map = New AxMapWinGIS.AxMap()
        Me.BarraHerramientas = New System.Windows.Forms.ToolStrip()
        Me.BNinguno = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.BZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BPan = New System.Windows.Forms.ToolStripButton()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFullExtents = New System.Windows.Forms.ToolStripButton()
        Me.BZoomLayer = New System.Windows.Forms.ToolStripButton()
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BZoomPrev = New System.Windows.Forms.ToolStripButton()
        Me.BZoomNext = New System.Windows.Forms.ToolStripButton()
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BInsertarNodoTrazado = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarUltimoNodoTrazado = New System.Windows.Forms.ToolStripButton()
        Me.EliminarTrazado = New System.Windows.Forms.ToolStripButton()
        Me.Separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BEliminarCapa = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarTodo = New System.Windows.Forms.ToolStripButton()
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BRedibujar = New System.Windows.Forms.ToolStripButton()
        Me.Separator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BCrearShapeFile = New System.Windows.Forms.ToolStripButton()
        Me.BEliminarShapeFile = New System.Windows.Forms.ToolStripButton()
        Me.BCrearShape = New System.Windows.Forms.ToolStripButton()
        Me.BBorrarShape = New System.Windows.Forms.ToolStripButton()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.LdXdY = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.BarraMenu.SuspendLayout()
        Me.BarraEstado.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.map, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarraHerramientas.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.SuspendLayout()
        'BarraMenu
        Me.BarraMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BInsertarCapa, Me.BCoordenadasTrazado, Me.BCruzamientos, Me.BContorno, Me.BTrazaPerfil, Me.B3D})
        Me.BarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.BarraMenu.Name = "BarraMenu"
        Me.BarraMenu.Size = New System.Drawing.Size(882, 28)
        Me.BarraMenu.TabIndex = 6
        Me.BarraMenu.Text = "Menu"
        'BInsertarCapa
        Me.BInsertarCapa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BInsertarCapaArchivos, Me.BInsertarCapaOnline})
        Me.BInsertarCapa.Name = "BInsertarCapa"
        Me.BInsertarCapa.Size = New System.Drawing.Size(70, 24)
        Me.BInsertarCapa.Text = "Insertar"
        'BInsertarCapaArchivos
        Me.BInsertarCapaArchivos.Name = "BInsertarCapaArchivos"
        Me.BInsertarCapaArchivos.Size = New System.Drawing.Size(152, 24)
        Me.BInsertarCapaArchivos.Text = "Archivos...."
        'BInsertarCapaOnline
        Me.BInsertarCapaOnline.Enabled = False
        Me.BInsertarCapaOnline.Name = "BInsertarCapaOnline"
        Me.BInsertarCapaOnline.Size = New System.Drawing.Size(152, 24)
        Me.BInsertarCapaOnline.Text = "Online"
        'BCoordenadasTrazado
        Me.BCoordenadasTrazado.Name = "BCoordenadasTrazado"
        Me.BCoordenadasTrazado.Size = New System.Drawing.Size(144, 24)
        Me.BCoordenadasTrazado.Text = "Coordenadas UTM"
        'BCruzamientos
        Me.BCruzamientos.Name = "BCruzamientos"
        Me.BCruzamientos.Size = New System.Drawing.Size(111, 24)
        Me.BCruzamientos.Text = "Cruzamientos"
        'BContorno
        Me.BContorno.Name = "BContorno"
        Me.BContorno.Size = New System.Drawing.Size(83, 24)
        Me.BContorno.Text = "Contorno"
        'BTrazaPerfil
        Me.BTrazaPerfil.Name = "BTrazaPerfil"
        Me.BTrazaPerfil.Size = New System.Drawing.Size(57, 24)
        Me.BTrazaPerfil.Text = "Traza"
        'B3D
        Me.B3D.Enabled = False
        Me.B3D.Name = "B3D"
        Me.B3D.Size = New System.Drawing.Size(77, 24)
        Me.B3D.Text = "3D Visor"
        'BarraEstado
        Me.BarraEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LBarraEstado, Me.BarraProgreso})
        Me.BarraEstado.Location = New System.Drawing.Point(0, 580)
        Me.BarraEstado.Name = "BarraEstado"
        Me.BarraEstado.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.BarraEstado.Size = New System.Drawing.Size(882, 25)
        Me.BarraEstado.TabIndex = 8
        'LBarraEstado
        Me.LBarraEstado.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LBarraEstado.Name = "LBarraEstado"
        Me.LBarraEstado.Size = New System.Drawing.Size(610, 20)
        Me.LBarraEstado.Spring = True
        'BarraProgreso
        Me.BarraProgreso.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BarraProgreso.AutoSize = False
        Me.BarraProgreso.Name = "BarraProgreso"
        Me.BarraProgreso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BarraProgreso.Size = New System.Drawing.Size(250, 19)
        Me.BarraProgreso.Step = 0
        'SplitContainer1
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.leyenda)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.map)
        Me.SplitContainer1.Size = New System.Drawing.Size(878, 474)
        Me.SplitContainer1.SplitterDistance = 218
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 9
        'leyenda
        Me.leyenda.AutoSize = True
        Me.leyenda.BackColor = System.Drawing.Color.White
        Me.leyenda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.leyenda.DisplayTilesGroup = False
        Me.leyenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.leyenda.Location = New System.Drawing.Point(0, 0)
        Me.leyenda.Map = Nothing
        Me.leyenda.Margin = New System.Windows.Forms.Padding(4)
        Me.leyenda.Name = "leyenda"
        Me.leyenda.SelectedColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.leyenda.SelectedLayer = -1
        Me.leyenda.ShowGroupFolders = True
        Me.leyenda.ShowLabels = True
        Me.leyenda.Size = New System.Drawing.Size(218, 474)
        Me.leyenda.TabIndex = 1
        'map
        Me.map.Dock = System.Windows.Forms.DockStyle.Fill
        Me.map.Enabled = True
        Me.map.Location = New System.Drawing.Point(0, 0)
        Me.map.Name = "map"
        Me.map.OcxState = CType(resources.GetObject("map.OcxState"), System.Windows.Forms.AxHost.State)
        Me.map.Size = New System.Drawing.Size(655, 474)
        Me.map.TabIndex = 0
        'BarraHerramientas
        Me.BarraHerramientas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BNinguno, Me.Separator1, Me.BZoomIn, Me.BZoomOut, Me.Separator2, Me.BPan, Me.Separator3, Me.BFullExtents, Me.BZoomLayer, Me.Separator4, Me.BZoomPrev, Me.BZoomNext, Me.Separator5, Me.BInsertarNodoTrazado, Me.BEliminarUltimoNodoTrazado, Me.EliminarTrazado, Me.Separator6, Me.BEliminarCapa, Me.BEliminarTodo, Me.Separator7, Me.BRedibujar, Me.Separator8, Me.BCrearShapeFile, Me.BEliminarShapeFile, Me.BCrearShape, Me.BBorrarShape})
        Me.BarraHerramientas.Location = New System.Drawing.Point(0, 28)
        Me.BarraHerramientas.Name = "BarraHerramientas"
        Me.BarraHerramientas.Size = New System.Drawing.Size(882, 31)
        Me.BarraHerramientas.TabIndex = 10
        Me.BarraHerramientas.Text = "Redibujar"
        'BNinguno
        Me.BNinguno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BNinguno.Image = Global.PosteWin_v4._0.My.Resources.Resources._select
        Me.BNinguno.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BNinguno.Name = "BNinguno"
        Me.BNinguno.Size = New System.Drawing.Size(23, 28)
        'Separator1
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(6, 31)
        'BZoomIn
        Me.BZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomIn.Image = Global.PosteWin_v4._0.My.Resources.Resources.zoom_in
        Me.BZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoomIn.Name = "BZoomIn"
        Me.BZoomIn.Size = New System.Drawing.Size(23, 28)
        Me.BZoomIn.Text = "Aumentar Zoom "
        Me.BZoomIn.ToolTipText = "Zoom In"
        'BZoomOut
        Me.BZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomOut.Image = Global.PosteWin_v4._0.My.Resources.Resources.zoom_out
        Me.BZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoomOut.Name = "BZoomOut"
        Me.BZoomOut.Size = New System.Drawing.Size(23, 28)
        Me.BZoomOut.Text = "Reducir Zoom"
        Me.BZoomOut.ToolTipText = "Zoom Out"
        'Separator2
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(6, 31)
        'BPan
        Me.BPan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BPan.Image = Global.PosteWin_v4._0.My.Resources.Resources.PanTool16
        Me.BPan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BPan.Name = "BPan"
        Me.BPan.Size = New System.Drawing.Size(23, 28)
        Me.BPan.Text = "Desplazar"
        Me.BPan.ToolTipText = "Desplazar"
        'Separator3
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Size = New System.Drawing.Size(6, 31)
        'BFullExtents
        Me.BFullExtents.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFullExtents.Image = Global.PosteWin_v4._0.My.Resources.Resources.zoom_completo
        Me.BFullExtents.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFullExtents.Name = "BFullExtents"
        Me.BFullExtents.Size = New System.Drawing.Size(23, 28)
        Me.BFullExtents.Text = "Zoom completo"
        Me.BFullExtents.ToolTipText = "Full"
        'BZoomLayer
        Me.BZoomLayer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomLayer.Image = CType(resources.GetObject("BZoomLayer.Image"), System.Drawing.Image)
        Me.BZoomLayer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoomLayer.Name = "BZoomLayer"
        Me.BZoomLayer.Size = New System.Drawing.Size(23, 28)
        Me.BZoomLayer.Text = "Zoom a la capa seleccionada"
        Me.BZoomLayer.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        'Separator4
        Me.Separator4.Name = "Separator4"
        Me.Separator4.Size = New System.Drawing.Size(6, 31)
        'BZoomPrev
        Me.BZoomPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomPrev.Image = Global.PosteWin_v4._0.My.Resources.Resources.zoom_last
        Me.BZoomPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoomPrev.Name = "BZoomPrev"
        Me.BZoomPrev.Size = New System.Drawing.Size(23, 28)
        Me.BZoomPrev.Text = "Zoom anterior"
        'BZoomNext
        Me.BZoomNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BZoomNext.Image = Global.PosteWin_v4._0.My.Resources.Resources.zoom_next
        Me.BZoomNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoomNext.Name = "BZoomNext"
        Me.BZoomNext.Size = New System.Drawing.Size(23, 28)
        Me.BZoomNext.Text = "Zoom siguiente"
        'Separator5
        Me.Separator5.Name = "Separator5"
        Me.Separator5.Size = New System.Drawing.Size(6, 31)
        'BInsertarNodoTrazado
        Me.BInsertarNodoTrazado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BInsertarNodoTrazado.Image = Global.PosteWin_v4._0.My.Resources.Resources.crear_trazado
        Me.BInsertarNodoTrazado.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BInsertarNodoTrazado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BInsertarNodoTrazado.Name = "BInsertarNodoTrazado"
        Me.BInsertarNodoTrazado.Size = New System.Drawing.Size(28, 28)
        Me.BInsertarNodoTrazado.Text = "Insertar nodo trazado"
        'BEliminarUltimoNodoTrazado
        Me.BEliminarUltimoNodoTrazado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarUltimoNodoTrazado.Image = Global.PosteWin_v4._0.My.Resources.Resources.eliminar_ultimo_nodo_trazado
        Me.BEliminarUltimoNodoTrazado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarUltimoNodoTrazado.Name = "BEliminarUltimoNodoTrazado"
        Me.BEliminarUltimoNodoTrazado.Size = New System.Drawing.Size(23, 28)
        Me.BEliminarUltimoNodoTrazado.Text = "Eliminar último nodo trazado"
        'EliminarTrazado
        Me.EliminarTrazado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EliminarTrazado.Image = CType(resources.GetObject("EliminarTrazado.Image"), System.Drawing.Image)
        Me.EliminarTrazado.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EliminarTrazado.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.EliminarTrazado.Name = "EliminarTrazado"
        Me.EliminarTrazado.Size = New System.Drawing.Size(24, 28)
        Me.EliminarTrazado.Text = "Eliminar trazado"
        Me.EliminarTrazado.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        'Separator6
        Me.Separator6.Name = "Separator6"
        Me.Separator6.Size = New System.Drawing.Size(6, 31)
        'BEliminarCapa
        Me.BEliminarCapa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarCapa.Image = Global.PosteWin_v4._0.My.Resources.Resources.eliminar_capa_shapefile
        Me.BEliminarCapa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarCapa.Name = "BEliminarCapa"
        Me.BEliminarCapa.Size = New System.Drawing.Size(23, 28)
        Me.BEliminarCapa.Text = "Eliminar capa"
        'BEliminarTodo
        Me.BEliminarTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarTodo.Image = Global.PosteWin_v4._0.My.Resources.Resources.eliminar_trazado
        Me.BEliminarTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarTodo.Name = "BEliminarTodo"
        Me.BEliminarTodo.Size = New System.Drawing.Size(23, 28)
        Me.BEliminarTodo.Text = "Eliminar todo"
        'Separator7
        Me.Separator7.Name = "Separator7"
        Me.Separator7.Size = New System.Drawing.Size(6, 31)
        'BRedibujar
        Me.BRedibujar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BRedibujar.Image = Global.PosteWin_v4._0.My.Resources.Resources.REDIBUJAR
        Me.BRedibujar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRedibujar.Name = "BRedibujar"
        Me.BRedibujar.Size = New System.Drawing.Size(23, 28)
        Me.BRedibujar.Text = "Redibujar"
        'Separator8
        Me.Separator8.Name = "Separator8"
        Me.Separator8.Size = New System.Drawing.Size(6, 31)
        'BCrearShapeFile
        Me.BCrearShapeFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCrearShapeFile.Image = Global.PosteWin_v4._0.My.Resources.Resources.insertar_capa
        Me.BCrearShapeFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCrearShapeFile.Name = "BCrearShapeFile"
        Me.BCrearShapeFile.Size = New System.Drawing.Size(23, 28)
        Me.BCrearShapeFile.Text = "Crear shapefile"
        'BEliminarShapeFile
        Me.BEliminarShapeFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BEliminarShapeFile.Image = Global.PosteWin_v4._0.My.Resources.Resources.eliminar_capa_shapefile1
        Me.BEliminarShapeFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BEliminarShapeFile.Name = "BEliminarShapeFile"
        Me.BEliminarShapeFile.Size = New System.Drawing.Size(23, 28)
        Me.BEliminarShapeFile.Text = "Eliminar ShapeFile"
        'BCrearShape
        Me.BCrearShape.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BCrearShape.Image = Global.PosteWin_v4._0.My.Resources.Resources.crear_shapes
        Me.BCrearShape.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCrearShape.Name = "BCrearShape"
        Me.BCrearShape.Size = New System.Drawing.Size(23, 28)
        Me.BCrearShape.Text = "Crear shape"
        'BBorrarShape
        Me.BBorrarShape.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BBorrarShape.Image = Global.PosteWin_v4._0.My.Resources.Resources.eliminar_shapes
        Me.BBorrarShape.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BBorrarShape.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BBorrarShape.Name = "BBorrarShape"
        Me.BBorrarShape.Size = New System.Drawing.Size(28, 28)
        Me.BBorrarShape.Text = "Eliminar shape"
        'PanelBotones
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.LdXdY)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 537)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(882, 43)
        Me.PanelBotones.TabIndex = 11
        'LdXdY
        Me.LdXdY.AutoSize = True
        Me.LdXdY.ForeColor = System.Drawing.Color.Sienna
        Me.LdXdY.Location = New System.Drawing.Point(10, 13)
        Me.LdXdY.Name = "LdXdY"
        Me.LdXdY.Size = New System.Drawing.Size(0, 17)
        Me.LdXdY.TabIndex = 2
        'BCancelar
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(767, 7)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        'ListaImagenes
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        'BAceptar
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(659, 7)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        'PanelContenido
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.SplitContainer1)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 59)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(882, 478)
        Me.PanelContenido.TabIndex = 12
        'FSIG
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 605)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.BarraEstado)
        Me.Controls.Add(Me.BarraHerramientas)
        Me.Controls.Add(Me.BarraMenu)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.BarraMenu
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(900, 650)
        Me.Name = "FSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Visor SIG"
        Me.BarraMenu.ResumeLayout(False)
        Me.BarraMenu.PerformLayout()
        Me.BarraEstado.ResumeLayout(False)
        Me.BarraEstado.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.map, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraHerramientas.ResumeLayout(False)
        Me.BarraHerramientas.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelBotones.PerformLayout()
        Me.PanelContenido.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
