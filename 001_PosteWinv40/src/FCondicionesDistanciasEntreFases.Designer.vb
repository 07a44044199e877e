<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesDistanciasEntreFases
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesDistanciasEntreFases))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBReglamento = New System.Windows.Forms.GroupBox()
        Me.RBAntiguoReglamento = New System.Windows.Forms.RadioButton()
        Me.RBNuevoReglamento = New System.Windows.Forms.RadioButton()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBReglamento.SuspendLayout()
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
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 143)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(431, 52)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(194, 11)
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
        Me.BCancelar.Location = New System.Drawing.Point(315, 11)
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
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBReglamento)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(431, 141)
        Me.PanelContenido.TabIndex = 0
        '
        'GBReglamento
        '
        Me.GBReglamento.Controls.Add(Me.RBAntiguoReglamento)
        Me.GBReglamento.Controls.Add(Me.RBNuevoReglamento)
        Me.GBReglamento.Location = New System.Drawing.Point(13, 12)
        Me.GBReglamento.Margin = New System.Windows.Forms.Padding(4)
        Me.GBReglamento.Name = "GBReglamento"
        Me.GBReglamento.Padding = New System.Windows.Forms.Padding(4)
        Me.GBReglamento.Size = New System.Drawing.Size(402, 115)
        Me.GBReglamento.TabIndex = 0
        Me.GBReglamento.TabStop = False
        Me.GBReglamento.Text = "Reglamento"
        '
        'RBAntiguoReglamento
        '
        Me.RBAntiguoReglamento.AutoSize = True
        Me.RBAntiguoReglamento.Location = New System.Drawing.Point(23, 30)
        Me.RBAntiguoReglamento.Name = "RBAntiguoReglamento"
        Me.RBAntiguoReglamento.Size = New System.Drawing.Size(365, 21)
        Me.RBAntiguoReglamento.TabIndex = 0
        Me.RBAntiguoReglamento.TabStop = True
        Me.RBAntiguoReglamento.Tag = ""
        Me.RBAntiguoReglamento.Text = "d= K * √(F+L) + U/150 (R.D. 3151 / 1968)   [ Antiguo ]"
        Me.RBAntiguoReglamento.UseVisualStyleBackColor = True
        '
        'RBNuevoReglamento
        '
        Me.RBNuevoReglamento.AutoSize = True
        Me.RBNuevoReglamento.Location = New System.Drawing.Point(23, 73)
        Me.RBNuevoReglamento.Name = "RBNuevoReglamento"
        Me.RBNuevoReglamento.Size = New System.Drawing.Size(359, 21)
        Me.RBNuevoReglamento.TabIndex = 1
        Me.RBNuevoReglamento.TabStop = True
        Me.RBNuevoReglamento.Text = "d= K * √(F+L) + K' * Dpp (R.D. 223 / 08)      [ Nuevo ]"
        Me.RBNuevoReglamento.UseVisualStyleBackColor = True
        '
        'FCondicionesDistanciasEntreFases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(431, 195)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesDistanciasEntreFases"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Distancias entre fases"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBReglamento.ResumeLayout(False)
        Me.GBReglamento.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents GBReglamento As System.Windows.Forms.GroupBox
    Friend WithEvents RBAntiguoReglamento As System.Windows.Forms.RadioButton
    Friend WithEvents RBNuevoReglamento As System.Windows.Forms.RadioButton


End Class
