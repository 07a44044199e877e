<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FShapeFileCruzamientosSIG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FShapeFileCruzamientosSIG))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TBAltura = New System.Windows.Forms.TextBox()
        Me.TBAnchuraCruz = New System.Windows.Forms.TextBox()
        Me.LAltura = New System.Windows.Forms.Label()
        Me.LAnchuraCruz = New System.Windows.Forms.Label()
        Me.BInsertarTodosShapesFiles = New System.Windows.Forms.Button()
        Me.LShapeFilesDisponibles = New System.Windows.Forms.Label()
        Me.BQuitarTodosShapesFiles = New System.Windows.Forms.Button()
        Me.LBShapesFilesDisponibles = New System.Windows.Forms.ListBox()
        Me.LBShapesFilesSeleccionados = New System.Windows.Forms.ListBox()
        Me.BQuitarShapeFile = New System.Windows.Forms.Button()
        Me.BInsertarShapeFile = New System.Windows.Forms.Button()
        Me.LShapeFilesSeleccionados = New System.Windows.Forms.Label()
        Me.GBCruzamientos = New System.Windows.Forms.GroupBox()
        Me.RBCruzGenerico = New System.Windows.Forms.RadioButton()
        Me.RBRios = New System.Windows.Forms.RadioButton()
        Me.RBTelefericos = New System.Windows.Forms.RadioButton()
        Me.RBFerrosElect = New System.Windows.Forms.RadioButton()
        Me.RBFerrosNoElect = New System.Windows.Forms.RadioButton()
        Me.RBCanadaReal = New System.Windows.Forms.RadioButton()
        Me.RBCarreteras = New System.Windows.Forms.RadioButton()
        Me.RBLineasTeleco = New System.Windows.Forms.RadioButton()
        Me.RBLineasElectricas = New System.Windows.Forms.RadioButton()
        Me.LLineasElectricas = New System.Windows.Forms.Label()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GBCruzamientos.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TBAltura)
        Me.Panel1.Controls.Add(Me.TBAnchuraCruz)
        Me.Panel1.Controls.Add(Me.LAltura)
        Me.Panel1.Controls.Add(Me.LAnchuraCruz)
        Me.Panel1.Controls.Add(Me.BInsertarTodosShapesFiles)
        Me.Panel1.Controls.Add(Me.LShapeFilesDisponibles)
        Me.Panel1.Controls.Add(Me.BQuitarTodosShapesFiles)
        Me.Panel1.Controls.Add(Me.LBShapesFilesDisponibles)
        Me.Panel1.Controls.Add(Me.LBShapesFilesSeleccionados)
        Me.Panel1.Controls.Add(Me.BQuitarShapeFile)
        Me.Panel1.Controls.Add(Me.BInsertarShapeFile)
        Me.Panel1.Controls.Add(Me.LShapeFilesSeleccionados)
        Me.Panel1.Controls.Add(Me.GBCruzamientos)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(687, 533)
        Me.Panel1.TabIndex = 0
        '
        'TBAltura
        '
        Me.TBAltura.Location = New System.Drawing.Point(311, 469)
        Me.TBAltura.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBAltura.Name = "TBAltura"
        Me.TBAltura.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TBAltura.Size = New System.Drawing.Size(73, 22)
        Me.TBAltura.TabIndex = 17
        '
        'TBAnchuraCruz
        '
        Me.TBAnchuraCruz.Location = New System.Drawing.Point(572, 498)
        Me.TBAnchuraCruz.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBAnchuraCruz.Name = "TBAnchuraCruz"
        Me.TBAnchuraCruz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TBAnchuraCruz.Size = New System.Drawing.Size(100, 22)
        Me.TBAnchuraCruz.TabIndex = 16
        '
        'LAltura
        '
        Me.LAltura.AutoSize = True
        Me.LAltura.Location = New System.Drawing.Point(19, 473)
        Me.LAltura.Name = "LAltura"
        Me.LAltura.Size = New System.Drawing.Size(287, 17)
        Me.LAltura.TabIndex = 15
        Me.LAltura.Text = "Altura predeterminada de los cruzamientos :"
        '
        'LAnchuraCruz
        '
        Me.LAnchuraCruz.AutoSize = True
        Me.LAnchuraCruz.Location = New System.Drawing.Point(19, 501)
        Me.LAnchuraCruz.Name = "LAnchuraCruz"
        Me.LAnchuraCruz.Size = New System.Drawing.Size(545, 17)
        Me.LAnchuraCruz.TabIndex = 14
        Me.LAnchuraCruz.Text = "Anchura predeterminada de los cruzamientos asociados a los shapefile tipo polilíne" & _
            "a:"
        '
        'BInsertarTodosShapesFiles
        '
        Me.BInsertarTodosShapesFiles.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarTodosShapesFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarTodosShapesFiles.Image = CType(resources.GetObject("BInsertarTodosShapesFiles.Image"), System.Drawing.Image)
        Me.BInsertarTodosShapesFiles.Location = New System.Drawing.Point(325, 334)
        Me.BInsertarTodosShapesFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertarTodosShapesFiles.Name = "BInsertarTodosShapesFiles"
        Me.BInsertarTodosShapesFiles.Size = New System.Drawing.Size(44, 28)
        Me.BInsertarTodosShapesFiles.TabIndex = 12
        Me.BInsertarTodosShapesFiles.UseVisualStyleBackColor = False
        '
        'LShapeFilesDisponibles
        '
        Me.LShapeFilesDisponibles.AutoSize = True
        Me.LShapeFilesDisponibles.Location = New System.Drawing.Point(19, 188)
        Me.LShapeFilesDisponibles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LShapeFilesDisponibles.Name = "LShapeFilesDisponibles"
        Me.LShapeFilesDisponibles.Size = New System.Drawing.Size(302, 17)
        Me.LShapeFilesDisponibles.TabIndex = 6
        Me.LShapeFilesDisponibles.Text = "ShapeFiles disponibles (polilíneas y polígonos)"
        '
        'BQuitarTodosShapesFiles
        '
        Me.BQuitarTodosShapesFiles.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarTodosShapesFiles.Image = CType(resources.GetObject("BQuitarTodosShapesFiles.Image"), System.Drawing.Image)
        Me.BQuitarTodosShapesFiles.Location = New System.Drawing.Point(325, 369)
        Me.BQuitarTodosShapesFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.BQuitarTodosShapesFiles.Name = "BQuitarTodosShapesFiles"
        Me.BQuitarTodosShapesFiles.Size = New System.Drawing.Size(44, 28)
        Me.BQuitarTodosShapesFiles.TabIndex = 13
        Me.BQuitarTodosShapesFiles.UseVisualStyleBackColor = False
        '
        'LBShapesFilesDisponibles
        '
        Me.LBShapesFilesDisponibles.FormattingEnabled = True
        Me.LBShapesFilesDisponibles.ItemHeight = 16
        Me.LBShapesFilesDisponibles.Location = New System.Drawing.Point(21, 214)
        Me.LBShapesFilesDisponibles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBShapesFilesDisponibles.Name = "LBShapesFilesDisponibles"
        Me.LBShapesFilesDisponibles.Size = New System.Drawing.Size(297, 244)
        Me.LBShapesFilesDisponibles.TabIndex = 9
        '
        'LBShapesFilesSeleccionados
        '
        Me.LBShapesFilesSeleccionados.FormattingEnabled = True
        Me.LBShapesFilesSeleccionados.ItemHeight = 16
        Me.LBShapesFilesSeleccionados.Location = New System.Drawing.Point(373, 214)
        Me.LBShapesFilesSeleccionados.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBShapesFilesSeleccionados.Name = "LBShapesFilesSeleccionados"
        Me.LBShapesFilesSeleccionados.Size = New System.Drawing.Size(297, 244)
        Me.LBShapesFilesSeleccionados.TabIndex = 8
        '
        'BQuitarShapeFile
        '
        Me.BQuitarShapeFile.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarShapeFile.Image = CType(resources.GetObject("BQuitarShapeFile.Image"), System.Drawing.Image)
        Me.BQuitarShapeFile.Location = New System.Drawing.Point(325, 279)
        Me.BQuitarShapeFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BQuitarShapeFile.Name = "BQuitarShapeFile"
        Me.BQuitarShapeFile.Size = New System.Drawing.Size(44, 28)
        Me.BQuitarShapeFile.TabIndex = 11
        Me.BQuitarShapeFile.UseVisualStyleBackColor = False
        '
        'BInsertarShapeFile
        '
        Me.BInsertarShapeFile.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarShapeFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarShapeFile.Image = CType(resources.GetObject("BInsertarShapeFile.Image"), System.Drawing.Image)
        Me.BInsertarShapeFile.Location = New System.Drawing.Point(325, 242)
        Me.BInsertarShapeFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertarShapeFile.Name = "BInsertarShapeFile"
        Me.BInsertarShapeFile.Size = New System.Drawing.Size(44, 28)
        Me.BInsertarShapeFile.TabIndex = 10
        Me.BInsertarShapeFile.UseVisualStyleBackColor = False
        '
        'LShapeFilesSeleccionados
        '
        Me.LShapeFilesSeleccionados.AutoSize = True
        Me.LShapeFilesSeleccionados.Location = New System.Drawing.Point(377, 188)
        Me.LShapeFilesSeleccionados.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LShapeFilesSeleccionados.Name = "LShapeFilesSeleccionados"
        Me.LShapeFilesSeleccionados.Size = New System.Drawing.Size(172, 17)
        Me.LShapeFilesSeleccionados.TabIndex = 7
        Me.LShapeFilesSeleccionados.Text = "ShapeFiles seleccionados"
        '
        'GBCruzamientos
        '
        Me.GBCruzamientos.Controls.Add(Me.RBCruzGenerico)
        Me.GBCruzamientos.Controls.Add(Me.RBRios)
        Me.GBCruzamientos.Controls.Add(Me.RBTelefericos)
        Me.GBCruzamientos.Controls.Add(Me.RBFerrosElect)
        Me.GBCruzamientos.Controls.Add(Me.RBFerrosNoElect)
        Me.GBCruzamientos.Controls.Add(Me.RBCanadaReal)
        Me.GBCruzamientos.Controls.Add(Me.RBCarreteras)
        Me.GBCruzamientos.Controls.Add(Me.RBLineasTeleco)
        Me.GBCruzamientos.Controls.Add(Me.RBLineasElectricas)
        Me.GBCruzamientos.Controls.Add(Me.LLineasElectricas)
        Me.GBCruzamientos.Location = New System.Drawing.Point(11, 9)
        Me.GBCruzamientos.Margin = New System.Windows.Forms.Padding(4)
        Me.GBCruzamientos.Name = "GBCruzamientos"
        Me.GBCruzamientos.Padding = New System.Windows.Forms.Padding(4)
        Me.GBCruzamientos.Size = New System.Drawing.Size(665, 175)
        Me.GBCruzamientos.TabIndex = 0
        Me.GBCruzamientos.TabStop = False
        Me.GBCruzamientos.Text = "Cruzamientos"
        '
        'RBCruzGenerico
        '
        Me.RBCruzGenerico.AutoSize = True
        Me.RBCruzGenerico.Location = New System.Drawing.Point(11, 142)
        Me.RBCruzGenerico.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBCruzGenerico.Name = "RBCruzGenerico"
        Me.RBCruzGenerico.Size = New System.Drawing.Size(306, 21)
        Me.RBCruzGenerico.TabIndex = 27
        Me.RBCruzGenerico.TabStop = True
        Me.RBCruzGenerico.Text = "Cruzamiento genérico (árboles,rocas,etc,...)"
        Me.RBCruzGenerico.UseVisualStyleBackColor = True
        '
        'RBRios
        '
        Me.RBRios.AutoSize = True
        Me.RBRios.Location = New System.Drawing.Point(11, 114)
        Me.RBRios.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBRios.Name = "RBRios"
        Me.RBRios.Size = New System.Drawing.Size(272, 21)
        Me.RBRios.TabIndex = 25
        Me.RBRios.TabStop = True
        Me.RBRios.Text = "Ríos o canales, navegables o flotables"
        Me.RBRios.UseVisualStyleBackColor = True
        '
        'RBTelefericos
        '
        Me.RBTelefericos.AutoSize = True
        Me.RBTelefericos.Location = New System.Drawing.Point(399, 114)
        Me.RBTelefericos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBTelefericos.Name = "RBTelefericos"
        Me.RBTelefericos.Size = New System.Drawing.Size(260, 21)
        Me.RBTelefericos.TabIndex = 24
        Me.RBTelefericos.TabStop = True
        Me.RBTelefericos.Text = "Teleféricos y cables transportadores"
        Me.RBTelefericos.UseVisualStyleBackColor = True
        '
        'RBFerrosElect
        '
        Me.RBFerrosElect.AutoSize = True
        Me.RBFerrosElect.Location = New System.Drawing.Point(11, 60)
        Me.RBFerrosElect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBFerrosElect.Name = "RBFerrosElect"
        Me.RBFerrosElect.Size = New System.Drawing.Size(336, 21)
        Me.RBFerrosElect.TabIndex = 23
        Me.RBFerrosElect.TabStop = True
        Me.RBFerrosElect.Text = "Ferrocarriles electrificados, tranvías o trolebuses"
        Me.RBFerrosElect.UseVisualStyleBackColor = True
        '
        'RBFerrosNoElect
        '
        Me.RBFerrosNoElect.AutoSize = True
        Me.RBFerrosNoElect.Location = New System.Drawing.Point(399, 60)
        Me.RBFerrosNoElect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBFerrosNoElect.Name = "RBFerrosNoElect"
        Me.RBFerrosNoElect.Size = New System.Drawing.Size(216, 21)
        Me.RBFerrosNoElect.TabIndex = 22
        Me.RBFerrosNoElect.TabStop = True
        Me.RBFerrosNoElect.Text = "Ferrocarriles no electrificados"
        Me.RBFerrosNoElect.UseVisualStyleBackColor = True
        '
        'RBCanadaReal
        '
        Me.RBCanadaReal.AutoSize = True
        Me.RBCanadaReal.Location = New System.Drawing.Point(11, 31)
        Me.RBCanadaReal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBCanadaReal.Name = "RBCanadaReal"
        Me.RBCanadaReal.Size = New System.Drawing.Size(339, 21)
        Me.RBCanadaReal.TabIndex = 21
        Me.RBCanadaReal.TabStop = True
        Me.RBCanadaReal.Text = "Cañadas reales, vías verdes, caminos o similares"
        Me.RBCanadaReal.UseVisualStyleBackColor = True
        '
        'RBCarreteras
        '
        Me.RBCarreteras.AutoSize = True
        Me.RBCarreteras.Location = New System.Drawing.Point(399, 31)
        Me.RBCarreteras.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBCarreteras.Name = "RBCarreteras"
        Me.RBCarreteras.Size = New System.Drawing.Size(96, 21)
        Me.RBCarreteras.TabIndex = 20
        Me.RBCarreteras.TabStop = True
        Me.RBCarreteras.Text = "Carreteras"
        Me.RBCarreteras.UseVisualStyleBackColor = True
        '
        'RBLineasTeleco
        '
        Me.RBLineasTeleco.AutoSize = True
        Me.RBLineasTeleco.Location = New System.Drawing.Point(11, 87)
        Me.RBLineasTeleco.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBLineasTeleco.Name = "RBLineasTeleco"
        Me.RBLineasTeleco.Size = New System.Drawing.Size(373, 21)
        Me.RBLineasTeleco.TabIndex = 19
        Me.RBLineasTeleco.TabStop = True
        Me.RBLineasTeleco.Text = "Líneas de baja tensión o líneas de telecomunicaciones"
        Me.RBLineasTeleco.UseVisualStyleBackColor = True
        '
        'RBLineasElectricas
        '
        Me.RBLineasElectricas.AutoSize = True
        Me.RBLineasElectricas.Location = New System.Drawing.Point(399, 87)
        Me.RBLineasElectricas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBLineasElectricas.Name = "RBLineasElectricas"
        Me.RBLineasElectricas.Size = New System.Drawing.Size(135, 21)
        Me.RBLineasElectricas.TabIndex = 18
        Me.RBLineasElectricas.TabStop = True
        Me.RBLineasElectricas.Text = "Líneas eléctricas"
        Me.RBLineasElectricas.UseVisualStyleBackColor = True
        '
        'LLineasElectricas
        '
        Me.LLineasElectricas.AutoSize = True
        Me.LLineasElectricas.Location = New System.Drawing.Point(20, 33)
        Me.LLineasElectricas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LLineasElectricas.Name = "LLineasElectricas"
        Me.LLineasElectricas.Size = New System.Drawing.Size(0, 17)
        Me.LLineasElectricas.TabIndex = 0
        '
        'BContinuar
        '
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(462, 10)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelBotones
        '
        Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Location = New System.Drawing.Point(0, 537)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(687, 46)
        Me.PanelBotones.TabIndex = 1
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(570, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FShapeFileCruzamientosSIG
        '
        Me.AcceptButton = Me.BContinuar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(687, 583)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FShapeFileCruzamientosSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Capas de los cruzamientos"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GBCruzamientos.ResumeLayout(False)
        Me.GBCruzamientos.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GBCruzamientos As System.Windows.Forms.GroupBox
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents LLineasElectricas As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents RBTelefericos As System.Windows.Forms.RadioButton
    Friend WithEvents RBFerrosElect As System.Windows.Forms.RadioButton
    Friend WithEvents RBFerrosNoElect As System.Windows.Forms.RadioButton
    Friend WithEvents RBCanadaReal As System.Windows.Forms.RadioButton
    Friend WithEvents RBCarreteras As System.Windows.Forms.RadioButton
    Friend WithEvents RBLineasTeleco As System.Windows.Forms.RadioButton
    Friend WithEvents RBLineasElectricas As System.Windows.Forms.RadioButton
    Friend WithEvents RBRios As System.Windows.Forms.RadioButton
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BInsertarTodosShapesFiles As System.Windows.Forms.Button
    Friend WithEvents LShapeFilesDisponibles As System.Windows.Forms.Label
    Friend WithEvents BQuitarTodosShapesFiles As System.Windows.Forms.Button
    Friend WithEvents LBShapesFilesDisponibles As System.Windows.Forms.ListBox
    Friend WithEvents LBShapesFilesSeleccionados As System.Windows.Forms.ListBox
    Friend WithEvents BQuitarShapeFile As System.Windows.Forms.Button
    Friend WithEvents BInsertarShapeFile As System.Windows.Forms.Button
    Friend WithEvents LShapeFilesSeleccionados As System.Windows.Forms.Label
    Friend WithEvents RBCruzGenerico As System.Windows.Forms.RadioButton
    Friend WithEvents TBAltura As System.Windows.Forms.TextBox
    Friend WithEvents TBAnchuraCruz As System.Windows.Forms.TextBox
    Friend WithEvents LAltura As System.Windows.Forms.Label
    Friend WithEvents LAnchuraCruz As System.Windows.Forms.Label

End Class
