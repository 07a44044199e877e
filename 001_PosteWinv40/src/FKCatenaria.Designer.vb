<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FKCatenaria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FKCatenaria))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBKElegida = New System.Windows.Forms.TextBox()
        Me.LKElegida = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.GBKCatenariasZonas = New System.Windows.Forms.GroupBox()
        Me.RBZonaC = New System.Windows.Forms.RadioButton()
        Me.RBZonaB = New System.Windows.Forms.RadioButton()
        Me.RBZonaA = New System.Windows.Forms.RadioButton()
        Me.LZonaC = New System.Windows.Forms.Label()
        Me.LZonaB = New System.Windows.Forms.Label()
        Me.LZonaA = New System.Windows.Forms.Label()
        Me.TBZonaA = New System.Windows.Forms.TextBox()
        Me.TBZonaC = New System.Windows.Forms.TextBox()
        Me.TBZonaB = New System.Windows.Forms.TextBox()
        Me.CBConductoresEnLinea = New System.Windows.Forms.ComboBox()
        Me.LConductoresEnLinea = New System.Windows.Forms.Label()
        Me.TBVano = New System.Windows.Forms.TextBox()
        Me.LVano = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.GBKCatenariasZonas.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBKElegida)
        Me.PanelContenido.Controls.Add(Me.LKElegida)
        Me.PanelContenido.Controls.Add(Me.BCalcular)
        Me.PanelContenido.Controls.Add(Me.GBKCatenariasZonas)
        Me.PanelContenido.Controls.Add(Me.CBConductoresEnLinea)
        Me.PanelContenido.Controls.Add(Me.LConductoresEnLinea)
        Me.PanelContenido.Controls.Add(Me.TBVano)
        Me.PanelContenido.Controls.Add(Me.LVano)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(344, 253)
        Me.PanelContenido.TabIndex = 0
        '
        'TBKElegida
        '
        Me.TBKElegida.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TBKElegida.Location = New System.Drawing.Point(83, 215)
        Me.TBKElegida.Margin = New System.Windows.Forms.Padding(4)
        Me.TBKElegida.Name = "TBKElegida"
        Me.TBKElegida.Size = New System.Drawing.Size(132, 22)
        Me.TBKElegida.TabIndex = 6
        Me.TBKElegida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LKElegida
        '
        Me.LKElegida.AutoSize = True
        Me.LKElegida.Location = New System.Drawing.Point(8, 215)
        Me.LKElegida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LKElegida.Name = "LKElegida"
        Me.LKElegida.Size = New System.Drawing.Size(67, 17)
        Me.LKElegida.TabIndex = 5
        Me.LKElegida.Text = "K elegida"
        '
        'BCalcular
        '
        Me.BCalcular.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCalcular.BackColor = System.Drawing.SystemColors.Control
        Me.BCalcular.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BCalcular.ImageIndex = 1
        Me.BCalcular.Location = New System.Drawing.Point(230, 212)
        Me.BCalcular.Margin = New System.Windows.Forms.Padding(4)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(100, 28)
        Me.BCalcular.TabIndex = 7
        Me.BCalcular.Text = "Calcular"
        Me.BCalcular.UseVisualStyleBackColor = False
        '
        'GBKCatenariasZonas
        '
        Me.GBKCatenariasZonas.Controls.Add(Me.RBZonaC)
        Me.GBKCatenariasZonas.Controls.Add(Me.RBZonaB)
        Me.GBKCatenariasZonas.Controls.Add(Me.RBZonaA)
        Me.GBKCatenariasZonas.Controls.Add(Me.LZonaC)
        Me.GBKCatenariasZonas.Controls.Add(Me.LZonaB)
        Me.GBKCatenariasZonas.Controls.Add(Me.LZonaA)
        Me.GBKCatenariasZonas.Controls.Add(Me.TBZonaA)
        Me.GBKCatenariasZonas.Controls.Add(Me.TBZonaC)
        Me.GBKCatenariasZonas.Controls.Add(Me.TBZonaB)
        Me.GBKCatenariasZonas.Location = New System.Drawing.Point(11, 63)
        Me.GBKCatenariasZonas.Name = "GBKCatenariasZonas"
        Me.GBKCatenariasZonas.Size = New System.Drawing.Size(319, 139)
        Me.GBKCatenariasZonas.TabIndex = 4
        Me.GBKCatenariasZonas.TabStop = False
        Me.GBKCatenariasZonas.Text = "Constantes de la catenaria ( K ) :"
        '
        'RBZonaC
        '
        Me.RBZonaC.AutoSize = True
        Me.RBZonaC.Location = New System.Drawing.Point(285, 99)
        Me.RBZonaC.Name = "RBZonaC"
        Me.RBZonaC.Size = New System.Drawing.Size(17, 16)
        Me.RBZonaC.TabIndex = 8
        Me.RBZonaC.TabStop = True
        Me.RBZonaC.UseVisualStyleBackColor = True
        '
        'RBZonaB
        '
        Me.RBZonaB.AutoSize = True
        Me.RBZonaB.Location = New System.Drawing.Point(285, 69)
        Me.RBZonaB.Name = "RBZonaB"
        Me.RBZonaB.Size = New System.Drawing.Size(17, 16)
        Me.RBZonaB.TabIndex = 5
        Me.RBZonaB.TabStop = True
        Me.RBZonaB.UseVisualStyleBackColor = True
        '
        'RBZonaA
        '
        Me.RBZonaA.AutoSize = True
        Me.RBZonaA.Location = New System.Drawing.Point(285, 36)
        Me.RBZonaA.Name = "RBZonaA"
        Me.RBZonaA.Size = New System.Drawing.Size(17, 16)
        Me.RBZonaA.TabIndex = 2
        Me.RBZonaA.TabStop = True
        Me.RBZonaA.UseVisualStyleBackColor = True
        '
        'LZonaC
        '
        Me.LZonaC.AutoSize = True
        Me.LZonaC.Location = New System.Drawing.Point(7, 99)
        Me.LZonaC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaC.Name = "LZonaC"
        Me.LZonaC.Size = New System.Drawing.Size(87, 17)
        Me.LZonaC.TabIndex = 6
        Me.LZonaC.Text = "Zona C ( m )"
        '
        'LZonaB
        '
        Me.LZonaB.AutoSize = True
        Me.LZonaB.Location = New System.Drawing.Point(7, 69)
        Me.LZonaB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaB.Name = "LZonaB"
        Me.LZonaB.Size = New System.Drawing.Size(87, 17)
        Me.LZonaB.TabIndex = 3
        Me.LZonaB.Text = "Zona B ( m )"
        '
        'LZonaA
        '
        Me.LZonaA.AutoSize = True
        Me.LZonaA.Location = New System.Drawing.Point(7, 36)
        Me.LZonaA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaA.Name = "LZonaA"
        Me.LZonaA.Size = New System.Drawing.Size(87, 17)
        Me.LZonaA.TabIndex = 0
        Me.LZonaA.Text = "Zona A ( m )"
        '
        'TBZonaA
        '
        Me.TBZonaA.Enabled = False
        Me.TBZonaA.Location = New System.Drawing.Point(123, 36)
        Me.TBZonaA.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaA.Name = "TBZonaA"
        Me.TBZonaA.ReadOnly = True
        Me.TBZonaA.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaA.TabIndex = 1
        Me.TBZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZonaC
        '
        Me.TBZonaC.Enabled = False
        Me.TBZonaC.Location = New System.Drawing.Point(123, 96)
        Me.TBZonaC.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaC.Name = "TBZonaC"
        Me.TBZonaC.ReadOnly = True
        Me.TBZonaC.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaC.TabIndex = 7
        Me.TBZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZonaB
        '
        Me.TBZonaB.Enabled = False
        Me.TBZonaB.Location = New System.Drawing.Point(123, 66)
        Me.TBZonaB.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaB.Name = "TBZonaB"
        Me.TBZonaB.ReadOnly = True
        Me.TBZonaB.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaB.TabIndex = 4
        Me.TBZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBConductoresEnLinea
        '
        Me.CBConductoresEnLinea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBConductoresEnLinea.FormattingEnabled = True
        Me.CBConductoresEnLinea.Location = New System.Drawing.Point(11, 26)
        Me.CBConductoresEnLinea.Name = "CBConductoresEnLinea"
        Me.CBConductoresEnLinea.Size = New System.Drawing.Size(214, 24)
        Me.CBConductoresEnLinea.TabIndex = 1
        '
        'LConductoresEnLinea
        '
        Me.LConductoresEnLinea.AutoSize = True
        Me.LConductoresEnLinea.Location = New System.Drawing.Point(8, 7)
        Me.LConductoresEnLinea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LConductoresEnLinea.Name = "LConductoresEnLinea"
        Me.LConductoresEnLinea.Size = New System.Drawing.Size(142, 17)
        Me.LConductoresEnLinea.TabIndex = 0
        Me.LConductoresEnLinea.Text = "Conductores en línea"
        '
        'TBVano
        '
        Me.TBVano.Location = New System.Drawing.Point(242, 28)
        Me.TBVano.Margin = New System.Windows.Forms.Padding(4)
        Me.TBVano.Name = "TBVano"
        Me.TBVano.Size = New System.Drawing.Size(88, 22)
        Me.TBVano.TabIndex = 3
        Me.TBVano.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVano
        '
        Me.LVano.AutoSize = True
        Me.LVano.Location = New System.Drawing.Point(239, 7)
        Me.LVano.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LVano.Name = "LVano"
        Me.LVano.Size = New System.Drawing.Size(74, 17)
        Me.LVano.TabIndex = 2
        Me.LVano.Text = "Vano ( m )"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 256)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(344, 53)
        Me.PanelBotones.TabIndex = 1
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(230, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.BAceptar.Location = New System.Drawing.Point(122, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FKCatenaria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(344, 309)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FKCatenaria"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Datos de partida para el replanteo"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.GBKCatenariasZonas.ResumeLayout(False)
        Me.GBKCatenariasZonas.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents LZonaC As System.Windows.Forms.Label
    Friend WithEvents LZonaB As System.Windows.Forms.Label
    Friend WithEvents LZonaA As System.Windows.Forms.Label
    Friend WithEvents LVano As System.Windows.Forms.Label
    Friend WithEvents TBZonaC As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaB As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBVano As System.Windows.Forms.TextBox
    Friend WithEvents CBConductoresEnLinea As System.Windows.Forms.ComboBox
    Friend WithEvents LConductoresEnLinea As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents GBKCatenariasZonas As System.Windows.Forms.GroupBox
    Friend WithEvents TBKElegida As System.Windows.Forms.TextBox
    Friend WithEvents LKElegida As System.Windows.Forms.Label
    Friend WithEvents RBZonaC As System.Windows.Forms.RadioButton
    Friend WithEvents RBZonaB As System.Windows.Forms.RadioButton
    Friend WithEvents RBZonaA As System.Windows.Forms.RadioButton
End Class
