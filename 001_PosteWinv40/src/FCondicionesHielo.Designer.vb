<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesHielo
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
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesHielo))
Me.PanelBotones = New System.Windows.Forms.Panel()
Me.BCancelar = New System.Windows.Forms.Button()
Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
Me.BAceptar = New System.Windows.Forms.Button()
Me.PanelContenido = New System.Windows.Forms.Panel()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.TabZonas = New System.Windows.Forms.TabControl()
Me.TabZonaA = New System.Windows.Forms.TabPage()
Me.TBSobreCargaZonaA = New System.Windows.Forms.TextBox()
Me.L2ZonaA = New System.Windows.Forms.Label()
Me.L1ZonaA = New System.Windows.Forms.Label()
Me.TabZonaB = New System.Windows.Forms.TabPage()
Me.TBSobreCargaZonaB = New System.Windows.Forms.TextBox()
Me.L2ZonaB = New System.Windows.Forms.Label()
Me.L1ZonaB = New System.Windows.Forms.Label()
Me.TabZonaC = New System.Windows.Forms.TabPage()
Me.TBSobreCargaZonaC = New System.Windows.Forms.TextBox()
Me.L2ZonaC = New System.Windows.Forms.Label()
Me.L1ZonaC = New System.Windows.Forms.Label()
Me.TabZonaU = New System.Windows.Forms.TabPage()
Me.TBSobreCargaZonaU = New System.Windows.Forms.TextBox()
Me.L2ZonaU = New System.Windows.Forms.Label()
Me.L1ZonaU = New System.Windows.Forms.Label()
Me.LPesoVolumetricoHielo = New System.Windows.Forms.Label()
Me.TBPesoVolumetricoHielo = New System.Windows.Forms.TextBox()
Me.LPesoVolumetricoHielo_ = New System.Windows.Forms.Label()
Me.PanelBotones.SuspendLayout()
Me.PanelContenido.SuspendLayout()
Me.GroupBox1.SuspendLayout()
Me.TabZonas.SuspendLayout()
Me.TabZonaA.SuspendLayout()
Me.TabZonaB.SuspendLayout()
Me.TabZonaC.SuspendLayout()
Me.TabZonaU.SuspendLayout()
Me.SuspendLayout()
'
'PanelBotones
'
Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.PanelBotones.Controls.Add(Me.BCancelar)
Me.PanelBotones.Controls.Add(Me.BAceptar)
Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
Me.PanelBotones.Location = New System.Drawing.Point(0, 213)
Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
Me.PanelBotones.Name = "PanelBotones"
Me.PanelBotones.Size = New System.Drawing.Size(381, 51)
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
Me.BCancelar.Location = New System.Drawing.Point(265, 11)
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
Me.BAceptar.Location = New System.Drawing.Point(157, 11)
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
Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.PanelContenido.Controls.Add(Me.GroupBox1)
Me.PanelContenido.Controls.Add(Me.LPesoVolumetricoHielo)
Me.PanelContenido.Controls.Add(Me.TBPesoVolumetricoHielo)
Me.PanelContenido.Controls.Add(Me.LPesoVolumetricoHielo_)
Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
Me.PanelContenido.Name = "PanelContenido"
Me.PanelContenido.Size = New System.Drawing.Size(381, 211)
Me.PanelContenido.TabIndex = 0
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.TabZonas)
Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
Me.GroupBox1.Size = New System.Drawing.Size(345, 158)
Me.GroupBox1.TabIndex = 0
Me.GroupBox1.TabStop = False
'
'TabZonas
'
Me.TabZonas.Controls.Add(Me.TabZonaA)
Me.TabZonas.Controls.Add(Me.TabZonaB)
Me.TabZonas.Controls.Add(Me.TabZonaC)
Me.TabZonas.Controls.Add(Me.TabZonaU)
Me.TabZonas.Location = New System.Drawing.Point(8, 23)
Me.TabZonas.Margin = New System.Windows.Forms.Padding(4)
Me.TabZonas.Name = "TabZonas"
Me.TabZonas.SelectedIndex = 0
Me.TabZonas.Size = New System.Drawing.Size(328, 118)
Me.TabZonas.TabIndex = 0
'
'TabZonaA
'
Me.TabZonaA.Controls.Add(Me.TBSobreCargaZonaA)
Me.TabZonaA.Controls.Add(Me.L2ZonaA)
Me.TabZonaA.Controls.Add(Me.L1ZonaA)
Me.TabZonaA.Location = New System.Drawing.Point(4, 25)
Me.TabZonaA.Margin = New System.Windows.Forms.Padding(4)
Me.TabZonaA.Name = "TabZonaA"
Me.TabZonaA.Padding = New System.Windows.Forms.Padding(4)
Me.TabZonaA.Size = New System.Drawing.Size(320, 89)
Me.TabZonaA.TabIndex = 0
Me.TabZonaA.Text = "Zona A"
Me.TabZonaA.UseVisualStyleBackColor = True
'
'TBSobreCargaZonaA
'
Me.TBSobreCargaZonaA.Location = New System.Drawing.Point(59, 31)
Me.TBSobreCargaZonaA.Margin = New System.Windows.Forms.Padding(4)
Me.TBSobreCargaZonaA.Name = "TBSobreCargaZonaA"
Me.TBSobreCargaZonaA.Size = New System.Drawing.Size(127, 22)
Me.TBSobreCargaZonaA.TabIndex = 1
Me.TBSobreCargaZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'L2ZonaA
'
Me.L2ZonaA.AutoSize = True
Me.L2ZonaA.Location = New System.Drawing.Point(195, 34)
Me.L2ZonaA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L2ZonaA.Name = "L2ZonaA"
Me.L2ZonaA.Size = New System.Drawing.Size(108, 17)
Me.L2ZonaA.TabIndex = 2
Me.L2ZonaA.Text = "√d   ( daN  * m )"
'
'L1ZonaA
'
Me.L1ZonaA.AutoSize = True
Me.L1ZonaA.Location = New System.Drawing.Point(16, 34)
Me.L1ZonaA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L1ZonaA.Name = "L1ZonaA"
Me.L1ZonaA.Size = New System.Drawing.Size(33, 17)
Me.L1ZonaA.TabIndex = 0
Me.L1ZonaA.Text = "P = "
'
'TabZonaB
'
Me.TabZonaB.Controls.Add(Me.TBSobreCargaZonaB)
Me.TabZonaB.Controls.Add(Me.L2ZonaB)
Me.TabZonaB.Controls.Add(Me.L1ZonaB)
Me.TabZonaB.Location = New System.Drawing.Point(4, 25)
Me.TabZonaB.Margin = New System.Windows.Forms.Padding(4)
Me.TabZonaB.Name = "TabZonaB"
Me.TabZonaB.Padding = New System.Windows.Forms.Padding(4)
Me.TabZonaB.Size = New System.Drawing.Size(320, 89)
Me.TabZonaB.TabIndex = 1
Me.TabZonaB.Text = "Zona B"
Me.TabZonaB.UseVisualStyleBackColor = True
'
'TBSobreCargaZonaB
'
Me.TBSobreCargaZonaB.Location = New System.Drawing.Point(59, 31)
Me.TBSobreCargaZonaB.Margin = New System.Windows.Forms.Padding(4)
Me.TBSobreCargaZonaB.Name = "TBSobreCargaZonaB"
Me.TBSobreCargaZonaB.Size = New System.Drawing.Size(127, 22)
Me.TBSobreCargaZonaB.TabIndex = 1
Me.TBSobreCargaZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'L2ZonaB
'
Me.L2ZonaB.AutoSize = True
Me.L2ZonaB.Location = New System.Drawing.Point(195, 34)
Me.L2ZonaB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L2ZonaB.Name = "L2ZonaB"
Me.L2ZonaB.Size = New System.Drawing.Size(108, 17)
Me.L2ZonaB.TabIndex = 2
Me.L2ZonaB.Text = "√d   ( daN  * m )"
'
'L1ZonaB
'
Me.L1ZonaB.AutoSize = True
Me.L1ZonaB.Location = New System.Drawing.Point(16, 34)
Me.L1ZonaB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L1ZonaB.Name = "L1ZonaB"
Me.L1ZonaB.Size = New System.Drawing.Size(33, 17)
Me.L1ZonaB.TabIndex = 0
Me.L1ZonaB.Text = "P = "
'
'TabZonaC
'
Me.TabZonaC.Controls.Add(Me.TBSobreCargaZonaC)
Me.TabZonaC.Controls.Add(Me.L2ZonaC)
Me.TabZonaC.Controls.Add(Me.L1ZonaC)
Me.TabZonaC.Location = New System.Drawing.Point(4, 25)
Me.TabZonaC.Margin = New System.Windows.Forms.Padding(4)
Me.TabZonaC.Name = "TabZonaC"
Me.TabZonaC.Size = New System.Drawing.Size(320, 89)
Me.TabZonaC.TabIndex = 2
Me.TabZonaC.Text = "Zona C"
Me.TabZonaC.UseVisualStyleBackColor = True
'
'TBSobreCargaZonaC
'
Me.TBSobreCargaZonaC.Location = New System.Drawing.Point(59, 31)
Me.TBSobreCargaZonaC.Margin = New System.Windows.Forms.Padding(4)
Me.TBSobreCargaZonaC.Name = "TBSobreCargaZonaC"
Me.TBSobreCargaZonaC.Size = New System.Drawing.Size(127, 22)
Me.TBSobreCargaZonaC.TabIndex = 1
Me.TBSobreCargaZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'L2ZonaC
'
Me.L2ZonaC.AutoSize = True
Me.L2ZonaC.Location = New System.Drawing.Point(195, 34)
Me.L2ZonaC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L2ZonaC.Name = "L2ZonaC"
Me.L2ZonaC.Size = New System.Drawing.Size(108, 17)
Me.L2ZonaC.TabIndex = 2
Me.L2ZonaC.Text = "√d   ( daN  * m )"
'
'L1ZonaC
'
Me.L1ZonaC.AutoSize = True
Me.L1ZonaC.Location = New System.Drawing.Point(16, 34)
Me.L1ZonaC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L1ZonaC.Name = "L1ZonaC"
Me.L1ZonaC.Size = New System.Drawing.Size(33, 17)
Me.L1ZonaC.TabIndex = 0
Me.L1ZonaC.Text = "P = "
'
'TabZonaU
'
Me.TabZonaU.Controls.Add(Me.TBSobreCargaZonaU)
Me.TabZonaU.Controls.Add(Me.L2ZonaU)
Me.TabZonaU.Controls.Add(Me.L1ZonaU)
Me.TabZonaU.Location = New System.Drawing.Point(4, 25)
Me.TabZonaU.Margin = New System.Windows.Forms.Padding(4)
Me.TabZonaU.Name = "TabZonaU"
Me.TabZonaU.Size = New System.Drawing.Size(320, 89)
Me.TabZonaU.TabIndex = 3
Me.TabZonaU.Text = "Zona Usuario"
Me.TabZonaU.UseVisualStyleBackColor = True
'
'TBSobreCargaZonaU
'
Me.TBSobreCargaZonaU.Location = New System.Drawing.Point(59, 31)
Me.TBSobreCargaZonaU.Margin = New System.Windows.Forms.Padding(4)
Me.TBSobreCargaZonaU.Name = "TBSobreCargaZonaU"
Me.TBSobreCargaZonaU.Size = New System.Drawing.Size(127, 22)
Me.TBSobreCargaZonaU.TabIndex = 1
Me.TBSobreCargaZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'L2ZonaU
'
Me.L2ZonaU.AutoSize = True
Me.L2ZonaU.Location = New System.Drawing.Point(195, 34)
Me.L2ZonaU.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L2ZonaU.Name = "L2ZonaU"
Me.L2ZonaU.Size = New System.Drawing.Size(108, 17)
Me.L2ZonaU.TabIndex = 2
Me.L2ZonaU.Text = "√d   ( daN  * m )"
'
'L1ZonaU
'
Me.L1ZonaU.AutoSize = True
Me.L1ZonaU.Location = New System.Drawing.Point(16, 34)
Me.L1ZonaU.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.L1ZonaU.Name = "L1ZonaU"
Me.L1ZonaU.Size = New System.Drawing.Size(33, 17)
Me.L1ZonaU.TabIndex = 0
Me.L1ZonaU.Text = "P = "
'
'LPesoVolumetricoHielo
'
Me.LPesoVolumetricoHielo.AutoSize = True
Me.LPesoVolumetricoHielo.Location = New System.Drawing.Point(18, 177)
Me.LPesoVolumetricoHielo.Name = "LPesoVolumetricoHielo"
Me.LPesoVolumetricoHielo.Size = New System.Drawing.Size(173, 17)
Me.LPesoVolumetricoHielo.TabIndex = 1
Me.LPesoVolumetricoHielo.Text = "Peso volumétrico del hielo"
'
'TBPesoVolumetricoHielo
'
Me.TBPesoVolumetricoHielo.Location = New System.Drawing.Point(189, 174)
Me.TBPesoVolumetricoHielo.Name = "TBPesoVolumetricoHielo"
Me.TBPesoVolumetricoHielo.Size = New System.Drawing.Size(100, 22)
Me.TBPesoVolumetricoHielo.TabIndex = 2
Me.TBPesoVolumetricoHielo.Text = "750"
Me.TBPesoVolumetricoHielo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'LPesoVolumetricoHielo_
'
Me.LPesoVolumetricoHielo_.AutoSize = True
Me.LPesoVolumetricoHielo_.Location = New System.Drawing.Point(295, 177)
Me.LPesoVolumetricoHielo_.Name = "LPesoVolumetricoHielo_"
Me.LPesoVolumetricoHielo_.Size = New System.Drawing.Size(54, 17)
Me.LPesoVolumetricoHielo_.TabIndex = 3
Me.LPesoVolumetricoHielo_.Text = "daN/m³"
'
'FCondicionesHielo
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.CancelButton = Me.BCancelar
Me.ClientSize = New System.Drawing.Size(381, 264)
Me.Controls.Add(Me.PanelContenido)
Me.Controls.Add(Me.PanelBotones)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Margin = New System.Windows.Forms.Padding(4)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FCondicionesHielo"
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = " Condiciones hielo"
Me.TopMost = True
Me.PanelBotones.ResumeLayout(False)
Me.PanelContenido.ResumeLayout(False)
Me.PanelContenido.PerformLayout()
Me.GroupBox1.ResumeLayout(False)
Me.TabZonas.ResumeLayout(False)
Me.TabZonaA.ResumeLayout(False)
Me.TabZonaA.PerformLayout()
Me.TabZonaB.ResumeLayout(False)
Me.TabZonaB.PerformLayout()
Me.TabZonaC.ResumeLayout(False)
Me.TabZonaC.PerformLayout()
Me.TabZonaU.ResumeLayout(False)
Me.TabZonaU.PerformLayout()
Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents TabZonas As System.Windows.Forms.TabControl
    Friend WithEvents TabZonaA As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaB As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaC As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaU As System.Windows.Forms.TabPage
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents L2ZonaA As System.Windows.Forms.Label
    Friend WithEvents L1ZonaA As System.Windows.Forms.Label
    Friend WithEvents TBSobreCargaZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBSobreCargaZonaB As System.Windows.Forms.TextBox
    Friend WithEvents L2ZonaB As System.Windows.Forms.Label
    Friend WithEvents L1ZonaB As System.Windows.Forms.Label
    Friend WithEvents TBSobreCargaZonaC As System.Windows.Forms.TextBox
    Friend WithEvents L2ZonaC As System.Windows.Forms.Label
    Friend WithEvents L1ZonaC As System.Windows.Forms.Label
    Friend WithEvents TBSobreCargaZonaU As System.Windows.Forms.TextBox
    Friend WithEvents L2ZonaU As System.Windows.Forms.Label
    Friend WithEvents L1ZonaU As System.Windows.Forms.Label
    Friend WithEvents LPesoVolumetricoHielo As System.Windows.Forms.Label
    Friend WithEvents TBPesoVolumetricoHielo As System.Windows.Forms.TextBox
    Friend WithEvents LPesoVolumetricoHielo_ As System.Windows.Forms.Label
End Class
