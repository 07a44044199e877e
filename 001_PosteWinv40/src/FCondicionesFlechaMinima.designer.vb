<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesFlechaMinima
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesFlechaMinima))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.TabZonaA = New System.Windows.Forms.TabPage()
        Me.GBCondZonaA = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaA = New System.Windows.Forms.TextBox()
        Me.TBVientoZonaA = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaA = New System.Windows.Forms.TextBox()
        Me.LHieloZonaA = New System.Windows.Forms.Label()
        Me.LVientoZonaA = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaA = New System.Windows.Forms.Label()
        Me.TabZonaB = New System.Windows.Forms.TabPage()
        Me.GBCondZonaB = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaB = New System.Windows.Forms.TextBox()
        Me.TBVientoZonaB = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaB = New System.Windows.Forms.TextBox()
        Me.LHieloZonaB = New System.Windows.Forms.Label()
        Me.LVientoZonaB = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaB = New System.Windows.Forms.Label()
        Me.TabZonaC = New System.Windows.Forms.TabPage()
        Me.GBCondZonaC = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaC = New System.Windows.Forms.TextBox()
        Me.TBVientoZonaC = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaC = New System.Windows.Forms.TextBox()
        Me.LHieloZonaC = New System.Windows.Forms.Label()
        Me.LVientoZonaC = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaC = New System.Windows.Forms.Label()
        Me.TabZonaU = New System.Windows.Forms.TabPage()
        Me.GBCondZonaU = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaU = New System.Windows.Forms.TextBox()
        Me.TBVientoZonaU = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaU = New System.Windows.Forms.TextBox()
        Me.LHieloZonaU = New System.Windows.Forms.Label()
        Me.LVientoZonaU = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaU = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.TabZonaA.SuspendLayout()
        Me.GBCondZonaA.SuspendLayout()
        Me.TabZonaB.SuspendLayout()
        Me.GBCondZonaB.SuspendLayout()
        Me.TabZonaC.SuspendLayout()
        Me.GBCondZonaC.SuspendLayout()
        Me.TabZonaU.SuspendLayout()
        Me.GBCondZonaU.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 160)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(244, 42)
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
        Me.BCancelar.Location = New System.Drawing.Point(154, 9)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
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
        Me.BAceptar.Location = New System.Drawing.Point(73, 9)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TabZonas)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(244, 286)
        Me.PanelContenido.TabIndex = 0
        '
        'TabZonas
        '
        Me.TabZonas.Controls.Add(Me.TabZonaA)
        Me.TabZonas.Controls.Add(Me.TabZonaB)
        Me.TabZonas.Controls.Add(Me.TabZonaC)
        Me.TabZonas.Controls.Add(Me.TabZonaU)
        Me.TabZonas.Location = New System.Drawing.Point(8, 8)
        Me.TabZonas.Name = "TabZonas"
        Me.TabZonas.SelectedIndex = 0
        Me.TabZonas.Size = New System.Drawing.Size(224, 141)
        Me.TabZonas.TabIndex = 0
        '
        'TabZonaA
        '
        Me.TabZonaA.Controls.Add(Me.GBCondZonaA)
        Me.TabZonaA.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaA.Name = "TabZonaA"
        Me.TabZonaA.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaA.Size = New System.Drawing.Size(216, 115)
        Me.TabZonaA.TabIndex = 0
        Me.TabZonaA.Text = "Zona A"
        Me.TabZonaA.UseVisualStyleBackColor = True
        '
        'GBCondZonaA
        '
        Me.GBCondZonaA.Controls.Add(Me.TBHieloZonaA)
        Me.GBCondZonaA.Controls.Add(Me.TBVientoZonaA)
        Me.GBCondZonaA.Controls.Add(Me.TBTemperaturaZonaA)
        Me.GBCondZonaA.Controls.Add(Me.LHieloZonaA)
        Me.GBCondZonaA.Controls.Add(Me.LVientoZonaA)
        Me.GBCondZonaA.Controls.Add(Me.LTemperaturaZonaA)
        Me.GBCondZonaA.Location = New System.Drawing.Point(8, 8)
        Me.GBCondZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaA.Name = "GBCondZonaA"
        Me.GBCondZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaA.Size = New System.Drawing.Size(202, 101)
        Me.GBCondZonaA.TabIndex = 0
        Me.GBCondZonaA.TabStop = False
        Me.GBCondZonaA.Text = "Condiciones"
        '
        'TBHieloZonaA
        '
        Me.TBHieloZonaA.Location = New System.Drawing.Point(116, 63)
        Me.TBHieloZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBHieloZonaA.Name = "TBHieloZonaA"
        Me.TBHieloZonaA.Size = New System.Drawing.Size(76, 20)
        Me.TBHieloZonaA.TabIndex = 5
        Me.TBHieloZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVientoZonaA
        '
        Me.TBVientoZonaA.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoZonaA.Name = "TBVientoZonaA"
        Me.TBVientoZonaA.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoZonaA.TabIndex = 3
        Me.TBVientoZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBTemperaturaZonaA
        '
        Me.TBTemperaturaZonaA.Location = New System.Drawing.Point(116, 18)
        Me.TBTemperaturaZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBTemperaturaZonaA.Name = "TBTemperaturaZonaA"
        Me.TBTemperaturaZonaA.Size = New System.Drawing.Size(76, 20)
        Me.TBTemperaturaZonaA.TabIndex = 1
        Me.TBTemperaturaZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHieloZonaA
        '
        Me.LHieloZonaA.AutoSize = True
        Me.LHieloZonaA.Location = New System.Drawing.Point(15, 71)
        Me.LHieloZonaA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHieloZonaA.Name = "LHieloZonaA"
        Me.LHieloZonaA.Size = New System.Drawing.Size(58, 13)
        Me.LHieloZonaA.TabIndex = 4
        Me.LHieloZonaA.Text = "Hielo (>=0)"
        '
        'LVientoZonaA
        '
        Me.LVientoZonaA.AutoSize = True
        Me.LVientoZonaA.Location = New System.Drawing.Point(15, 46)
        Me.LVientoZonaA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoZonaA.Name = "LVientoZonaA"
        Me.LVientoZonaA.Size = New System.Drawing.Size(77, 13)
        Me.LVientoZonaA.TabIndex = 2
        Me.LVientoZonaA.Text = "P. Viento (>=0)"
        '
        'LTemperaturaZonaA
        '
        Me.LTemperaturaZonaA.AutoSize = True
        Me.LTemperaturaZonaA.Location = New System.Drawing.Point(15, 23)
        Me.LTemperaturaZonaA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LTemperaturaZonaA.Name = "LTemperaturaZonaA"
        Me.LTemperaturaZonaA.Size = New System.Drawing.Size(87, 13)
        Me.LTemperaturaZonaA.TabIndex = 0
        Me.LTemperaturaZonaA.Text = "Temperatura (ºC)"
        '
        'TabZonaB
        '
        Me.TabZonaB.Controls.Add(Me.GBCondZonaB)
        Me.TabZonaB.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaB.Name = "TabZonaB"
        Me.TabZonaB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaB.Size = New System.Drawing.Size(216, 115)
        Me.TabZonaB.TabIndex = 1
        Me.TabZonaB.Text = "Zona B"
        Me.TabZonaB.UseVisualStyleBackColor = True
        '
        'GBCondZonaB
        '
        Me.GBCondZonaB.Controls.Add(Me.TBHieloZonaB)
        Me.GBCondZonaB.Controls.Add(Me.TBVientoZonaB)
        Me.GBCondZonaB.Controls.Add(Me.TBTemperaturaZonaB)
        Me.GBCondZonaB.Controls.Add(Me.LHieloZonaB)
        Me.GBCondZonaB.Controls.Add(Me.LVientoZonaB)
        Me.GBCondZonaB.Controls.Add(Me.LTemperaturaZonaB)
        Me.GBCondZonaB.Location = New System.Drawing.Point(8, 8)
        Me.GBCondZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaB.Name = "GBCondZonaB"
        Me.GBCondZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaB.Size = New System.Drawing.Size(202, 101)
        Me.GBCondZonaB.TabIndex = 0
        Me.GBCondZonaB.TabStop = False
        Me.GBCondZonaB.Text = "Condiciones"
        '
        'TBHieloZonaB
        '
        Me.TBHieloZonaB.Location = New System.Drawing.Point(116, 63)
        Me.TBHieloZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBHieloZonaB.Name = "TBHieloZonaB"
        Me.TBHieloZonaB.Size = New System.Drawing.Size(76, 20)
        Me.TBHieloZonaB.TabIndex = 5
        Me.TBHieloZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVientoZonaB
        '
        Me.TBVientoZonaB.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoZonaB.Name = "TBVientoZonaB"
        Me.TBVientoZonaB.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoZonaB.TabIndex = 3
        Me.TBVientoZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBTemperaturaZonaB
        '
        Me.TBTemperaturaZonaB.Location = New System.Drawing.Point(116, 18)
        Me.TBTemperaturaZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBTemperaturaZonaB.Name = "TBTemperaturaZonaB"
        Me.TBTemperaturaZonaB.Size = New System.Drawing.Size(76, 20)
        Me.TBTemperaturaZonaB.TabIndex = 1
        Me.TBTemperaturaZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHieloZonaB
        '
        Me.LHieloZonaB.AutoSize = True
        Me.LHieloZonaB.Location = New System.Drawing.Point(15, 71)
        Me.LHieloZonaB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHieloZonaB.Name = "LHieloZonaB"
        Me.LHieloZonaB.Size = New System.Drawing.Size(58, 13)
        Me.LHieloZonaB.TabIndex = 4
        Me.LHieloZonaB.Text = "Hielo (>=0)"
        '
        'LVientoZonaB
        '
        Me.LVientoZonaB.AutoSize = True
        Me.LVientoZonaB.Location = New System.Drawing.Point(15, 46)
        Me.LVientoZonaB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoZonaB.Name = "LVientoZonaB"
        Me.LVientoZonaB.Size = New System.Drawing.Size(64, 13)
        Me.LVientoZonaB.TabIndex = 2
        Me.LVientoZonaB.Text = "Viento (>=0)"
        '
        'LTemperaturaZonaB
        '
        Me.LTemperaturaZonaB.AutoSize = True
        Me.LTemperaturaZonaB.Location = New System.Drawing.Point(15, 23)
        Me.LTemperaturaZonaB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LTemperaturaZonaB.Name = "LTemperaturaZonaB"
        Me.LTemperaturaZonaB.Size = New System.Drawing.Size(87, 13)
        Me.LTemperaturaZonaB.TabIndex = 0
        Me.LTemperaturaZonaB.Text = "Temperatura (ºC)"
        '
        'TabZonaC
        '
        Me.TabZonaC.Controls.Add(Me.GBCondZonaC)
        Me.TabZonaC.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaC.Name = "TabZonaC"
        Me.TabZonaC.Size = New System.Drawing.Size(216, 115)
        Me.TabZonaC.TabIndex = 2
        Me.TabZonaC.Text = "Zona C"
        Me.TabZonaC.UseVisualStyleBackColor = True
        '
        'GBCondZonaC
        '
        Me.GBCondZonaC.Controls.Add(Me.TBHieloZonaC)
        Me.GBCondZonaC.Controls.Add(Me.TBVientoZonaC)
        Me.GBCondZonaC.Controls.Add(Me.TBTemperaturaZonaC)
        Me.GBCondZonaC.Controls.Add(Me.LHieloZonaC)
        Me.GBCondZonaC.Controls.Add(Me.LVientoZonaC)
        Me.GBCondZonaC.Controls.Add(Me.LTemperaturaZonaC)
        Me.GBCondZonaC.Location = New System.Drawing.Point(8, 8)
        Me.GBCondZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaC.Name = "GBCondZonaC"
        Me.GBCondZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaC.Size = New System.Drawing.Size(202, 101)
        Me.GBCondZonaC.TabIndex = 0
        Me.GBCondZonaC.TabStop = False
        Me.GBCondZonaC.Text = "Condiciones"
        '
        'TBHieloZonaC
        '
        Me.TBHieloZonaC.Location = New System.Drawing.Point(116, 63)
        Me.TBHieloZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBHieloZonaC.Name = "TBHieloZonaC"
        Me.TBHieloZonaC.Size = New System.Drawing.Size(76, 20)
        Me.TBHieloZonaC.TabIndex = 5
        Me.TBHieloZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVientoZonaC
        '
        Me.TBVientoZonaC.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoZonaC.Name = "TBVientoZonaC"
        Me.TBVientoZonaC.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoZonaC.TabIndex = 3
        Me.TBVientoZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBTemperaturaZonaC
        '
        Me.TBTemperaturaZonaC.Location = New System.Drawing.Point(116, 18)
        Me.TBTemperaturaZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBTemperaturaZonaC.Name = "TBTemperaturaZonaC"
        Me.TBTemperaturaZonaC.Size = New System.Drawing.Size(76, 20)
        Me.TBTemperaturaZonaC.TabIndex = 1
        Me.TBTemperaturaZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHieloZonaC
        '
        Me.LHieloZonaC.AutoSize = True
        Me.LHieloZonaC.Location = New System.Drawing.Point(15, 71)
        Me.LHieloZonaC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHieloZonaC.Name = "LHieloZonaC"
        Me.LHieloZonaC.Size = New System.Drawing.Size(58, 13)
        Me.LHieloZonaC.TabIndex = 4
        Me.LHieloZonaC.Text = "Hielo (>=0)"
        '
        'LVientoZonaC
        '
        Me.LVientoZonaC.AutoSize = True
        Me.LVientoZonaC.Location = New System.Drawing.Point(15, 46)
        Me.LVientoZonaC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoZonaC.Name = "LVientoZonaC"
        Me.LVientoZonaC.Size = New System.Drawing.Size(64, 13)
        Me.LVientoZonaC.TabIndex = 2
        Me.LVientoZonaC.Text = "Viento (>=0)"
        '
        'LTemperaturaZonaC
        '
        Me.LTemperaturaZonaC.AutoSize = True
        Me.LTemperaturaZonaC.Location = New System.Drawing.Point(15, 23)
        Me.LTemperaturaZonaC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LTemperaturaZonaC.Name = "LTemperaturaZonaC"
        Me.LTemperaturaZonaC.Size = New System.Drawing.Size(87, 13)
        Me.LTemperaturaZonaC.TabIndex = 0
        Me.LTemperaturaZonaC.Text = "Temperatura (ºC)"
        '
        'TabZonaU
        '
        Me.TabZonaU.Controls.Add(Me.GBCondZonaU)
        Me.TabZonaU.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaU.Name = "TabZonaU"
        Me.TabZonaU.Size = New System.Drawing.Size(216, 115)
        Me.TabZonaU.TabIndex = 3
        Me.TabZonaU.Text = "Zona Usuario"
        Me.TabZonaU.UseVisualStyleBackColor = True
        '
        'GBCondZonaU
        '
        Me.GBCondZonaU.Controls.Add(Me.TBHieloZonaU)
        Me.GBCondZonaU.Controls.Add(Me.TBVientoZonaU)
        Me.GBCondZonaU.Controls.Add(Me.TBTemperaturaZonaU)
        Me.GBCondZonaU.Controls.Add(Me.LHieloZonaU)
        Me.GBCondZonaU.Controls.Add(Me.LVientoZonaU)
        Me.GBCondZonaU.Controls.Add(Me.LTemperaturaZonaU)
        Me.GBCondZonaU.Location = New System.Drawing.Point(8, 8)
        Me.GBCondZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaU.Name = "GBCondZonaU"
        Me.GBCondZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondZonaU.Size = New System.Drawing.Size(202, 101)
        Me.GBCondZonaU.TabIndex = 0
        Me.GBCondZonaU.TabStop = False
        Me.GBCondZonaU.Text = "Condiciones"
        '
        'TBHieloZonaU
        '
        Me.TBHieloZonaU.Location = New System.Drawing.Point(116, 63)
        Me.TBHieloZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBHieloZonaU.Name = "TBHieloZonaU"
        Me.TBHieloZonaU.Size = New System.Drawing.Size(76, 20)
        Me.TBHieloZonaU.TabIndex = 5
        Me.TBHieloZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBVientoZonaU
        '
        Me.TBVientoZonaU.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoZonaU.Name = "TBVientoZonaU"
        Me.TBVientoZonaU.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoZonaU.TabIndex = 3
        Me.TBVientoZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBTemperaturaZonaU
        '
        Me.TBTemperaturaZonaU.Location = New System.Drawing.Point(116, 18)
        Me.TBTemperaturaZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBTemperaturaZonaU.Name = "TBTemperaturaZonaU"
        Me.TBTemperaturaZonaU.Size = New System.Drawing.Size(76, 20)
        Me.TBTemperaturaZonaU.TabIndex = 1
        Me.TBTemperaturaZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LHieloZonaU
        '
        Me.LHieloZonaU.AutoSize = True
        Me.LHieloZonaU.Location = New System.Drawing.Point(15, 71)
        Me.LHieloZonaU.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHieloZonaU.Name = "LHieloZonaU"
        Me.LHieloZonaU.Size = New System.Drawing.Size(58, 13)
        Me.LHieloZonaU.TabIndex = 4
        Me.LHieloZonaU.Text = "Hielo (>=0)"
        '
        'LVientoZonaU
        '
        Me.LVientoZonaU.AutoSize = True
        Me.LVientoZonaU.Location = New System.Drawing.Point(15, 46)
        Me.LVientoZonaU.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoZonaU.Name = "LVientoZonaU"
        Me.LVientoZonaU.Size = New System.Drawing.Size(64, 13)
        Me.LVientoZonaU.TabIndex = 2
        Me.LVientoZonaU.Text = "Viento (>=0)"
        '
        'LTemperaturaZonaU
        '
        Me.LTemperaturaZonaU.AutoSize = True
        Me.LTemperaturaZonaU.Location = New System.Drawing.Point(15, 23)
        Me.LTemperaturaZonaU.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LTemperaturaZonaU.Name = "LTemperaturaZonaU"
        Me.LTemperaturaZonaU.Size = New System.Drawing.Size(87, 13)
        Me.LTemperaturaZonaU.TabIndex = 0
        Me.LTemperaturaZonaU.Text = "Temperatura (ºC)"
        '
        'FCondicionesFlechaMinima
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(244, 202)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesFlechaMinima"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones flecha mínima"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.TabZonas.ResumeLayout(False)
        Me.TabZonaA.ResumeLayout(False)
        Me.GBCondZonaA.ResumeLayout(False)
        Me.GBCondZonaA.PerformLayout()
        Me.TabZonaB.ResumeLayout(False)
        Me.GBCondZonaB.ResumeLayout(False)
        Me.GBCondZonaB.PerformLayout()
        Me.TabZonaC.ResumeLayout(False)
        Me.GBCondZonaC.ResumeLayout(False)
        Me.GBCondZonaC.PerformLayout()
        Me.TabZonaU.ResumeLayout(False)
        Me.GBCondZonaU.ResumeLayout(False)
        Me.GBCondZonaU.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents TabZonas As System.Windows.Forms.TabControl
    Friend WithEvents TabZonaB As System.Windows.Forms.TabPage
    Friend WithEvents TabZonaU As System.Windows.Forms.TabPage
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents TabZonaA As System.Windows.Forms.TabPage
    Friend WithEvents GBCondZonaA As System.Windows.Forms.GroupBox
    Friend WithEvents LHieloZonaA As System.Windows.Forms.Label
    Friend WithEvents LVientoZonaA As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaA As System.Windows.Forms.Label
    Friend WithEvents TabZonaC As System.Windows.Forms.TabPage
    Friend WithEvents TBHieloZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaA As System.Windows.Forms.TextBox
    Friend WithEvents GBCondZonaB As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaB As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoZonaB As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaB As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaB As System.Windows.Forms.Label
    Friend WithEvents LVientoZonaB As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaB As System.Windows.Forms.Label
    Friend WithEvents GBCondZonaC As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaC As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoZonaC As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaC As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaC As System.Windows.Forms.Label
    Friend WithEvents LVientoZonaC As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaC As System.Windows.Forms.Label
    Friend WithEvents GBCondZonaU As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaU As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoZonaU As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaU As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaU As System.Windows.Forms.Label
    Friend WithEvents LVientoZonaU As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaU As System.Windows.Forms.Label
End Class
