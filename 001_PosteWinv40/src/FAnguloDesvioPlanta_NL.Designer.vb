<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAnguloDesvioPlanta_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAnguloDesvioPlanta_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.GBCondAngDesvioPlanta = New System.Windows.Forms.GroupBox()
        Me.CBCondCable = New System.Windows.Forms.ComboBox()
        Me.LCondCable = New System.Windows.Forms.Label()
        Me.CBCondClima = New System.Windows.Forms.ComboBox()
        Me.LCondClima = New System.Windows.Forms.Label()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.PanelBotones.SuspendLayout()
        Me.GBCondAngDesvioPlanta.SuspendLayout()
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
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 166)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(413, 53)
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
        Me.BCancelar.Location = New System.Drawing.Point(297, 12)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(189, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'GBCondAngDesvioPlanta
        '
        Me.GBCondAngDesvioPlanta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBCondAngDesvioPlanta.Controls.Add(Me.CBCondCable)
        Me.GBCondAngDesvioPlanta.Controls.Add(Me.LCondCable)
        Me.GBCondAngDesvioPlanta.Controls.Add(Me.CBCondClima)
        Me.GBCondAngDesvioPlanta.Controls.Add(Me.LCondClima)
        Me.GBCondAngDesvioPlanta.Location = New System.Drawing.Point(6, 5)
        Me.GBCondAngDesvioPlanta.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondAngDesvioPlanta.Name = "GBCondAngDesvioPlanta"
        Me.GBCondAngDesvioPlanta.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondAngDesvioPlanta.Size = New System.Drawing.Size(365, 99)
        Me.GBCondAngDesvioPlanta.TabIndex = 7
        Me.GBCondAngDesvioPlanta.TabStop = False
        Me.GBCondAngDesvioPlanta.Tag = "0"
        '
        'CBCondCable
        '
        Me.CBCondCable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCable.FormattingEnabled = True
        Me.CBCondCable.Location = New System.Drawing.Point(183, 57)
        Me.CBCondCable.Name = "CBCondCable"
        Me.CBCondCable.Size = New System.Drawing.Size(170, 24)
        Me.CBCondCable.TabIndex = 1
        '
        'LCondCable
        '
        Me.LCondCable.AutoSize = True
        Me.LCondCable.Location = New System.Drawing.Point(7, 60)
        Me.LCondCable.Name = "LCondCable"
        Me.LCondCable.Size = New System.Drawing.Size(131, 17)
        Me.LCondCable.TabIndex = 5
        Me.LCondCable.Tag = "0"
        Me.LCondCable.Text = "Condición del cable"
        '
        'CBCondClima
        '
        Me.CBCondClima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClima.FormattingEnabled = True
        Me.CBCondClima.Location = New System.Drawing.Point(182, 21)
        Me.CBCondClima.Name = "CBCondClima"
        Me.CBCondClima.Size = New System.Drawing.Size(170, 24)
        Me.CBCondClima.TabIndex = 0
        '
        'LCondClima
        '
        Me.LCondClima.AutoSize = True
        Me.LCondClima.Location = New System.Drawing.Point(7, 26)
        Me.LCondClima.Name = "LCondClima"
        Me.LCondClima.Size = New System.Drawing.Size(126, 17)
        Me.LCondClima.TabIndex = 0
        Me.LCondClima.Tag = "0"
        Me.LCondClima.Text = "Condición de clima"
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(12, 12)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(385, 138)
        Me.TCControlZonas.TabIndex = 0
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.GBCondAngDesvioPlanta)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(377, 109)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'FAnguloDesvioPlanta_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 219)
        Me.Controls.Add(Me.TCControlZonas)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAnguloDesvioPlanta_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Ángulo de desvío de la planta"
        Me.PanelBotones.ResumeLayout(False)
        Me.GBCondAngDesvioPlanta.ResumeLayout(False)
        Me.GBCondAngDesvioPlanta.PerformLayout()
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents GBCondAngDesvioPlanta As System.Windows.Forms.GroupBox
    Friend WithEvents CBCondCable As System.Windows.Forms.ComboBox
    Friend WithEvents LCondCable As System.Windows.Forms.Label
    Friend WithEvents CBCondClima As System.Windows.Forms.ComboBox
    Friend WithEvents LCondClima As System.Windows.Forms.Label
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage

End Class
