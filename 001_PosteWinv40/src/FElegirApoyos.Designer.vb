<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FElegirApoyos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FElegirApoyos))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.CBResetearApoyosSeleccionados = New System.Windows.Forms.CheckBox()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LApoyosSeleccionados = New System.Windows.Forms.Label()
        Me.LApoyosDisponibles = New System.Windows.Forms.Label()
        Me.BInsertarApoyo = New System.Windows.Forms.Button()
        Me.BQuitarApoyo = New System.Windows.Forms.Button()
        Me.LBApoyosSeleccionados = New System.Windows.Forms.ListBox()
        Me.BInsertarTodosApoyos = New System.Windows.Forms.Button()
        Me.LBApoyosDisponibles = New System.Windows.Forms.ListBox()
        Me.BQuitarTodosApoyos = New System.Windows.Forms.Button()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.LSeriesParaElegir = New System.Windows.Forms.Label()
        Me.LBSeriesElegidas = New System.Windows.Forms.ListBox()
        Me.LSeriesDisponibles = New System.Windows.Forms.Label()
        Me.GBCriteriosBusqueda = New System.Windows.Forms.GroupBox()
        Me.RBBusquedaPorExcavacion = New System.Windows.Forms.RadioButton()
        Me.RBBusquedaPorOcupacion = New System.Windows.Forms.RadioButton()
        Me.RBBusquedaPorPeso = New System.Windows.Forms.RadioButton()
        Me.BInsertarSerie = New System.Windows.Forms.Button()
        Me.LTiposFunda4P = New System.Windows.Forms.Label()
        Me.BQuitarSerie = New System.Windows.Forms.Button()
        Me.CBTiposFund4P = New System.Windows.Forms.ComboBox()
        Me.LBSeriesDisponibles = New System.Windows.Forms.ListBox()
        Me.LTiposCrucetas = New System.Windows.Forms.Label()
        Me.BInsertarTodasSeries = New System.Windows.Forms.Button()
        Me.CBTiposCrucetas = New System.Windows.Forms.ComboBox()
        Me.BQuitarTodasSeries = New System.Windows.Forms.Button()
        Me.CachedCRInformePortada1 = New PosteWin_v4._0.CachedCRInformePortada()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelIZQ.SuspendLayout()
        Me.GBCriteriosBusqueda.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 439)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(931, 42)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 5
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(761, 8)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(76, 22)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Rehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Dehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "EditarItem2.bmp")
        Me.ListaImagenes.Images.SetKeyName(3, "Subir.bmp")
        Me.ListaImagenes.Images.SetKeyName(4, "Bajar.bmp")
        Me.ListaImagenes.Images.SetKeyName(5, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(6, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 6
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(845, 8)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(76, 22)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'CBResetearApoyosSeleccionados
        '
        Me.CBResetearApoyosSeleccionados.AutoSize = True
        Me.CBResetearApoyosSeleccionados.Location = New System.Drawing.Point(174, 309)
        Me.CBResetearApoyosSeleccionados.Margin = New System.Windows.Forms.Padding(2)
        Me.CBResetearApoyosSeleccionados.Name = "CBResetearApoyosSeleccionados"
        Me.CBResetearApoyosSeleccionados.Size = New System.Drawing.Size(177, 17)
        Me.CBResetearApoyosSeleccionados.TabIndex = 2
        Me.CBResetearApoyosSeleccionados.Text = "Resetear apoyos seleccionados"
        Me.CBResetearApoyosSeleccionados.UseVisualStyleBackColor = True
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.Panel1)
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Location = New System.Drawing.Point(4, 3)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(991, 341)
        Me.PanelContenido.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.LApoyosSeleccionados)
        Me.Panel1.Controls.Add(Me.LApoyosDisponibles)
        Me.Panel1.Controls.Add(Me.CBResetearApoyosSeleccionados)
        Me.Panel1.Controls.Add(Me.BInsertarApoyo)
        Me.Panel1.Controls.Add(Me.BQuitarApoyo)
        Me.Panel1.Controls.Add(Me.LBApoyosSeleccionados)
        Me.Panel1.Controls.Add(Me.BInsertarTodosApoyos)
        Me.Panel1.Controls.Add(Me.LBApoyosDisponibles)
        Me.Panel1.Controls.Add(Me.BQuitarTodosApoyos)
        Me.Panel1.Location = New System.Drawing.Point(364, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 333)
        Me.Panel1.TabIndex = 2
        '
        'LApoyosSeleccionados
        '
        Me.LApoyosSeleccionados.AutoSize = True
        Me.LApoyosSeleccionados.Location = New System.Drawing.Point(195, 6)
        Me.LApoyosSeleccionados.Name = "LApoyosSeleccionados"
        Me.LApoyosSeleccionados.Size = New System.Drawing.Size(113, 13)
        Me.LApoyosSeleccionados.TabIndex = 10
        Me.LApoyosSeleccionados.Text = "Apoyos seleccionados"
        '
        'LApoyosDisponibles
        '
        Me.LApoyosDisponibles.AutoSize = True
        Me.LApoyosDisponibles.Location = New System.Drawing.Point(7, 6)
        Me.LApoyosDisponibles.Name = "LApoyosDisponibles"
        Me.LApoyosDisponibles.Size = New System.Drawing.Size(97, 13)
        Me.LApoyosDisponibles.TabIndex = 7
        Me.LApoyosDisponibles.Text = "Apoyos disponibles"
        '
        'BInsertarApoyo
        '
        Me.BInsertarApoyo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInsertarApoyo.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarApoyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarApoyo.Image = CType(resources.GetObject("BInsertarApoyo.Image"), System.Drawing.Image)
        Me.BInsertarApoyo.Location = New System.Drawing.Point(159, 30)
        Me.BInsertarApoyo.Name = "BInsertarApoyo"
        Me.BInsertarApoyo.Size = New System.Drawing.Size(33, 23)
        Me.BInsertarApoyo.TabIndex = 6
        Me.BInsertarApoyo.UseVisualStyleBackColor = False
        '
        'BQuitarApoyo
        '
        Me.BQuitarApoyo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BQuitarApoyo.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarApoyo.Image = CType(resources.GetObject("BQuitarApoyo.Image"), System.Drawing.Image)
        Me.BQuitarApoyo.Location = New System.Drawing.Point(159, 59)
        Me.BQuitarApoyo.Name = "BQuitarApoyo"
        Me.BQuitarApoyo.Size = New System.Drawing.Size(33, 23)
        Me.BQuitarApoyo.TabIndex = 7
        Me.BQuitarApoyo.UseVisualStyleBackColor = False
        '
        'LBApoyosSeleccionados
        '
        Me.LBApoyosSeleccionados.FormattingEnabled = True
        Me.LBApoyosSeleccionados.HorizontalScrollbar = True
        Me.LBApoyosSeleccionados.Location = New System.Drawing.Point(197, 22)
        Me.LBApoyosSeleccionados.Margin = New System.Windows.Forms.Padding(2)
        Me.LBApoyosSeleccionados.Name = "LBApoyosSeleccionados"
        Me.LBApoyosSeleccionados.Size = New System.Drawing.Size(146, 277)
        Me.LBApoyosSeleccionados.TabIndex = 8
        '
        'BInsertarTodosApoyos
        '
        Me.BInsertarTodosApoyos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInsertarTodosApoyos.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarTodosApoyos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarTodosApoyos.Image = CType(resources.GetObject("BInsertarTodosApoyos.Image"), System.Drawing.Image)
        Me.BInsertarTodosApoyos.Location = New System.Drawing.Point(159, 99)
        Me.BInsertarTodosApoyos.Name = "BInsertarTodosApoyos"
        Me.BInsertarTodosApoyos.Size = New System.Drawing.Size(33, 23)
        Me.BInsertarTodosApoyos.TabIndex = 8
        Me.BInsertarTodosApoyos.UseVisualStyleBackColor = False
        '
        'LBApoyosDisponibles
        '
        Me.LBApoyosDisponibles.FormattingEnabled = True
        Me.LBApoyosDisponibles.HorizontalScrollbar = True
        Me.LBApoyosDisponibles.Location = New System.Drawing.Point(9, 22)
        Me.LBApoyosDisponibles.Margin = New System.Windows.Forms.Padding(2)
        Me.LBApoyosDisponibles.Name = "LBApoyosDisponibles"
        Me.LBApoyosDisponibles.Size = New System.Drawing.Size(146, 303)
        Me.LBApoyosDisponibles.TabIndex = 7
        '
        'BQuitarTodosApoyos
        '
        Me.BQuitarTodosApoyos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BQuitarTodosApoyos.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarTodosApoyos.Image = CType(resources.GetObject("BQuitarTodosApoyos.Image"), System.Drawing.Image)
        Me.BQuitarTodosApoyos.Location = New System.Drawing.Point(159, 128)
        Me.BQuitarTodosApoyos.Name = "BQuitarTodosApoyos"
        Me.BQuitarTodosApoyos.Size = New System.Drawing.Size(33, 23)
        Me.BQuitarTodosApoyos.TabIndex = 9
        Me.BQuitarTodosApoyos.UseVisualStyleBackColor = False
        '
        'PanelIZQ
        '
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.LSeriesParaElegir)
        Me.PanelIZQ.Controls.Add(Me.LBSeriesElegidas)
        Me.PanelIZQ.Controls.Add(Me.LSeriesDisponibles)
        Me.PanelIZQ.Controls.Add(Me.GBCriteriosBusqueda)
        Me.PanelIZQ.Controls.Add(Me.BInsertarSerie)
        Me.PanelIZQ.Controls.Add(Me.LTiposFunda4P)
        Me.PanelIZQ.Controls.Add(Me.BQuitarSerie)
        Me.PanelIZQ.Controls.Add(Me.CBTiposFund4P)
        Me.PanelIZQ.Controls.Add(Me.LBSeriesDisponibles)
        Me.PanelIZQ.Controls.Add(Me.BInsertarTodasSeries)
        Me.PanelIZQ.Controls.Add(Me.BQuitarTodasSeries)
        Me.PanelIZQ.Location = New System.Drawing.Point(0, 0)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(361, 333)
        Me.PanelIZQ.TabIndex = 1
        '
        'LSeriesParaElegir
        '
        Me.LSeriesParaElegir.AutoSize = True
        Me.LSeriesParaElegir.Location = New System.Drawing.Point(198, 6)
        Me.LSeriesParaElegir.Name = "LSeriesParaElegir"
        Me.LSeriesParaElegir.Size = New System.Drawing.Size(88, 13)
        Me.LSeriesParaElegir.TabIndex = 6
        Me.LSeriesParaElegir.Text = "Series para elegir"
        '
        'LBSeriesElegidas
        '
        Me.LBSeriesElegidas.FormattingEnabled = True
        Me.LBSeriesElegidas.HorizontalScrollbar = True
        Me.LBSeriesElegidas.Location = New System.Drawing.Point(200, 22)
        Me.LBSeriesElegidas.Margin = New System.Windows.Forms.Padding(2)
        Me.LBSeriesElegidas.Name = "LBSeriesElegidas"
        Me.LBSeriesElegidas.Size = New System.Drawing.Size(146, 173)
        Me.LBSeriesElegidas.Sorted = True
        Me.LBSeriesElegidas.TabIndex = 6
        '
        'LSeriesDisponibles
        '
        Me.LSeriesDisponibles.AutoSize = True
        Me.LSeriesDisponibles.Location = New System.Drawing.Point(10, 6)
        Me.LSeriesDisponibles.Name = "LSeriesDisponibles"
        Me.LSeriesDisponibles.Size = New System.Drawing.Size(91, 13)
        Me.LSeriesDisponibles.TabIndex = 0
        Me.LSeriesDisponibles.Text = "Series disponibles"
        '
        'GBCriteriosBusqueda
        '
        Me.GBCriteriosBusqueda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GBCriteriosBusqueda.Controls.Add(Me.RBBusquedaPorExcavacion)
        Me.GBCriteriosBusqueda.Controls.Add(Me.RBBusquedaPorOcupacion)
        Me.GBCriteriosBusqueda.Controls.Add(Me.RBBusquedaPorPeso)
        Me.GBCriteriosBusqueda.Location = New System.Drawing.Point(200, 240)
        Me.GBCriteriosBusqueda.Margin = New System.Windows.Forms.Padding(2)
        Me.GBCriteriosBusqueda.Name = "GBCriteriosBusqueda"
        Me.GBCriteriosBusqueda.Padding = New System.Windows.Forms.Padding(2)
        Me.GBCriteriosBusqueda.Size = New System.Drawing.Size(145, 84)
        Me.GBCriteriosBusqueda.TabIndex = 2
        Me.GBCriteriosBusqueda.TabStop = False
        Me.GBCriteriosBusqueda.Text = "Criterios de búsqueda"
        '
        'RBBusquedaPorExcavacion
        '
        Me.RBBusquedaPorExcavacion.AutoSize = True
        Me.RBBusquedaPorExcavacion.Location = New System.Drawing.Point(4, 61)
        Me.RBBusquedaPorExcavacion.Margin = New System.Windows.Forms.Padding(2)
        Me.RBBusquedaPorExcavacion.Name = "RBBusquedaPorExcavacion"
        Me.RBBusquedaPorExcavacion.Size = New System.Drawing.Size(99, 17)
        Me.RBBusquedaPorExcavacion.TabIndex = 2
        Me.RBBusquedaPorExcavacion.TabStop = True
        Me.RBBusquedaPorExcavacion.Text = "Por excavación"
        Me.RBBusquedaPorExcavacion.UseVisualStyleBackColor = True
        '
        'RBBusquedaPorOcupacion
        '
        Me.RBBusquedaPorOcupacion.AutoSize = True
        Me.RBBusquedaPorOcupacion.Location = New System.Drawing.Point(4, 39)
        Me.RBBusquedaPorOcupacion.Margin = New System.Windows.Forms.Padding(2)
        Me.RBBusquedaPorOcupacion.Name = "RBBusquedaPorOcupacion"
        Me.RBBusquedaPorOcupacion.Size = New System.Drawing.Size(94, 17)
        Me.RBBusquedaPorOcupacion.TabIndex = 1
        Me.RBBusquedaPorOcupacion.TabStop = True
        Me.RBBusquedaPorOcupacion.Text = "Por ocupación"
        Me.RBBusquedaPorOcupacion.UseVisualStyleBackColor = True
        '
        'RBBusquedaPorPeso
        '
        Me.RBBusquedaPorPeso.AutoSize = True
        Me.RBBusquedaPorPeso.Location = New System.Drawing.Point(4, 17)
        Me.RBBusquedaPorPeso.Margin = New System.Windows.Forms.Padding(2)
        Me.RBBusquedaPorPeso.Name = "RBBusquedaPorPeso"
        Me.RBBusquedaPorPeso.Size = New System.Drawing.Size(67, 17)
        Me.RBBusquedaPorPeso.TabIndex = 0
        Me.RBBusquedaPorPeso.TabStop = True
        Me.RBBusquedaPorPeso.Text = "Por peso"
        Me.RBBusquedaPorPeso.UseVisualStyleBackColor = True
        '
        'BInsertarSerie
        '
        Me.BInsertarSerie.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarSerie.Image = CType(resources.GetObject("BInsertarSerie.Image"), System.Drawing.Image)
        Me.BInsertarSerie.Location = New System.Drawing.Point(162, 30)
        Me.BInsertarSerie.Name = "BInsertarSerie"
        Me.BInsertarSerie.Size = New System.Drawing.Size(33, 23)
        Me.BInsertarSerie.TabIndex = 2
        Me.BInsertarSerie.UseVisualStyleBackColor = False
        '
        'LTiposFunda4P
        '
        Me.LTiposFunda4P.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTiposFunda4P.AutoSize = True
        Me.LTiposFunda4P.Location = New System.Drawing.Point(198, 199)
        Me.LTiposFunda4P.Name = "LTiposFunda4P"
        Me.LTiposFunda4P.Size = New System.Drawing.Size(132, 13)
        Me.LTiposFunda4P.TabIndex = 1
        Me.LTiposFunda4P.Text = "Tipos fundaciones 4 patas"
        '
        'BQuitarSerie
        '
        Me.BQuitarSerie.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarSerie.Image = CType(resources.GetObject("BQuitarSerie.Image"), System.Drawing.Image)
        Me.BQuitarSerie.Location = New System.Drawing.Point(162, 59)
        Me.BQuitarSerie.Name = "BQuitarSerie"
        Me.BQuitarSerie.Size = New System.Drawing.Size(33, 23)
        Me.BQuitarSerie.TabIndex = 3
        Me.BQuitarSerie.UseVisualStyleBackColor = False
        '
        'CBTiposFund4P
        '
        Me.CBTiposFund4P.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBTiposFund4P.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTiposFund4P.FormattingEnabled = True
        Me.CBTiposFund4P.Location = New System.Drawing.Point(200, 216)
        Me.CBTiposFund4P.Margin = New System.Windows.Forms.Padding(2)
        Me.CBTiposFund4P.Name = "CBTiposFund4P"
        Me.CBTiposFund4P.Size = New System.Drawing.Size(146, 21)
        Me.CBTiposFund4P.TabIndex = 1
        '
        'LBSeriesDisponibles
        '
        Me.LBSeriesDisponibles.FormattingEnabled = True
        Me.LBSeriesDisponibles.HorizontalScrollbar = True
        Me.LBSeriesDisponibles.Location = New System.Drawing.Point(12, 22)
        Me.LBSeriesDisponibles.Margin = New System.Windows.Forms.Padding(2)
        Me.LBSeriesDisponibles.Name = "LBSeriesDisponibles"
        Me.LBSeriesDisponibles.Size = New System.Drawing.Size(146, 303)
        Me.LBSeriesDisponibles.Sorted = True
        Me.LBSeriesDisponibles.TabIndex = 1
        '
        'LTiposCrucetas
        '
        Me.LTiposCrucetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTiposCrucetas.AutoSize = True
        Me.LTiposCrucetas.Location = New System.Drawing.Point(185, 346)
        Me.LTiposCrucetas.Name = "LTiposCrucetas"
        Me.LTiposCrucetas.Size = New System.Drawing.Size(168, 13)
        Me.LTiposCrucetas.TabIndex = 3
        Me.LTiposCrucetas.Text = "Tipos de crucetas apoyos tipo RU"
        '
        'BInsertarTodasSeries
        '
        Me.BInsertarTodasSeries.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarTodasSeries.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarTodasSeries.Image = CType(resources.GetObject("BInsertarTodasSeries.Image"), System.Drawing.Image)
        Me.BInsertarTodasSeries.Location = New System.Drawing.Point(162, 98)
        Me.BInsertarTodasSeries.Name = "BInsertarTodasSeries"
        Me.BInsertarTodasSeries.Size = New System.Drawing.Size(33, 23)
        Me.BInsertarTodasSeries.TabIndex = 4
        Me.BInsertarTodasSeries.UseVisualStyleBackColor = False
        '
        'CBTiposCrucetas
        '
        Me.CBTiposCrucetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBTiposCrucetas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTiposCrucetas.FormattingEnabled = True
        Me.CBTiposCrucetas.Location = New System.Drawing.Point(188, 361)
        Me.CBTiposCrucetas.Margin = New System.Windows.Forms.Padding(2)
        Me.CBTiposCrucetas.Name = "CBTiposCrucetas"
        Me.CBTiposCrucetas.Size = New System.Drawing.Size(204, 21)
        Me.CBTiposCrucetas.TabIndex = 4
        '
        'BQuitarTodasSeries
        '
        Me.BQuitarTodasSeries.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarTodasSeries.Image = CType(resources.GetObject("BQuitarTodasSeries.Image"), System.Drawing.Image)
        Me.BQuitarTodasSeries.Location = New System.Drawing.Point(162, 128)
        Me.BQuitarTodasSeries.Name = "BQuitarTodasSeries"
        Me.BQuitarTodasSeries.Size = New System.Drawing.Size(33, 23)
        Me.BQuitarTodasSeries.TabIndex = 5
        Me.BQuitarTodasSeries.UseVisualStyleBackColor = False
        '
        'FElegirApoyos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(931, 481)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.CBTiposCrucetas)
        Me.Controls.Add(Me.LTiposCrucetas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FElegirApoyos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Elegir apoyos"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        Me.GBCriteriosBusqueda.ResumeLayout(False)
        Me.GBCriteriosBusqueda.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LSeriesDisponibles As System.Windows.Forms.Label
    Friend WithEvents LSeriesParaElegir As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BQuitarSerie As System.Windows.Forms.Button
    Friend WithEvents BInsertarSerie As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents LBSeriesDisponibles As System.Windows.Forms.ListBox
    Friend WithEvents LBSeriesElegidas As System.Windows.Forms.ListBox
    Friend WithEvents GBCriteriosBusqueda As System.Windows.Forms.GroupBox
    Friend WithEvents RBBusquedaPorExcavacion As System.Windows.Forms.RadioButton
    Friend WithEvents RBBusquedaPorOcupacion As System.Windows.Forms.RadioButton
    Friend WithEvents RBBusquedaPorPeso As System.Windows.Forms.RadioButton
    Friend WithEvents BQuitarTodasSeries As System.Windows.Forms.Button
    Friend WithEvents BInsertarTodasSeries As System.Windows.Forms.Button
    Friend WithEvents LTiposFunda4P As System.Windows.Forms.Label
    Friend WithEvents CBTiposFund4P As System.Windows.Forms.ComboBox
    Friend WithEvents CBTiposCrucetas As System.Windows.Forms.ComboBox
    Friend WithEvents LTiposCrucetas As System.Windows.Forms.Label
    Friend WithEvents PanelIZQ As System.Windows.Forms.Panel
    Friend WithEvents CBResetearApoyosSeleccionados As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BInsertarApoyo As System.Windows.Forms.Button
    Friend WithEvents BQuitarApoyo As System.Windows.Forms.Button
    Friend WithEvents LBApoyosSeleccionados As System.Windows.Forms.ListBox
    Friend WithEvents BInsertarTodosApoyos As System.Windows.Forms.Button
    Friend WithEvents LBApoyosDisponibles As System.Windows.Forms.ListBox
    Friend WithEvents BQuitarTodosApoyos As System.Windows.Forms.Button
    Friend WithEvents LApoyosSeleccionados As System.Windows.Forms.Label
    Friend WithEvents LApoyosDisponibles As System.Windows.Forms.Label
    Friend WithEvents CachedCRInformePortada1 As PosteWin_v4._0.CachedCRInformePortada
End Class
