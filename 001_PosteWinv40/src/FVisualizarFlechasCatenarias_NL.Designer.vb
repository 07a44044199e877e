<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisualizarFlechasCatenarias_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisualizarFlechasCatenarias_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.LCondClima = New System.Windows.Forms.Label()
        Me.CBCondClimaFlechaMaxima = New System.Windows.Forms.ComboBox()
        Me.CBFlechaMinima = New System.Windows.Forms.CheckBox()
        Me.CBCondClimaFlechaMinima = New System.Windows.Forms.ComboBox()
        Me.CBFlechaMaxima = New System.Windows.Forms.CheckBox()
        Me.LCondCable = New System.Windows.Forms.Label()
        Me.LCatFlechaMinima = New System.Windows.Forms.Label()
        Me.CBCondCableFlechaMaxima = New System.Windows.Forms.ComboBox()
        Me.LCatFlechaMaxima = New System.Windows.Forms.Label()
        Me.CBCondCableFlechaMinima = New System.Windows.Forms.ComboBox()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TCControlZonas)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(651, 160)
        Me.PanelContenido.TabIndex = 4
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(10, 10)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(628, 137)
        Me.TCControlZonas.TabIndex = 15
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.LCondClima)
        Me.Zona.Controls.Add(Me.CBCondClimaFlechaMaxima)
        Me.Zona.Controls.Add(Me.CBFlechaMinima)
        Me.Zona.Controls.Add(Me.CBCondClimaFlechaMinima)
        Me.Zona.Controls.Add(Me.CBFlechaMaxima)
        Me.Zona.Controls.Add(Me.LCondCable)
        Me.Zona.Controls.Add(Me.LCatFlechaMinima)
        Me.Zona.Controls.Add(Me.CBCondCableFlechaMaxima)
        Me.Zona.Controls.Add(Me.LCatFlechaMaxima)
        Me.Zona.Controls.Add(Me.CBCondCableFlechaMinima)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(620, 108)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'LCondClima
        '
        Me.LCondClima.AutoSize = True
        Me.LCondClima.Location = New System.Drawing.Point(192, 13)
        Me.LCondClima.Name = "LCondClima"
        Me.LCondClima.Size = New System.Drawing.Size(83, 17)
        Me.LCondClima.TabIndex = 8
        Me.LCondClima.Text = "Cond. Clima"
        '
        'CBCondClimaFlechaMaxima
        '
        Me.CBCondClimaFlechaMaxima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaFlechaMaxima.FormattingEnabled = True
        Me.CBCondClimaFlechaMaxima.Location = New System.Drawing.Point(149, 64)
        Me.CBCondClimaFlechaMaxima.Name = "CBCondClimaFlechaMaxima"
        Me.CBCondClimaFlechaMaxima.Size = New System.Drawing.Size(166, 24)
        Me.CBCondClimaFlechaMaxima.TabIndex = 14
        '
        'CBFlechaMinima
        '
        Me.CBFlechaMinima.AutoSize = True
        Me.CBFlechaMinima.Location = New System.Drawing.Point(493, 36)
        Me.CBFlechaMinima.Name = "CBFlechaMinima"
        Me.CBFlechaMinima.Size = New System.Drawing.Size(120, 21)
        Me.CBFlechaMinima.TabIndex = 2
        Me.CBFlechaMinima.Text = "Flecha mínima"
        Me.CBFlechaMinima.UseVisualStyleBackColor = True
        '
        'CBCondClimaFlechaMinima
        '
        Me.CBCondClimaFlechaMinima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaFlechaMinima.FormattingEnabled = True
        Me.CBCondClimaFlechaMinima.Location = New System.Drawing.Point(149, 34)
        Me.CBCondClimaFlechaMinima.Name = "CBCondClimaFlechaMinima"
        Me.CBCondClimaFlechaMinima.Size = New System.Drawing.Size(166, 24)
        Me.CBCondClimaFlechaMinima.TabIndex = 13
        '
        'CBFlechaMaxima
        '
        Me.CBFlechaMaxima.AutoSize = True
        Me.CBFlechaMaxima.Location = New System.Drawing.Point(493, 66)
        Me.CBFlechaMaxima.Name = "CBFlechaMaxima"
        Me.CBFlechaMaxima.Size = New System.Drawing.Size(123, 21)
        Me.CBFlechaMaxima.TabIndex = 5
        Me.CBFlechaMaxima.Text = "Flecha máxima"
        Me.CBFlechaMaxima.UseVisualStyleBackColor = True
        '
        'LCondCable
        '
        Me.LCondCable.AutoSize = True
        Me.LCondCable.Location = New System.Drawing.Point(361, 13)
        Me.LCondCable.Name = "LCondCable"
        Me.LCondCable.Size = New System.Drawing.Size(85, 17)
        Me.LCondCable.TabIndex = 12
        Me.LCondCable.Text = "Cond. Cable"
        '
        'LCatFlechaMinima
        '
        Me.LCatFlechaMinima.AutoSize = True
        Me.LCatFlechaMinima.Location = New System.Drawing.Point(11, 37)
        Me.LCatFlechaMinima.Name = "LCatFlechaMinima"
        Me.LCatFlechaMinima.Size = New System.Drawing.Size(123, 17)
        Me.LCatFlechaMinima.TabIndex = 2
        Me.LCatFlechaMinima.Text = "Cat. flecha mínima"
        '
        'CBCondCableFlechaMaxima
        '
        Me.CBCondCableFlechaMaxima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableFlechaMaxima.FormattingEnabled = True
        Me.CBCondCableFlechaMaxima.Location = New System.Drawing.Point(321, 64)
        Me.CBCondCableFlechaMaxima.Name = "CBCondCableFlechaMaxima"
        Me.CBCondCableFlechaMaxima.Size = New System.Drawing.Size(166, 24)
        Me.CBCondCableFlechaMaxima.TabIndex = 11
        '
        'LCatFlechaMaxima
        '
        Me.LCatFlechaMaxima.AutoSize = True
        Me.LCatFlechaMaxima.Location = New System.Drawing.Point(11, 67)
        Me.LCatFlechaMaxima.Name = "LCatFlechaMaxima"
        Me.LCatFlechaMaxima.Size = New System.Drawing.Size(126, 17)
        Me.LCatFlechaMaxima.TabIndex = 3
        Me.LCatFlechaMaxima.Text = "Cat. flecha máxima"
        '
        'CBCondCableFlechaMinima
        '
        Me.CBCondCableFlechaMinima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableFlechaMinima.FormattingEnabled = True
        Me.CBCondCableFlechaMinima.Location = New System.Drawing.Point(321, 34)
        Me.CBCondCableFlechaMinima.Name = "CBCondCableFlechaMinima"
        Me.CBCondCableFlechaMinima.Size = New System.Drawing.Size(166, 24)
        Me.CBCondCableFlechaMinima.TabIndex = 10
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 160)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(651, 51)
        Me.PanelBotones.TabIndex = 5
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(535, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 7
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(427, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 6
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FVisualizarFlechasCatenarias_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 211)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FVisualizarFlechasCatenarias_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Visualizar flechas catenarias"
        Me.PanelContenido.ResumeLayout(False)
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.Zona.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents CBCondCableFlechaMaxima As System.Windows.Forms.ComboBox
    Friend WithEvents CBCondCableFlechaMinima As System.Windows.Forms.ComboBox
    Friend WithEvents LCondClima As System.Windows.Forms.Label
    Friend WithEvents LCatFlechaMaxima As System.Windows.Forms.Label
    Friend WithEvents LCatFlechaMinima As System.Windows.Forms.Label
    Friend WithEvents CBFlechaMaxima As System.Windows.Forms.CheckBox
    Friend WithEvents CBFlechaMinima As System.Windows.Forms.CheckBox
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents LCondCable As System.Windows.Forms.Label
    Friend WithEvents CBCondClimaFlechaMaxima As System.Windows.Forms.ComboBox
    Friend WithEvents CBCondClimaFlechaMinima As System.Windows.Forms.ComboBox
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
End Class
