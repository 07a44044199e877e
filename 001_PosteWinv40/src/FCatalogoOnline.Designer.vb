<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCatalogoOnline
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCatalogoOnline))
        Me.LServidor = New System.Windows.Forms.Label()
        Me.CBListaServidores = New System.Windows.Forms.ComboBox()
        Me.LDatosDisponiblesServidor = New System.Windows.Forms.Label()
        Me.GBDatosPrevios = New System.Windows.Forms.GroupBox()
        Me.LVistaPrevia = New System.Windows.Forms.Label()
        Me.LMaxY = New System.Windows.Forms.Label()
        Me.LMinY = New System.Windows.Forms.Label()
        Me.LMaxX = New System.Windows.Forms.Label()
        Me.LMinX = New System.Windows.Forms.Label()
        Me.TBMaxY = New System.Windows.Forms.TextBox()
        Me.TBMinY = New System.Windows.Forms.TextBox()
        Me.TBMaxX = New System.Windows.Forms.TextBox()
        Me.TBMinX = New System.Windows.Forms.TextBox()
        Me.PBImagenPrevia = New System.Windows.Forms.PictureBox()
        Me.TBAbstract = New System.Windows.Forms.TextBox()
        Me.LExtensionesDeDatosPrevios = New System.Windows.Forms.Label()
        Me.BConectar = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BAgregarServidor = New System.Windows.Forms.Button()
        Me.BEliminarServidor = New System.Windows.Forms.Button()
        Me.TreeListadoMapas = New System.Windows.Forms.TreeView()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.mapControl = New AxMapWinGIS.AxMap()
        Me.GBDatosPrevios.SuspendLayout()
        CType(Me.PBImagenPrevia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mapControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LServidor
        '
        Me.LServidor.AutoSize = True
        Me.LServidor.Location = New System.Drawing.Point(15, 17)
        Me.LServidor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LServidor.Name = "LServidor"
        Me.LServidor.Size = New System.Drawing.Size(69, 17)
        Me.LServidor.TabIndex = 0
        Me.LServidor.Text = "Servidor :"
        '
        'CBListaServidores
        '
        Me.CBListaServidores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBListaServidores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBListaServidores.FormattingEnabled = True
        Me.CBListaServidores.Location = New System.Drawing.Point(92, 14)
        Me.CBListaServidores.Margin = New System.Windows.Forms.Padding(4)
        Me.CBListaServidores.Name = "CBListaServidores"
        Me.CBListaServidores.Size = New System.Drawing.Size(452, 24)
        Me.CBListaServidores.Sorted = True
        Me.CBListaServidores.TabIndex = 1
        '
        'LDatosDisponiblesServidor
        '
        Me.LDatosDisponiblesServidor.AutoSize = True
        Me.LDatosDisponiblesServidor.Location = New System.Drawing.Point(15, 47)
        Me.LDatosDisponiblesServidor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDatosDisponiblesServidor.Name = "LDatosDisponiblesServidor"
        Me.LDatosDisponiblesServidor.Size = New System.Drawing.Size(210, 17)
        Me.LDatosDisponiblesServidor.TabIndex = 5
        Me.LDatosDisponiblesServidor.Text = "Datos disponibles en el servidor"
        '
        'GBDatosPrevios
        '
        Me.GBDatosPrevios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDatosPrevios.Controls.Add(Me.LVistaPrevia)
        Me.GBDatosPrevios.Controls.Add(Me.LMaxY)
        Me.GBDatosPrevios.Controls.Add(Me.LMinY)
        Me.GBDatosPrevios.Controls.Add(Me.LMaxX)
        Me.GBDatosPrevios.Controls.Add(Me.LMinX)
        Me.GBDatosPrevios.Controls.Add(Me.TBMaxY)
        Me.GBDatosPrevios.Controls.Add(Me.TBMinY)
        Me.GBDatosPrevios.Controls.Add(Me.TBMaxX)
        Me.GBDatosPrevios.Controls.Add(Me.TBMinX)
        Me.GBDatosPrevios.Controls.Add(Me.mapControl)
        Me.GBDatosPrevios.Controls.Add(Me.PBImagenPrevia)
        Me.GBDatosPrevios.Controls.Add(Me.TBAbstract)
        Me.GBDatosPrevios.Controls.Add(Me.LExtensionesDeDatosPrevios)
        Me.GBDatosPrevios.Location = New System.Drawing.Point(509, 53)
        Me.GBDatosPrevios.Margin = New System.Windows.Forms.Padding(4)
        Me.GBDatosPrevios.Name = "GBDatosPrevios"
        Me.GBDatosPrevios.Padding = New System.Windows.Forms.Padding(4)
        Me.GBDatosPrevios.Size = New System.Drawing.Size(342, 465)
        Me.GBDatosPrevios.TabIndex = 7
        Me.GBDatosPrevios.TabStop = False
        Me.GBDatosPrevios.Text = "Vista previa"
        '
        'LVistaPrevia
        '
        Me.LVistaPrevia.AutoSize = True
        Me.LVistaPrevia.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LVistaPrevia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVistaPrevia.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVistaPrevia.ForeColor = System.Drawing.Color.Red
        Me.LVistaPrevia.Location = New System.Drawing.Point(75, 106)
        Me.LVistaPrevia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LVistaPrevia.Name = "LVistaPrevia"
        Me.LVistaPrevia.Size = New System.Drawing.Size(186, 33)
        Me.LVistaPrevia.TabIndex = 15
        Me.LVistaPrevia.Text = "  Vista previa"
        Me.LVistaPrevia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LMaxY
        '
        Me.LMaxY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LMaxY.AutoSize = True
        Me.LMaxY.Location = New System.Drawing.Point(10, 415)
        Me.LMaxY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LMaxY.Name = "LMaxY"
        Me.LMaxY.Size = New System.Drawing.Size(50, 17)
        Me.LMaxY.TabIndex = 14
        Me.LMaxY.Text = "Max Y:"
        '
        'LMinY
        '
        Me.LMinY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LMinY.AutoSize = True
        Me.LMinY.Location = New System.Drawing.Point(10, 385)
        Me.LMinY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LMinY.Name = "LMinY"
        Me.LMinY.Size = New System.Drawing.Size(47, 17)
        Me.LMinY.TabIndex = 13
        Me.LMinY.Text = "Min Y:"
        '
        'LMaxX
        '
        Me.LMaxX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LMaxX.AutoSize = True
        Me.LMaxX.Location = New System.Drawing.Point(10, 355)
        Me.LMaxX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LMaxX.Name = "LMaxX"
        Me.LMaxX.Size = New System.Drawing.Size(50, 17)
        Me.LMaxX.TabIndex = 12
        Me.LMaxX.Text = "Max X:"
        '
        'LMinX
        '
        Me.LMinX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LMinX.AutoSize = True
        Me.LMinX.Location = New System.Drawing.Point(10, 325)
        Me.LMinX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LMinX.Name = "LMinX"
        Me.LMinX.Size = New System.Drawing.Size(47, 17)
        Me.LMinX.TabIndex = 11
        Me.LMinX.Text = "Min X:"
        '
        'TBMaxY
        '
        Me.TBMaxY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBMaxY.Location = New System.Drawing.Point(112, 412)
        Me.TBMaxY.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMaxY.Name = "TBMaxY"
        Me.TBMaxY.ReadOnly = True
        Me.TBMaxY.Size = New System.Drawing.Size(181, 22)
        Me.TBMaxY.TabIndex = 10
        Me.TBMaxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBMinY
        '
        Me.TBMinY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBMinY.Location = New System.Drawing.Point(112, 382)
        Me.TBMinY.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMinY.Name = "TBMinY"
        Me.TBMinY.ReadOnly = True
        Me.TBMinY.Size = New System.Drawing.Size(181, 22)
        Me.TBMinY.TabIndex = 9
        Me.TBMinY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBMaxX
        '
        Me.TBMaxX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBMaxX.Location = New System.Drawing.Point(112, 352)
        Me.TBMaxX.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMaxX.Name = "TBMaxX"
        Me.TBMaxX.ReadOnly = True
        Me.TBMaxX.Size = New System.Drawing.Size(181, 22)
        Me.TBMaxX.TabIndex = 8
        Me.TBMaxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBMinX
        '
        Me.TBMinX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBMinX.Location = New System.Drawing.Point(112, 322)
        Me.TBMinX.Margin = New System.Windows.Forms.Padding(4)
        Me.TBMinX.Name = "TBMinX"
        Me.TBMinX.ReadOnly = True
        Me.TBMinX.Size = New System.Drawing.Size(181, 22)
        Me.TBMinX.TabIndex = 6
        Me.TBMinX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PBImagenPrevia
        '
        Me.PBImagenPrevia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBImagenPrevia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBImagenPrevia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PBImagenPrevia.Location = New System.Drawing.Point(13, 31)
        Me.PBImagenPrevia.Margin = New System.Windows.Forms.Padding(4)
        Me.PBImagenPrevia.Name = "PBImagenPrevia"
        Me.PBImagenPrevia.Size = New System.Drawing.Size(313, 213)
        Me.PBImagenPrevia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBImagenPrevia.TabIndex = 0
        Me.PBImagenPrevia.TabStop = False
        '
        'TBAbstract
        '
        Me.TBAbstract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBAbstract.Location = New System.Drawing.Point(13, 270)
        Me.TBAbstract.Margin = New System.Windows.Forms.Padding(4)
        Me.TBAbstract.Name = "TBAbstract"
        Me.TBAbstract.ReadOnly = True
        Me.TBAbstract.Size = New System.Drawing.Size(313, 22)
        Me.TBAbstract.TabIndex = 5
        Me.TBAbstract.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LExtensionesDeDatosPrevios
        '
        Me.LExtensionesDeDatosPrevios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LExtensionesDeDatosPrevios.AutoSize = True
        Me.LExtensionesDeDatosPrevios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LExtensionesDeDatosPrevios.Location = New System.Drawing.Point(180, 301)
        Me.LExtensionesDeDatosPrevios.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LExtensionesDeDatosPrevios.Name = "LExtensionesDeDatosPrevios"
        Me.LExtensionesDeDatosPrevios.Size = New System.Drawing.Size(54, 17)
        Me.LExtensionesDeDatosPrevios.TabIndex = 1
        Me.LExtensionesDeDatosPrevios.Text = "Rango "
        '
        'BConectar
        '
        Me.BConectar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BConectar.Location = New System.Drawing.Point(552, 12)
        Me.BConectar.Margin = New System.Windows.Forms.Padding(4)
        Me.BConectar.Name = "BConectar"
        Me.BConectar.Size = New System.Drawing.Size(90, 26)
        Me.BConectar.TabIndex = 9
        Me.BConectar.Text = "&Conectar"
        Me.BConectar.UseVisualStyleBackColor = True
        '
        'BAgregarServidor
        '
        Me.BAgregarServidor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAgregarServidor.Location = New System.Drawing.Point(755, 12)
        Me.BAgregarServidor.Margin = New System.Windows.Forms.Padding(4)
        Me.BAgregarServidor.Name = "BAgregarServidor"
        Me.BAgregarServidor.Size = New System.Drawing.Size(90, 26)
        Me.BAgregarServidor.TabIndex = 14
        Me.BAgregarServidor.Text = " &Nuevo..."
        Me.BAgregarServidor.UseVisualStyleBackColor = True
        '
        'BEliminarServidor
        '
        Me.BEliminarServidor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEliminarServidor.Location = New System.Drawing.Point(657, 12)
        Me.BEliminarServidor.Margin = New System.Windows.Forms.Padding(4)
        Me.BEliminarServidor.Name = "BEliminarServidor"
        Me.BEliminarServidor.Size = New System.Drawing.Size(90, 26)
        Me.BEliminarServidor.TabIndex = 15
        Me.BEliminarServidor.Text = "&Eliminar"
        Me.BEliminarServidor.UseVisualStyleBackColor = True
        '
        'TreeListadoMapas
        '
        Me.TreeListadoMapas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeListadoMapas.Location = New System.Drawing.Point(22, 72)
        Me.TreeListadoMapas.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeListadoMapas.Name = "TreeListadoMapas"
        Me.TreeListadoMapas.Size = New System.Drawing.Size(484, 487)
        Me.TreeListadoMapas.TabIndex = 16
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(751, 526)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 18
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(643, 526)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 17
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'mapControl
        '
        Me.mapControl.Enabled = True
        Me.mapControl.Location = New System.Drawing.Point(13, 31)
        Me.mapControl.Name = "mapControl"
        Me.mapControl.OcxState = CType(resources.GetObject("mapControl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mapControl.Size = New System.Drawing.Size(313, 213)
        Me.mapControl.TabIndex = 19
        Me.mapControl.Visible = False
        '
        'FCatalogoOnline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(864, 567)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.TreeListadoMapas)
        Me.Controls.Add(Me.BEliminarServidor)
        Me.Controls.Add(Me.BAgregarServidor)
        Me.Controls.Add(Me.BConectar)
        Me.Controls.Add(Me.GBDatosPrevios)
        Me.Controls.Add(Me.LDatosDisponiblesServidor)
        Me.Controls.Add(Me.CBListaServidores)
        Me.Controls.Add(Me.LServidor)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(870, 600)
        Me.Name = "FCatalogoOnline"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Catálogo"
        Me.GBDatosPrevios.ResumeLayout(False)
        Me.GBDatosPrevios.PerformLayout()
        CType(Me.PBImagenPrevia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mapControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LServidor As System.Windows.Forms.Label
    Friend WithEvents CBListaServidores As System.Windows.Forms.ComboBox
    Friend WithEvents LDatosDisponiblesServidor As System.Windows.Forms.Label
    Friend WithEvents GBDatosPrevios As System.Windows.Forms.GroupBox
    Friend WithEvents BConectar As System.Windows.Forms.Button
    Friend WithEvents TBMinX As System.Windows.Forms.TextBox
    Friend WithEvents TBMaxY As System.Windows.Forms.TextBox
    Friend WithEvents TBMinY As System.Windows.Forms.TextBox
    Friend WithEvents TBMaxX As System.Windows.Forms.TextBox
    Friend WithEvents LMaxY As System.Windows.Forms.Label
    Friend WithEvents LMinY As System.Windows.Forms.Label
    Friend WithEvents LMaxX As System.Windows.Forms.Label
    Friend WithEvents LMinX As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BAgregarServidor As System.Windows.Forms.Button
    Friend WithEvents BEliminarServidor As System.Windows.Forms.Button
    Friend WithEvents TreeListadoMapas As System.Windows.Forms.TreeView
    Friend WithEvents LVistaPrevia As System.Windows.Forms.Label
    Friend WithEvents TBAbstract As System.Windows.Forms.TextBox
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents LExtensionesDeDatosPrevios As System.Windows.Forms.Label
    Friend WithEvents PBImagenPrevia As System.Windows.Forms.PictureBox
    Friend WithEvents mapControl As AxMapWinGIS.AxMap
End Class
