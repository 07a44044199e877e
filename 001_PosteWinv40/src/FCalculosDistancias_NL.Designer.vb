<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCalculosDistancias_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCalculosDistancias_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.GBPaises = New System.Windows.Forms.GroupBox()
        Me.RBGuatemala = New System.Windows.Forms.RadioButton()
        Me.PBGuatemala = New System.Windows.Forms.PictureBox()
        Me.RBColombia = New System.Windows.Forms.RadioButton()
        Me.PBColombia = New System.Windows.Forms.PictureBox()
        Me.PBMejico = New System.Windows.Forms.PictureBox()
        Me.PBPeru = New System.Windows.Forms.PictureBox()
        Me.PBChile = New System.Windows.Forms.PictureBox()
        Me.PBEspania = New System.Windows.Forms.PictureBox()
        Me.RBChile = New System.Windows.Forms.RadioButton()
        Me.RBPeru = New System.Windows.Forms.RadioButton()
        Me.RBMejico = New System.Windows.Forms.RadioButton()
        Me.RBEspania = New System.Windows.Forms.RadioButton()
        Me.PanelBotones.SuspendLayout()
        Me.GBPaises.SuspendLayout()
        CType(Me.PBGuatemala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBColombia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBMejico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPeru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBChile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBEspania, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 334)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(376, 45)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(154, 9)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(262, 9)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'GBPaises
        '
        Me.GBPaises.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBPaises.Controls.Add(Me.RBGuatemala)
        Me.GBPaises.Controls.Add(Me.PBGuatemala)
        Me.GBPaises.Controls.Add(Me.RBColombia)
        Me.GBPaises.Controls.Add(Me.PBColombia)
        Me.GBPaises.Controls.Add(Me.PBMejico)
        Me.GBPaises.Controls.Add(Me.PBPeru)
        Me.GBPaises.Controls.Add(Me.PBChile)
        Me.GBPaises.Controls.Add(Me.PBEspania)
        Me.GBPaises.Controls.Add(Me.RBChile)
        Me.GBPaises.Controls.Add(Me.RBPeru)
        Me.GBPaises.Controls.Add(Me.RBMejico)
        Me.GBPaises.Controls.Add(Me.RBEspania)
        Me.GBPaises.Location = New System.Drawing.Point(13, 13)
        Me.GBPaises.Name = "GBPaises"
        Me.GBPaises.Size = New System.Drawing.Size(348, 306)
        Me.GBPaises.TabIndex = 0
        Me.GBPaises.TabStop = False
        Me.GBPaises.Text = "Paises"
        '
        'RBGuatemala
        '
        Me.RBGuatemala.AutoSize = True
        Me.RBGuatemala.Location = New System.Drawing.Point(88, 265)
        Me.RBGuatemala.Name = "RBGuatemala"
        Me.RBGuatemala.Size = New System.Drawing.Size(197, 21)
        Me.RBGuatemala.TabIndex = 5
        Me.RBGuatemala.TabStop = True
        Me.RBGuatemala.Text = "Guatemala ( N.T.D.O.I.D. )"
        Me.RBGuatemala.UseVisualStyleBackColor = True
        '
        'PBGuatemala
        '
        Me.PBGuatemala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBGuatemala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBGuatemala.Image = CType(resources.GetObject("PBGuatemala.Image"), System.Drawing.Image)
        Me.PBGuatemala.InitialImage = Nothing
        Me.PBGuatemala.Location = New System.Drawing.Point(17, 258)
        Me.PBGuatemala.Name = "PBGuatemala"
        Me.PBGuatemala.Size = New System.Drawing.Size(50, 33)
        Me.PBGuatemala.TabIndex = 19
        Me.PBGuatemala.TabStop = False
        '
        'RBColombia
        '
        Me.RBColombia.AutoSize = True
        Me.RBColombia.Location = New System.Drawing.Point(88, 221)
        Me.RBColombia.Name = "RBColombia"
        Me.RBColombia.Size = New System.Drawing.Size(209, 21)
        Me.RBColombia.TabIndex = 4
        Me.RBColombia.TabStop = True
        Me.RBColombia.Text = "Colombia ( R.E.T.I.E.  2013 )"
        Me.RBColombia.UseVisualStyleBackColor = True
        '
        'PBColombia
        '
        Me.PBColombia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBColombia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBColombia.Image = CType(resources.GetObject("PBColombia.Image"), System.Drawing.Image)
        Me.PBColombia.InitialImage = Nothing
        Me.PBColombia.Location = New System.Drawing.Point(17, 214)
        Me.PBColombia.Name = "PBColombia"
        Me.PBColombia.Size = New System.Drawing.Size(50, 33)
        Me.PBColombia.TabIndex = 17
        Me.PBColombia.TabStop = False
        '
        'PBMejico
        '
        Me.PBMejico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBMejico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBMejico.Image = CType(resources.GetObject("PBMejico.Image"), System.Drawing.Image)
        Me.PBMejico.InitialImage = Nothing
        Me.PBMejico.Location = New System.Drawing.Point(17, 170)
        Me.PBMejico.Name = "PBMejico"
        Me.PBMejico.Size = New System.Drawing.Size(50, 33)
        Me.PBMejico.TabIndex = 16
        Me.PBMejico.TabStop = False
        '
        'PBPeru
        '
        Me.PBPeru.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBPeru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBPeru.Image = CType(resources.GetObject("PBPeru.Image"), System.Drawing.Image)
        Me.PBPeru.Location = New System.Drawing.Point(17, 126)
        Me.PBPeru.Name = "PBPeru"
        Me.PBPeru.Size = New System.Drawing.Size(50, 33)
        Me.PBPeru.TabIndex = 15
        Me.PBPeru.TabStop = False
        '
        'PBChile
        '
        Me.PBChile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBChile.Image = CType(resources.GetObject("PBChile.Image"), System.Drawing.Image)
        Me.PBChile.Location = New System.Drawing.Point(17, 82)
        Me.PBChile.Name = "PBChile"
        Me.PBChile.Size = New System.Drawing.Size(50, 33)
        Me.PBChile.TabIndex = 14
        Me.PBChile.TabStop = False
        '
        'PBEspania
        '
        Me.PBEspania.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBEspania.Image = CType(resources.GetObject("PBEspania.Image"), System.Drawing.Image)
        Me.PBEspania.InitialImage = CType(resources.GetObject("PBEspania.InitialImage"), System.Drawing.Image)
        Me.PBEspania.Location = New System.Drawing.Point(17, 38)
        Me.PBEspania.Name = "PBEspania"
        Me.PBEspania.Size = New System.Drawing.Size(50, 33)
        Me.PBEspania.TabIndex = 13
        Me.PBEspania.TabStop = False
        '
        'RBChile
        '
        Me.RBChile.AutoSize = True
        Me.RBChile.Location = New System.Drawing.Point(88, 89)
        Me.RBChile.Name = "RBChile"
        Me.RBChile.Size = New System.Drawing.Size(196, 21)
        Me.RBChile.TabIndex = 1
        Me.RBChile.TabStop = True
        Me.RBChile.Text = "Chile ( NCh Elec 5 / 2001 )"
        Me.RBChile.UseVisualStyleBackColor = True
        '
        'RBPeru
        '
        Me.RBPeru.AutoSize = True
        Me.RBPeru.Location = New System.Drawing.Point(88, 133)
        Me.RBPeru.Name = "RBPeru"
        Me.RBPeru.Size = New System.Drawing.Size(212, 21)
        Me.RBPeru.TabIndex = 2
        Me.RBPeru.TabStop = True
        Me.RBPeru.Text = "Perú ( CNE Suminstro 2011 )"
        Me.RBPeru.UseVisualStyleBackColor = True
        '
        'RBMejico
        '
        Me.RBMejico.AutoSize = True
        Me.RBMejico.Location = New System.Drawing.Point(88, 177)
        Me.RBMejico.Name = "RBMejico"
        Me.RBMejico.Size = New System.Drawing.Size(255, 21)
        Me.RBMejico.TabIndex = 3
        Me.RBMejico.TabStop = True
        Me.RBMejico.Text = "Méjico ( NOM - 001 - SEDE - 2012 )"
        Me.RBMejico.UseVisualStyleBackColor = True
        '
        'RBEspania
        '
        Me.RBEspania.AutoSize = True
        Me.RBEspania.Location = New System.Drawing.Point(88, 45)
        Me.RBEspania.Name = "RBEspania"
        Me.RBEspania.Size = New System.Drawing.Size(183, 21)
        Me.RBEspania.TabIndex = 0
        Me.RBEspania.TabStop = True
        Me.RBEspania.Text = "España ( R.D. 223 / 08 )"
        Me.RBEspania.UseVisualStyleBackColor = True
        '
        'FCalculosDistancias_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 379)
        Me.Controls.Add(Me.GBPaises)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCalculosDistancias_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Cálculo de distancias"
        Me.PanelBotones.ResumeLayout(False)
        Me.GBPaises.ResumeLayout(False)
        Me.GBPaises.PerformLayout()
        CType(Me.PBGuatemala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBColombia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBMejico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPeru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBChile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBEspania, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents GBPaises As System.Windows.Forms.GroupBox
    Friend WithEvents RBChile As System.Windows.Forms.RadioButton
    Friend WithEvents RBPeru As System.Windows.Forms.RadioButton
    Friend WithEvents RBMejico As System.Windows.Forms.RadioButton
    Friend WithEvents RBEspania As System.Windows.Forms.RadioButton
    Friend WithEvents PBMejico As System.Windows.Forms.PictureBox
    Friend WithEvents PBPeru As System.Windows.Forms.PictureBox
    Friend WithEvents PBChile As System.Windows.Forms.PictureBox
    Friend WithEvents PBEspania As System.Windows.Forms.PictureBox
    Friend WithEvents RBColombia As System.Windows.Forms.RadioButton
    Friend WithEvents PBColombia As System.Windows.Forms.PictureBox
    Friend WithEvents RBGuatemala As System.Windows.Forms.RadioButton
    Friend WithEvents PBGuatemala As System.Windows.Forms.PictureBox
End Class
