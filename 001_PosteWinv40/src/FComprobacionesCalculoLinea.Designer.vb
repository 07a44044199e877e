<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FComprobacionesCalculoLinea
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FComprobacionesCalculoLinea))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BExportar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.RTBComprobaciones = New System.Windows.Forms.RichTextBox()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BExportar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Location = New System.Drawing.Point(-30, 516)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(824, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BExportar
        '
        Me.BExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExportar.BackColor = System.Drawing.SystemColors.Control
        Me.BExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExportar.ImageIndex = 1
        Me.BExportar.ImageList = Me.ListaImagenes
        Me.BExportar.Location = New System.Drawing.Point(622, 12)
        Me.BExportar.Margin = New System.Windows.Forms.Padding(4)
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(88, 28)
        Me.BExportar.TabIndex = 1
        Me.BExportar.Text = "Exportar"
        Me.BExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BExportar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "exportar.png")
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(718, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(91, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'RTBComprobaciones
        '
        Me.RTBComprobaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBComprobaciones.BackColor = System.Drawing.Color.White
        Me.RTBComprobaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTBComprobaciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTBComprobaciones.DetectUrls = False
        Me.RTBComprobaciones.Location = New System.Drawing.Point(40, 0)
        Me.RTBComprobaciones.Name = "RTBComprobaciones"
        Me.RTBComprobaciones.ReadOnly = True
        Me.RTBComprobaciones.Size = New System.Drawing.Size(754, 516)
        Me.RTBComprobaciones.TabIndex = 0
        Me.RTBComprobaciones.Text = ""
        '
        'FComprobacionesCalculoLinea
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(794, 567)
        Me.Controls.Add(Me.RTBComprobaciones)
        Me.Controls.Add(Me.PanelBotones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "FComprobacionesCalculoLinea"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobaciones [Cálculo de la línea]"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents RTBComprobaciones As System.Windows.Forms.RichTextBox
    Friend WithEvents BExportar As System.Windows.Forms.Button
End Class
