<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfigChile_NL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConfigChile_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.GBConfig = New System.Windows.Forms.GroupBox()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.LCondClima = New System.Windows.Forms.Label()
        Me.CBCondClima = New System.Windows.Forms.ComboBox()
        Me.LCondCable = New System.Windows.Forms.Label()
        Me.CBCondCable = New System.Windows.Forms.ComboBox()
        Me.RBOtraCondicion = New System.Windows.Forms.RadioButton()
        Me.RBCondSegunReglamento = New System.Windows.Forms.RadioButton()
        Me.PanelBotones.SuspendLayout()
        Me.GBConfig.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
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
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 248)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(458, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(342, 12)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'GBConfig
        '
        Me.GBConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBConfig.Controls.Add(Me.TCControlZonas)
        Me.GBConfig.Controls.Add(Me.RBOtraCondicion)
        Me.GBConfig.Controls.Add(Me.RBCondSegunReglamento)
        Me.GBConfig.Location = New System.Drawing.Point(12, 12)
        Me.GBConfig.Name = "GBConfig"
        Me.GBConfig.Size = New System.Drawing.Size(432, 229)
        Me.GBConfig.TabIndex = 0
        Me.GBConfig.TabStop = False
        Me.GBConfig.Text = "Configuración"
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(28, 103)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(388, 112)
        Me.TCControlZonas.TabIndex = 2
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.LCondClima)
        Me.Zona.Controls.Add(Me.CBCondClima)
        Me.Zona.Controls.Add(Me.LCondCable)
        Me.Zona.Controls.Add(Me.CBCondCable)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(380, 83)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'LCondClima
        '
        Me.LCondClima.AutoSize = True
        Me.LCondClima.Location = New System.Drawing.Point(56, 13)
        Me.LCondClima.Name = "LCondClima"
        Me.LCondClima.Size = New System.Drawing.Size(83, 17)
        Me.LCondClima.TabIndex = 8
        Me.LCondClima.Text = "Cond. Clima"
        '
        'CBCondClima
        '
        Me.CBCondClima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClima.FormattingEnabled = True
        Me.CBCondClima.Location = New System.Drawing.Point(13, 34)
        Me.CBCondClima.Name = "CBCondClima"
        Me.CBCondClima.Size = New System.Drawing.Size(166, 24)
        Me.CBCondClima.TabIndex = 0
        '
        'LCondCable
        '
        Me.LCondCable.AutoSize = True
        Me.LCondCable.Location = New System.Drawing.Point(225, 13)
        Me.LCondCable.Name = "LCondCable"
        Me.LCondCable.Size = New System.Drawing.Size(85, 17)
        Me.LCondCable.TabIndex = 12
        Me.LCondCable.Text = "Cond. Cable"
        '
        'CBCondCable
        '
        Me.CBCondCable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCable.FormattingEnabled = True
        Me.CBCondCable.Location = New System.Drawing.Point(185, 34)
        Me.CBCondCable.Name = "CBCondCable"
        Me.CBCondCable.Size = New System.Drawing.Size(166, 24)
        Me.CBCondCable.TabIndex = 1
        '
        'RBOtraCondicion
        '
        Me.RBOtraCondicion.AutoSize = True
        Me.RBOtraCondicion.Location = New System.Drawing.Point(28, 76)
        Me.RBOtraCondicion.Name = "RBOtraCondicion"
        Me.RBOtraCondicion.Size = New System.Drawing.Size(121, 21)
        Me.RBOtraCondicion.TabIndex = 1
        Me.RBOtraCondicion.TabStop = True
        Me.RBOtraCondicion.Text = "Otra condición"
        Me.RBOtraCondicion.UseVisualStyleBackColor = True
        '
        'RBCondSegunReglamento
        '
        Me.RBCondSegunReglamento.AutoSize = True
        Me.RBCondSegunReglamento.Location = New System.Drawing.Point(28, 40)
        Me.RBCondSegunReglamento.Name = "RBCondSegunReglamento"
        Me.RBCondSegunReglamento.Size = New System.Drawing.Size(252, 21)
        Me.RBCondSegunReglamento.TabIndex = 0
        Me.RBCondSegunReglamento.TabStop = True
        Me.RBCondSegunReglamento.Text = "Condición según reglamento ( 30º )"
        Me.RBCondSegunReglamento.UseVisualStyleBackColor = True
        '
        'FConfigChile_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 299)
        Me.ControlBox = False
        Me.Controls.Add(Me.GBConfig)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfigChile_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración Chile"
        Me.PanelBotones.ResumeLayout(False)
        Me.GBConfig.ResumeLayout(False)
        Me.GBConfig.PerformLayout()
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.Zona.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents GBConfig As System.Windows.Forms.GroupBox
    Friend WithEvents RBOtraCondicion As System.Windows.Forms.RadioButton
    Friend WithEvents RBCondSegunReglamento As System.Windows.Forms.RadioButton
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents LCondClima As System.Windows.Forms.Label
    Friend WithEvents CBCondClima As System.Windows.Forms.ComboBox
    Friend WithEvents LCondCable As System.Windows.Forms.Label
    Friend WithEvents CBCondCable As System.Windows.Forms.ComboBox
End Class
