<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMoverApoyo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMoverApoyo))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.LDistPuntoOrigen = New System.Windows.Forms.Label()
        Me.GBDesplazamiento = New System.Windows.Forms.GroupBox()
        Me.TBDesplazamientoHorizontal = New System.Windows.Forms.TextBox()
        Me.TBDesplazamientoVertical = New System.Windows.Forms.TextBox()
        Me.LDesplazamientoVertical = New System.Windows.Forms.Label()
        Me.LDesplazamientoHorizontal = New System.Windows.Forms.Label()
        Me.LAltura = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBDesplazamiento.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Location = New System.Drawing.Point(0, 163)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(350, 51)
        Me.PanelBotones.TabIndex = 0
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(235, 11)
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
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(127, 11)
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
        Me.PanelContenido.Controls.Add(Me.LDistPuntoOrigen)
        Me.PanelContenido.Controls.Add(Me.GBDesplazamiento)
        Me.PanelContenido.Controls.Add(Me.LAltura)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(350, 161)
        Me.PanelContenido.TabIndex = 0
        '
        'LDistPuntoOrigen
        '
        Me.LDistPuntoOrigen.AutoSize = True
        Me.LDistPuntoOrigen.Location = New System.Drawing.Point(10, 108)
        Me.LDistPuntoOrigen.Name = "LDistPuntoOrigen"
        Me.LDistPuntoOrigen.Size = New System.Drawing.Size(120, 17)
        Me.LDistPuntoOrigen.TabIndex = 1
        Me.LDistPuntoOrigen.Text = "LDistPuntoOrigen"
        '
        'GBDesplazamiento
        '
        Me.GBDesplazamiento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDesplazamiento.Controls.Add(Me.TBDesplazamientoHorizontal)
        Me.GBDesplazamiento.Controls.Add(Me.TBDesplazamientoVertical)
        Me.GBDesplazamiento.Controls.Add(Me.LDesplazamientoVertical)
        Me.GBDesplazamiento.Controls.Add(Me.LDesplazamientoHorizontal)
        Me.GBDesplazamiento.Location = New System.Drawing.Point(13, 12)
        Me.GBDesplazamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Name = "GBDesplazamiento"
        Me.GBDesplazamiento.Padding = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Size = New System.Drawing.Size(322, 77)
        Me.GBDesplazamiento.TabIndex = 0
        Me.GBDesplazamiento.TabStop = False
        '
        'TBDesplazamientoHorizontal
        '
        Me.TBDesplazamientoHorizontal.Location = New System.Drawing.Point(246, 16)
        Me.TBDesplazamientoHorizontal.Name = "TBDesplazamientoHorizontal"
        Me.TBDesplazamientoHorizontal.Size = New System.Drawing.Size(64, 22)
        Me.TBDesplazamientoHorizontal.TabIndex = 1
        Me.TBDesplazamientoHorizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBDesplazamientoVertical
        '
        Me.TBDesplazamientoVertical.Location = New System.Drawing.Point(246, 49)
        Me.TBDesplazamientoVertical.Name = "TBDesplazamientoVertical"
        Me.TBDesplazamientoVertical.Size = New System.Drawing.Size(64, 22)
        Me.TBDesplazamientoVertical.TabIndex = 3
        Me.TBDesplazamientoVertical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDesplazamientoVertical
        '
        Me.LDesplazamientoVertical.AutoSize = True
        Me.LDesplazamientoVertical.Location = New System.Drawing.Point(7, 52)
        Me.LDesplazamientoVertical.Name = "LDesplazamientoVertical"
        Me.LDesplazamientoVertical.Size = New System.Drawing.Size(158, 17)
        Me.LDesplazamientoVertical.TabIndex = 2
        Me.LDesplazamientoVertical.Text = "Desplazamiento vertical"
        '
        'LDesplazamientoHorizontal
        '
        Me.LDesplazamientoHorizontal.AutoSize = True
        Me.LDesplazamientoHorizontal.Location = New System.Drawing.Point(7, 19)
        Me.LDesplazamientoHorizontal.Name = "LDesplazamientoHorizontal"
        Me.LDesplazamientoHorizontal.Size = New System.Drawing.Size(175, 17)
        Me.LDesplazamientoHorizontal.TabIndex = 0
        Me.LDesplazamientoHorizontal.Text = "Desplazamiento horizontal"
        '
        'LAltura
        '
        Me.LAltura.AutoSize = True
        Me.LAltura.Location = New System.Drawing.Point(10, 137)
        Me.LAltura.Name = "LAltura"
        Me.LAltura.Size = New System.Drawing.Size(53, 17)
        Me.LAltura.TabIndex = 2
        Me.LAltura.Text = "LAltura"
        '
        'FMoverApoyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(350, 214)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMoverApoyo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Mover apoyo manualmente"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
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
    Friend WithEvents LDesplazamientoHorizontal As System.Windows.Forms.Label
    Friend WithEvents TBDesplazamientoHorizontal As System.Windows.Forms.TextBox
    Friend WithEvents TBDesplazamientoVertical As System.Windows.Forms.TextBox
    Friend WithEvents LDistPuntoOrigen As System.Windows.Forms.Label
    Friend WithEvents LAltura As System.Windows.Forms.Label
End Class
