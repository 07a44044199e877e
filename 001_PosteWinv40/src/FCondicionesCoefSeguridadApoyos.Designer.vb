<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesCoefSeguridadApoyos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesCoefSeguridadApoyos))
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BCancelar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.GBHipAnormales = New System.Windows.Forms.GroupBox
        Me.TBHipAnormalesCs = New System.Windows.Forms.TextBox
        Me.LHipAnormalesCs = New System.Windows.Forms.Label
        Me.GBHipNormales = New System.Windows.Forms.GroupBox
        Me.TBHipNormalSegReforzadaCs = New System.Windows.Forms.TextBox
        Me.TBHipNormalSegNormalCs = New System.Windows.Forms.TextBox
        Me.LHipNormalSegReforzadaCs = New System.Windows.Forms.Label
        Me.LHipNormalSegNormalCs = New System.Windows.Forms.Label
        Me.LHipNormalSegReforzada = New System.Windows.Forms.Label
        Me.LHipNormalSegNormal = New System.Windows.Forms.Label
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBHipAnormales.SuspendLayout()
        Me.GBHipNormales.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 131)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(478, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(363, 13)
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
        Me.BAceptar.Location = New System.Drawing.Point(255, 13)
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
        Me.PanelContenido.Controls.Add(Me.GBHipAnormales)
        Me.PanelContenido.Controls.Add(Me.GBHipNormales)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(478, 138)
        Me.PanelContenido.TabIndex = 0
        '
        'GBHipAnormales
        '
        Me.GBHipAnormales.Controls.Add(Me.TBHipAnormalesCs)
        Me.GBHipAnormales.Controls.Add(Me.LHipAnormalesCs)
        Me.GBHipAnormales.Location = New System.Drawing.Point(301, 12)
        Me.GBHipAnormales.Margin = New System.Windows.Forms.Padding(4)
        Me.GBHipAnormales.Name = "GBHipAnormales"
        Me.GBHipAnormales.Padding = New System.Windows.Forms.Padding(4)
        Me.GBHipAnormales.Size = New System.Drawing.Size(162, 105)
        Me.GBHipAnormales.TabIndex = 1
        Me.GBHipAnormales.TabStop = False
        Me.GBHipAnormales.Text = " Hipótesis anormales "
        '
        'TBHipAnormalesCs
        '
        Me.TBHipAnormalesCs.Location = New System.Drawing.Point(79, 54)
        Me.TBHipAnormalesCs.Name = "TBHipAnormalesCs"
        Me.TBHipAnormalesCs.Size = New System.Drawing.Size(64, 22)
        Me.TBHipAnormalesCs.TabIndex = 1
        Me.TBHipAnormalesCs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHipAnormalesCs
        '
        Me.LHipAnormalesCs.AutoSize = True
        Me.LHipAnormalesCs.Location = New System.Drawing.Point(18, 57)
        Me.LHipAnormalesCs.Name = "LHipAnormalesCs"
        Me.LHipAnormalesCs.Size = New System.Drawing.Size(36, 17)
        Me.LHipAnormalesCs.TabIndex = 0
        Me.LHipAnormalesCs.Text = "Cs ="
        '
        'GBHipNormales
        '
        Me.GBHipNormales.Controls.Add(Me.TBHipNormalSegReforzadaCs)
        Me.GBHipNormales.Controls.Add(Me.TBHipNormalSegNormalCs)
        Me.GBHipNormales.Controls.Add(Me.LHipNormalSegReforzadaCs)
        Me.GBHipNormales.Controls.Add(Me.LHipNormalSegNormalCs)
        Me.GBHipNormales.Controls.Add(Me.LHipNormalSegReforzada)
        Me.GBHipNormales.Controls.Add(Me.LHipNormalSegNormal)
        Me.GBHipNormales.Location = New System.Drawing.Point(13, 12)
        Me.GBHipNormales.Margin = New System.Windows.Forms.Padding(4)
        Me.GBHipNormales.Name = "GBHipNormales"
        Me.GBHipNormales.Padding = New System.Windows.Forms.Padding(4)
        Me.GBHipNormales.Size = New System.Drawing.Size(280, 105)
        Me.GBHipNormales.TabIndex = 0
        Me.GBHipNormales.TabStop = False
        Me.GBHipNormales.Text = " Hipótesis normales "
        '
        'TBHipNormalSegReforzadaCs
        '
        Me.TBHipNormalSegReforzadaCs.Location = New System.Drawing.Point(191, 54)
        Me.TBHipNormalSegReforzadaCs.Name = "TBHipNormalSegReforzadaCs"
        Me.TBHipNormalSegReforzadaCs.Size = New System.Drawing.Size(64, 22)
        Me.TBHipNormalSegReforzadaCs.TabIndex = 5
        Me.TBHipNormalSegReforzadaCs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBHipNormalSegNormalCs
        '
        Me.TBHipNormalSegNormalCs.Location = New System.Drawing.Point(57, 54)
        Me.TBHipNormalSegNormalCs.Name = "TBHipNormalSegNormalCs"
        Me.TBHipNormalSegNormalCs.Size = New System.Drawing.Size(64, 22)
        Me.TBHipNormalSegNormalCs.TabIndex = 2
        Me.TBHipNormalSegNormalCs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHipNormalSegReforzadaCs
        '
        Me.LHipNormalSegReforzadaCs.AutoSize = True
        Me.LHipNormalSegReforzadaCs.Location = New System.Drawing.Point(153, 57)
        Me.LHipNormalSegReforzadaCs.Name = "LHipNormalSegReforzadaCs"
        Me.LHipNormalSegReforzadaCs.Size = New System.Drawing.Size(36, 17)
        Me.LHipNormalSegReforzadaCs.TabIndex = 4
        Me.LHipNormalSegReforzadaCs.Text = "Cs ="
        '
        'LHipNormalSegNormalCs
        '
        Me.LHipNormalSegNormalCs.AutoSize = True
        Me.LHipNormalSegNormalCs.Location = New System.Drawing.Point(19, 57)
        Me.LHipNormalSegNormalCs.Name = "LHipNormalSegNormalCs"
        Me.LHipNormalSegNormalCs.Size = New System.Drawing.Size(36, 17)
        Me.LHipNormalSegNormalCs.TabIndex = 1
        Me.LHipNormalSegNormalCs.Text = "Cs ="
        '
        'LHipNormalSegReforzada
        '
        Me.LHipNormalSegReforzada.AutoSize = True
        Me.LHipNormalSegReforzada.Location = New System.Drawing.Point(144, 28)
        Me.LHipNormalSegReforzada.Name = "LHipNormalSegReforzada"
        Me.LHipNormalSegReforzada.Size = New System.Drawing.Size(107, 17)
        Me.LHipNormalSegReforzada.TabIndex = 3
        Me.LHipNormalSegReforzada.Text = "Seg. Reforzada"
        '
        'LHipNormalSegNormal
        '
        Me.LHipNormalSegNormal.AutoSize = True
        Me.LHipNormalSegNormal.Location = New System.Drawing.Point(19, 28)
        Me.LHipNormalSegNormal.Name = "LHipNormalSegNormal"
        Me.LHipNormalSegNormal.Size = New System.Drawing.Size(86, 17)
        Me.LHipNormalSegNormal.TabIndex = 0
        Me.LHipNormalSegNormal.Text = "Seg. Normal"
        '
        'FCondicionesCoefSeguridadApoyos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(478, 182)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesCoefSeguridadApoyos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Coeficiente seguridad de apoyos"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBHipAnormales.ResumeLayout(False)
        Me.GBHipAnormales.PerformLayout()
        Me.GBHipNormales.ResumeLayout(False)
        Me.GBHipNormales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents GBHipNormales As System.Windows.Forms.GroupBox
    Friend WithEvents GBHipAnormales As System.Windows.Forms.GroupBox
    Friend WithEvents LHipAnormalesCs As System.Windows.Forms.Label
    Friend WithEvents LHipNormalSegReforzadaCs As System.Windows.Forms.Label
    Friend WithEvents LHipNormalSegNormalCs As System.Windows.Forms.Label
    Friend WithEvents LHipNormalSegReforzada As System.Windows.Forms.Label
    Friend WithEvents LHipNormalSegNormal As System.Windows.Forms.Label
    Friend WithEvents TBHipAnormalesCs As System.Windows.Forms.TextBox
    Friend WithEvents TBHipNormalSegReforzadaCs As System.Windows.Forms.TextBox
    Friend WithEvents TBHipNormalSegNormalCs As System.Windows.Forms.TextBox
End Class
