<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVisualizarFlechasCatenarias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVisualizarFlechasCatenarias))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.LCondHielo = New System.Windows.Forms.Label()
        Me.LCondTemperatura = New System.Windows.Forms.Label()
        Me.TBCondHieloFlechaMaxima = New System.Windows.Forms.TextBox()
        Me.TBCondHieloFlechaMinima = New System.Windows.Forms.TextBox()
        Me.TBCondTempFlechaMaxima = New System.Windows.Forms.TextBox()
        Me.TBCondTempFlechaMinima = New System.Windows.Forms.TextBox()
        Me.LCatFlechaMaxima = New System.Windows.Forms.Label()
        Me.LCatFlechaMinima = New System.Windows.Forms.Label()
        Me.CBFlechaMaxima = New System.Windows.Forms.CheckBox()
        Me.CBFlechaMinima = New System.Windows.Forms.CheckBox()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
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
        Me.PanelContenido.Controls.Add(Me.LCondHielo)
        Me.PanelContenido.Controls.Add(Me.LCondTemperatura)
        Me.PanelContenido.Controls.Add(Me.TBCondHieloFlechaMaxima)
        Me.PanelContenido.Controls.Add(Me.TBCondHieloFlechaMinima)
        Me.PanelContenido.Controls.Add(Me.TBCondTempFlechaMaxima)
        Me.PanelContenido.Controls.Add(Me.TBCondTempFlechaMinima)
        Me.PanelContenido.Controls.Add(Me.LCatFlechaMaxima)
        Me.PanelContenido.Controls.Add(Me.LCatFlechaMinima)
        Me.PanelContenido.Controls.Add(Me.CBFlechaMaxima)
        Me.PanelContenido.Controls.Add(Me.CBFlechaMinima)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(492, 96)
        Me.PanelContenido.TabIndex = 2
        '
        'LCondHielo
        '
        Me.LCondHielo.AutoSize = True
        Me.LCondHielo.Location = New System.Drawing.Point(257, 8)
        Me.LCondHielo.Name = "LCondHielo"
        Me.LCondHielo.Size = New System.Drawing.Size(81, 17)
        Me.LCondHielo.TabIndex = 9
        Me.LCondHielo.Text = "Cond. Hielo"
        '
        'LCondTemperatura
        '
        Me.LCondTemperatura.AutoSize = True
        Me.LCondTemperatura.Location = New System.Drawing.Point(144, 8)
        Me.LCondTemperatura.Name = "LCondTemperatura"
        Me.LCondTemperatura.Size = New System.Drawing.Size(89, 17)
        Me.LCondTemperatura.TabIndex = 8
        Me.LCondTemperatura.Text = "Cond. Temp."
        '
        'TBCondHieloFlechaMaxima
        '
        Me.TBCondHieloFlechaMaxima.Location = New System.Drawing.Point(252, 57)
        Me.TBCondHieloFlechaMaxima.Name = "TBCondHieloFlechaMaxima"
        Me.TBCondHieloFlechaMaxima.Size = New System.Drawing.Size(86, 22)
        Me.TBCondHieloFlechaMaxima.TabIndex = 4
        Me.TBCondHieloFlechaMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCondHieloFlechaMinima
        '
        Me.TBCondHieloFlechaMinima.Location = New System.Drawing.Point(252, 28)
        Me.TBCondHieloFlechaMinima.Name = "TBCondHieloFlechaMinima"
        Me.TBCondHieloFlechaMinima.Size = New System.Drawing.Size(86, 22)
        Me.TBCondHieloFlechaMinima.TabIndex = 1
        Me.TBCondHieloFlechaMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCondTempFlechaMaxima
        '
        Me.TBCondTempFlechaMaxima.Location = New System.Drawing.Point(147, 58)
        Me.TBCondTempFlechaMaxima.Name = "TBCondTempFlechaMaxima"
        Me.TBCondTempFlechaMaxima.Size = New System.Drawing.Size(86, 22)
        Me.TBCondTempFlechaMaxima.TabIndex = 3
        Me.TBCondTempFlechaMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCondTempFlechaMinima
        '
        Me.TBCondTempFlechaMinima.Location = New System.Drawing.Point(147, 30)
        Me.TBCondTempFlechaMinima.Name = "TBCondTempFlechaMinima"
        Me.TBCondTempFlechaMinima.Size = New System.Drawing.Size(86, 22)
        Me.TBCondTempFlechaMinima.TabIndex = 0
        Me.TBCondTempFlechaMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LCatFlechaMaxima
        '
        Me.LCatFlechaMaxima.AutoSize = True
        Me.LCatFlechaMaxima.Location = New System.Drawing.Point(9, 57)
        Me.LCatFlechaMaxima.Name = "LCatFlechaMaxima"
        Me.LCatFlechaMaxima.Size = New System.Drawing.Size(126, 17)
        Me.LCatFlechaMaxima.TabIndex = 3
        Me.LCatFlechaMaxima.Text = "Cat. flecha máxima"
        '
        'LCatFlechaMinima
        '
        Me.LCatFlechaMinima.AutoSize = True
        Me.LCatFlechaMinima.Location = New System.Drawing.Point(9, 31)
        Me.LCatFlechaMinima.Name = "LCatFlechaMinima"
        Me.LCatFlechaMinima.Size = New System.Drawing.Size(123, 17)
        Me.LCatFlechaMinima.TabIndex = 2
        Me.LCatFlechaMinima.Text = "Cat. flecha mínima"
        '
        'CBFlechaMaxima
        '
        Me.CBFlechaMaxima.AutoSize = True
        Me.CBFlechaMaxima.Location = New System.Drawing.Point(353, 57)
        Me.CBFlechaMaxima.Name = "CBFlechaMaxima"
        Me.CBFlechaMaxima.Size = New System.Drawing.Size(123, 21)
        Me.CBFlechaMaxima.TabIndex = 5
        Me.CBFlechaMaxima.Text = "Flecha máxima"
        Me.CBFlechaMaxima.UseVisualStyleBackColor = True
        '
        'CBFlechaMinima
        '
        Me.CBFlechaMinima.AutoSize = True
        Me.CBFlechaMinima.Location = New System.Drawing.Point(353, 30)
        Me.CBFlechaMinima.Name = "CBFlechaMinima"
        Me.CBFlechaMinima.Size = New System.Drawing.Size(120, 21)
        Me.CBFlechaMinima.TabIndex = 2
        Me.CBFlechaMinima.Text = "Flecha mínima"
        Me.CBFlechaMinima.UseVisualStyleBackColor = True
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 96)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(492, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(376, 12)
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
        Me.BAceptar.Location = New System.Drawing.Point(268, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 6
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FVisualizarFlechasCatenarias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 147)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FVisualizarFlechasCatenarias"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Visualizar flechas catenarias"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents TBCondHieloFlechaMaxima As System.Windows.Forms.TextBox
    Friend WithEvents TBCondHieloFlechaMinima As System.Windows.Forms.TextBox
    Friend WithEvents TBCondTempFlechaMaxima As System.Windows.Forms.TextBox
    Friend WithEvents TBCondTempFlechaMinima As System.Windows.Forms.TextBox
    Friend WithEvents LCatFlechaMaxima As System.Windows.Forms.Label
    Friend WithEvents LCatFlechaMinima As System.Windows.Forms.Label
    Friend WithEvents CBFlechaMaxima As System.Windows.Forms.CheckBox
    Friend WithEvents CBFlechaMinima As System.Windows.Forms.CheckBox
    Friend WithEvents LCondHielo As System.Windows.Forms.Label
    Friend WithEvents LCondTemperatura As System.Windows.Forms.Label
End Class
