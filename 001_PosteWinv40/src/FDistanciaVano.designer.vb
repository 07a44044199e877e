<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDistanciaVano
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDistanciaVano))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.LRangoDistanciaVano = New System.Windows.Forms.Label()
        Me.GBDesplazamiento = New System.Windows.Forms.GroupBox()
        Me.TBDistanciaVanos = New System.Windows.Forms.TextBox()
        Me.LDistanciaVano = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.GBDesplazamiento.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 165)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(320, 51)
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
        Me.BCancelar.Location = New System.Drawing.Point(204, 12)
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
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(96, 12)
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
        Me.PanelContenido.Controls.Add(Me.LRangoDistanciaVano)
        Me.PanelContenido.Controls.Add(Me.GBDesplazamiento)
        Me.PanelContenido.Location = New System.Drawing.Point(0, -1)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(320, 163)
        Me.PanelContenido.TabIndex = 0
        '
        'LRangoDistanciaVano
        '
        Me.LRangoDistanciaVano.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LRangoDistanciaVano.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRangoDistanciaVano.ForeColor = System.Drawing.Color.Orange
        Me.LRangoDistanciaVano.Location = New System.Drawing.Point(10, 71)
        Me.LRangoDistanciaVano.Name = "LRangoDistanciaVano"
        Me.LRangoDistanciaVano.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRangoDistanciaVano.Size = New System.Drawing.Size(294, 88)
        Me.LRangoDistanciaVano.TabIndex = 1
        '
        'GBDesplazamiento
        '
        Me.GBDesplazamiento.Controls.Add(Me.TBDistanciaVanos)
        Me.GBDesplazamiento.Controls.Add(Me.LDistanciaVano)
        Me.GBDesplazamiento.Location = New System.Drawing.Point(13, 12)
        Me.GBDesplazamiento.Margin = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Name = "GBDesplazamiento"
        Me.GBDesplazamiento.Padding = New System.Windows.Forms.Padding(4)
        Me.GBDesplazamiento.Size = New System.Drawing.Size(291, 55)
        Me.GBDesplazamiento.TabIndex = 0
        Me.GBDesplazamiento.TabStop = False
        '
        'TBDistanciaVanos
        '
        Me.TBDistanciaVanos.Location = New System.Drawing.Point(210, 19)
        Me.TBDistanciaVanos.Name = "TBDistanciaVanos"
        Me.TBDistanciaVanos.Size = New System.Drawing.Size(64, 22)
        Me.TBDistanciaVanos.TabIndex = 1
        Me.TBDistanciaVanos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistanciaVano
        '
        Me.LDistanciaVano.AutoSize = True
        Me.LDistanciaVano.Location = New System.Drawing.Point(7, 22)
        Me.LDistanciaVano.Name = "LDistanciaVano"
        Me.LDistanciaVano.Size = New System.Drawing.Size(124, 17)
        Me.LDistanciaVano.TabIndex = 0
        Me.LDistanciaVano.Text = "Distancia del vano"
        '
        'FDistanciaVano
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(320, 216)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDistanciaVano"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vanos constantes"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.GBDesplazamiento.ResumeLayout(False)
        Me.GBDesplazamiento.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LRangoDistanciaVano As System.Windows.Forms.Label
    Friend WithEvents GBDesplazamiento As System.Windows.Forms.GroupBox
    Friend WithEvents TBDistanciaVanos As System.Windows.Forms.TextBox
    Friend WithEvents LDistanciaVano As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
End Class
