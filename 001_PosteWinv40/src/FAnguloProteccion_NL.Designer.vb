<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAnguloProteccion_NL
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAnguloProteccion_NL))
    Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
    Me.PanelBotones = New System.Windows.Forms.Panel()
    Me.BAceptar = New System.Windows.Forms.Button()
    Me.BCancelar = New System.Windows.Forms.Button()
    Me.GBAngulo = New System.Windows.Forms.GroupBox()
    Me.TBAngulo = New System.Windows.Forms.TextBox()
    Me.LAngulo = New System.Windows.Forms.Label()
    Me.PanelBotones.SuspendLayout()
    Me.GBAngulo.SuspendLayout()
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
    Me.PanelBotones.BackColor = System.Drawing.SystemColors.Control
    Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PanelBotones.Controls.Add(Me.BAceptar)
    Me.PanelBotones.Controls.Add(Me.BCancelar)
    Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelBotones.Location = New System.Drawing.Point(0, 104)
    Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelBotones.Name = "PanelBotones"
    Me.PanelBotones.Size = New System.Drawing.Size(388, 45)
    Me.PanelBotones.TabIndex = 1
    '
    'BAceptar
    '
    Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
    Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BAceptar.ImageIndex = 0
    Me.BAceptar.ImageList = Me.ListaImagenes
    Me.BAceptar.Location = New System.Drawing.Point(168, 9)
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
    Me.BCancelar.Location = New System.Drawing.Point(276, 9)
    Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
    Me.BCancelar.Name = "BCancelar"
    Me.BCancelar.Size = New System.Drawing.Size(100, 28)
    Me.BCancelar.TabIndex = 1
    Me.BCancelar.Text = "Cancelar"
    Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BCancelar.UseVisualStyleBackColor = False
    '
    'GBAngulo
    '
    Me.GBAngulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GBAngulo.Controls.Add(Me.TBAngulo)
    Me.GBAngulo.Controls.Add(Me.LAngulo)
    Me.GBAngulo.Location = New System.Drawing.Point(12, 12)
    Me.GBAngulo.Name = "GBAngulo"
    Me.GBAngulo.Size = New System.Drawing.Size(364, 81)
    Me.GBAngulo.TabIndex = 0
    Me.GBAngulo.TabStop = False
    '
    'TBAngulo
    '
    Me.TBAngulo.Location = New System.Drawing.Point(266, 30)
    Me.TBAngulo.Name = "TBAngulo"
    Me.TBAngulo.Size = New System.Drawing.Size(80, 22)
    Me.TBAngulo.TabIndex = 1
    Me.TBAngulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LAngulo
    '
    Me.LAngulo.AutoSize = True
    Me.LAngulo.Location = New System.Drawing.Point(13, 33)
    Me.LAngulo.Name = "LAngulo"
    Me.LAngulo.Size = New System.Drawing.Size(244, 17)
    Me.LAngulo.TabIndex = 0
    Me.LAngulo.Text = "Ángulo de protección de hilo tierra (º)"
    '
    'FAnguloProteccion_NL
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(388, 149)
    Me.Controls.Add(Me.GBAngulo)
    Me.Controls.Add(Me.PanelBotones)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FAnguloProteccion_NL"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = " Ángulo de protección"
    Me.PanelBotones.ResumeLayout(False)
    Me.GBAngulo.ResumeLayout(False)
    Me.GBAngulo.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
  Friend WithEvents PanelBotones As System.Windows.Forms.Panel
  Friend WithEvents BAceptar As System.Windows.Forms.Button
  Friend WithEvents BCancelar As System.Windows.Forms.Button
  Friend WithEvents GBAngulo As System.Windows.Forms.GroupBox
  Friend WithEvents TBAngulo As System.Windows.Forms.TextBox
  Friend WithEvents LAngulo As System.Windows.Forms.Label
End Class
