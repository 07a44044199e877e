<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FImprimir
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FImprimir))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BQuitarTodosInformes = New System.Windows.Forms.Button()
        Me.BInsertarTodosInformes = New System.Windows.Forms.Button()
        Me.LBInformesDisponibles = New System.Windows.Forms.ListBox()
        Me.BQuitarInforme = New System.Windows.Forms.Button()
        Me.BInsertarInforme = New System.Windows.Forms.Button()
        Me.LInformesDisponibles = New System.Windows.Forms.Label()
        Me.LBInformesAImprimir = New System.Windows.Forms.ListBox()
        Me.LInformesAImprimir = New System.Windows.Forms.Label()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelDER = New System.Windows.Forms.Panel()
        Me.PanelIZQ = New System.Windows.Forms.Panel()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.PanelDER.SuspendLayout()
        Me.PanelIZQ.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BImprimir)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 292)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(633, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BImprimir
        '
        Me.BImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BImprimir.ImageIndex = 5
        Me.BImprimir.ImageList = Me.ListaImagenes
        Me.BImprimir.Location = New System.Drawing.Point(408, 9)
        Me.BImprimir.Margin = New System.Windows.Forms.Padding(4)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.Size = New System.Drawing.Size(101, 27)
        Me.BImprimir.TabIndex = 0
        Me.BImprimir.Text = "Imprimir"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Rehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Dehacer.bmp")
        Me.ListaImagenes.Images.SetKeyName(2, "EditarItem2.bmp")
        Me.ListaImagenes.Images.SetKeyName(3, "Subir.bmp")
        Me.ListaImagenes.Images.SetKeyName(4, "Bajar.bmp")
        Me.ListaImagenes.Images.SetKeyName(5, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(6, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 6
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(517, 9)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BQuitarTodosInformes
        '
        Me.BQuitarTodosInformes.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarTodosInformes.Image = CType(resources.GetObject("BQuitarTodosInformes.Image"), System.Drawing.Image)
        Me.BQuitarTodosInformes.Location = New System.Drawing.Point(284, 195)
        Me.BQuitarTodosInformes.Margin = New System.Windows.Forms.Padding(4)
        Me.BQuitarTodosInformes.Name = "BQuitarTodosInformes"
        Me.BQuitarTodosInformes.Size = New System.Drawing.Size(44, 28)
        Me.BQuitarTodosInformes.TabIndex = 5
        Me.BQuitarTodosInformes.UseVisualStyleBackColor = False
        '
        'BInsertarTodosInformes
        '
        Me.BInsertarTodosInformes.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarTodosInformes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarTodosInformes.Image = CType(resources.GetObject("BInsertarTodosInformes.Image"), System.Drawing.Image)
        Me.BInsertarTodosInformes.Location = New System.Drawing.Point(284, 159)
        Me.BInsertarTodosInformes.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertarTodosInformes.Name = "BInsertarTodosInformes"
        Me.BInsertarTodosInformes.Size = New System.Drawing.Size(44, 28)
        Me.BInsertarTodosInformes.TabIndex = 4
        Me.BInsertarTodosInformes.UseVisualStyleBackColor = False
        '
        'LBInformesDisponibles
        '
        Me.LBInformesDisponibles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LBInformesDisponibles.FormattingEnabled = True
        Me.LBInformesDisponibles.HorizontalScrollbar = True
        Me.LBInformesDisponibles.ItemHeight = 16
        Me.LBInformesDisponibles.Location = New System.Drawing.Point(14, 30)
        Me.LBInformesDisponibles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBInformesDisponibles.Name = "LBInformesDisponibles"
        Me.LBInformesDisponibles.Size = New System.Drawing.Size(263, 244)
        Me.LBInformesDisponibles.TabIndex = 1
        '
        'BQuitarInforme
        '
        Me.BQuitarInforme.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarInforme.Image = CType(resources.GetObject("BQuitarInforme.Image"), System.Drawing.Image)
        Me.BQuitarInforme.Location = New System.Drawing.Point(284, 88)
        Me.BQuitarInforme.Margin = New System.Windows.Forms.Padding(4)
        Me.BQuitarInforme.Name = "BQuitarInforme"
        Me.BQuitarInforme.Size = New System.Drawing.Size(44, 28)
        Me.BQuitarInforme.TabIndex = 3
        Me.BQuitarInforme.UseVisualStyleBackColor = False
        '
        'BInsertarInforme
        '
        Me.BInsertarInforme.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarInforme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInsertarInforme.Image = CType(resources.GetObject("BInsertarInforme.Image"), System.Drawing.Image)
        Me.BInsertarInforme.Location = New System.Drawing.Point(284, 52)
        Me.BInsertarInforme.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertarInforme.Name = "BInsertarInforme"
        Me.BInsertarInforme.Size = New System.Drawing.Size(44, 28)
        Me.BInsertarInforme.TabIndex = 2
        Me.BInsertarInforme.UseVisualStyleBackColor = False
        '
        'LInformesDisponibles
        '
        Me.LInformesDisponibles.AutoSize = True
        Me.LInformesDisponibles.Location = New System.Drawing.Point(11, 7)
        Me.LInformesDisponibles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LInformesDisponibles.Name = "LInformesDisponibles"
        Me.LInformesDisponibles.Size = New System.Drawing.Size(137, 17)
        Me.LInformesDisponibles.TabIndex = 0
        Me.LInformesDisponibles.Text = "Informes disponibles"
        '
        'LBInformesAImprimir
        '
        Me.LBInformesAImprimir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LBInformesAImprimir.FormattingEnabled = True
        Me.LBInformesAImprimir.HorizontalScrollbar = True
        Me.LBInformesAImprimir.ItemHeight = 16
        Me.LBInformesAImprimir.Location = New System.Drawing.Point(16, 30)
        Me.LBInformesAImprimir.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LBInformesAImprimir.Name = "LBInformesAImprimir"
        Me.LBInformesAImprimir.Size = New System.Drawing.Size(267, 244)
        Me.LBInformesAImprimir.TabIndex = 1
        '
        'LInformesAImprimir
        '
        Me.LInformesAImprimir.AutoSize = True
        Me.LInformesAImprimir.Location = New System.Drawing.Point(13, 7)
        Me.LInformesAImprimir.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LInformesAImprimir.Name = "LInformesAImprimir"
        Me.LInformesAImprimir.Size = New System.Drawing.Size(127, 17)
        Me.LInformesAImprimir.TabIndex = 0
        Me.LInformesAImprimir.Text = "Informes a imprimir"
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.AutoSize = True
        Me.PanelContenido.Controls.Add(Me.PanelDER)
        Me.PanelContenido.Controls.Add(Me.PanelIZQ)
        Me.PanelContenido.Location = New System.Drawing.Point(-27, -4)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(698, 363)
        Me.PanelContenido.TabIndex = 2
        '
        'PanelDER
        '
        Me.PanelDER.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDER.Controls.Add(Me.LInformesAImprimir)
        Me.PanelDER.Controls.Add(Me.LBInformesAImprimir)
        Me.PanelDER.Location = New System.Drawing.Point(365, 4)
        Me.PanelDER.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelDER.Name = "PanelDER"
        Me.PanelDER.Size = New System.Drawing.Size(307, 343)
        Me.PanelDER.TabIndex = 1
        '
        'PanelIZQ
        '
        Me.PanelIZQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelIZQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIZQ.Controls.Add(Me.LInformesDisponibles)
        Me.PanelIZQ.Controls.Add(Me.LBInformesDisponibles)
        Me.PanelIZQ.Controls.Add(Me.BInsertarInforme)
        Me.PanelIZQ.Controls.Add(Me.BQuitarTodosInformes)
        Me.PanelIZQ.Controls.Add(Me.BInsertarTodosInformes)
        Me.PanelIZQ.Controls.Add(Me.BQuitarInforme)
        Me.PanelIZQ.Location = New System.Drawing.Point(27, 4)
        Me.PanelIZQ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelIZQ.Name = "PanelIZQ"
        Me.PanelIZQ.Size = New System.Drawing.Size(348, 343)
        Me.PanelIZQ.TabIndex = 0
        '
        'FImprimir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(633, 343)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FImprimir"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Imprimir"
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelDER.ResumeLayout(False)
        Me.PanelDER.PerformLayout()
        Me.PanelIZQ.ResumeLayout(False)
        Me.PanelIZQ.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelBotones As Panel
    Friend WithEvents LInformesDisponibles As Label
    Friend WithEvents LInformesAImprimir As Label
    Friend WithEvents ListaImagenes As ImageList
    Friend WithEvents BQuitarInforme As Button
    Friend WithEvents BInsertarInforme As Button
    Friend WithEvents BImprimir As Button
    Friend WithEvents BCancelar As Button
    Friend WithEvents LBInformesDisponibles As ListBox
    Friend WithEvents LBInformesAImprimir As ListBox
    Friend WithEvents BQuitarTodosInformes As Button
    Friend WithEvents BInsertarTodosInformes As Button
    Friend WithEvents PanelContenido As Panel
    Friend WithEvents PanelDER As Panel
    Friend WithEvents PanelIZQ As Panel
End Class
