<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesContraPeso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesContraPeso))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBDesplazamiento = New System.Windows.Forms.GroupBox()
        Me.RBEsPlano = New System.Windows.Forms.RadioButton()
        Me.TBPeso = New System.Windows.Forms.TextBox()
        Me.RBEsCilindrico = New System.Windows.Forms.RadioButton()
        Me.TBSuperficie = New System.Windows.Forms.TextBox()
        Me.LDesplazamientoVertical = New System.Windows.Forms.Label()
        Me.LPeso = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBDesplazamiento.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 137)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(344, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(229, 13)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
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
        Me.BAceptar.Location = New System.Drawing.Point(121, 13)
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
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBDesplazamiento)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(344, 144)
        Me.PanelContenido.TabIndex = 0
        '
        'GBDesplazamiento
        '
        Me.GBDesplazamiento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDesplazamiento.Controls.Add(Me.RBEsPlano)
        Me.GBDesplazamiento.Controls.Add(Me.TBPeso)
        Me.GBDesplazamiento.Controls.Add(Me.RBEsCilindrico)
        Me.GBDesplazamiento.Controls.Add(Me.TBSuperficie)
        Me.GBDesplazamiento.Controls.Add(Me.LDesplazamientoVertical)
        Me.GBDesplazamiento.Controls.Add(Me.LPeso)
        Me.GBDesplazamiento.Location = New System.Drawing.Point(11, 11)
        Me.GBDesplazamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Name = "GBDesplazamiento"
        Me.GBDesplazamiento.Padding = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Size = New System.Drawing.Size(318, 111)
        Me.GBDesplazamiento.TabIndex = 0
        Me.GBDesplazamiento.TabStop = False
        '
        'RBEsPlano
        '
        Me.RBEsPlano.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RBEsPlano.AutoSize = True
        Me.RBEsPlano.Location = New System.Drawing.Point(227, 83)
        Me.RBEsPlano.Name = "RBEsPlano"
        Me.RBEsPlano.Size = New System.Drawing.Size(84, 21)
        Me.RBEsPlano.TabIndex = 5
        Me.RBEsPlano.TabStop = True
        Me.RBEsPlano.Text = "Es plano"
        Me.RBEsPlano.UseVisualStyleBackColor = True
        '
        'TBPeso
        '
        Me.TBPeso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBPeso.Location = New System.Drawing.Point(239, 16)
        Me.TBPeso.Name = "TBPeso"
        Me.TBPeso.Size = New System.Drawing.Size(64, 22)
        Me.TBPeso.TabIndex = 1
        Me.TBPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RBEsCilindrico
        '
        Me.RBEsCilindrico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RBEsCilindrico.AutoSize = True
        Me.RBEsCilindrico.Location = New System.Drawing.Point(117, 83)
        Me.RBEsCilindrico.Name = "RBEsCilindrico"
        Me.RBEsCilindrico.Size = New System.Drawing.Size(104, 21)
        Me.RBEsCilindrico.TabIndex = 4
        Me.RBEsCilindrico.TabStop = True
        Me.RBEsCilindrico.Text = "Es cilíndrico"
        Me.RBEsCilindrico.UseVisualStyleBackColor = True
        '
        'TBSuperficie
        '
        Me.TBSuperficie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBSuperficie.Location = New System.Drawing.Point(239, 52)
        Me.TBSuperficie.Name = "TBSuperficie"
        Me.TBSuperficie.Size = New System.Drawing.Size(64, 22)
        Me.TBSuperficie.TabIndex = 3
        Me.TBSuperficie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDesplazamientoVertical
        '
        Me.LDesplazamientoVertical.AutoSize = True
        Me.LDesplazamientoVertical.Location = New System.Drawing.Point(7, 52)
        Me.LDesplazamientoVertical.Name = "LDesplazamientoVertical"
        Me.LDesplazamientoVertical.Size = New System.Drawing.Size(227, 17)
        Me.LDesplazamientoVertical.TabIndex = 2
        Me.LDesplazamientoVertical.Text = "Superficie unitaria contrapeso (m²)"
        '
        'LPeso
        '
        Me.LPeso.AutoSize = True
        Me.LPeso.Location = New System.Drawing.Point(7, 19)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(197, 17)
        Me.LPeso.TabIndex = 0
        Me.LPeso.Text = "Peso unitario contrapeso (Kg)"
        '
        'FCondicionesContraPeso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(344, 188)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesContraPeso"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ContraPeso"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBDesplazamiento.ResumeLayout(False)
        Me.GBDesplazamiento.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents GBDesplazamiento As System.Windows.Forms.GroupBox
    Friend WithEvents LDesplazamientoVertical As System.Windows.Forms.Label
    Friend WithEvents LPeso As System.Windows.Forms.Label
    Friend WithEvents TBPeso As System.Windows.Forms.TextBox
    Friend WithEvents TBSuperficie As System.Windows.Forms.TextBox
    Friend WithEvents RBEsPlano As System.Windows.Forms.RadioButton
    Friend WithEvents RBEsCilindrico As System.Windows.Forms.RadioButton
End Class
