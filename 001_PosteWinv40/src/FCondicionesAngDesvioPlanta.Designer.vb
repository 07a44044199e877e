<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesAngDesvioPlanta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesAngDesvioPlanta))
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BCancelar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.GBCondiciones = New System.Windows.Forms.GroupBox
        Me.TBHielo = New System.Windows.Forms.TextBox
        Me.TBViento = New System.Windows.Forms.TextBox
        Me.TBTemperatura = New System.Windows.Forms.TextBox
        Me.LHielo = New System.Windows.Forms.Label
        Me.LViento = New System.Windows.Forms.Label
        Me.LTemperatura = New System.Windows.Forms.Label
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBCondiciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 111)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(244, 42)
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
        Me.BCancelar.Location = New System.Drawing.Point(157, 9)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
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
        Me.BAceptar.Location = New System.Drawing.Point(76, 9)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBCondiciones)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(244, 286)
        Me.PanelContenido.TabIndex = 0
        '
        'GBCondiciones
        '
        Me.GBCondiciones.Controls.Add(Me.TBHielo)
        Me.GBCondiciones.Controls.Add(Me.TBViento)
        Me.GBCondiciones.Controls.Add(Me.TBTemperatura)
        Me.GBCondiciones.Controls.Add(Me.LHielo)
        Me.GBCondiciones.Controls.Add(Me.LViento)
        Me.GBCondiciones.Controls.Add(Me.LTemperatura)
        Me.GBCondiciones.Location = New System.Drawing.Point(8, 8)
        Me.GBCondiciones.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondiciones.Name = "GBCondiciones"
        Me.GBCondiciones.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondiciones.Size = New System.Drawing.Size(226, 92)
        Me.GBCondiciones.TabIndex = 0
        Me.GBCondiciones.TabStop = False
        Me.GBCondiciones.Text = "Condiciones"
        '
        'TBHielo
        '
        Me.TBHielo.Location = New System.Drawing.Point(146, 63)
        Me.TBHielo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBHielo.Name = "TBHielo"
        Me.TBHielo.Size = New System.Drawing.Size(76, 20)
        Me.TBHielo.TabIndex = 5
        Me.TBHielo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBViento
        '
        Me.TBViento.Location = New System.Drawing.Point(146, 41)
        Me.TBViento.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBViento.Name = "TBViento"
        Me.TBViento.Size = New System.Drawing.Size(76, 20)
        Me.TBViento.TabIndex = 3
        Me.TBViento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBTemperatura
        '
        Me.TBTemperatura.Location = New System.Drawing.Point(146, 18)
        Me.TBTemperatura.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBTemperatura.Name = "TBTemperatura"
        Me.TBTemperatura.Size = New System.Drawing.Size(76, 20)
        Me.TBTemperatura.TabIndex = 1
        Me.TBTemperatura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHielo
        '
        Me.LHielo.AutoSize = True
        Me.LHielo.Location = New System.Drawing.Point(15, 66)
        Me.LHielo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHielo.Name = "LHielo"
        Me.LHielo.Size = New System.Drawing.Size(58, 13)
        Me.LHielo.TabIndex = 4
        Me.LHielo.Text = "Hielo (>=0)"
        '
        'LViento
        '
        Me.LViento.AutoSize = True
        Me.LViento.Location = New System.Drawing.Point(15, 43)
        Me.LViento.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LViento.Name = "LViento"
        Me.LViento.Size = New System.Drawing.Size(77, 13)
        Me.LViento.TabIndex = 2
        Me.LViento.Text = "P. Viento (>=0)"
        '
        'LTemperatura
        '
        Me.LTemperatura.AutoSize = True
        Me.LTemperatura.Location = New System.Drawing.Point(15, 20)
        Me.LTemperatura.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LTemperatura.Name = "LTemperatura"
        Me.LTemperatura.Size = New System.Drawing.Size(87, 13)
        Me.LTemperatura.TabIndex = 0
        Me.LTemperatura.Text = "Temperatura (ºC)"
        '
        'FCondicionesAngDesvioPlanta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(244, 153)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesAngDesvioPlanta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones ángulo desvío planta"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBCondiciones.ResumeLayout(False)
        Me.GBCondiciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents GBCondiciones As System.Windows.Forms.GroupBox
    Friend WithEvents LHielo As System.Windows.Forms.Label
    Friend WithEvents LViento As System.Windows.Forms.Label
    Friend WithEvents LTemperatura As System.Windows.Forms.Label
    Friend WithEvents TBHielo As System.Windows.Forms.TextBox
    Friend WithEvents TBViento As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperatura As System.Windows.Forms.TextBox
End Class
