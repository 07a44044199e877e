<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FCapasCruzamientos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCapasCruzamientos))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GBCapasCruzamientos = New System.Windows.Forms.GroupBox()
        Me.CBLineasTeleco = New System.Windows.Forms.ComboBox()
        Me.CBFerrosElect = New System.Windows.Forms.ComboBox()
        Me.CBEdificios = New System.Windows.Forms.ComboBox()
        Me.CBCanadas = New System.Windows.Forms.ComboBox()
        Me.CBTelefericos = New System.Windows.Forms.ComboBox()
        Me.CBLineasElectricas = New System.Windows.Forms.ComboBox()
        Me.CBFerrosNOElect = New System.Windows.Forms.ComboBox()
        Me.CBRios = New System.Windows.Forms.ComboBox()
        Me.CBCarreteras = New System.Windows.Forms.ComboBox()
        Me.LEdificios = New System.Windows.Forms.Label()
        Me.LTelefericos = New System.Windows.Forms.Label()
        Me.LLineasTeleco = New System.Windows.Forms.Label()
        Me.LLineasElectricas = New System.Windows.Forms.Label()
        Me.LFerrosElect = New System.Windows.Forms.Label()
        Me.LFerrosNoElect = New System.Windows.Forms.Label()
        Me.LRios = New System.Windows.Forms.Label()
        Me.LCanadaReal = New System.Windows.Forms.Label()
        Me.LCarreteras = New System.Windows.Forms.Label()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.GBCapasCruzamientos.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.GBCapasCruzamientos)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(661, 361)
        Me.Panel1.TabIndex = 0
        '
        'GBCapasCruzamientos
        '
        Me.GBCapasCruzamientos.Controls.Add(Me.CBLineasTeleco)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBFerrosElect)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBEdificios)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBCanadas)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBTelefericos)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBLineasElectricas)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBFerrosNOElect)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBRios)
        Me.GBCapasCruzamientos.Controls.Add(Me.CBCarreteras)
        Me.GBCapasCruzamientos.Controls.Add(Me.LEdificios)
        Me.GBCapasCruzamientos.Controls.Add(Me.LTelefericos)
        Me.GBCapasCruzamientos.Controls.Add(Me.LLineasTeleco)
        Me.GBCapasCruzamientos.Controls.Add(Me.LLineasElectricas)
        Me.GBCapasCruzamientos.Controls.Add(Me.LFerrosElect)
        Me.GBCapasCruzamientos.Controls.Add(Me.LFerrosNoElect)
        Me.GBCapasCruzamientos.Controls.Add(Me.LRios)
        Me.GBCapasCruzamientos.Controls.Add(Me.LCanadaReal)
        Me.GBCapasCruzamientos.Controls.Add(Me.LCarreteras)
        Me.GBCapasCruzamientos.Location = New System.Drawing.Point(15, 9)
        Me.GBCapasCruzamientos.Margin = New System.Windows.Forms.Padding(4)
        Me.GBCapasCruzamientos.Name = "GBCapasCruzamientos"
        Me.GBCapasCruzamientos.Padding = New System.Windows.Forms.Padding(4)
        Me.GBCapasCruzamientos.Size = New System.Drawing.Size(628, 337)
        Me.GBCapasCruzamientos.TabIndex = 0
        Me.GBCapasCruzamientos.TabStop = False
        Me.GBCapasCruzamientos.Text = "Capas"
        '
        'CBLineasTeleco
        '
        Me.CBLineasTeleco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBLineasTeleco.FormattingEnabled = True
        Me.CBLineasTeleco.Location = New System.Drawing.Point(380, 64)
        Me.CBLineasTeleco.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLineasTeleco.Name = "CBLineasTeleco"
        Me.CBLineasTeleco.Size = New System.Drawing.Size(231, 24)
        Me.CBLineasTeleco.Sorted = True
        Me.CBLineasTeleco.TabIndex = 3
        '
        'CBFerrosElect
        '
        Me.CBFerrosElect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFerrosElect.FormattingEnabled = True
        Me.CBFerrosElect.Location = New System.Drawing.Point(380, 197)
        Me.CBFerrosElect.Margin = New System.Windows.Forms.Padding(4)
        Me.CBFerrosElect.Name = "CBFerrosElect"
        Me.CBFerrosElect.Size = New System.Drawing.Size(231, 24)
        Me.CBFerrosElect.Sorted = True
        Me.CBFerrosElect.TabIndex = 11
        '
        'CBEdificios
        '
        Me.CBEdificios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBEdificios.FormattingEnabled = True
        Me.CBEdificios.Location = New System.Drawing.Point(380, 297)
        Me.CBEdificios.Margin = New System.Windows.Forms.Padding(4)
        Me.CBEdificios.Name = "CBEdificios"
        Me.CBEdificios.Size = New System.Drawing.Size(231, 24)
        Me.CBEdificios.Sorted = True
        Me.CBEdificios.TabIndex = 17
        '
        'CBCanadas
        '
        Me.CBCanadas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCanadas.FormattingEnabled = True
        Me.CBCanadas.Location = New System.Drawing.Point(380, 130)
        Me.CBCanadas.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCanadas.Name = "CBCanadas"
        Me.CBCanadas.Size = New System.Drawing.Size(231, 24)
        Me.CBCanadas.Sorted = True
        Me.CBCanadas.TabIndex = 7
        '
        'CBTelefericos
        '
        Me.CBTelefericos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTelefericos.FormattingEnabled = True
        Me.CBTelefericos.Location = New System.Drawing.Point(380, 230)
        Me.CBTelefericos.Margin = New System.Windows.Forms.Padding(4)
        Me.CBTelefericos.Name = "CBTelefericos"
        Me.CBTelefericos.Size = New System.Drawing.Size(231, 24)
        Me.CBTelefericos.Sorted = True
        Me.CBTelefericos.TabIndex = 13
        '
        'CBLineasElectricas
        '
        Me.CBLineasElectricas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBLineasElectricas.FormattingEnabled = True
        Me.CBLineasElectricas.Location = New System.Drawing.Point(380, 30)
        Me.CBLineasElectricas.Margin = New System.Windows.Forms.Padding(4)
        Me.CBLineasElectricas.Name = "CBLineasElectricas"
        Me.CBLineasElectricas.Size = New System.Drawing.Size(231, 24)
        Me.CBLineasElectricas.Sorted = True
        Me.CBLineasElectricas.TabIndex = 1
        '
        'CBFerrosNOElect
        '
        Me.CBFerrosNOElect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFerrosNOElect.FormattingEnabled = True
        Me.CBFerrosNOElect.Location = New System.Drawing.Point(380, 164)
        Me.CBFerrosNOElect.Margin = New System.Windows.Forms.Padding(4)
        Me.CBFerrosNOElect.Name = "CBFerrosNOElect"
        Me.CBFerrosNOElect.Size = New System.Drawing.Size(231, 24)
        Me.CBFerrosNOElect.Sorted = True
        Me.CBFerrosNOElect.TabIndex = 9
        '
        'CBRios
        '
        Me.CBRios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRios.FormattingEnabled = True
        Me.CBRios.Location = New System.Drawing.Point(380, 263)
        Me.CBRios.Margin = New System.Windows.Forms.Padding(4)
        Me.CBRios.Name = "CBRios"
        Me.CBRios.Size = New System.Drawing.Size(231, 24)
        Me.CBRios.Sorted = True
        Me.CBRios.TabIndex = 15
        '
        'CBCarreteras
        '
        Me.CBCarreteras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCarreteras.FormattingEnabled = True
        Me.CBCarreteras.Location = New System.Drawing.Point(380, 97)
        Me.CBCarreteras.Margin = New System.Windows.Forms.Padding(4)
        Me.CBCarreteras.Name = "CBCarreteras"
        Me.CBCarreteras.Size = New System.Drawing.Size(231, 24)
        Me.CBCarreteras.Sorted = True
        Me.CBCarreteras.TabIndex = 5
        '
        'LEdificios
        '
        Me.LEdificios.AutoSize = True
        Me.LEdificios.Location = New System.Drawing.Point(20, 300)
        Me.LEdificios.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LEdificios.Name = "LEdificios"
        Me.LEdificios.Size = New System.Drawing.Size(171, 17)
        Me.LEdificios.TabIndex = 16
        Me.LEdificios.Text = "Edificios o construcciones"
        '
        'LTelefericos
        '
        Me.LTelefericos.AutoSize = True
        Me.LTelefericos.Location = New System.Drawing.Point(20, 234)
        Me.LTelefericos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTelefericos.Name = "LTelefericos"
        Me.LTelefericos.Size = New System.Drawing.Size(239, 17)
        Me.LTelefericos.TabIndex = 12
        Me.LTelefericos.Text = "Teleféricos y cables transportadores"
        '
        'LLineasTeleco
        '
        Me.LLineasTeleco.AutoSize = True
        Me.LLineasTeleco.Location = New System.Drawing.Point(20, 68)
        Me.LLineasTeleco.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LLineasTeleco.Name = "LLineasTeleco"
        Me.LLineasTeleco.Size = New System.Drawing.Size(352, 17)
        Me.LLineasTeleco.TabIndex = 2
        Me.LLineasTeleco.Text = "Líneas de baja tensión o líneas de telecomunicaciones"
        '
        'LLineasElectricas
        '
        Me.LLineasElectricas.AutoSize = True
        Me.LLineasElectricas.Location = New System.Drawing.Point(20, 33)
        Me.LLineasElectricas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LLineasElectricas.Name = "LLineasElectricas"
        Me.LLineasElectricas.Size = New System.Drawing.Size(114, 17)
        Me.LLineasElectricas.TabIndex = 0
        Me.LLineasElectricas.Text = "Líneas eléctricas"
        '
        'LFerrosElect
        '
        Me.LFerrosElect.AutoSize = True
        Me.LFerrosElect.Location = New System.Drawing.Point(20, 201)
        Me.LFerrosElect.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFerrosElect.Name = "LFerrosElect"
        Me.LFerrosElect.Size = New System.Drawing.Size(315, 17)
        Me.LFerrosElect.TabIndex = 10
        Me.LFerrosElect.Text = "Ferrocarriles electrificados, tranvías o trolebuses"
        '
        'LFerrosNoElect
        '
        Me.LFerrosNoElect.AutoSize = True
        Me.LFerrosNoElect.Location = New System.Drawing.Point(20, 167)
        Me.LFerrosNoElect.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFerrosNoElect.Name = "LFerrosNoElect"
        Me.LFerrosNoElect.Size = New System.Drawing.Size(195, 17)
        Me.LFerrosNoElect.TabIndex = 8
        Me.LFerrosNoElect.Text = "Ferrocarriles no electrificados"
        '
        'LRios
        '
        Me.LRios.AutoSize = True
        Me.LRios.Location = New System.Drawing.Point(20, 267)
        Me.LRios.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LRios.Name = "LRios"
        Me.LRios.Size = New System.Drawing.Size(251, 17)
        Me.LRios.TabIndex = 14
        Me.LRios.Text = "Ríos o canales, navegables o flotables"
        '
        'LCanadaReal
        '
        Me.LCanadaReal.AutoSize = True
        Me.LCanadaReal.Location = New System.Drawing.Point(20, 134)
        Me.LCanadaReal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCanadaReal.Name = "LCanadaReal"
        Me.LCanadaReal.Size = New System.Drawing.Size(318, 17)
        Me.LCanadaReal.TabIndex = 6
        Me.LCanadaReal.Text = "Cañadas reales, vías verdes, caminos o similares"
        '
        'LCarreteras
        '
        Me.LCarreteras.AutoSize = True
        Me.LCarreteras.Location = New System.Drawing.Point(20, 101)
        Me.LCarreteras.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCarreteras.Name = "LCarreteras"
        Me.LCarreteras.Size = New System.Drawing.Size(75, 17)
        Me.LCarreteras.TabIndex = 4
        Me.LCarreteras.Text = "Carreteras"
        '
        'BContinuar
        '
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(279, 10)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(108, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BContinuar.UseVisualStyleBackColor = False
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
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 361)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(661, 46)
        Me.PanelBotones.TabIndex = 1
        '
        'FCapasCruzamientos
        '
        Me.AcceptButton = Me.BContinuar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BContinuar
        Me.ClientSize = New System.Drawing.Size(661, 407)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCapasCruzamientos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Capas de los cruzamientos"
        Me.Panel1.ResumeLayout(False)
        Me.GBCapasCruzamientos.ResumeLayout(False)
        Me.GBCapasCruzamientos.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GBCapasCruzamientos As System.Windows.Forms.GroupBox
    Friend WithEvents LCarreteras As System.Windows.Forms.Label
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents LLineasTeleco As System.Windows.Forms.Label
    Friend WithEvents LLineasElectricas As System.Windows.Forms.Label
    Friend WithEvents LFerrosElect As System.Windows.Forms.Label
    Friend WithEvents LFerrosNoElect As System.Windows.Forms.Label
    Friend WithEvents LRios As System.Windows.Forms.Label
    Friend WithEvents LCanadaReal As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents LTelefericos As System.Windows.Forms.Label
    Friend WithEvents LEdificios As System.Windows.Forms.Label
    Friend WithEvents CBLineasTeleco As System.Windows.Forms.ComboBox
    Friend WithEvents CBFerrosElect As System.Windows.Forms.ComboBox
    Friend WithEvents CBEdificios As System.Windows.Forms.ComboBox
    Friend WithEvents CBCanadas As System.Windows.Forms.ComboBox
    Friend WithEvents CBTelefericos As System.Windows.Forms.ComboBox
    Friend WithEvents CBLineasElectricas As System.Windows.Forms.ComboBox
    Friend WithEvents CBFerrosNOElect As System.Windows.Forms.ComboBox
    Friend WithEvents CBRios As System.Windows.Forms.ComboBox
    Friend WithEvents CBCarreteras As System.Windows.Forms.ComboBox
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
End Class
