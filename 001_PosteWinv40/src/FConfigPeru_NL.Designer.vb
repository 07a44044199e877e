<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfigPeru_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConfigPeru_NL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.TCControlZonas = New System.Windows.Forms.TabControl()
        Me.Zona = New System.Windows.Forms.TabPage()
        Me.GBCondDistVertical = New System.Windows.Forms.GroupBox()
        Me.GBCondDistVert2 = New System.Windows.Forms.GroupBox()
        Me.LvsCond2 = New System.Windows.Forms.Label()
        Me.GBCondInf2 = New System.Windows.Forms.GroupBox()
        Me.LCondClimaCondInf2 = New System.Windows.Forms.Label()
        Me.LCondCableCondInf2 = New System.Windows.Forms.Label()
        Me.CBCondCableCondInf2 = New System.Windows.Forms.ComboBox()
        Me.CBCondClimaCondInf2 = New System.Windows.Forms.ComboBox()
        Me.GBCondSup2 = New System.Windows.Forms.GroupBox()
        Me.LCondClimaCondSup2 = New System.Windows.Forms.Label()
        Me.LCondCableCondSup2 = New System.Windows.Forms.Label()
        Me.CBCondCableCondSup2 = New System.Windows.Forms.ComboBox()
        Me.CBCondClimaCondSup2 = New System.Windows.Forms.ComboBox()
        Me.GBCondDistVert1 = New System.Windows.Forms.GroupBox()
        Me.LvsCond1 = New System.Windows.Forms.Label()
        Me.GBCondInf1 = New System.Windows.Forms.GroupBox()
        Me.LCondClimaCondInf1 = New System.Windows.Forms.Label()
        Me.LCondCableCondInf1 = New System.Windows.Forms.Label()
        Me.CBCondCableCondInf1 = New System.Windows.Forms.ComboBox()
        Me.CBCondClimaCondInf1 = New System.Windows.Forms.ComboBox()
        Me.GBCondSup1 = New System.Windows.Forms.GroupBox()
        Me.LCondClimaCondSup1 = New System.Windows.Forms.Label()
        Me.LCondCableCondSup1 = New System.Windows.Forms.Label()
        Me.CBCondCableCondSup1 = New System.Windows.Forms.ComboBox()
        Me.CBCondClimaCondSup1 = New System.Windows.Forms.ComboBox()
        Me.GBGradoConsBoC = New System.Windows.Forms.GroupBox()
        Me.LCalculoFlechas = New System.Windows.Forms.Label()
        Me.CBCondCableGradoConstBoC = New System.Windows.Forms.ComboBox()
        Me.LCondCableGradoConstBoC = New System.Windows.Forms.Label()
        Me.CBCondClimaGradoConstBoC = New System.Windows.Forms.ComboBox()
        Me.LCondClimaGradotConsBoC = New System.Windows.Forms.Label()
        Me.CBGradoConstBoC = New System.Windows.Forms.CheckBox()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.TCControlZonas.SuspendLayout()
        Me.Zona.SuspendLayout()
        Me.GBCondDistVertical.SuspendLayout()
        Me.GBCondDistVert2.SuspendLayout()
        Me.GBCondInf2.SuspendLayout()
        Me.GBCondSup2.SuspendLayout()
        Me.GBCondDistVert1.SuspendLayout()
        Me.GBCondInf1.SuspendLayout()
        Me.GBCondSup1.SuspendLayout()
        Me.GBGradoConsBoC.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'TCControlZonas
        '
        Me.TCControlZonas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCControlZonas.Controls.Add(Me.Zona)
        Me.TCControlZonas.Location = New System.Drawing.Point(12, 12)
        Me.TCControlZonas.Name = "TCControlZonas"
        Me.TCControlZonas.SelectedIndex = 0
        Me.TCControlZonas.Size = New System.Drawing.Size(849, 454)
        Me.TCControlZonas.TabIndex = 0
        '
        'Zona
        '
        Me.Zona.Controls.Add(Me.GBCondDistVertical)
        Me.Zona.Controls.Add(Me.GBGradoConsBoC)
        Me.Zona.Location = New System.Drawing.Point(4, 25)
        Me.Zona.Name = "Zona"
        Me.Zona.Padding = New System.Windows.Forms.Padding(3)
        Me.Zona.Size = New System.Drawing.Size(841, 425)
        Me.Zona.TabIndex = 0
        Me.Zona.Text = "Zona"
        Me.Zona.UseVisualStyleBackColor = True
        '
        'GBCondDistVertical
        '
        Me.GBCondDistVertical.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBCondDistVertical.Controls.Add(Me.GBCondDistVert2)
        Me.GBCondDistVertical.Controls.Add(Me.GBCondDistVert1)
        Me.GBCondDistVertical.Location = New System.Drawing.Point(259, 19)
        Me.GBCondDistVertical.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondDistVertical.Name = "GBCondDistVertical"
        Me.GBCondDistVertical.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBCondDistVertical.Size = New System.Drawing.Size(568, 391)
        Me.GBCondDistVertical.TabIndex = 15
        Me.GBCondDistVertical.TabStop = False
        Me.GBCondDistVertical.Tag = "1"
        Me.GBCondDistVertical.Text = "Condiciones de evaluación de distancia vertical"
        '
        'GBCondDistVert2
        '
        Me.GBCondDistVert2.Controls.Add(Me.LvsCond2)
        Me.GBCondDistVert2.Controls.Add(Me.GBCondInf2)
        Me.GBCondDistVert2.Controls.Add(Me.GBCondSup2)
        Me.GBCondDistVert2.Location = New System.Drawing.Point(13, 205)
        Me.GBCondDistVert2.Name = "GBCondDistVert2"
        Me.GBCondDistVert2.Size = New System.Drawing.Size(538, 172)
        Me.GBCondDistVert2.TabIndex = 1
        Me.GBCondDistVert2.TabStop = False
        Me.GBCondDistVert2.Text = " Condición 2"
        '
        'LvsCond2
        '
        Me.LvsCond2.AutoSize = True
        Me.LvsCond2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LvsCond2.Location = New System.Drawing.Point(252, 98)
        Me.LvsCond2.Name = "LvsCond2"
        Me.LvsCond2.Size = New System.Drawing.Size(32, 17)
        Me.LvsCond2.TabIndex = 9
        Me.LvsCond2.Text = "<->"
        '
        'GBCondInf2
        '
        Me.GBCondInf2.Controls.Add(Me.LCondClimaCondInf2)
        Me.GBCondInf2.Controls.Add(Me.LCondCableCondInf2)
        Me.GBCondInf2.Controls.Add(Me.CBCondCableCondInf2)
        Me.GBCondInf2.Controls.Add(Me.CBCondClimaCondInf2)
        Me.GBCondInf2.Location = New System.Drawing.Point(290, 21)
        Me.GBCondInf2.Name = "GBCondInf2"
        Me.GBCondInf2.Size = New System.Drawing.Size(233, 135)
        Me.GBCondInf2.TabIndex = 1
        Me.GBCondInf2.TabStop = False
        Me.GBCondInf2.Text = " Condición inferior"
        '
        'LCondClimaCondInf2
        '
        Me.LCondClimaCondInf2.AutoSize = True
        Me.LCondClimaCondInf2.Location = New System.Drawing.Point(11, 26)
        Me.LCondClimaCondInf2.Name = "LCondClimaCondInf2"
        Me.LCondClimaCondInf2.Size = New System.Drawing.Size(126, 17)
        Me.LCondClimaCondInf2.TabIndex = 0
        Me.LCondClimaCondInf2.Tag = "0"
        Me.LCondClimaCondInf2.Text = "Condición de clima"
        '
        'LCondCableCondInf2
        '
        Me.LCondCableCondInf2.AutoSize = True
        Me.LCondCableCondInf2.Location = New System.Drawing.Point(11, 77)
        Me.LCondCableCondInf2.Name = "LCondCableCondInf2"
        Me.LCondCableCondInf2.Size = New System.Drawing.Size(131, 17)
        Me.LCondCableCondInf2.TabIndex = 5
        Me.LCondCableCondInf2.Tag = "0"
        Me.LCondCableCondInf2.Text = "Condición del cable"
        '
        'CBCondCableCondInf2
        '
        Me.CBCondCableCondInf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableCondInf2.FormattingEnabled = True
        Me.CBCondCableCondInf2.Location = New System.Drawing.Point(14, 97)
        Me.CBCondCableCondInf2.Name = "CBCondCableCondInf2"
        Me.CBCondCableCondInf2.Size = New System.Drawing.Size(208, 24)
        Me.CBCondCableCondInf2.TabIndex = 1
        '
        'CBCondClimaCondInf2
        '
        Me.CBCondClimaCondInf2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaCondInf2.FormattingEnabled = True
        Me.CBCondClimaCondInf2.Location = New System.Drawing.Point(14, 46)
        Me.CBCondClimaCondInf2.Name = "CBCondClimaCondInf2"
        Me.CBCondClimaCondInf2.Size = New System.Drawing.Size(208, 24)
        Me.CBCondClimaCondInf2.TabIndex = 0
        '
        'GBCondSup2
        '
        Me.GBCondSup2.Controls.Add(Me.LCondClimaCondSup2)
        Me.GBCondSup2.Controls.Add(Me.LCondCableCondSup2)
        Me.GBCondSup2.Controls.Add(Me.CBCondCableCondSup2)
        Me.GBCondSup2.Controls.Add(Me.CBCondClimaCondSup2)
        Me.GBCondSup2.Location = New System.Drawing.Point(15, 21)
        Me.GBCondSup2.Name = "GBCondSup2"
        Me.GBCondSup2.Size = New System.Drawing.Size(231, 135)
        Me.GBCondSup2.TabIndex = 0
        Me.GBCondSup2.TabStop = False
        Me.GBCondSup2.Text = " Condición superior"
        '
        'LCondClimaCondSup2
        '
        Me.LCondClimaCondSup2.AutoSize = True
        Me.LCondClimaCondSup2.Location = New System.Drawing.Point(11, 26)
        Me.LCondClimaCondSup2.Name = "LCondClimaCondSup2"
        Me.LCondClimaCondSup2.Size = New System.Drawing.Size(126, 17)
        Me.LCondClimaCondSup2.TabIndex = 0
        Me.LCondClimaCondSup2.Tag = "0"
        Me.LCondClimaCondSup2.Text = "Condición de clima"
        '
        'LCondCableCondSup2
        '
        Me.LCondCableCondSup2.AutoSize = True
        Me.LCondCableCondSup2.Location = New System.Drawing.Point(11, 77)
        Me.LCondCableCondSup2.Name = "LCondCableCondSup2"
        Me.LCondCableCondSup2.Size = New System.Drawing.Size(131, 17)
        Me.LCondCableCondSup2.TabIndex = 5
        Me.LCondCableCondSup2.Tag = "0"
        Me.LCondCableCondSup2.Text = "Condición del cable"
        '
        'CBCondCableCondSup2
        '
        Me.CBCondCableCondSup2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableCondSup2.FormattingEnabled = True
        Me.CBCondCableCondSup2.Location = New System.Drawing.Point(14, 97)
        Me.CBCondCableCondSup2.Name = "CBCondCableCondSup2"
        Me.CBCondCableCondSup2.Size = New System.Drawing.Size(206, 24)
        Me.CBCondCableCondSup2.TabIndex = 1
        '
        'CBCondClimaCondSup2
        '
        Me.CBCondClimaCondSup2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaCondSup2.FormattingEnabled = True
        Me.CBCondClimaCondSup2.Location = New System.Drawing.Point(14, 46)
        Me.CBCondClimaCondSup2.Name = "CBCondClimaCondSup2"
        Me.CBCondClimaCondSup2.Size = New System.Drawing.Size(206, 24)
        Me.CBCondClimaCondSup2.TabIndex = 0
        '
        'GBCondDistVert1
        '
        Me.GBCondDistVert1.Controls.Add(Me.LvsCond1)
        Me.GBCondDistVert1.Controls.Add(Me.GBCondInf1)
        Me.GBCondDistVert1.Controls.Add(Me.GBCondSup1)
        Me.GBCondDistVert1.Location = New System.Drawing.Point(13, 27)
        Me.GBCondDistVert1.Name = "GBCondDistVert1"
        Me.GBCondDistVert1.Size = New System.Drawing.Size(538, 171)
        Me.GBCondDistVert1.TabIndex = 0
        Me.GBCondDistVert1.TabStop = False
        Me.GBCondDistVert1.Text = " Condición 1"
        '
        'LvsCond1
        '
        Me.LvsCond1.AutoSize = True
        Me.LvsCond1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LvsCond1.Location = New System.Drawing.Point(252, 100)
        Me.LvsCond1.Name = "LvsCond1"
        Me.LvsCond1.Size = New System.Drawing.Size(32, 17)
        Me.LvsCond1.TabIndex = 9
        Me.LvsCond1.Text = "<->"
        '
        'GBCondInf1
        '
        Me.GBCondInf1.Controls.Add(Me.LCondClimaCondInf1)
        Me.GBCondInf1.Controls.Add(Me.LCondCableCondInf1)
        Me.GBCondInf1.Controls.Add(Me.CBCondCableCondInf1)
        Me.GBCondInf1.Controls.Add(Me.CBCondClimaCondInf1)
        Me.GBCondInf1.Location = New System.Drawing.Point(290, 21)
        Me.GBCondInf1.Name = "GBCondInf1"
        Me.GBCondInf1.Size = New System.Drawing.Size(233, 135)
        Me.GBCondInf1.TabIndex = 1
        Me.GBCondInf1.TabStop = False
        Me.GBCondInf1.Text = " Condición inferior"
        '
        'LCondClimaCondInf1
        '
        Me.LCondClimaCondInf1.AutoSize = True
        Me.LCondClimaCondInf1.Location = New System.Drawing.Point(11, 26)
        Me.LCondClimaCondInf1.Name = "LCondClimaCondInf1"
        Me.LCondClimaCondInf1.Size = New System.Drawing.Size(126, 17)
        Me.LCondClimaCondInf1.TabIndex = 0
        Me.LCondClimaCondInf1.Tag = "0"
        Me.LCondClimaCondInf1.Text = "Condición de clima"
        '
        'LCondCableCondInf1
        '
        Me.LCondCableCondInf1.AutoSize = True
        Me.LCondCableCondInf1.Location = New System.Drawing.Point(11, 77)
        Me.LCondCableCondInf1.Name = "LCondCableCondInf1"
        Me.LCondCableCondInf1.Size = New System.Drawing.Size(131, 17)
        Me.LCondCableCondInf1.TabIndex = 5
        Me.LCondCableCondInf1.Tag = "0"
        Me.LCondCableCondInf1.Text = "Condición del cable"
        '
        'CBCondCableCondInf1
        '
        Me.CBCondCableCondInf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableCondInf1.FormattingEnabled = True
        Me.CBCondCableCondInf1.Location = New System.Drawing.Point(14, 97)
        Me.CBCondCableCondInf1.Name = "CBCondCableCondInf1"
        Me.CBCondCableCondInf1.Size = New System.Drawing.Size(208, 24)
        Me.CBCondCableCondInf1.TabIndex = 1
        '
        'CBCondClimaCondInf1
        '
        Me.CBCondClimaCondInf1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaCondInf1.FormattingEnabled = True
        Me.CBCondClimaCondInf1.Location = New System.Drawing.Point(14, 46)
        Me.CBCondClimaCondInf1.Name = "CBCondClimaCondInf1"
        Me.CBCondClimaCondInf1.Size = New System.Drawing.Size(208, 24)
        Me.CBCondClimaCondInf1.TabIndex = 0
        '
        'GBCondSup1
        '
        Me.GBCondSup1.Controls.Add(Me.LCondClimaCondSup1)
        Me.GBCondSup1.Controls.Add(Me.LCondCableCondSup1)
        Me.GBCondSup1.Controls.Add(Me.CBCondCableCondSup1)
        Me.GBCondSup1.Controls.Add(Me.CBCondClimaCondSup1)
        Me.GBCondSup1.Location = New System.Drawing.Point(15, 21)
        Me.GBCondSup1.Name = "GBCondSup1"
        Me.GBCondSup1.Size = New System.Drawing.Size(231, 135)
        Me.GBCondSup1.TabIndex = 0
        Me.GBCondSup1.TabStop = False
        Me.GBCondSup1.Text = " Condición superior"
        '
        'LCondClimaCondSup1
        '
        Me.LCondClimaCondSup1.AutoSize = True
        Me.LCondClimaCondSup1.Location = New System.Drawing.Point(11, 26)
        Me.LCondClimaCondSup1.Name = "LCondClimaCondSup1"
        Me.LCondClimaCondSup1.Size = New System.Drawing.Size(126, 17)
        Me.LCondClimaCondSup1.TabIndex = 0
        Me.LCondClimaCondSup1.Tag = "0"
        Me.LCondClimaCondSup1.Text = "Condición de clima"
        '
        'LCondCableCondSup1
        '
        Me.LCondCableCondSup1.AutoSize = True
        Me.LCondCableCondSup1.Location = New System.Drawing.Point(11, 77)
        Me.LCondCableCondSup1.Name = "LCondCableCondSup1"
        Me.LCondCableCondSup1.Size = New System.Drawing.Size(131, 17)
        Me.LCondCableCondSup1.TabIndex = 5
        Me.LCondCableCondSup1.Tag = "0"
        Me.LCondCableCondSup1.Text = "Condición del cable"
        '
        'CBCondCableCondSup1
        '
        Me.CBCondCableCondSup1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableCondSup1.FormattingEnabled = True
        Me.CBCondCableCondSup1.Location = New System.Drawing.Point(14, 97)
        Me.CBCondCableCondSup1.Name = "CBCondCableCondSup1"
        Me.CBCondCableCondSup1.Size = New System.Drawing.Size(206, 24)
        Me.CBCondCableCondSup1.TabIndex = 1
        '
        'CBCondClimaCondSup1
        '
        Me.CBCondClimaCondSup1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaCondSup1.FormattingEnabled = True
        Me.CBCondClimaCondSup1.Location = New System.Drawing.Point(14, 46)
        Me.CBCondClimaCondSup1.Name = "CBCondClimaCondSup1"
        Me.CBCondClimaCondSup1.Size = New System.Drawing.Size(206, 24)
        Me.CBCondClimaCondSup1.TabIndex = 0
        '
        'GBGradoConsBoC
        '
        Me.GBGradoConsBoC.Controls.Add(Me.LCalculoFlechas)
        Me.GBGradoConsBoC.Controls.Add(Me.CBCondCableGradoConstBoC)
        Me.GBGradoConsBoC.Controls.Add(Me.LCondCableGradoConstBoC)
        Me.GBGradoConsBoC.Controls.Add(Me.CBCondClimaGradoConstBoC)
        Me.GBGradoConsBoC.Controls.Add(Me.LCondClimaGradotConsBoC)
        Me.GBGradoConsBoC.Controls.Add(Me.CBGradoConstBoC)
        Me.GBGradoConsBoC.Location = New System.Drawing.Point(15, 19)
        Me.GBGradoConsBoC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBGradoConsBoC.Name = "GBGradoConsBoC"
        Me.GBGradoConsBoC.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GBGradoConsBoC.Size = New System.Drawing.Size(238, 391)
        Me.GBGradoConsBoC.TabIndex = 14
        Me.GBGradoConsBoC.TabStop = False
        Me.GBGradoConsBoC.Tag = "0"
        Me.GBGradoConsBoC.Text = "       Grado de construccion B o C"
        '
        'LCalculoFlechas
        '
        Me.LCalculoFlechas.AutoSize = True
        Me.LCalculoFlechas.Location = New System.Drawing.Point(47, 32)
        Me.LCalculoFlechas.Name = "LCalculoFlechas"
        Me.LCalculoFlechas.Size = New System.Drawing.Size(140, 17)
        Me.LCalculoFlechas.TabIndex = 7
        Me.LCalculoFlechas.Text = "(Cálculos de flechas)"
        '
        'CBCondCableGradoConstBoC
        '
        Me.CBCondCableGradoConstBoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondCableGradoConstBoC.FormattingEnabled = True
        Me.CBCondCableGradoConstBoC.Location = New System.Drawing.Point(14, 145)
        Me.CBCondCableGradoConstBoC.Name = "CBCondCableGradoConstBoC"
        Me.CBCondCableGradoConstBoC.Size = New System.Drawing.Size(208, 24)
        Me.CBCondCableGradoConstBoC.TabIndex = 2
        '
        'LCondCableGradoConstBoC
        '
        Me.LCondCableGradoConstBoC.AutoSize = True
        Me.LCondCableGradoConstBoC.Location = New System.Drawing.Point(51, 125)
        Me.LCondCableGradoConstBoC.Name = "LCondCableGradoConstBoC"
        Me.LCondCableGradoConstBoC.Size = New System.Drawing.Size(131, 17)
        Me.LCondCableGradoConstBoC.TabIndex = 5
        Me.LCondCableGradoConstBoC.Tag = "0"
        Me.LCondCableGradoConstBoC.Text = "Condición del cable"
        '
        'CBCondClimaGradoConstBoC
        '
        Me.CBCondClimaGradoConstBoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCondClimaGradoConstBoC.FormattingEnabled = True
        Me.CBCondClimaGradoConstBoC.Location = New System.Drawing.Point(14, 94)
        Me.CBCondClimaGradoConstBoC.Name = "CBCondClimaGradoConstBoC"
        Me.CBCondClimaGradoConstBoC.Size = New System.Drawing.Size(208, 24)
        Me.CBCondClimaGradoConstBoC.TabIndex = 1
        '
        'LCondClimaGradotConsBoC
        '
        Me.LCondClimaGradotConsBoC.AutoSize = True
        Me.LCondClimaGradotConsBoC.Location = New System.Drawing.Point(51, 74)
        Me.LCondClimaGradotConsBoC.Name = "LCondClimaGradotConsBoC"
        Me.LCondClimaGradotConsBoC.Size = New System.Drawing.Size(126, 17)
        Me.LCondClimaGradotConsBoC.TabIndex = 0
        Me.LCondClimaGradotConsBoC.Tag = "0"
        Me.LCondClimaGradotConsBoC.Text = "Condición de clima"
        '
        'CBGradoConstBoC
        '
        Me.CBGradoConstBoC.AutoSize = True
        Me.CBGradoConstBoC.Location = New System.Drawing.Point(13, 0)
        Me.CBGradoConstBoC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CBGradoConstBoC.Name = "CBGradoConstBoC"
        Me.CBGradoConstBoC.Size = New System.Drawing.Size(18, 17)
        Me.CBGradoConstBoC.TabIndex = 0
        Me.CBGradoConstBoC.Tag = "0"
        Me.CBGradoConstBoC.UseVisualStyleBackColor = True
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 477)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(873, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(757, 12)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'FConfigPeru_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 528)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.TCControlZonas)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfigPeru_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración Perú"
        Me.TCControlZonas.ResumeLayout(False)
        Me.Zona.ResumeLayout(False)
        Me.GBCondDistVertical.ResumeLayout(False)
        Me.GBCondDistVert2.ResumeLayout(False)
        Me.GBCondDistVert2.PerformLayout()
        Me.GBCondInf2.ResumeLayout(False)
        Me.GBCondInf2.PerformLayout()
        Me.GBCondSup2.ResumeLayout(False)
        Me.GBCondSup2.PerformLayout()
        Me.GBCondDistVert1.ResumeLayout(False)
        Me.GBCondDistVert1.PerformLayout()
        Me.GBCondInf1.ResumeLayout(False)
        Me.GBCondInf1.PerformLayout()
        Me.GBCondSup1.ResumeLayout(False)
        Me.GBCondSup1.PerformLayout()
        Me.GBGradoConsBoC.ResumeLayout(False)
        Me.GBGradoConsBoC.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents TCControlZonas As System.Windows.Forms.TabControl
    Friend WithEvents Zona As System.Windows.Forms.TabPage
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents GBGradoConsBoC As System.Windows.Forms.GroupBox
    Friend WithEvents CBCondCableGradoConstBoC As System.Windows.Forms.ComboBox
    Friend WithEvents LCondCableGradoConstBoC As System.Windows.Forms.Label
    Friend WithEvents CBCondClimaGradoConstBoC As System.Windows.Forms.ComboBox
    Friend WithEvents LCondClimaGradotConsBoC As System.Windows.Forms.Label
    Friend WithEvents CBGradoConstBoC As System.Windows.Forms.CheckBox
    Friend WithEvents GBCondDistVertical As System.Windows.Forms.GroupBox
    Friend WithEvents CBCondCableCondSup1 As System.Windows.Forms.ComboBox
    Friend WithEvents LCondCableCondSup1 As System.Windows.Forms.Label
    Friend WithEvents CBCondClimaCondSup1 As System.Windows.Forms.ComboBox
    Friend WithEvents LCondClimaCondSup1 As System.Windows.Forms.Label
    Friend WithEvents LCalculoFlechas As System.Windows.Forms.Label
    Friend WithEvents GBCondDistVert2 As System.Windows.Forms.GroupBox
    Friend WithEvents LvsCond2 As System.Windows.Forms.Label
    Friend WithEvents GBCondInf2 As System.Windows.Forms.GroupBox
    Friend WithEvents LCondClimaCondInf2 As System.Windows.Forms.Label
    Friend WithEvents LCondCableCondInf2 As System.Windows.Forms.Label
    Friend WithEvents CBCondCableCondInf2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCondClimaCondInf2 As System.Windows.Forms.ComboBox
    Friend WithEvents GBCondSup2 As System.Windows.Forms.GroupBox
    Friend WithEvents LCondClimaCondSup2 As System.Windows.Forms.Label
    Friend WithEvents LCondCableCondSup2 As System.Windows.Forms.Label
    Friend WithEvents CBCondCableCondSup2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCondClimaCondSup2 As System.Windows.Forms.ComboBox
    Friend WithEvents GBCondDistVert1 As System.Windows.Forms.GroupBox
    Friend WithEvents LvsCond1 As System.Windows.Forms.Label
    Friend WithEvents GBCondInf1 As System.Windows.Forms.GroupBox
    Friend WithEvents LCondClimaCondInf1 As System.Windows.Forms.Label
    Friend WithEvents LCondCableCondInf1 As System.Windows.Forms.Label
    Friend WithEvents CBCondCableCondInf1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBCondClimaCondInf1 As System.Windows.Forms.ComboBox
    Friend WithEvents GBCondSup1 As System.Windows.Forms.GroupBox

End Class
