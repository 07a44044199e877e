<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCondicionesAngDesvioCadena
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesAngDesvioCadena))
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBAnguloMaxDesvioCadena = New System.Windows.Forms.TextBox()
        Me.LAnguloMaxDesvioCadena = New System.Windows.Forms.Label()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.TabZonaA = New System.Windows.Forms.TabPage()
        Me.GBCondVientoZonaA = New System.Windows.Forms.GroupBox()
        Me.TBVientoCondVientoZonaA = New System.Windows.Forms.TextBox()
        Me.LVientoCondVientoZonaA = New System.Windows.Forms.Label()
        Me.GBCondTenseZonaA = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaA = New System.Windows.Forms.TextBox()
        Me.TBVientoCondTenseZonaA = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaA = New System.Windows.Forms.TextBox()
        Me.LHieloZonaA = New System.Windows.Forms.Label()
        Me.LVientoCondTenseZonaA = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaA = New System.Windows.Forms.Label()
        Me.TabZonaB = New System.Windows.Forms.TabPage()
        Me.GBCondVientoZonaB = New System.Windows.Forms.GroupBox()
        Me.TBVientoCondVientoZonaB = New System.Windows.Forms.TextBox()
        Me.LVientoCondVientoZonaB = New System.Windows.Forms.Label()
        Me.GBCondTenseZonaB = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaB = New System.Windows.Forms.TextBox()
        Me.TBVientoCondTenseZonaB = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaB = New System.Windows.Forms.TextBox()
        Me.LHieloZonaB = New System.Windows.Forms.Label()
        Me.LVientoCondTenseZonaB = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaB = New System.Windows.Forms.Label()
        Me.TabZonaC = New System.Windows.Forms.TabPage()
        Me.GBCondVientoZonaC = New System.Windows.Forms.GroupBox()
        Me.TBVientoCondVientoZonaC = New System.Windows.Forms.TextBox()
        Me.LVientoCondVientoZonaC = New System.Windows.Forms.Label()
        Me.GBCondTenseZonaC = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaC = New System.Windows.Forms.TextBox()
        Me.TBVientoCondTenseZonaC = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaC = New System.Windows.Forms.TextBox()
        Me.LHieloZonaC = New System.Windows.Forms.Label()
        Me.LVientoCondTenseZonaC = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaC = New System.Windows.Forms.Label()
        Me.TabZonaU = New System.Windows.Forms.TabPage()
        Me.GBCondVientoZonaU = New System.Windows.Forms.GroupBox()
        Me.TBVientoCondVientoZonaU = New System.Windows.Forms.TextBox()
        Me.LVientoCondVientoZonaU = New System.Windows.Forms.Label()
        Me.GBCondTenseZonaU = New System.Windows.Forms.GroupBox()
        Me.TBHieloZonaU = New System.Windows.Forms.TextBox()
        Me.TBVientoCondTenseZonaU = New System.Windows.Forms.TextBox()
        Me.TBTemperaturaZonaU = New System.Windows.Forms.TextBox()
        Me.LHieloZonaU = New System.Windows.Forms.Label()
        Me.LVientoCondTenseZonaU = New System.Windows.Forms.Label()
        Me.LTemperaturaZonaU = New System.Windows.Forms.Label()
        Me.PanelBotones.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.TabZonaA.SuspendLayout()
        Me.GBCondVientoZonaA.SuspendLayout()
        Me.GBCondTenseZonaA.SuspendLayout()
        Me.TabZonaB.SuspendLayout()
        Me.GBCondVientoZonaB.SuspendLayout()
        Me.GBCondTenseZonaB.SuspendLayout()
        Me.TabZonaC.SuspendLayout()
        Me.GBCondVientoZonaC.SuspendLayout()
        Me.GBCondTenseZonaC.SuspendLayout()
        Me.TabZonaU.SuspendLayout()
        Me.GBCondVientoZonaU.SuspendLayout()
        Me.GBCondTenseZonaU.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 242)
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
        Me.PanelContenido.Controls.Add(Me.TBAnguloMaxDesvioCadena)
        Me.PanelContenido.Controls.Add(Me.LAnguloMaxDesvioCadena)
        Me.PanelContenido.Controls.Add(Me.TabZonas)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(244, 286)
        Me.PanelContenido.TabIndex = 0
        '
        'TBAnguloMaxDesvioCadena
        '
        Me.TBAnguloMaxDesvioCadena.Location = New System.Drawing.Point(182, 215)
        Me.TBAnguloMaxDesvioCadena.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBAnguloMaxDesvioCadena.Name = "TBAnguloMaxDesvioCadena"
        Me.TBAnguloMaxDesvioCadena.Size = New System.Drawing.Size(49, 20)
        Me.TBAnguloMaxDesvioCadena.TabIndex = 2
        Me.TBAnguloMaxDesvioCadena.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LAnguloMaxDesvioCadena
        '
        Me.LAnguloMaxDesvioCadena.AutoSize = True
        Me.LAnguloMaxDesvioCadena.Location = New System.Drawing.Point(5, 218)
        Me.LAnguloMaxDesvioCadena.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAnguloMaxDesvioCadena.Name = "LAnguloMaxDesvioCadena"
        Me.LAnguloMaxDesvioCadena.Size = New System.Drawing.Size(177, 13)
        Me.LAnguloMaxDesvioCadena.TabIndex = 1
        Me.LAnguloMaxDesvioCadena.Text = "Ángulo máximo desvio de la cadena"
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
        Me.TabZonas.Size = New System.Drawing.Size(224, 202)
        Me.TabZonas.TabIndex = 0
        '
        'TabZonaA
        '
        Me.TabZonaA.Controls.Add(Me.GBCondVientoZonaA)
        Me.TabZonaA.Controls.Add(Me.GBCondTenseZonaA)
        Me.TabZonaA.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaA.Name = "TabZonaA"
        Me.TabZonaA.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaA.Size = New System.Drawing.Size(216, 176)
        Me.TabZonaA.TabIndex = 0
        Me.TabZonaA.Text = "Zona A"
        Me.TabZonaA.UseVisualStyleBackColor = True
        '
        'GBCondVientoZonaA
        '
        Me.GBCondVientoZonaA.Controls.Add(Me.TBVientoCondVientoZonaA)
        Me.GBCondVientoZonaA.Controls.Add(Me.LVientoCondVientoZonaA)
        Me.GBCondVientoZonaA.Location = New System.Drawing.Point(8, 114)
        Me.GBCondVientoZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaA.Name = "GBCondVientoZonaA"
        Me.GBCondVientoZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaA.Size = New System.Drawing.Size(202, 54)
        Me.GBCondVientoZonaA.TabIndex = 1
        Me.GBCondVientoZonaA.TabStop = False
        Me.GBCondVientoZonaA.Text = "Condiciones de Viento"
        '
        'TBVientoCondVientoZonaA
        '
        Me.TBVientoCondVientoZonaA.Location = New System.Drawing.Point(116, 23)
        Me.TBVientoCondVientoZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondVientoZonaA.Name = "TBVientoCondVientoZonaA"
        Me.TBVientoCondVientoZonaA.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondVientoZonaA.TabIndex = 1
        Me.TBVientoCondVientoZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVientoCondVientoZonaA
        '
        Me.LVientoCondVientoZonaA.AutoSize = True
        Me.LVientoCondVientoZonaA.Location = New System.Drawing.Point(15, 23)
        Me.LVientoCondVientoZonaA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondVientoZonaA.Name = "LVientoCondVientoZonaA"
        Me.LVientoCondVientoZonaA.Size = New System.Drawing.Size(77, 13)
        Me.LVientoCondVientoZonaA.TabIndex = 0
        Me.LVientoCondVientoZonaA.Text = "P. Viento (>=0)"
        '
        'GBCondTenseZonaA
        '
        Me.GBCondTenseZonaA.Controls.Add(Me.TBHieloZonaA)
        Me.GBCondTenseZonaA.Controls.Add(Me.TBVientoCondTenseZonaA)
        Me.GBCondTenseZonaA.Controls.Add(Me.TBTemperaturaZonaA)
        Me.GBCondTenseZonaA.Controls.Add(Me.LHieloZonaA)
        Me.GBCondTenseZonaA.Controls.Add(Me.LVientoCondTenseZonaA)
        Me.GBCondTenseZonaA.Controls.Add(Me.LTemperaturaZonaA)
        Me.GBCondTenseZonaA.Location = New System.Drawing.Point(8, 8)
        Me.GBCondTenseZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaA.Name = "GBCondTenseZonaA"
        Me.GBCondTenseZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaA.Size = New System.Drawing.Size(202, 101)
        Me.GBCondTenseZonaA.TabIndex = 0
        Me.GBCondTenseZonaA.TabStop = False
        Me.GBCondTenseZonaA.Text = "Condiciones de Tense"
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
        'TBVientoCondTenseZonaA
        '
        Me.TBVientoCondTenseZonaA.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoCondTenseZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondTenseZonaA.Name = "TBVientoCondTenseZonaA"
        Me.TBVientoCondTenseZonaA.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondTenseZonaA.TabIndex = 3
        Me.TBVientoCondTenseZonaA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'LVientoCondTenseZonaA
        '
        Me.LVientoCondTenseZonaA.AutoSize = True
        Me.LVientoCondTenseZonaA.Location = New System.Drawing.Point(15, 46)
        Me.LVientoCondTenseZonaA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondTenseZonaA.Name = "LVientoCondTenseZonaA"
        Me.LVientoCondTenseZonaA.Size = New System.Drawing.Size(77, 13)
        Me.LVientoCondTenseZonaA.TabIndex = 2
        Me.LVientoCondTenseZonaA.Text = "P. Viento (>=0)"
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
        Me.TabZonaB.Controls.Add(Me.GBCondVientoZonaB)
        Me.TabZonaB.Controls.Add(Me.GBCondTenseZonaB)
        Me.TabZonaB.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaB.Name = "TabZonaB"
        Me.TabZonaB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaB.Size = New System.Drawing.Size(216, 176)
        Me.TabZonaB.TabIndex = 1
        Me.TabZonaB.Text = "Zona B"
        Me.TabZonaB.UseVisualStyleBackColor = True
        '
        'GBCondVientoZonaB
        '
        Me.GBCondVientoZonaB.Controls.Add(Me.TBVientoCondVientoZonaB)
        Me.GBCondVientoZonaB.Controls.Add(Me.LVientoCondVientoZonaB)
        Me.GBCondVientoZonaB.Location = New System.Drawing.Point(8, 114)
        Me.GBCondVientoZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaB.Name = "GBCondVientoZonaB"
        Me.GBCondVientoZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaB.Size = New System.Drawing.Size(202, 54)
        Me.GBCondVientoZonaB.TabIndex = 1
        Me.GBCondVientoZonaB.TabStop = False
        Me.GBCondVientoZonaB.Text = "Condiciones de Viento"
        '
        'TBVientoCondVientoZonaB
        '
        Me.TBVientoCondVientoZonaB.Location = New System.Drawing.Point(116, 23)
        Me.TBVientoCondVientoZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondVientoZonaB.Name = "TBVientoCondVientoZonaB"
        Me.TBVientoCondVientoZonaB.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondVientoZonaB.TabIndex = 1
        Me.TBVientoCondVientoZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVientoCondVientoZonaB
        '
        Me.LVientoCondVientoZonaB.AutoSize = True
        Me.LVientoCondVientoZonaB.Location = New System.Drawing.Point(15, 23)
        Me.LVientoCondVientoZonaB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondVientoZonaB.Name = "LVientoCondVientoZonaB"
        Me.LVientoCondVientoZonaB.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondVientoZonaB.TabIndex = 0
        Me.LVientoCondVientoZonaB.Text = "Viento (>=0)"
        '
        'GBCondTenseZonaB
        '
        Me.GBCondTenseZonaB.Controls.Add(Me.TBHieloZonaB)
        Me.GBCondTenseZonaB.Controls.Add(Me.TBVientoCondTenseZonaB)
        Me.GBCondTenseZonaB.Controls.Add(Me.TBTemperaturaZonaB)
        Me.GBCondTenseZonaB.Controls.Add(Me.LHieloZonaB)
        Me.GBCondTenseZonaB.Controls.Add(Me.LVientoCondTenseZonaB)
        Me.GBCondTenseZonaB.Controls.Add(Me.LTemperaturaZonaB)
        Me.GBCondTenseZonaB.Location = New System.Drawing.Point(8, 8)
        Me.GBCondTenseZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaB.Name = "GBCondTenseZonaB"
        Me.GBCondTenseZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaB.Size = New System.Drawing.Size(202, 101)
        Me.GBCondTenseZonaB.TabIndex = 0
        Me.GBCondTenseZonaB.TabStop = False
        Me.GBCondTenseZonaB.Text = "Condiciones de Tense"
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
        'TBVientoCondTenseZonaB
        '
        Me.TBVientoCondTenseZonaB.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoCondTenseZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondTenseZonaB.Name = "TBVientoCondTenseZonaB"
        Me.TBVientoCondTenseZonaB.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondTenseZonaB.TabIndex = 3
        Me.TBVientoCondTenseZonaB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'LVientoCondTenseZonaB
        '
        Me.LVientoCondTenseZonaB.AutoSize = True
        Me.LVientoCondTenseZonaB.Location = New System.Drawing.Point(15, 46)
        Me.LVientoCondTenseZonaB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondTenseZonaB.Name = "LVientoCondTenseZonaB"
        Me.LVientoCondTenseZonaB.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondTenseZonaB.TabIndex = 2
        Me.LVientoCondTenseZonaB.Text = "Viento (>=0)"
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
        Me.TabZonaC.Controls.Add(Me.GBCondVientoZonaC)
        Me.TabZonaC.Controls.Add(Me.GBCondTenseZonaC)
        Me.TabZonaC.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaC.Name = "TabZonaC"
        Me.TabZonaC.Size = New System.Drawing.Size(216, 176)
        Me.TabZonaC.TabIndex = 2
        Me.TabZonaC.Text = "Zona C"
        Me.TabZonaC.UseVisualStyleBackColor = True
        '
        'GBCondVientoZonaC
        '
        Me.GBCondVientoZonaC.Controls.Add(Me.TBVientoCondVientoZonaC)
        Me.GBCondVientoZonaC.Controls.Add(Me.LVientoCondVientoZonaC)
        Me.GBCondVientoZonaC.Location = New System.Drawing.Point(8, 114)
        Me.GBCondVientoZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaC.Name = "GBCondVientoZonaC"
        Me.GBCondVientoZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaC.Size = New System.Drawing.Size(202, 54)
        Me.GBCondVientoZonaC.TabIndex = 7
        Me.GBCondVientoZonaC.TabStop = False
        Me.GBCondVientoZonaC.Text = "Condiciones de Viento"
        '
        'TBVientoCondVientoZonaC
        '
        Me.TBVientoCondVientoZonaC.Location = New System.Drawing.Point(116, 23)
        Me.TBVientoCondVientoZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondVientoZonaC.Name = "TBVientoCondVientoZonaC"
        Me.TBVientoCondVientoZonaC.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondVientoZonaC.TabIndex = 3
        Me.TBVientoCondVientoZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVientoCondVientoZonaC
        '
        Me.LVientoCondVientoZonaC.AutoSize = True
        Me.LVientoCondVientoZonaC.Location = New System.Drawing.Point(15, 23)
        Me.LVientoCondVientoZonaC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondVientoZonaC.Name = "LVientoCondVientoZonaC"
        Me.LVientoCondVientoZonaC.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondVientoZonaC.TabIndex = 2
        Me.LVientoCondVientoZonaC.Text = "Viento (>=0)"
        '
        'GBCondTenseZonaC
        '
        Me.GBCondTenseZonaC.Controls.Add(Me.TBHieloZonaC)
        Me.GBCondTenseZonaC.Controls.Add(Me.TBVientoCondTenseZonaC)
        Me.GBCondTenseZonaC.Controls.Add(Me.TBTemperaturaZonaC)
        Me.GBCondTenseZonaC.Controls.Add(Me.LHieloZonaC)
        Me.GBCondTenseZonaC.Controls.Add(Me.LVientoCondTenseZonaC)
        Me.GBCondTenseZonaC.Controls.Add(Me.LTemperaturaZonaC)
        Me.GBCondTenseZonaC.Location = New System.Drawing.Point(8, 8)
        Me.GBCondTenseZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaC.Name = "GBCondTenseZonaC"
        Me.GBCondTenseZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaC.Size = New System.Drawing.Size(202, 101)
        Me.GBCondTenseZonaC.TabIndex = 0
        Me.GBCondTenseZonaC.TabStop = False
        Me.GBCondTenseZonaC.Text = "Condiciones de Tense"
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
        'TBVientoCondTenseZonaC
        '
        Me.TBVientoCondTenseZonaC.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoCondTenseZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondTenseZonaC.Name = "TBVientoCondTenseZonaC"
        Me.TBVientoCondTenseZonaC.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondTenseZonaC.TabIndex = 3
        Me.TBVientoCondTenseZonaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'LVientoCondTenseZonaC
        '
        Me.LVientoCondTenseZonaC.AutoSize = True
        Me.LVientoCondTenseZonaC.Location = New System.Drawing.Point(15, 46)
        Me.LVientoCondTenseZonaC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondTenseZonaC.Name = "LVientoCondTenseZonaC"
        Me.LVientoCondTenseZonaC.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondTenseZonaC.TabIndex = 2
        Me.LVientoCondTenseZonaC.Text = "Viento (>=0)"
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
        Me.TabZonaU.Controls.Add(Me.GBCondVientoZonaU)
        Me.TabZonaU.Controls.Add(Me.GBCondTenseZonaU)
        Me.TabZonaU.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaU.Name = "TabZonaU"
        Me.TabZonaU.Size = New System.Drawing.Size(216, 176)
        Me.TabZonaU.TabIndex = 3
        Me.TabZonaU.Text = "Zona Usuario"
        Me.TabZonaU.UseVisualStyleBackColor = True
        '
        'GBCondVientoZonaU
        '
        Me.GBCondVientoZonaU.Controls.Add(Me.TBVientoCondVientoZonaU)
        Me.GBCondVientoZonaU.Controls.Add(Me.LVientoCondVientoZonaU)
        Me.GBCondVientoZonaU.Location = New System.Drawing.Point(8, 114)
        Me.GBCondVientoZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaU.Name = "GBCondVientoZonaU"
        Me.GBCondVientoZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondVientoZonaU.Size = New System.Drawing.Size(202, 54)
        Me.GBCondVientoZonaU.TabIndex = 1
        Me.GBCondVientoZonaU.TabStop = False
        Me.GBCondVientoZonaU.Text = "Condiciones de Viento"
        '
        'TBVientoCondVientoZonaU
        '
        Me.TBVientoCondVientoZonaU.Location = New System.Drawing.Point(116, 23)
        Me.TBVientoCondVientoZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondVientoZonaU.Name = "TBVientoCondVientoZonaU"
        Me.TBVientoCondVientoZonaU.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondVientoZonaU.TabIndex = 1
        Me.TBVientoCondVientoZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVientoCondVientoZonaU
        '
        Me.LVientoCondVientoZonaU.AutoSize = True
        Me.LVientoCondVientoZonaU.Location = New System.Drawing.Point(15, 23)
        Me.LVientoCondVientoZonaU.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondVientoZonaU.Name = "LVientoCondVientoZonaU"
        Me.LVientoCondVientoZonaU.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondVientoZonaU.TabIndex = 0
        Me.LVientoCondVientoZonaU.Text = "Viento (>=0)"
        '
        'GBCondTenseZonaU
        '
        Me.GBCondTenseZonaU.Controls.Add(Me.TBHieloZonaU)
        Me.GBCondTenseZonaU.Controls.Add(Me.TBVientoCondTenseZonaU)
        Me.GBCondTenseZonaU.Controls.Add(Me.TBTemperaturaZonaU)
        Me.GBCondTenseZonaU.Controls.Add(Me.LHieloZonaU)
        Me.GBCondTenseZonaU.Controls.Add(Me.LVientoCondTenseZonaU)
        Me.GBCondTenseZonaU.Controls.Add(Me.LTemperaturaZonaU)
        Me.GBCondTenseZonaU.Location = New System.Drawing.Point(8, 8)
        Me.GBCondTenseZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaU.Name = "GBCondTenseZonaU"
        Me.GBCondTenseZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBCondTenseZonaU.Size = New System.Drawing.Size(202, 101)
        Me.GBCondTenseZonaU.TabIndex = 0
        Me.GBCondTenseZonaU.TabStop = False
        Me.GBCondTenseZonaU.Text = "Condiciones de Tense"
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
        'TBVientoCondTenseZonaU
        '
        Me.TBVientoCondTenseZonaU.Location = New System.Drawing.Point(116, 41)
        Me.TBVientoCondTenseZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBVientoCondTenseZonaU.Name = "TBVientoCondTenseZonaU"
        Me.TBVientoCondTenseZonaU.Size = New System.Drawing.Size(76, 20)
        Me.TBVientoCondTenseZonaU.TabIndex = 3
        Me.TBVientoCondTenseZonaU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'LVientoCondTenseZonaU
        '
        Me.LVientoCondTenseZonaU.AutoSize = True
        Me.LVientoCondTenseZonaU.Location = New System.Drawing.Point(15, 46)
        Me.LVientoCondTenseZonaU.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LVientoCondTenseZonaU.Name = "LVientoCondTenseZonaU"
        Me.LVientoCondTenseZonaU.Size = New System.Drawing.Size(64, 13)
        Me.LVientoCondTenseZonaU.TabIndex = 2
        Me.LVientoCondTenseZonaU.Text = "Viento (>=0)"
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
        'FCondicionesAngDesvioCadena
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(244, 284)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesAngDesvioCadena"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condiciones ángulo desvio cadena"
        Me.TopMost = True
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TabZonas.ResumeLayout(False)
        Me.TabZonaA.ResumeLayout(False)
        Me.GBCondVientoZonaA.ResumeLayout(False)
        Me.GBCondVientoZonaA.PerformLayout()
        Me.GBCondTenseZonaA.ResumeLayout(False)
        Me.GBCondTenseZonaA.PerformLayout()
        Me.TabZonaB.ResumeLayout(False)
        Me.GBCondVientoZonaB.ResumeLayout(False)
        Me.GBCondVientoZonaB.PerformLayout()
        Me.GBCondTenseZonaB.ResumeLayout(False)
        Me.GBCondTenseZonaB.PerformLayout()
        Me.TabZonaC.ResumeLayout(False)
        Me.GBCondVientoZonaC.ResumeLayout(False)
        Me.GBCondVientoZonaC.PerformLayout()
        Me.GBCondTenseZonaC.ResumeLayout(False)
        Me.GBCondTenseZonaC.PerformLayout()
        Me.TabZonaU.ResumeLayout(False)
        Me.GBCondVientoZonaU.ResumeLayout(False)
        Me.GBCondVientoZonaU.PerformLayout()
        Me.GBCondTenseZonaU.ResumeLayout(False)
        Me.GBCondTenseZonaU.PerformLayout()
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
    Friend WithEvents GBCondVientoZonaA As System.Windows.Forms.GroupBox
    Friend WithEvents LVientoCondVientoZonaA As System.Windows.Forms.Label
    Friend WithEvents GBCondTenseZonaA As System.Windows.Forms.GroupBox
    Friend WithEvents LHieloZonaA As System.Windows.Forms.Label
    Friend WithEvents LVientoCondTenseZonaA As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaA As System.Windows.Forms.Label
    Friend WithEvents TabZonaC As System.Windows.Forms.TabPage
    Friend WithEvents TBVientoCondVientoZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBHieloZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoCondTenseZonaA As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaA As System.Windows.Forms.TextBox
    Friend WithEvents GBCondVientoZonaB As System.Windows.Forms.GroupBox
    Friend WithEvents TBVientoCondVientoZonaB As System.Windows.Forms.TextBox
    Friend WithEvents LVientoCondVientoZonaB As System.Windows.Forms.Label
    Friend WithEvents GBCondTenseZonaB As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaB As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoCondTenseZonaB As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaB As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaB As System.Windows.Forms.Label
    Friend WithEvents LVientoCondTenseZonaB As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaB As System.Windows.Forms.Label
    Friend WithEvents GBCondVientoZonaC As System.Windows.Forms.GroupBox
    Friend WithEvents TBVientoCondVientoZonaC As System.Windows.Forms.TextBox
    Friend WithEvents LVientoCondVientoZonaC As System.Windows.Forms.Label
    Friend WithEvents GBCondTenseZonaC As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaC As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoCondTenseZonaC As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaC As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaC As System.Windows.Forms.Label
    Friend WithEvents LVientoCondTenseZonaC As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaC As System.Windows.Forms.Label
    Friend WithEvents GBCondVientoZonaU As System.Windows.Forms.GroupBox
    Friend WithEvents TBVientoCondVientoZonaU As System.Windows.Forms.TextBox
    Friend WithEvents LVientoCondVientoZonaU As System.Windows.Forms.Label
    Friend WithEvents GBCondTenseZonaU As System.Windows.Forms.GroupBox
    Friend WithEvents TBHieloZonaU As System.Windows.Forms.TextBox
    Friend WithEvents TBVientoCondTenseZonaU As System.Windows.Forms.TextBox
    Friend WithEvents TBTemperaturaZonaU As System.Windows.Forms.TextBox
    Friend WithEvents LHieloZonaU As System.Windows.Forms.Label
    Friend WithEvents LVientoCondTenseZonaU As System.Windows.Forms.Label
    Friend WithEvents LTemperaturaZonaU As System.Windows.Forms.Label
    Friend WithEvents TBAnguloMaxDesvioCadena As System.Windows.Forms.TextBox
    Friend WithEvents LAnguloMaxDesvioCadena As System.Windows.Forms.Label
End Class
