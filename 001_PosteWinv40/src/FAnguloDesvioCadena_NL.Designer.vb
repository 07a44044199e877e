<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAnguloDesvioCadena_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAnguloDesvioCadena_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.GBAngMin = New System.Windows.Forms.GroupBox()
        Me.TBAngMin = New System.Windows.Forms.TextBox()
        Me.CBAngMin = New System.Windows.Forms.CheckBox()
        Me.GBAngMax = New System.Windows.Forms.GroupBox()
        Me.TBAngMax = New System.Windows.Forms.TextBox()
        Me.CBAngMax = New System.Windows.Forms.CheckBox()
        Me.GBCondTense = New System.Windows.Forms.GroupBox()
        Me.CBCondCable = New System.Windows.Forms.ComboBox()
        Me.LCondCable = New System.Windows.Forms.Label()
        Me.CBCondClima = New System.Windows.Forms.ComboBox()
        Me.LCondViento = New System.Windows.Forms.Label()
        Me.LCondClima = New System.Windows.Forms.Label()
        Me.TBCoeficienteViento = New System.Windows.Forms.TextBox()
        Me.CBCondTense = New System.Windows.Forms.CheckBox()
        Me.GBDistMinMasa = New System.Windows.Forms.GroupBox()
        Me.TBDistMinMasa = New System.Windows.Forms.TextBox()
        Me.CBDistMinMasa = New System.Windows.Forms.CheckBox()
        Me.PanelBotones.SuspendLayout()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        Me.GBAngMin.SuspendLayout()
        Me.GBAngMax.SuspendLayout()
        Me.GBCondTense.SuspendLayout()
        Me.GBDistMinMasa.SuspendLayout()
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
        Me.PanelBotones.Location = New System.Drawing.Point(0, 343)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(409, 53)
        Me.PanelBotones.TabIndex = 3
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(295, 12)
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
        Me.BAceptar.Location = New System.Drawing.Point(187, 12)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(12, 12)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(385, 256)
        Me.TCControlZonas.TabIndex = 0
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.GBAngMin)
        Me.Zona.Controls.Add(Me.GBAngMax)
        Me.Zona.Controls.Add(Me.GBCondTense)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(377, 227)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'GBAngMin
        '
        Me.GBAngMin.Controls.Add(Me.TBAngMin)
        Me.GBAngMin.Controls.Add(Me.CBAngMin)
        Me.GBAngMin.Location = New System.Drawing.Point(6, 152)
        Me.GBAngMin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBAngMin.Name = "GBAngMin"
        Me.GBAngMin.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBAngMin.Size = New System.Drawing.Size(177, 66)
        Me.GBAngMin.TabIndex = 1
        Me.GBAngMin.TabStop = False
        Me.GBAngMin.Tag = ""
        Me.GBAngMin.Text = "      Ángulo mínimo"
        '
        'TBAngMin
        '
        Me.TBAngMin.Location = New System.Drawing.Point(80, 28)
        Me.TBAngMin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBAngMin.Name = "TBAngMin"
        Me.TBAngMin.Size = New System.Drawing.Size(90, 22)
        Me.TBAngMin.TabIndex = 1
        Me.TBAngMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBAngMin
        '
        Me.CBAngMin.AutoSize = True
        Me.CBAngMin.Location = New System.Drawing.Point(13, 0)
        Me.CBAngMin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBAngMin.Name = "CBAngMin"
        Me.CBAngMin.Size = New System.Drawing.Size(18, 17)
        Me.CBAngMin.TabIndex = 0
        Me.CBAngMin.Tag = ""
        Me.CBAngMin.UseVisualStyleBackColor = True
        '
        'GBAngMax
        '
        Me.GBAngMax.Controls.Add(Me.TBAngMax)
        Me.GBAngMax.Controls.Add(Me.CBAngMax)
        Me.GBAngMax.Location = New System.Drawing.Point(192, 152)
        Me.GBAngMax.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBAngMax.Name = "GBAngMax"
        Me.GBAngMax.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBAngMax.Size = New System.Drawing.Size(177, 66)
        Me.GBAngMax.TabIndex = 2
        Me.GBAngMax.TabStop = False
        Me.GBAngMax.Tag = ""
        Me.GBAngMax.Text = "      Ángulo máximo"
        '
        'TBAngMax
        '
        Me.TBAngMax.Location = New System.Drawing.Point(80, 28)
        Me.TBAngMax.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBAngMax.Name = "TBAngMax"
        Me.TBAngMax.Size = New System.Drawing.Size(90, 22)
        Me.TBAngMax.TabIndex = 1
        Me.TBAngMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBAngMax
        '
        Me.CBAngMax.AutoSize = True
        Me.CBAngMax.Location = New System.Drawing.Point(13, 0)
        Me.CBAngMax.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBAngMax.Name = "CBAngMax"
        Me.CBAngMax.Size = New System.Drawing.Size(18, 17)
        Me.CBAngMax.TabIndex = 0
        Me.CBAngMax.Tag = ""
        Me.CBAngMax.UseVisualStyleBackColor = True
        '
        'GBCondTense
        '
        Me.GBCondTense.Controls.Add(Me.CBCondCable)
        Me.GBCondTense.Controls.Add(Me.LCondCable)
        Me.GBCondTense.Controls.Add(Me.CBCondClima)
        Me.GBCondTense.Controls.Add(Me.LCondViento)
        Me.GBCondTense.Controls.Add(Me.LCondClima)
        Me.GBCondTense.Controls.Add(Me.TBCoeficienteViento)
        Me.GBCondTense.Controls.Add(Me.CBCondTense)
        Me.GBCondTense.Location = New System.Drawing.Point(6, 10)
        Me.GBCondTense.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondTense.Name = "GBCondTense"
        Me.GBCondTense.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondTense.Size = New System.Drawing.Size(363, 130)
        Me.GBCondTense.TabIndex = 0
        Me.GBCondTense.TabStop = False
        Me.GBCondTense.Tag = ""
        Me.GBCondTense.Text = "      Condición del tense"
        '
        'CBCondCable
        '
        Me.CBCondCable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCable.FormattingEnabled = True
        Me.CBCondCable.Location = New System.Drawing.Point(187, 57)
        Me.CBCondCable.Name = "CBCondCable"
        Me.CBCondCable.Size = New System.Drawing.Size(170, 24)
        Me.CBCondCable.TabIndex = 2
        '
        'LCondCable
        '
        Me.LCondCable.AutoSize = True
        Me.LCondCable.Location = New System.Drawing.Point(11, 60)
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
        Me.CBCondClima.Location = New System.Drawing.Point(186, 21)
        Me.CBCondClima.Name = "CBCondClima"
        Me.CBCondClima.Size = New System.Drawing.Size(170, 24)
        Me.CBCondClima.TabIndex = 1
        '
        'LCondViento
        '
        Me.LCondViento.AutoSize = True
        Me.LCondViento.Location = New System.Drawing.Point(11, 97)
        Me.LCondViento.Name = "LCondViento"
        Me.LCondViento.Size = New System.Drawing.Size(239, 17)
        Me.LCondViento.TabIndex = 0
        Me.LCondViento.Tag = "0"
        Me.LCondViento.Text = "Coeficiente de la condición de viento"
        '
        'LCondClima
        '
        Me.LCondClima.AutoSize = True
        Me.LCondClima.Location = New System.Drawing.Point(11, 26)
        Me.LCondClima.Name = "LCondClima"
        Me.LCondClima.Size = New System.Drawing.Size(126, 17)
        Me.LCondClima.TabIndex = 0
        Me.LCondClima.Tag = "0"
        Me.LCondClima.Text = "Condición de clima"
        '
        'TBCoeficienteViento
        '
        Me.TBCoeficienteViento.Location = New System.Drawing.Point(255, 94)
        Me.TBCoeficienteViento.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBCoeficienteViento.Name = "TBCoeficienteViento"
        Me.TBCoeficienteViento.Size = New System.Drawing.Size(101, 22)
        Me.TBCoeficienteViento.TabIndex = 3
        Me.TBCoeficienteViento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBCondTense
        '
        Me.CBCondTense.AutoSize = True
        Me.CBCondTense.Location = New System.Drawing.Point(13, 0)
        Me.CBCondTense.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBCondTense.Name = "CBCondTense"
        Me.CBCondTense.Size = New System.Drawing.Size(18, 17)
        Me.CBCondTense.TabIndex = 0
        Me.CBCondTense.Tag = ""
        Me.CBCondTense.UseVisualStyleBackColor = True
        '
        'GBDistMinMasa
        '
        Me.GBDistMinMasa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDistMinMasa.BackColor = System.Drawing.SystemColors.Control
        Me.GBDistMinMasa.Controls.Add(Me.TBDistMinMasa)
        Me.GBDistMinMasa.Controls.Add(Me.CBDistMinMasa)
        Me.GBDistMinMasa.Location = New System.Drawing.Point(12, 273)
        Me.GBDistMinMasa.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBDistMinMasa.Name = "GBDistMinMasa"
        Me.GBDistMinMasa.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBDistMinMasa.Size = New System.Drawing.Size(385, 57)
        Me.GBDistMinMasa.TabIndex = 1
        Me.GBDistMinMasa.TabStop = False
        Me.GBDistMinMasa.Tag = ""
        Me.GBDistMinMasa.Text = "      Distancia mínima a masa"
        '
        'TBDistMinMasa
        '
        Me.TBDistMinMasa.Location = New System.Drawing.Point(277, 19)
        Me.TBDistMinMasa.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TBDistMinMasa.Name = "TBDistMinMasa"
        Me.TBDistMinMasa.Size = New System.Drawing.Size(90, 22)
        Me.TBDistMinMasa.TabIndex = 1
        Me.TBDistMinMasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBDistMinMasa
        '
        Me.CBDistMinMasa.AutoSize = True
        Me.CBDistMinMasa.Location = New System.Drawing.Point(13, 0)
        Me.CBDistMinMasa.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBDistMinMasa.Name = "CBDistMinMasa"
        Me.CBDistMinMasa.Size = New System.Drawing.Size(18, 17)
        Me.CBDistMinMasa.TabIndex = 0
        Me.CBDistMinMasa.Tag = ""
        Me.CBDistMinMasa.UseVisualStyleBackColor = True
        '
        'FAnguloDesvioCadena_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 396)
        Me.Controls.Add(Me.GBDistMinMasa)
        Me.Controls.Add(Me.TCControlZonas)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAnguloDesvioCadena_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Ángulo de desvio de la cadena"
        Me.PanelBotones.ResumeLayout(False)
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.GBAngMin.ResumeLayout(False)
        Me.GBAngMin.PerformLayout()
        Me.GBAngMax.ResumeLayout(False)
        Me.GBAngMax.PerformLayout()
        Me.GBCondTense.ResumeLayout(False)
        Me.GBCondTense.PerformLayout()
        Me.GBDistMinMasa.ResumeLayout(False)
        Me.GBDistMinMasa.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents GBCondTense As System.Windows.Forms.GroupBox
    Friend WithEvents LCondViento As System.Windows.Forms.Label
    Friend WithEvents LCondClima As System.Windows.Forms.Label
    Friend WithEvents TBCoeficienteViento As System.Windows.Forms.TextBox
    Friend WithEvents CBCondTense As System.Windows.Forms.CheckBox
    Friend WithEvents CBCondClima As System.Windows.Forms.ComboBox
    Friend WithEvents GBAngMin As System.Windows.Forms.GroupBox
    Friend WithEvents CBAngMin As System.Windows.Forms.CheckBox
    Friend WithEvents GBAngMax As System.Windows.Forms.GroupBox
    Friend WithEvents TBAngMax As System.Windows.Forms.TextBox
    Friend WithEvents CBAngMax As System.Windows.Forms.CheckBox
    Friend WithEvents TBAngMin As System.Windows.Forms.TextBox
    Friend WithEvents CBCondCable As System.Windows.Forms.ComboBox
    Friend WithEvents LCondCable As System.Windows.Forms.Label
    Friend WithEvents GBDistMinMasa As System.Windows.Forms.GroupBox
    Friend WithEvents TBDistMinMasa As System.Windows.Forms.TextBox
    Friend WithEvents CBDistMinMasa As System.Windows.Forms.CheckBox
End Class
