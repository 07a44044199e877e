<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNumerarApoyos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FNumerarApoyos))
        Me.PanelContenido = New System.Windows.Forms.Panel
        Me.GBConfiguracion = New System.Windows.Forms.GroupBox
        Me.RBDescendente = New System.Windows.Forms.RadioButton
        Me.RBAscendente = New System.Windows.Forms.RadioButton
        Me.TBPrimerIdentificador = New System.Windows.Forms.TextBox
        Me.LPrimerIdentificador = New System.Windows.Forms.Label
        Me.PanelBotones = New System.Windows.Forms.Panel
        Me.BAceptar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button
        Me.PanelContenido.SuspendLayout()
        Me.GBConfiguracion.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBConfiguracion)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(341, 150)
        Me.PanelContenido.TabIndex = 0
        '
        'GBConfiguracion
        '
        Me.GBConfiguracion.Controls.Add(Me.RBDescendente)
        Me.GBConfiguracion.Controls.Add(Me.RBAscendente)
        Me.GBConfiguracion.Controls.Add(Me.TBPrimerIdentificador)
        Me.GBConfiguracion.Controls.Add(Me.LPrimerIdentificador)
        Me.GBConfiguracion.Location = New System.Drawing.Point(13, 12)
        Me.GBConfiguracion.Margin = New System.Windows.Forms.Padding(4)
        Me.GBConfiguracion.Name = "GBConfiguracion"
        Me.GBConfiguracion.Padding = New System.Windows.Forms.Padding(4)
        Me.GBConfiguracion.Size = New System.Drawing.Size(309, 123)
        Me.GBConfiguracion.TabIndex = 0
        Me.GBConfiguracion.TabStop = False
        '
        'RBDescendente
        '
        Me.RBDescendente.AutoSize = True
        Me.RBDescendente.Location = New System.Drawing.Point(177, 80)
        Me.RBDescendente.Margin = New System.Windows.Forms.Padding(4)
        Me.RBDescendente.Name = "RBDescendente"
        Me.RBDescendente.Size = New System.Drawing.Size(113, 21)
        Me.RBDescendente.TabIndex = 3
        Me.RBDescendente.Text = "Descendente"
        Me.RBDescendente.UseVisualStyleBackColor = True
        '
        'RBAscendente
        '
        Me.RBAscendente.AutoSize = True
        Me.RBAscendente.Checked = True
        Me.RBAscendente.Location = New System.Drawing.Point(8, 80)
        Me.RBAscendente.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAscendente.Name = "RBAscendente"
        Me.RBAscendente.Size = New System.Drawing.Size(104, 21)
        Me.RBAscendente.TabIndex = 2
        Me.RBAscendente.TabStop = True
        Me.RBAscendente.Text = "Ascendente"
        Me.RBAscendente.UseVisualStyleBackColor = True
        '
        'TBPrimerIdentificador
        '
        Me.TBPrimerIdentificador.Location = New System.Drawing.Point(163, 22)
        Me.TBPrimerIdentificador.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPrimerIdentificador.Name = "TBPrimerIdentificador"
        Me.TBPrimerIdentificador.Size = New System.Drawing.Size(132, 22)
        Me.TBPrimerIdentificador.TabIndex = 1
        Me.TBPrimerIdentificador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LPrimerIdentificador
        '
        Me.LPrimerIdentificador.AutoSize = True
        Me.LPrimerIdentificador.Location = New System.Drawing.Point(8, 26)
        Me.LPrimerIdentificador.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LPrimerIdentificador.Name = "LPrimerIdentificador"
        Me.LPrimerIdentificador.Size = New System.Drawing.Size(130, 17)
        Me.LPrimerIdentificador.TabIndex = 0
        Me.LPrimerIdentificador.Text = "Primer identificador"
        '
        'PanelBotones
        '
        Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Location = New System.Drawing.Point(0, 153)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(341, 61)
        Me.PanelBotones.TabIndex = 0
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(116, 16)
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
        Me.BCancelar.Location = New System.Drawing.Point(224, 16)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FNumerarApoyos
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(341, 214)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FNumerarApoyos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración numeración apoyos"
        Me.PanelContenido.ResumeLayout(False)
        Me.GBConfiguracion.ResumeLayout(False)
        Me.GBConfiguracion.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents GBConfiguracion As System.Windows.Forms.GroupBox
    Friend WithEvents RBDescendente As System.Windows.Forms.RadioButton
    Friend WithEvents RBAscendente As System.Windows.Forms.RadioButton
    Friend WithEvents TBPrimerIdentificador As System.Windows.Forms.TextBox
    Friend WithEvents LPrimerIdentificador As System.Windows.Forms.Label
End Class
