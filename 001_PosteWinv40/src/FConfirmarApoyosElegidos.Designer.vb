<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfirmarApoyosElegidos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConfirmarApoyosElegidos))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAplicar = New System.Windows.Forms.Button()
        Me.RTBComprobaciones = New System.Windows.Forms.RichTextBox()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAplicar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 504)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(832, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(733, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(91, 28)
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
        'BAplicar
        '
        Me.BAplicar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAplicar.BackColor = System.Drawing.SystemColors.Control
        Me.BAplicar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAplicar.ImageIndex = 0
        Me.BAplicar.ImageList = Me.ListaImagenes
        Me.BAplicar.Location = New System.Drawing.Point(592, 12)
        Me.BAplicar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAplicar.Name = "BAplicar"
        Me.BAplicar.Size = New System.Drawing.Size(133, 28)
        Me.BAplicar.TabIndex = 0
        Me.BAplicar.Text = "Aplicar cambios"
        Me.BAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAplicar.UseVisualStyleBackColor = False
        '
        'RTBComprobaciones
        '
        Me.RTBComprobaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBComprobaciones.BackColor = System.Drawing.Color.White
        Me.RTBComprobaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBComprobaciones.Location = New System.Drawing.Point(40, 0)
        Me.RTBComprobaciones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RTBComprobaciones.Name = "RTBComprobaciones"
        Me.RTBComprobaciones.ReadOnly = True
        Me.RTBComprobaciones.Size = New System.Drawing.Size(792, 500)
        Me.RTBComprobaciones.TabIndex = 1
        Me.RTBComprobaciones.Text = ""
        '
        'FConfirmarApoyosElegidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(832, 555)
        Me.Controls.Add(Me.RTBComprobaciones)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "FConfirmarApoyosElegidos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobaciones [Elegir apoyo]"
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAplicar As System.Windows.Forms.Button
    Friend WithEvents RTBComprobaciones As System.Windows.Forms.RichTextBox
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
