<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesViento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesViento))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBSobreSupCilindricas = New System.Windows.Forms.GroupBox()
        Me.L1SobreSupCilidricas_ = New System.Windows.Forms.Label()
        Me.L1SobreSupCilidricas = New System.Windows.Forms.Label()
        Me.TBSobreCargaSupCilindricas = New System.Windows.Forms.TextBox()
        Me.GBSobreSupPlanas = New System.Windows.Forms.GroupBox()
        Me.L1SobreSupPlanas_ = New System.Windows.Forms.Label()
        Me.L1SobreSupPlanas = New System.Windows.Forms.Label()
        Me.TBSobreCargaSupPlanas = New System.Windows.Forms.TextBox()
        Me.GBSobreAisladores = New System.Windows.Forms.GroupBox()
        Me.L1SobreAisladores_ = New System.Windows.Forms.Label()
        Me.L1SobreAisladores = New System.Windows.Forms.Label()
        Me.TBSobreCargaAisladores = New System.Windows.Forms.TextBox()
        Me.GBSobreConductores = New System.Windows.Forms.GroupBox()
        Me.L2Sobreconductores__ = New System.Windows.Forms.Label()
        Me.L1Sobreconductores__ = New System.Windows.Forms.Label()
        Me.L2Sobreconductores_ = New System.Windows.Forms.Label()
        Me.L1Sobreconductores_ = New System.Windows.Forms.Label()
        Me.TBCondSobreCargaConductoresDisabled = New System.Windows.Forms.TextBox()
        Me.L2Sobreconductores = New System.Windows.Forms.Label()
        Me.TBCondSobreCargaConductoresEnabled = New System.Windows.Forms.TextBox()
        Me.L1SobreConductores = New System.Windows.Forms.Label()
        Me.TBSobreCargaConductoresMax = New System.Windows.Forms.TextBox()
        Me.TBSobreCargaConductoresMin = New System.Windows.Forms.TextBox()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBSobreSupCilindricas.SuspendLayout()
        Me.GBSobreSupPlanas.SuspendLayout()
        Me.GBSobreAisladores.SuspendLayout()
        Me.GBSobreConductores.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 222)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(799, 52)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(562, 11)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(683, 11)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBSobreSupCilindricas)
        Me.PanelContenido.Controls.Add(Me.GBSobreSupPlanas)
        Me.PanelContenido.Controls.Add(Me.GBSobreAisladores)
        Me.PanelContenido.Controls.Add(Me.GBSobreConductores)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(799, 221)
        Me.PanelContenido.TabIndex = 0
        '
        'GBSobreSupCilindricas
        '
        Me.GBSobreSupCilindricas.Controls.Add(Me.L1SobreSupCilidricas_)
        Me.GBSobreSupCilindricas.Controls.Add(Me.L1SobreSupCilidricas)
        Me.GBSobreSupCilindricas.Controls.Add(Me.TBSobreCargaSupCilindricas)
        Me.GBSobreSupCilindricas.Location = New System.Drawing.Point(468, 135)
        Me.GBSobreSupCilindricas.Margin = New System.Windows.Forms.Padding(4)
        Me.GBSobreSupCilindricas.Name = "GBSobreSupCilindricas"
        Me.GBSobreSupCilindricas.Padding = New System.Windows.Forms.Padding(4)
        Me.GBSobreSupCilindricas.Size = New System.Drawing.Size(313, 70)
        Me.GBSobreSupCilindricas.TabIndex = 3
        Me.GBSobreSupCilindricas.TabStop = False
        Me.GBSobreSupCilindricas.Text = " Sobre superficies cilidricas "
        '
        'L1SobreSupCilidricas_
        '
        Me.L1SobreSupCilidricas_.AutoSize = True
        Me.L1SobreSupCilidricas_.Location = New System.Drawing.Point(137, 33)
        Me.L1SobreSupCilidricas_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreSupCilidricas_.Name = "L1SobreSupCilidricas_"
        Me.L1SobreSupCilidricas_.Size = New System.Drawing.Size(158, 17)
        Me.L1SobreSupCilidricas_.TabIndex = 2
        Me.L1SobreSupCilidricas_.Text = "Vv ² / 120 ² ( daN / m ² )"
        '
        'L1SobreSupCilidricas
        '
        Me.L1SobreSupCilidricas.AutoSize = True
        Me.L1SobreSupCilidricas.Location = New System.Drawing.Point(8, 33)
        Me.L1SobreSupCilidricas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreSupCilidricas.Name = "L1SobreSupCilidricas"
        Me.L1SobreSupCilidricas.Size = New System.Drawing.Size(29, 17)
        Me.L1SobreSupCilidricas.TabIndex = 0
        Me.L1SobreSupCilidricas.Text = "P ="
        '
        'TBSobreCargaSupCilindricas
        '
        Me.TBSobreCargaSupCilindricas.Location = New System.Drawing.Point(47, 30)
        Me.TBSobreCargaSupCilindricas.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSobreCargaSupCilindricas.Name = "TBSobreCargaSupCilindricas"
        Me.TBSobreCargaSupCilindricas.Size = New System.Drawing.Size(81, 22)
        Me.TBSobreCargaSupCilindricas.TabIndex = 1
        Me.TBSobreCargaSupCilindricas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBSobreSupPlanas
        '
        Me.GBSobreSupPlanas.Controls.Add(Me.L1SobreSupPlanas_)
        Me.GBSobreSupPlanas.Controls.Add(Me.L1SobreSupPlanas)
        Me.GBSobreSupPlanas.Controls.Add(Me.TBSobreCargaSupPlanas)
        Me.GBSobreSupPlanas.Location = New System.Drawing.Point(13, 132)
        Me.GBSobreSupPlanas.Margin = New System.Windows.Forms.Padding(4)
        Me.GBSobreSupPlanas.Name = "GBSobreSupPlanas"
        Me.GBSobreSupPlanas.Padding = New System.Windows.Forms.Padding(4)
        Me.GBSobreSupPlanas.Size = New System.Drawing.Size(447, 74)
        Me.GBSobreSupPlanas.TabIndex = 2
        Me.GBSobreSupPlanas.TabStop = False
        Me.GBSobreSupPlanas.Text = " Sobre superficies planas "
        '
        'L1SobreSupPlanas_
        '
        Me.L1SobreSupPlanas_.AutoSize = True
        Me.L1SobreSupPlanas_.Location = New System.Drawing.Point(205, 37)
        Me.L1SobreSupPlanas_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreSupPlanas_.Name = "L1SobreSupPlanas_"
        Me.L1SobreSupPlanas_.Size = New System.Drawing.Size(158, 17)
        Me.L1SobreSupPlanas_.TabIndex = 2
        Me.L1SobreSupPlanas_.Text = "Vv ² / 120 ² ( daN / m ² )"
        '
        'L1SobreSupPlanas
        '
        Me.L1SobreSupPlanas.AutoSize = True
        Me.L1SobreSupPlanas.Location = New System.Drawing.Point(76, 37)
        Me.L1SobreSupPlanas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreSupPlanas.Name = "L1SobreSupPlanas"
        Me.L1SobreSupPlanas.Size = New System.Drawing.Size(29, 17)
        Me.L1SobreSupPlanas.TabIndex = 0
        Me.L1SobreSupPlanas.Text = "P ="
        '
        'TBSobreCargaSupPlanas
        '
        Me.TBSobreCargaSupPlanas.Location = New System.Drawing.Point(115, 33)
        Me.TBSobreCargaSupPlanas.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSobreCargaSupPlanas.Name = "TBSobreCargaSupPlanas"
        Me.TBSobreCargaSupPlanas.Size = New System.Drawing.Size(81, 22)
        Me.TBSobreCargaSupPlanas.TabIndex = 1
        Me.TBSobreCargaSupPlanas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBSobreAisladores
        '
        Me.GBSobreAisladores.Controls.Add(Me.L1SobreAisladores_)
        Me.GBSobreAisladores.Controls.Add(Me.L1SobreAisladores)
        Me.GBSobreAisladores.Controls.Add(Me.TBSobreCargaAisladores)
        Me.GBSobreAisladores.Location = New System.Drawing.Point(468, 12)
        Me.GBSobreAisladores.Margin = New System.Windows.Forms.Padding(4)
        Me.GBSobreAisladores.Name = "GBSobreAisladores"
        Me.GBSobreAisladores.Padding = New System.Windows.Forms.Padding(4)
        Me.GBSobreAisladores.Size = New System.Drawing.Size(313, 112)
        Me.GBSobreAisladores.TabIndex = 1
        Me.GBSobreAisladores.TabStop = False
        Me.GBSobreAisladores.Text = " Sobre aisladores"
        '
        'L1SobreAisladores_
        '
        Me.L1SobreAisladores_.AutoSize = True
        Me.L1SobreAisladores_.Location = New System.Drawing.Point(137, 53)
        Me.L1SobreAisladores_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreAisladores_.Name = "L1SobreAisladores_"
        Me.L1SobreAisladores_.Size = New System.Drawing.Size(158, 17)
        Me.L1SobreAisladores_.TabIndex = 2
        Me.L1SobreAisladores_.Text = "Vv ² / 120 ² ( daN / m ² )"
        '
        'L1SobreAisladores
        '
        Me.L1SobreAisladores.AutoSize = True
        Me.L1SobreAisladores.Location = New System.Drawing.Point(8, 53)
        Me.L1SobreAisladores.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreAisladores.Name = "L1SobreAisladores"
        Me.L1SobreAisladores.Size = New System.Drawing.Size(29, 17)
        Me.L1SobreAisladores.TabIndex = 0
        Me.L1SobreAisladores.Text = "P ="
        '
        'TBSobreCargaAisladores
        '
        Me.TBSobreCargaAisladores.Location = New System.Drawing.Point(47, 49)
        Me.TBSobreCargaAisladores.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSobreCargaAisladores.Name = "TBSobreCargaAisladores"
        Me.TBSobreCargaAisladores.Size = New System.Drawing.Size(81, 22)
        Me.TBSobreCargaAisladores.TabIndex = 1
        Me.TBSobreCargaAisladores.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBSobreConductores
        '
        Me.GBSobreConductores.Controls.Add(Me.L2Sobreconductores__)
        Me.GBSobreConductores.Controls.Add(Me.L1Sobreconductores__)
        Me.GBSobreConductores.Controls.Add(Me.L2Sobreconductores_)
        Me.GBSobreConductores.Controls.Add(Me.L1Sobreconductores_)
        Me.GBSobreConductores.Controls.Add(Me.TBCondSobreCargaConductoresDisabled)
        Me.GBSobreConductores.Controls.Add(Me.L2Sobreconductores)
        Me.GBSobreConductores.Controls.Add(Me.TBCondSobreCargaConductoresEnabled)
        Me.GBSobreConductores.Controls.Add(Me.L1SobreConductores)
        Me.GBSobreConductores.Controls.Add(Me.TBSobreCargaConductoresMax)
        Me.GBSobreConductores.Controls.Add(Me.TBSobreCargaConductoresMin)
        Me.GBSobreConductores.Location = New System.Drawing.Point(13, 12)
        Me.GBSobreConductores.Margin = New System.Windows.Forms.Padding(4)
        Me.GBSobreConductores.Name = "GBSobreConductores"
        Me.GBSobreConductores.Padding = New System.Windows.Forms.Padding(4)
        Me.GBSobreConductores.Size = New System.Drawing.Size(447, 112)
        Me.GBSobreConductores.TabIndex = 0
        Me.GBSobreConductores.TabStop = False
        Me.GBSobreConductores.Text = " Sobre conductores "
        '
        'L2Sobreconductores__
        '
        Me.L2Sobreconductores__.AutoSize = True
        Me.L2Sobreconductores__.Location = New System.Drawing.Point(307, 69)
        Me.L2Sobreconductores__.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L2Sobreconductores__.Name = "L2Sobreconductores__"
        Me.L2Sobreconductores__.Size = New System.Drawing.Size(32, 17)
        Me.L2Sobreconductores__.TabIndex = 8
        Me.L2Sobreconductores__.Text = "d  >"
        '
        'L1Sobreconductores__
        '
        Me.L1Sobreconductores__.AutoSize = True
        Me.L1Sobreconductores__.Location = New System.Drawing.Point(307, 37)
        Me.L1Sobreconductores__.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1Sobreconductores__.Name = "L1Sobreconductores__"
        Me.L1Sobreconductores__.Size = New System.Drawing.Size(36, 17)
        Me.L1Sobreconductores__.TabIndex = 3
        Me.L1Sobreconductores__.Text = "d <="
        '
        'L2Sobreconductores_
        '
        Me.L2Sobreconductores_.AutoSize = True
        Me.L2Sobreconductores_.Location = New System.Drawing.Point(137, 73)
        Me.L2Sobreconductores_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L2Sobreconductores_.Name = "L2Sobreconductores_"
        Me.L2Sobreconductores_.Size = New System.Drawing.Size(158, 17)
        Me.L2Sobreconductores_.TabIndex = 7
        Me.L2Sobreconductores_.Text = "Vv ² / 120 ² ( daN / m ² )"
        '
        'L1Sobreconductores_
        '
        Me.L1Sobreconductores_.AutoSize = True
        Me.L1Sobreconductores_.Location = New System.Drawing.Point(137, 37)
        Me.L1Sobreconductores_.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1Sobreconductores_.Name = "L1Sobreconductores_"
        Me.L1Sobreconductores_.Size = New System.Drawing.Size(158, 17)
        Me.L1Sobreconductores_.TabIndex = 2
        Me.L1Sobreconductores_.Text = "Vv ² / 120 ² ( daN / m ² )"
        '
        'TBCondSobreCargaConductoresDisabled
        '
        Me.TBCondSobreCargaConductoresDisabled.Enabled = False
        Me.TBCondSobreCargaConductoresDisabled.Location = New System.Drawing.Point(352, 69)
        Me.TBCondSobreCargaConductoresDisabled.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCondSobreCargaConductoresDisabled.Name = "TBCondSobreCargaConductoresDisabled"
        Me.TBCondSobreCargaConductoresDisabled.Size = New System.Drawing.Size(81, 22)
        Me.TBCondSobreCargaConductoresDisabled.TabIndex = 9
        Me.TBCondSobreCargaConductoresDisabled.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L2Sobreconductores
        '
        Me.L2Sobreconductores.AutoSize = True
        Me.L2Sobreconductores.Location = New System.Drawing.Point(8, 69)
        Me.L2Sobreconductores.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L2Sobreconductores.Name = "L2Sobreconductores"
        Me.L2Sobreconductores.Size = New System.Drawing.Size(29, 17)
        Me.L2Sobreconductores.TabIndex = 5
        Me.L2Sobreconductores.Text = "P ="
        '
        'TBCondSobreCargaConductoresEnabled
        '
        Me.TBCondSobreCargaConductoresEnabled.Location = New System.Drawing.Point(352, 33)
        Me.TBCondSobreCargaConductoresEnabled.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCondSobreCargaConductoresEnabled.Name = "TBCondSobreCargaConductoresEnabled"
        Me.TBCondSobreCargaConductoresEnabled.Size = New System.Drawing.Size(81, 22)
        Me.TBCondSobreCargaConductoresEnabled.TabIndex = 4
        Me.TBCondSobreCargaConductoresEnabled.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L1SobreConductores
        '
        Me.L1SobreConductores.AutoSize = True
        Me.L1SobreConductores.Location = New System.Drawing.Point(8, 37)
        Me.L1SobreConductores.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L1SobreConductores.Name = "L1SobreConductores"
        Me.L1SobreConductores.Size = New System.Drawing.Size(29, 17)
        Me.L1SobreConductores.TabIndex = 0
        Me.L1SobreConductores.Text = "P ="
        '
        'TBSobreCargaConductoresMax
        '
        Me.TBSobreCargaConductoresMax.Location = New System.Drawing.Point(47, 69)
        Me.TBSobreCargaConductoresMax.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSobreCargaConductoresMax.Name = "TBSobreCargaConductoresMax"
        Me.TBSobreCargaConductoresMax.Size = New System.Drawing.Size(81, 22)
        Me.TBSobreCargaConductoresMax.TabIndex = 6
        Me.TBSobreCargaConductoresMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBSobreCargaConductoresMin
        '
        Me.TBSobreCargaConductoresMin.Location = New System.Drawing.Point(47, 33)
        Me.TBSobreCargaConductoresMin.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSobreCargaConductoresMin.Name = "TBSobreCargaConductoresMin"
        Me.TBSobreCargaConductoresMin.Size = New System.Drawing.Size(81, 22)
        Me.TBSobreCargaConductoresMin.TabIndex = 1
        Me.TBSobreCargaConductoresMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FCondicionesViento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(799, 274)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesViento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones viento"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBSobreSupCilindricas.ResumeLayout(False)
        Me.GBSobreSupCilindricas.PerformLayout()
        Me.GBSobreSupPlanas.ResumeLayout(False)
        Me.GBSobreSupPlanas.PerformLayout()
        Me.GBSobreAisladores.ResumeLayout(False)
        Me.GBSobreAisladores.PerformLayout()
        Me.GBSobreConductores.ResumeLayout(False)
        Me.GBSobreConductores.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents GBSobreSupCilindricas As System.Windows.Forms.GroupBox
    Friend WithEvents GBSobreSupPlanas As System.Windows.Forms.GroupBox
    Friend WithEvents GBSobreAisladores As System.Windows.Forms.GroupBox
    Friend WithEvents GBSobreConductores As System.Windows.Forms.GroupBox
    Friend WithEvents TBCondSobreCargaConductoresEnabled As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaSupCilindricas As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaSupPlanas As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaAisladores As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaConductoresMax As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaConductoresMin As System.Windows.Forms.TextBox
    Friend WithEvents L1SobreSupCilidricas As System.Windows.Forms.Label
    Friend WithEvents L1SobreSupPlanas As System.Windows.Forms.Label
    Friend WithEvents L1SobreAisladores As System.Windows.Forms.Label
    Friend WithEvents TBCondSobreCargaConductoresDisabled As System.Windows.Forms.TextBox
    Friend WithEvents L2Sobreconductores As System.Windows.Forms.Label
    Friend WithEvents L1SobreConductores As System.Windows.Forms.Label
    Friend WithEvents L1Sobreconductores_ As System.Windows.Forms.Label
    Friend WithEvents L1SobreSupPlanas_ As System.Windows.Forms.Label
    Friend WithEvents L1Sobreconductores__ As System.Windows.Forms.Label
    Friend WithEvents L2Sobreconductores_ As System.Windows.Forms.Label
    Friend WithEvents L1SobreSupCilidricas_ As System.Windows.Forms.Label
    Friend WithEvents L1SobreAisladores_ As System.Windows.Forms.Label
    Friend WithEvents L2Sobreconductores__ As System.Windows.Forms.Label
End Class
