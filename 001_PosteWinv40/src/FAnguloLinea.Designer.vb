<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAnguloLinea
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAnguloLinea))
        Me.TBAngulo = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.LAngulo = New System.Windows.Forms.Label()
        Me.PContenido = New System.Windows.Forms.Panel()
        Me.PBotones = New System.Windows.Forms.Panel()
        Me.PContenido.SuspendLayout()
        Me.PBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TBAngulo
        '
        Me.TBAngulo.AcceptsTab = True
        Me.TBAngulo.Location = New System.Drawing.Point(116, 33)
        Me.TBAngulo.MaxLength = 8
        Me.TBAngulo.Name = "TBAngulo"
        Me.TBAngulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBAngulo.ShortcutsEnabled = False
        Me.TBAngulo.Size = New System.Drawing.Size(76, 20)
        Me.TBAngulo.TabIndex = 0
        Me.TBAngulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(35, 14)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(116, 14)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'LAngulo
        '
        Me.LAngulo.AutoSize = True
        Me.LAngulo.Location = New System.Drawing.Point(10, 7)
        Me.LAngulo.Name = "LAngulo"
        Me.LAngulo.Size = New System.Drawing.Size(180, 13)
        Me.LAngulo.TabIndex = 0
        Me.LAngulo.Text = "Ángulo sexagesimal  ( 0 < alfa < 180)"
        '
        'PContenido
        '
        Me.PContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PContenido.Controls.Add(Me.TBAngulo)
        Me.PContenido.Controls.Add(Me.LAngulo)
        Me.PContenido.Location = New System.Drawing.Point(0, 0)
        Me.PContenido.Name = "PContenido"
        Me.PContenido.Size = New System.Drawing.Size(206, 64)
        Me.PContenido.TabIndex = 0
        '
        'PBotones
        '
        Me.PBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PBotones.Controls.Add(Me.BAceptar)
        Me.PBotones.Controls.Add(Me.BCancelar)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.Location = New System.Drawing.Point(0, 64)
        Me.PBotones.Name = "PBotones"
        Me.PBotones.Size = New System.Drawing.Size(205, 50)
        Me.PBotones.TabIndex = 1
        '
        'FAnguloLinea
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(205, 114)
        Me.Controls.Add(Me.PBotones)
        Me.Controls.Add(Me.PContenido)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAnguloLinea"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Ángulo"
        Me.TopMost = True
        Me.PContenido.ResumeLayout(False)
        Me.PContenido.PerformLayout()
        Me.PBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents LAngulo As System.Windows.Forms.Label
    Friend WithEvents TBAngulo As System.Windows.Forms.TextBox
    Friend WithEvents PContenido As System.Windows.Forms.Panel
    Friend WithEvents PBotones As System.Windows.Forms.Panel

End Class
