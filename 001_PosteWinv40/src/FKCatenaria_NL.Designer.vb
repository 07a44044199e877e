<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FKCatenaria_NL
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FKCatenaria_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.CBZona = New System.Windows.Forms.ComboBox()
        Me.LZona = New System.Windows.Forms.Label()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.TBKElegida = New System.Windows.Forms.TextBox()
        Me.LKElegida = New System.Windows.Forms.Label()
        Me.CBConductoresEnLinea = New System.Windows.Forms.ComboBox()
        Me.LConductoresEnLinea = New System.Windows.Forms.Label()
        Me.TBVano = New System.Windows.Forms.TextBox()
        Me.LVano = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.SuspendLayout()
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
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 169)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(351, 53)
        Me.PanelBotones.TabIndex = 3
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(237, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(129, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.CBZona)
        Me.PanelContenido.Controls.Add(Me.LZona)
        Me.PanelContenido.Controls.Add(Me.BCalcular)
        Me.PanelContenido.Controls.Add(Me.TBKElegida)
        Me.PanelContenido.Controls.Add(Me.LKElegida)
        Me.PanelContenido.Controls.Add(Me.CBConductoresEnLinea)
        Me.PanelContenido.Controls.Add(Me.LConductoresEnLinea)
        Me.PanelContenido.Controls.Add(Me.TBVano)
        Me.PanelContenido.Controls.Add(Me.LVano)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(351, 222)
        Me.PanelContenido.TabIndex = 2
        '
        'CBZona
        '
        Me.CBZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBZona.FormattingEnabled = True
        Me.CBZona.Location = New System.Drawing.Point(11, 80)
        Me.CBZona.Name = "CBZona"
        Me.CBZona.Size = New System.Drawing.Size(214, 24)
        Me.CBZona.TabIndex = 8
        '
        'LZona
        '
        Me.LZona.AutoSize = True
        Me.LZona.Location = New System.Drawing.Point(8, 60)
        Me.LZona.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZona.Name = "LZona"
        Me.LZona.Size = New System.Drawing.Size(41, 17)
        Me.LZona.TabIndex = 0
        Me.LZona.Text = "Zona"
        '
        'BCalcular
        '
        Me.BCalcular.BackColor = System.Drawing.SystemColors.Control
        Me.BCalcular.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BCalcular.ImageIndex = 1
        Me.BCalcular.Location = New System.Drawing.Point(233, 119)
        Me.BCalcular.Margin = New System.Windows.Forms.Padding(4)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.Size = New System.Drawing.Size(100, 28)
        Me.BCalcular.TabIndex = 7
        Me.BCalcular.Text = "Calcular"
        Me.BCalcular.UseVisualStyleBackColor = False
        '
        'TBKElegida
        '
        Me.TBKElegida.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TBKElegida.Location = New System.Drawing.Point(93, 122)
        Me.TBKElegida.Margin = New System.Windows.Forms.Padding(4)
        Me.TBKElegida.Name = "TBKElegida"
        Me.TBKElegida.Size = New System.Drawing.Size(132, 22)
        Me.TBKElegida.TabIndex = 6
        Me.TBKElegida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LKElegida
        '
        Me.LKElegida.AutoSize = True
        Me.LKElegida.Location = New System.Drawing.Point(8, 125)
        Me.LKElegida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LKElegida.Name = "LKElegida"
        Me.LKElegida.Size = New System.Drawing.Size(67, 17)
        Me.LKElegida.TabIndex = 5
        Me.LKElegida.Text = "K elegida"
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
        Me.TBVano.Location = New System.Drawing.Point(249, 26)
        Me.TBVano.Margin = New System.Windows.Forms.Padding(4)
        Me.TBVano.Name = "TBVano"
        Me.TBVano.Size = New System.Drawing.Size(88, 22)
        Me.TBVano.TabIndex = 3
        Me.TBVano.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVano
        '
        Me.LVano.AutoSize = True
        Me.LVano.Location = New System.Drawing.Point(246, 7)
        Me.LVano.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LVano.Name = "LVano"
        Me.LVano.Size = New System.Drawing.Size(74, 17)
        Me.LVano.TabIndex = 2
        Me.LVano.Text = "Vano ( m )"
        '
        'FKCatenaria_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 222)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FKCatenaria_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Datos de partida para el replanteo"
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#Region "Componentes del formulario."
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents TBKElegida As System.Windows.Forms.TextBox
    Friend WithEvents LKElegida As System.Windows.Forms.Label
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents CBConductoresEnLinea As System.Windows.Forms.ComboBox
    Friend WithEvents LConductoresEnLinea As System.Windows.Forms.Label
    Friend WithEvents TBVano As System.Windows.Forms.TextBox
    Friend WithEvents LVano As System.Windows.Forms.Label
    Friend WithEvents LZona As System.Windows.Forms.Label
    Friend WithEvents CBZona As System.Windows.Forms.ComboBox
#End Region
End Class
