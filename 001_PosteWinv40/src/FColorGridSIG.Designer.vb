<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FColorGridSIG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FColorGridSIG))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.CBVisualGrid = New System.Windows.Forms.GroupBox()
        Me.LResolucionBaja = New System.Windows.Forms.Label()
        Me.CBResolucionBaja = New System.Windows.Forms.ComboBox()
        Me.CBResolucionAlta = New System.Windows.Forms.ComboBox()
        Me.LResolucionAlta = New System.Windows.Forms.Label()
        Me.LColorEsquema = New System.Windows.Forms.Label()
        Me.CBSombreado = New System.Windows.Forms.CheckBox()
        Me.CBBlancoYNegro = New System.Windows.Forms.CheckBox()
        Me.CBColoresSchema = New System.Windows.Forms.ComboBox()
        Me.CBHistograma = New System.Windows.Forms.CheckBox()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.CBVisualGrid.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BackColor = System.Drawing.SystemColors.Control
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.CBVisualGrid)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(366, 192)
        Me.PanelContenido.TabIndex = 4
        '
        'CBVisualGrid
        '
        Me.CBVisualGrid.Controls.Add(Me.LResolucionBaja)
        Me.CBVisualGrid.Controls.Add(Me.CBResolucionBaja)
        Me.CBVisualGrid.Controls.Add(Me.CBResolucionAlta)
        Me.CBVisualGrid.Controls.Add(Me.LResolucionAlta)
        Me.CBVisualGrid.Controls.Add(Me.LColorEsquema)
        Me.CBVisualGrid.Controls.Add(Me.CBSombreado)
        Me.CBVisualGrid.Controls.Add(Me.CBBlancoYNegro)
        Me.CBVisualGrid.Controls.Add(Me.CBColoresSchema)
        Me.CBVisualGrid.Controls.Add(Me.CBHistograma)
        Me.CBVisualGrid.Location = New System.Drawing.Point(10, 10)
        Me.CBVisualGrid.Name = "CBVisualGrid"
        Me.CBVisualGrid.Size = New System.Drawing.Size(340, 170)
        Me.CBVisualGrid.TabIndex = 4
        Me.CBVisualGrid.TabStop = False
        '
        'LResolucionBaja
        '
        Me.LResolucionBaja.AutoSize = True
        Me.LResolucionBaja.Location = New System.Drawing.Point(17, 134)
        Me.LResolucionBaja.Name = "LResolucionBaja"
        Me.LResolucionBaja.Size = New System.Drawing.Size(139, 17)
        Me.LResolucionBaja.TabIndex = 9
        Me.LResolucionBaja.Text = "Resolución más baja"
        '
        'CBResolucionBaja
        '
        Me.CBResolucionBaja.FormattingEnabled = True
        Me.CBResolucionBaja.Location = New System.Drawing.Point(161, 131)
        Me.CBResolucionBaja.Name = "CBResolucionBaja"
        Me.CBResolucionBaja.Size = New System.Drawing.Size(159, 24)
        Me.CBResolucionBaja.TabIndex = 8
        '
        'CBResolucionAlta
        '
        Me.CBResolucionAlta.FormattingEnabled = True
        Me.CBResolucionAlta.Location = New System.Drawing.Point(161, 101)
        Me.CBResolucionAlta.Name = "CBResolucionAlta"
        Me.CBResolucionAlta.Size = New System.Drawing.Size(159, 24)
        Me.CBResolucionAlta.TabIndex = 7
        '
        'LResolucionAlta
        '
        Me.LResolucionAlta.AutoSize = True
        Me.LResolucionAlta.Location = New System.Drawing.Point(17, 104)
        Me.LResolucionAlta.Name = "LResolucionAlta"
        Me.LResolucionAlta.Size = New System.Drawing.Size(135, 17)
        Me.LResolucionAlta.TabIndex = 6
        Me.LResolucionAlta.Text = "Resolución más alta"
        '
        'LColorEsquema
        '
        Me.LColorEsquema.AutoSize = True
        Me.LColorEsquema.Location = New System.Drawing.Point(158, 24)
        Me.LColorEsquema.Name = "LColorEsquema"
        Me.LColorEsquema.Size = New System.Drawing.Size(126, 17)
        Me.LColorEsquema.TabIndex = 5
        Me.LColorEsquema.Text = "Color del esquema"
        '
        'CBSombreado
        '
        Me.CBSombreado.AutoSize = True
        Me.CBSombreado.Location = New System.Drawing.Point(217, 74)
        Me.CBSombreado.Name = "CBSombreado"
        Me.CBSombreado.Size = New System.Drawing.Size(103, 21)
        Me.CBSombreado.TabIndex = 0
        Me.CBSombreado.Text = "Sombreado"
        Me.CBSombreado.UseVisualStyleBackColor = True
        '
        'CBBlancoYNegro
        '
        Me.CBBlancoYNegro.AutoSize = True
        Me.CBBlancoYNegro.Location = New System.Drawing.Point(20, 24)
        Me.CBBlancoYNegro.Name = "CBBlancoYNegro"
        Me.CBBlancoYNegro.Size = New System.Drawing.Size(125, 21)
        Me.CBBlancoYNegro.TabIndex = 1
        Me.CBBlancoYNegro.Text = "Blanco y negro"
        Me.CBBlancoYNegro.UseVisualStyleBackColor = True
        '
        'CBColoresSchema
        '
        Me.CBColoresSchema.FormattingEnabled = True
        Me.CBColoresSchema.Location = New System.Drawing.Point(161, 44)
        Me.CBColoresSchema.Name = "CBColoresSchema"
        Me.CBColoresSchema.Size = New System.Drawing.Size(159, 24)
        Me.CBColoresSchema.TabIndex = 2
        '
        'CBHistograma
        '
        Me.CBHistograma.AutoSize = True
        Me.CBHistograma.Location = New System.Drawing.Point(20, 51)
        Me.CBHistograma.Name = "CBHistograma"
        Me.CBHistograma.Size = New System.Drawing.Size(102, 21)
        Me.CBHistograma.TabIndex = 3
        Me.CBHistograma.Text = "Histograma"
        Me.CBHistograma.UseVisualStyleBackColor = True
        '
        'PanelBotones
        '
        Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 192)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(366, 48)
        Me.PanelBotones.TabIndex = 5
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(143, 11)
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
        Me.BCancelar.Location = New System.Drawing.Point(251, 11)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FColorGridSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 240)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FColorGridSIG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración visual del grid"
        Me.TopMost = True
        Me.PanelContenido.ResumeLayout(False)
        Me.CBVisualGrid.ResumeLayout(False)
        Me.CBVisualGrid.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents CBBlancoYNegro As System.Windows.Forms.CheckBox
    Friend WithEvents CBSombreado As System.Windows.Forms.CheckBox
    Friend WithEvents CBColoresSchema As System.Windows.Forms.ComboBox
    Friend WithEvents CBHistograma As System.Windows.Forms.CheckBox
    Friend WithEvents CBVisualGrid As System.Windows.Forms.GroupBox
    Friend WithEvents LColorEsquema As System.Windows.Forms.Label
    Friend WithEvents CBResolucionAlta As System.Windows.Forms.ComboBox
    Friend WithEvents LResolucionAlta As System.Windows.Forms.Label
    Friend WithEvents CBResolucionBaja As System.Windows.Forms.ComboBox
    Friend WithEvents LResolucionBaja As System.Windows.Forms.Label
End Class
