<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditarConductor_NL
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditarConductor_NL))
    Me.PanelBotones = New System.Windows.Forms.Panel()
    Me.BGrafica = New System.Windows.Forms.Button()
    Me.BCancelar = New System.Windows.Forms.Button()
    Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
    Me.BContinuar = New System.Windows.Forms.Button()
    Me.BAceptar = New System.Windows.Forms.Button()
    Me.PanelContenido = New System.Windows.Forms.Panel()
    Me.LTemperaturaReferencia = New System.Windows.Forms.Label()
    Me.TBTemperaturaReferencia = New System.Windows.Forms.TextBox()
    Me.TBTipo = New System.Windows.Forms.TextBox()
    Me.LTipo = New System.Windows.Forms.Label()
    Me.GBHilosInteriores = New System.Windows.Forms.GroupBox()
    Me.CBHilosIntExt_Diferentes = New System.Windows.Forms.CheckBox()
    Me.GBHilosInt_Fluencia = New System.Windows.Forms.GroupBox()
    Me.TBHilosInt_Fluencia_d4 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_Fluencia_d1 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_Fluencia_d3 = New System.Windows.Forms.TextBox()
    Me.LHilosInt_Fluencia_d0 = New System.Windows.Forms.Label()
    Me.TBHilosInt_Fluencia_d2 = New System.Windows.Forms.TextBox()
    Me.LHilosInt_Fluencia_d1 = New System.Windows.Forms.Label()
    Me.LHilosInt_Fluencia_d02 = New System.Windows.Forms.Label()
    Me.TBHilosInt_Fluencia_d0 = New System.Windows.Forms.TextBox()
    Me.LHilosInt_Fluencia_d3 = New System.Windows.Forms.Label()
    Me.LHilosInt_Fluencia_d4 = New System.Windows.Forms.Label()
    Me.GBHilosInt_EsfuerzosDef = New System.Windows.Forms.GroupBox()
    Me.TBHilosInt_EsfDef_b4 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_EsfDef_b3 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_EsfDef_b2 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_EsfDef_b1 = New System.Windows.Forms.TextBox()
    Me.TBHilosInt_EsfDef_b0 = New System.Windows.Forms.TextBox()
    Me.LHilosInt_EsfDef_b4 = New System.Windows.Forms.Label()
    Me.LHilosInt_EsfDef_b3 = New System.Windows.Forms.Label()
    Me.LHilosInt_EsfDef_b2 = New System.Windows.Forms.Label()
    Me.LHilosInt_EsfDef_b1 = New System.Windows.Forms.Label()
    Me.LHilosInt_EsfDef_b0 = New System.Windows.Forms.Label()
    Me.TBHiloInt_CoefDilTerm = New System.Windows.Forms.TextBox()
    Me.TBHiloInt_ModElast = New System.Windows.Forms.TextBox()
    Me.LHiloInt_CoefDilTerm = New System.Windows.Forms.Label()
    Me.LHiloInt_ModElast = New System.Windows.Forms.Label()
    Me.GBHilosExteriores = New System.Windows.Forms.GroupBox()
    Me.GBHilosExt_Fluencia = New System.Windows.Forms.GroupBox()
    Me.TBHilosExt_Fluencia_c4 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_Fluencia_c1 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_Fluencia_c3 = New System.Windows.Forms.TextBox()
    Me.LHilosExt_Fluencia_c0 = New System.Windows.Forms.Label()
    Me.TBHilosExt_Fluencia_c2 = New System.Windows.Forms.TextBox()
    Me.LHilosExt_Fluencia_c1 = New System.Windows.Forms.Label()
    Me.LHilosExt_Fluencia_c2 = New System.Windows.Forms.Label()
    Me.TBHilosExt_Fluencia_c0 = New System.Windows.Forms.TextBox()
    Me.LHilosExt_Fluencia_c3 = New System.Windows.Forms.Label()
    Me.LHilosExt_Fluencia_c4 = New System.Windows.Forms.Label()
    Me.GBHilosExt_EsfuerzosDef = New System.Windows.Forms.GroupBox()
    Me.TBHilosExt_EsfDef_a4 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_EsfDef_a3 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_EsfDef_a2 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_EsfDef_a1 = New System.Windows.Forms.TextBox()
    Me.TBHilosExt_EsfDef_a0 = New System.Windows.Forms.TextBox()
    Me.LHilosExt_EsfDef_a4 = New System.Windows.Forms.Label()
    Me.LHilosExt_EsfDef_a3 = New System.Windows.Forms.Label()
    Me.LHilosExt_EsfDef_a2 = New System.Windows.Forms.Label()
    Me.LHilosExt_EsfDef_a1 = New System.Windows.Forms.Label()
    Me.LHilosExt_EsfDef_a0 = New System.Windows.Forms.Label()
    Me.TBHiloExt_CoefDilTerm = New System.Windows.Forms.TextBox()
    Me.TBHiloExt_ModElast = New System.Windows.Forms.TextBox()
    Me.LHiloExt_CoefDilTerm = New System.Windows.Forms.Label()
    Me.LHiloExt_ModElast = New System.Windows.Forms.Label()
    Me.TBSeccion = New System.Windows.Forms.TextBox()
    Me.TBDiamExt = New System.Windows.Forms.TextBox()
    Me.TBPesoUnitario = New System.Windows.Forms.TextBox()
    Me.TBCargaRotura = New System.Windows.Forms.TextBox()
    Me.TBNombre = New System.Windows.Forms.TextBox()
    Me.LCargaRotura = New System.Windows.Forms.Label()
    Me.LPesoUnitario = New System.Windows.Forms.Label()
    Me.LDiamExt = New System.Windows.Forms.Label()
    Me.LSeccion = New System.Windows.Forms.Label()
    Me.LNombre = New System.Windows.Forms.Label()
    Me.ControlErrores = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.PanelBotones.SuspendLayout()
    Me.PanelContenido.SuspendLayout()
    Me.GBHilosInteriores.SuspendLayout()
    Me.GBHilosInt_Fluencia.SuspendLayout()
    Me.GBHilosInt_EsfuerzosDef.SuspendLayout()
    Me.GBHilosExteriores.SuspendLayout()
    Me.GBHilosExt_Fluencia.SuspendLayout()
    Me.GBHilosExt_EsfuerzosDef.SuspendLayout()
    CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PanelBotones
    '
    Me.PanelBotones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PanelBotones.Controls.Add(Me.BGrafica)
    Me.PanelBotones.Controls.Add(Me.BCancelar)
    Me.PanelBotones.Controls.Add(Me.BContinuar)
    Me.PanelBotones.Controls.Add(Me.BAceptar)
    Me.PanelBotones.Location = New System.Drawing.Point(0, 580)
    Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelBotones.Name = "PanelBotones"
    Me.PanelBotones.Size = New System.Drawing.Size(548, 51)
    Me.PanelBotones.TabIndex = 5
    '
    'BGrafica
    '
    Me.BGrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BGrafica.BackColor = System.Drawing.SystemColors.Control
    Me.BGrafica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BGrafica.ImageIndex = 1
    Me.BGrafica.Location = New System.Drawing.Point(14, 13)
    Me.BGrafica.Margin = New System.Windows.Forms.Padding(4)
    Me.BGrafica.Name = "BGrafica"
    Me.BGrafica.Size = New System.Drawing.Size(97, 27)
    Me.BGrafica.TabIndex = 67
    Me.BGrafica.Text = "Ver gráfico"
    Me.BGrafica.UseVisualStyleBackColor = False
    '
    'BCancelar
    '
    Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
    Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BCancelar.ImageIndex = 1
    Me.BCancelar.ImageList = Me.ListaImagenes
    Me.BCancelar.Location = New System.Drawing.Point(435, 13)
    Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
    Me.BCancelar.Name = "BCancelar"
    Me.BCancelar.Size = New System.Drawing.Size(97, 27)
    Me.BCancelar.TabIndex = 69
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
    'BContinuar
    '
    Me.BContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
    Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BContinuar.ImageIndex = 0
    Me.BContinuar.ImageList = Me.ListaImagenes
    Me.BContinuar.Location = New System.Drawing.Point(435, 13)
    Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
    Me.BContinuar.Name = "BContinuar"
    Me.BContinuar.Size = New System.Drawing.Size(97, 27)
    Me.BContinuar.TabIndex = 68
    Me.BContinuar.Text = "Continuar"
    Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BContinuar.UseVisualStyleBackColor = False
    '
    'BAceptar
    '
    Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
    Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BAceptar.ImageIndex = 0
    Me.BAceptar.ImageList = Me.ListaImagenes
    Me.BAceptar.Location = New System.Drawing.Point(337, 13)
    Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
    Me.BAceptar.Name = "BAceptar"
    Me.BAceptar.Size = New System.Drawing.Size(90, 27)
    Me.BAceptar.TabIndex = 68
    Me.BAceptar.Text = "Aceptar"
    Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.BAceptar.UseVisualStyleBackColor = False
    '
    'PanelContenido
    '
    Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PanelContenido.Controls.Add(Me.LTemperaturaReferencia)
    Me.PanelContenido.Controls.Add(Me.TBTemperaturaReferencia)
    Me.PanelContenido.Controls.Add(Me.TBTipo)
    Me.PanelContenido.Controls.Add(Me.LTipo)
    Me.PanelContenido.Controls.Add(Me.GBHilosInteriores)
    Me.PanelContenido.Controls.Add(Me.GBHilosExteriores)
    Me.PanelContenido.Controls.Add(Me.TBSeccion)
    Me.PanelContenido.Controls.Add(Me.TBDiamExt)
    Me.PanelContenido.Controls.Add(Me.TBPesoUnitario)
    Me.PanelContenido.Controls.Add(Me.TBCargaRotura)
    Me.PanelContenido.Controls.Add(Me.TBNombre)
    Me.PanelContenido.Controls.Add(Me.LCargaRotura)
    Me.PanelContenido.Controls.Add(Me.LPesoUnitario)
    Me.PanelContenido.Controls.Add(Me.LDiamExt)
    Me.PanelContenido.Controls.Add(Me.LSeccion)
    Me.PanelContenido.Controls.Add(Me.LNombre)
    Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
    Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelContenido.Name = "PanelContenido"
    Me.PanelContenido.Size = New System.Drawing.Size(548, 578)
    Me.PanelContenido.TabIndex = 0
    '
    'LTemperaturaReferencia
    '
    Me.LTemperaturaReferencia.AutoSize = True
    Me.LTemperaturaReferencia.Location = New System.Drawing.Point(224, 103)
    Me.LTemperaturaReferencia.Name = "LTemperaturaReferencia"
    Me.LTemperaturaReferencia.Size = New System.Drawing.Size(201, 17)
    Me.LTemperaturaReferencia.TabIndex = 42
    Me.LTemperaturaReferencia.Text = "Temperatura de referencia  (º)"
    '
    'TBTemperaturaReferencia
    '
    Me.TBTemperaturaReferencia.AcceptsTab = True
    Me.TBTemperaturaReferencia.Location = New System.Drawing.Point(435, 98)
    Me.TBTemperaturaReferencia.Margin = New System.Windows.Forms.Padding(4)
    Me.TBTemperaturaReferencia.MaxLength = 9
    Me.TBTemperaturaReferencia.Name = "TBTemperaturaReferencia"
    Me.TBTemperaturaReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBTemperaturaReferencia.ShortcutsEnabled = False
    Me.TBTemperaturaReferencia.Size = New System.Drawing.Size(87, 22)
    Me.TBTemperaturaReferencia.TabIndex = 41
    Me.TBTemperaturaReferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBTipo
    '
    Me.TBTipo.AcceptsTab = True
    Me.TBTipo.Location = New System.Drawing.Point(127, 36)
    Me.TBTipo.Margin = New System.Windows.Forms.Padding(4)
    Me.TBTipo.MaxLength = 0
    Me.TBTipo.Name = "TBTipo"
    Me.TBTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBTipo.ShortcutsEnabled = False
    Me.TBTipo.Size = New System.Drawing.Size(138, 22)
    Me.TBTipo.TabIndex = 4
    Me.TBTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LTipo
    '
    Me.LTipo.AutoSize = True
    Me.LTipo.Location = New System.Drawing.Point(11, 41)
    Me.LTipo.Name = "LTipo"
    Me.LTipo.Size = New System.Drawing.Size(36, 17)
    Me.LTipo.TabIndex = 3
    Me.LTipo.Text = "Tipo"
    '
    'GBHilosInteriores
    '
    Me.GBHilosInteriores.Controls.Add(Me.CBHilosIntExt_Diferentes)
    Me.GBHilosInteriores.Controls.Add(Me.GBHilosInt_Fluencia)
    Me.GBHilosInteriores.Controls.Add(Me.GBHilosInt_EsfuerzosDef)
    Me.GBHilosInteriores.Controls.Add(Me.TBHiloInt_CoefDilTerm)
    Me.GBHilosInteriores.Controls.Add(Me.TBHiloInt_ModElast)
    Me.GBHilosInteriores.Controls.Add(Me.LHiloInt_CoefDilTerm)
    Me.GBHilosInteriores.Controls.Add(Me.LHiloInt_ModElast)
    Me.GBHilosInteriores.Location = New System.Drawing.Point(14, 349)
    Me.GBHilosInteriores.Name = "GBHilosInteriores"
    Me.GBHilosInteriores.Size = New System.Drawing.Size(519, 216)
    Me.GBHilosInteriores.TabIndex = 40
    Me.GBHilosInteriores.TabStop = False
    Me.GBHilosInteriores.Text = "      Hilos interiores ( Si son diferentes )"
    '
    'CBHilosIntExt_Diferentes
    '
    Me.CBHilosIntExt_Diferentes.AutoSize = True
    Me.CBHilosIntExt_Diferentes.Checked = True
    Me.CBHilosIntExt_Diferentes.CheckState = System.Windows.Forms.CheckState.Checked
    Me.CBHilosIntExt_Diferentes.Location = New System.Drawing.Point(13, 0)
    Me.CBHilosIntExt_Diferentes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.CBHilosIntExt_Diferentes.Name = "CBHilosIntExt_Diferentes"
    Me.CBHilosIntExt_Diferentes.Size = New System.Drawing.Size(18, 17)
    Me.CBHilosIntExt_Diferentes.TabIndex = 1
    Me.CBHilosIntExt_Diferentes.Tag = "0"
    Me.CBHilosIntExt_Diferentes.UseVisualStyleBackColor = True
    '
    'GBHilosInt_Fluencia
    '
    Me.GBHilosInt_Fluencia.Controls.Add(Me.TBHilosInt_Fluencia_d4)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.TBHilosInt_Fluencia_d1)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.TBHilosInt_Fluencia_d3)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.LHilosInt_Fluencia_d0)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.TBHilosInt_Fluencia_d2)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.LHilosInt_Fluencia_d1)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.LHilosInt_Fluencia_d02)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.TBHilosInt_Fluencia_d0)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.LHilosInt_Fluencia_d3)
    Me.GBHilosInt_Fluencia.Controls.Add(Me.LHilosInt_Fluencia_d4)
    Me.GBHilosInt_Fluencia.Location = New System.Drawing.Point(9, 149)
    Me.GBHilosInt_Fluencia.Name = "GBHilosInt_Fluencia"
    Me.GBHilosInt_Fluencia.Size = New System.Drawing.Size(492, 57)
    Me.GBHilosInt_Fluencia.TabIndex = 56
    Me.GBHilosInt_Fluencia.TabStop = False
    Me.GBHilosInt_Fluencia.Text = "Fluencia"
    '
    'TBHilosInt_Fluencia_d4
    '
    Me.TBHilosInt_Fluencia_d4.AcceptsTab = True
    Me.TBHilosInt_Fluencia_d4.Location = New System.Drawing.Point(411, 24)
    Me.TBHilosInt_Fluencia_d4.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_Fluencia_d4.MaxLength = 9
    Me.TBHilosInt_Fluencia_d4.Name = "TBHilosInt_Fluencia_d4"
    Me.TBHilosInt_Fluencia_d4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_Fluencia_d4.ShortcutsEnabled = False
    Me.TBHilosInt_Fluencia_d4.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_Fluencia_d4.TabIndex = 66
    Me.TBHilosInt_Fluencia_d4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_Fluencia_d1
    '
    Me.TBHilosInt_Fluencia_d1.AcceptsTab = True
    Me.TBHilosInt_Fluencia_d1.Location = New System.Drawing.Point(127, 24)
    Me.TBHilosInt_Fluencia_d1.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_Fluencia_d1.MaxLength = 9
    Me.TBHilosInt_Fluencia_d1.Name = "TBHilosInt_Fluencia_d1"
    Me.TBHilosInt_Fluencia_d1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_Fluencia_d1.ShortcutsEnabled = False
    Me.TBHilosInt_Fluencia_d1.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_Fluencia_d1.TabIndex = 60
    Me.TBHilosInt_Fluencia_d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_Fluencia_d3
    '
    Me.TBHilosInt_Fluencia_d3.AcceptsTab = True
    Me.TBHilosInt_Fluencia_d3.Location = New System.Drawing.Point(316, 24)
    Me.TBHilosInt_Fluencia_d3.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_Fluencia_d3.MaxLength = 9
    Me.TBHilosInt_Fluencia_d3.Name = "TBHilosInt_Fluencia_d3"
    Me.TBHilosInt_Fluencia_d3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_Fluencia_d3.ShortcutsEnabled = False
    Me.TBHilosInt_Fluencia_d3.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_Fluencia_d3.TabIndex = 64
    Me.TBHilosInt_Fluencia_d3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosInt_Fluencia_d0
    '
    Me.LHilosInt_Fluencia_d0.AutoSize = True
    Me.LHilosInt_Fluencia_d0.Location = New System.Drawing.Point(8, 27)
    Me.LHilosInt_Fluencia_d0.Name = "LHilosInt_Fluencia_d0"
    Me.LHilosInt_Fluencia_d0.Size = New System.Drawing.Size(26, 17)
    Me.LHilosInt_Fluencia_d0.TabIndex = 57
    Me.LHilosInt_Fluencia_d0.Text = "D0"
    '
    'TBHilosInt_Fluencia_d2
    '
    Me.TBHilosInt_Fluencia_d2.AcceptsTab = True
    Me.TBHilosInt_Fluencia_d2.Location = New System.Drawing.Point(221, 24)
    Me.TBHilosInt_Fluencia_d2.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_Fluencia_d2.MaxLength = 9
    Me.TBHilosInt_Fluencia_d2.Name = "TBHilosInt_Fluencia_d2"
    Me.TBHilosInt_Fluencia_d2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_Fluencia_d2.ShortcutsEnabled = False
    Me.TBHilosInt_Fluencia_d2.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_Fluencia_d2.TabIndex = 62
    Me.TBHilosInt_Fluencia_d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosInt_Fluencia_d1
    '
    Me.LHilosInt_Fluencia_d1.AutoSize = True
    Me.LHilosInt_Fluencia_d1.Location = New System.Drawing.Point(101, 27)
    Me.LHilosInt_Fluencia_d1.Name = "LHilosInt_Fluencia_d1"
    Me.LHilosInt_Fluencia_d1.Size = New System.Drawing.Size(26, 17)
    Me.LHilosInt_Fluencia_d1.TabIndex = 59
    Me.LHilosInt_Fluencia_d1.Text = "D1"
    '
    'LHilosInt_Fluencia_d02
    '
    Me.LHilosInt_Fluencia_d02.AutoSize = True
    Me.LHilosInt_Fluencia_d02.Location = New System.Drawing.Point(194, 27)
    Me.LHilosInt_Fluencia_d02.Name = "LHilosInt_Fluencia_d02"
    Me.LHilosInt_Fluencia_d02.Size = New System.Drawing.Size(26, 17)
    Me.LHilosInt_Fluencia_d02.TabIndex = 61
    Me.LHilosInt_Fluencia_d02.Text = "D2"
    '
    'TBHilosInt_Fluencia_d0
    '
    Me.TBHilosInt_Fluencia_d0.AcceptsTab = True
    Me.TBHilosInt_Fluencia_d0.Location = New System.Drawing.Point(34, 24)
    Me.TBHilosInt_Fluencia_d0.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_Fluencia_d0.MaxLength = 9
    Me.TBHilosInt_Fluencia_d0.Name = "TBHilosInt_Fluencia_d0"
    Me.TBHilosInt_Fluencia_d0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_Fluencia_d0.ShortcutsEnabled = False
    Me.TBHilosInt_Fluencia_d0.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_Fluencia_d0.TabIndex = 58
    Me.TBHilosInt_Fluencia_d0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosInt_Fluencia_d3
    '
    Me.LHilosInt_Fluencia_d3.AutoSize = True
    Me.LHilosInt_Fluencia_d3.Location = New System.Drawing.Point(289, 27)
    Me.LHilosInt_Fluencia_d3.Name = "LHilosInt_Fluencia_d3"
    Me.LHilosInt_Fluencia_d3.Size = New System.Drawing.Size(26, 17)
    Me.LHilosInt_Fluencia_d3.TabIndex = 63
    Me.LHilosInt_Fluencia_d3.Text = "D3"
    '
    'LHilosInt_Fluencia_d4
    '
    Me.LHilosInt_Fluencia_d4.AutoSize = True
    Me.LHilosInt_Fluencia_d4.Location = New System.Drawing.Point(384, 27)
    Me.LHilosInt_Fluencia_d4.Name = "LHilosInt_Fluencia_d4"
    Me.LHilosInt_Fluencia_d4.Size = New System.Drawing.Size(26, 17)
    Me.LHilosInt_Fluencia_d4.TabIndex = 65
    Me.LHilosInt_Fluencia_d4.Text = "D4"
    '
    'GBHilosInt_EsfuerzosDef
    '
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.TBHilosInt_EsfDef_b4)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.TBHilosInt_EsfDef_b3)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.TBHilosInt_EsfDef_b2)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.TBHilosInt_EsfDef_b1)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.TBHilosInt_EsfDef_b0)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.LHilosInt_EsfDef_b4)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.LHilosInt_EsfDef_b3)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.LHilosInt_EsfDef_b2)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.LHilosInt_EsfDef_b1)
    Me.GBHilosInt_EsfuerzosDef.Controls.Add(Me.LHilosInt_EsfDef_b0)
    Me.GBHilosInt_EsfuerzosDef.Location = New System.Drawing.Point(9, 86)
    Me.GBHilosInt_EsfuerzosDef.Name = "GBHilosInt_EsfuerzosDef"
    Me.GBHilosInt_EsfuerzosDef.Size = New System.Drawing.Size(492, 57)
    Me.GBHilosInt_EsfuerzosDef.TabIndex = 45
    Me.GBHilosInt_EsfuerzosDef.TabStop = False
    Me.GBHilosInt_EsfuerzosDef.Text = "Esfuerzos def."
    '
    'TBHilosInt_EsfDef_b4
    '
    Me.TBHilosInt_EsfDef_b4.AcceptsTab = True
    Me.TBHilosInt_EsfDef_b4.Location = New System.Drawing.Point(411, 24)
    Me.TBHilosInt_EsfDef_b4.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_EsfDef_b4.MaxLength = 9
    Me.TBHilosInt_EsfDef_b4.Name = "TBHilosInt_EsfDef_b4"
    Me.TBHilosInt_EsfDef_b4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_EsfDef_b4.ShortcutsEnabled = False
    Me.TBHilosInt_EsfDef_b4.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_EsfDef_b4.TabIndex = 55
    Me.TBHilosInt_EsfDef_b4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_EsfDef_b3
    '
    Me.TBHilosInt_EsfDef_b3.AcceptsTab = True
    Me.TBHilosInt_EsfDef_b3.Location = New System.Drawing.Point(316, 24)
    Me.TBHilosInt_EsfDef_b3.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_EsfDef_b3.MaxLength = 9
    Me.TBHilosInt_EsfDef_b3.Name = "TBHilosInt_EsfDef_b3"
    Me.TBHilosInt_EsfDef_b3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_EsfDef_b3.ShortcutsEnabled = False
    Me.TBHilosInt_EsfDef_b3.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_EsfDef_b3.TabIndex = 53
    Me.TBHilosInt_EsfDef_b3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_EsfDef_b2
    '
    Me.TBHilosInt_EsfDef_b2.AcceptsTab = True
    Me.TBHilosInt_EsfDef_b2.Location = New System.Drawing.Point(221, 24)
    Me.TBHilosInt_EsfDef_b2.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_EsfDef_b2.MaxLength = 9
    Me.TBHilosInt_EsfDef_b2.Name = "TBHilosInt_EsfDef_b2"
    Me.TBHilosInt_EsfDef_b2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_EsfDef_b2.ShortcutsEnabled = False
    Me.TBHilosInt_EsfDef_b2.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_EsfDef_b2.TabIndex = 51
    Me.TBHilosInt_EsfDef_b2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_EsfDef_b1
    '
    Me.TBHilosInt_EsfDef_b1.AcceptsTab = True
    Me.TBHilosInt_EsfDef_b1.Location = New System.Drawing.Point(127, 24)
    Me.TBHilosInt_EsfDef_b1.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_EsfDef_b1.MaxLength = 9
    Me.TBHilosInt_EsfDef_b1.Name = "TBHilosInt_EsfDef_b1"
    Me.TBHilosInt_EsfDef_b1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_EsfDef_b1.ShortcutsEnabled = False
    Me.TBHilosInt_EsfDef_b1.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_EsfDef_b1.TabIndex = 49
    Me.TBHilosInt_EsfDef_b1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosInt_EsfDef_b0
    '
    Me.TBHilosInt_EsfDef_b0.AcceptsTab = True
    Me.TBHilosInt_EsfDef_b0.Location = New System.Drawing.Point(34, 24)
    Me.TBHilosInt_EsfDef_b0.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosInt_EsfDef_b0.MaxLength = 9
    Me.TBHilosInt_EsfDef_b0.Name = "TBHilosInt_EsfDef_b0"
    Me.TBHilosInt_EsfDef_b0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosInt_EsfDef_b0.ShortcutsEnabled = False
    Me.TBHilosInt_EsfDef_b0.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosInt_EsfDef_b0.TabIndex = 47
    Me.TBHilosInt_EsfDef_b0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosInt_EsfDef_b4
    '
    Me.LHilosInt_EsfDef_b4.AutoSize = True
    Me.LHilosInt_EsfDef_b4.Location = New System.Drawing.Point(384, 27)
    Me.LHilosInt_EsfDef_b4.Name = "LHilosInt_EsfDef_b4"
    Me.LHilosInt_EsfDef_b4.Size = New System.Drawing.Size(25, 17)
    Me.LHilosInt_EsfDef_b4.TabIndex = 54
    Me.LHilosInt_EsfDef_b4.Text = "B4"
    '
    'LHilosInt_EsfDef_b3
    '
    Me.LHilosInt_EsfDef_b3.AutoSize = True
    Me.LHilosInt_EsfDef_b3.Location = New System.Drawing.Point(289, 27)
    Me.LHilosInt_EsfDef_b3.Name = "LHilosInt_EsfDef_b3"
    Me.LHilosInt_EsfDef_b3.Size = New System.Drawing.Size(25, 17)
    Me.LHilosInt_EsfDef_b3.TabIndex = 52
    Me.LHilosInt_EsfDef_b3.Text = "B3"
    '
    'LHilosInt_EsfDef_b2
    '
    Me.LHilosInt_EsfDef_b2.AutoSize = True
    Me.LHilosInt_EsfDef_b2.Location = New System.Drawing.Point(194, 27)
    Me.LHilosInt_EsfDef_b2.Name = "LHilosInt_EsfDef_b2"
    Me.LHilosInt_EsfDef_b2.Size = New System.Drawing.Size(25, 17)
    Me.LHilosInt_EsfDef_b2.TabIndex = 50
    Me.LHilosInt_EsfDef_b2.Text = "B2"
    '
    'LHilosInt_EsfDef_b1
    '
    Me.LHilosInt_EsfDef_b1.AutoSize = True
    Me.LHilosInt_EsfDef_b1.Location = New System.Drawing.Point(101, 27)
    Me.LHilosInt_EsfDef_b1.Name = "LHilosInt_EsfDef_b1"
    Me.LHilosInt_EsfDef_b1.Size = New System.Drawing.Size(25, 17)
    Me.LHilosInt_EsfDef_b1.TabIndex = 48
    Me.LHilosInt_EsfDef_b1.Text = "B1"
    '
    'LHilosInt_EsfDef_b0
    '
    Me.LHilosInt_EsfDef_b0.AutoSize = True
    Me.LHilosInt_EsfDef_b0.Location = New System.Drawing.Point(8, 27)
    Me.LHilosInt_EsfDef_b0.Name = "LHilosInt_EsfDef_b0"
    Me.LHilosInt_EsfDef_b0.Size = New System.Drawing.Size(25, 17)
    Me.LHilosInt_EsfDef_b0.TabIndex = 46
    Me.LHilosInt_EsfDef_b0.Text = "B0"
    '
    'TBHiloInt_CoefDilTerm
    '
    Me.TBHiloInt_CoefDilTerm.AcceptsTab = True
    Me.TBHiloInt_CoefDilTerm.Location = New System.Drawing.Point(420, 57)
    Me.TBHiloInt_CoefDilTerm.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHiloInt_CoefDilTerm.MaxLength = 9
    Me.TBHiloInt_CoefDilTerm.Name = "TBHiloInt_CoefDilTerm"
    Me.TBHiloInt_CoefDilTerm.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHiloInt_CoefDilTerm.ShortcutsEnabled = False
    Me.TBHiloInt_CoefDilTerm.Size = New System.Drawing.Size(87, 22)
    Me.TBHiloInt_CoefDilTerm.TabIndex = 44
    Me.TBHiloInt_CoefDilTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHiloInt_ModElast
    '
    Me.TBHiloInt_ModElast.AcceptsTab = True
    Me.TBHiloInt_ModElast.Location = New System.Drawing.Point(420, 27)
    Me.TBHiloInt_ModElast.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHiloInt_ModElast.MaxLength = 9
    Me.TBHiloInt_ModElast.Name = "TBHiloInt_ModElast"
    Me.TBHiloInt_ModElast.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHiloInt_ModElast.ShortcutsEnabled = False
    Me.TBHiloInt_ModElast.Size = New System.Drawing.Size(87, 22)
    Me.TBHiloInt_ModElast.TabIndex = 42
    Me.TBHiloInt_ModElast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHiloInt_CoefDilTerm
    '
    Me.LHiloInt_CoefDilTerm.AutoSize = True
    Me.LHiloInt_CoefDilTerm.Location = New System.Drawing.Point(10, 60)
    Me.LHiloInt_CoefDilTerm.Name = "LHiloInt_CoefDilTerm"
    Me.LHiloInt_CoefDilTerm.Size = New System.Drawing.Size(308, 17)
    Me.LHiloInt_CoefDilTerm.TabIndex = 43
    Me.LHiloInt_CoefDilTerm.Text = "Coeficiente de dilatación térmica  (ºCe-1x10e-6)"
    '
    'LHiloInt_ModElast
    '
    Me.LHiloInt_ModElast.AutoSize = True
    Me.LHiloInt_ModElast.Location = New System.Drawing.Point(10, 30)
    Me.LHiloInt_ModElast.Name = "LHiloInt_ModElast"
    Me.LHiloInt_ModElast.Size = New System.Drawing.Size(216, 17)
    Me.LHiloInt_ModElast.TabIndex = 41
    Me.LHiloInt_ModElast.Text = "Módulo de elasticidad (daN/mm²)"
    '
    'GBHilosExteriores
    '
    Me.GBHilosExteriores.Controls.Add(Me.GBHilosExt_Fluencia)
    Me.GBHilosExteriores.Controls.Add(Me.GBHilosExt_EsfuerzosDef)
    Me.GBHilosExteriores.Controls.Add(Me.TBHiloExt_CoefDilTerm)
    Me.GBHilosExteriores.Controls.Add(Me.TBHiloExt_ModElast)
    Me.GBHilosExteriores.Controls.Add(Me.LHiloExt_CoefDilTerm)
    Me.GBHilosExteriores.Controls.Add(Me.LHiloExt_ModElast)
    Me.GBHilosExteriores.Location = New System.Drawing.Point(14, 127)
    Me.GBHilosExteriores.Name = "GBHilosExteriores"
    Me.GBHilosExteriores.Size = New System.Drawing.Size(519, 216)
    Me.GBHilosExteriores.TabIndex = 13
    Me.GBHilosExteriores.TabStop = False
    Me.GBHilosExteriores.Text = "Hilos exteriores"
    '
    'GBHilosExt_Fluencia
    '
    Me.GBHilosExt_Fluencia.Controls.Add(Me.TBHilosExt_Fluencia_c4)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.TBHilosExt_Fluencia_c1)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.TBHilosExt_Fluencia_c3)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.LHilosExt_Fluencia_c0)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.TBHilosExt_Fluencia_c2)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.LHilosExt_Fluencia_c1)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.LHilosExt_Fluencia_c2)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.TBHilosExt_Fluencia_c0)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.LHilosExt_Fluencia_c3)
    Me.GBHilosExt_Fluencia.Controls.Add(Me.LHilosExt_Fluencia_c4)
    Me.GBHilosExt_Fluencia.Location = New System.Drawing.Point(8, 150)
    Me.GBHilosExt_Fluencia.Name = "GBHilosExt_Fluencia"
    Me.GBHilosExt_Fluencia.Size = New System.Drawing.Size(493, 57)
    Me.GBHilosExt_Fluencia.TabIndex = 29
    Me.GBHilosExt_Fluencia.TabStop = False
    Me.GBHilosExt_Fluencia.Text = "Fluencia"
    '
    'TBHilosExt_Fluencia_c4
    '
    Me.TBHilosExt_Fluencia_c4.AcceptsTab = True
    Me.TBHilosExt_Fluencia_c4.Location = New System.Drawing.Point(412, 24)
    Me.TBHilosExt_Fluencia_c4.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_Fluencia_c4.MaxLength = 9
    Me.TBHilosExt_Fluencia_c4.Name = "TBHilosExt_Fluencia_c4"
    Me.TBHilosExt_Fluencia_c4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_Fluencia_c4.ShortcutsEnabled = False
    Me.TBHilosExt_Fluencia_c4.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_Fluencia_c4.TabIndex = 39
    Me.TBHilosExt_Fluencia_c4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_Fluencia_c1
    '
    Me.TBHilosExt_Fluencia_c1.AcceptsTab = True
    Me.TBHilosExt_Fluencia_c1.Location = New System.Drawing.Point(128, 24)
    Me.TBHilosExt_Fluencia_c1.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_Fluencia_c1.MaxLength = 9
    Me.TBHilosExt_Fluencia_c1.Name = "TBHilosExt_Fluencia_c1"
    Me.TBHilosExt_Fluencia_c1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_Fluencia_c1.ShortcutsEnabled = False
    Me.TBHilosExt_Fluencia_c1.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_Fluencia_c1.TabIndex = 33
    Me.TBHilosExt_Fluencia_c1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_Fluencia_c3
    '
    Me.TBHilosExt_Fluencia_c3.AcceptsTab = True
    Me.TBHilosExt_Fluencia_c3.Location = New System.Drawing.Point(317, 24)
    Me.TBHilosExt_Fluencia_c3.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_Fluencia_c3.MaxLength = 9
    Me.TBHilosExt_Fluencia_c3.Name = "TBHilosExt_Fluencia_c3"
    Me.TBHilosExt_Fluencia_c3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_Fluencia_c3.ShortcutsEnabled = False
    Me.TBHilosExt_Fluencia_c3.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_Fluencia_c3.TabIndex = 37
    Me.TBHilosExt_Fluencia_c3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosExt_Fluencia_c0
    '
    Me.LHilosExt_Fluencia_c0.AutoSize = True
    Me.LHilosExt_Fluencia_c0.Location = New System.Drawing.Point(8, 27)
    Me.LHilosExt_Fluencia_c0.Name = "LHilosExt_Fluencia_c0"
    Me.LHilosExt_Fluencia_c0.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_Fluencia_c0.TabIndex = 30
    Me.LHilosExt_Fluencia_c0.Text = "C0"
    '
    'TBHilosExt_Fluencia_c2
    '
    Me.TBHilosExt_Fluencia_c2.AcceptsTab = True
    Me.TBHilosExt_Fluencia_c2.Location = New System.Drawing.Point(222, 24)
    Me.TBHilosExt_Fluencia_c2.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_Fluencia_c2.MaxLength = 9
    Me.TBHilosExt_Fluencia_c2.Name = "TBHilosExt_Fluencia_c2"
    Me.TBHilosExt_Fluencia_c2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_Fluencia_c2.ShortcutsEnabled = False
    Me.TBHilosExt_Fluencia_c2.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_Fluencia_c2.TabIndex = 35
    Me.TBHilosExt_Fluencia_c2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosExt_Fluencia_c1
    '
    Me.LHilosExt_Fluencia_c1.AutoSize = True
    Me.LHilosExt_Fluencia_c1.Location = New System.Drawing.Point(102, 27)
    Me.LHilosExt_Fluencia_c1.Name = "LHilosExt_Fluencia_c1"
    Me.LHilosExt_Fluencia_c1.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_Fluencia_c1.TabIndex = 32
    Me.LHilosExt_Fluencia_c1.Text = "C1"
    '
    'LHilosExt_Fluencia_c2
    '
    Me.LHilosExt_Fluencia_c2.AutoSize = True
    Me.LHilosExt_Fluencia_c2.Location = New System.Drawing.Point(195, 27)
    Me.LHilosExt_Fluencia_c2.Name = "LHilosExt_Fluencia_c2"
    Me.LHilosExt_Fluencia_c2.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_Fluencia_c2.TabIndex = 34
    Me.LHilosExt_Fluencia_c2.Text = "C2"
    '
    'TBHilosExt_Fluencia_c0
    '
    Me.TBHilosExt_Fluencia_c0.AcceptsTab = True
    Me.TBHilosExt_Fluencia_c0.Location = New System.Drawing.Point(35, 24)
    Me.TBHilosExt_Fluencia_c0.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_Fluencia_c0.MaxLength = 9
    Me.TBHilosExt_Fluencia_c0.Name = "TBHilosExt_Fluencia_c0"
    Me.TBHilosExt_Fluencia_c0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_Fluencia_c0.ShortcutsEnabled = False
    Me.TBHilosExt_Fluencia_c0.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_Fluencia_c0.TabIndex = 31
    Me.TBHilosExt_Fluencia_c0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosExt_Fluencia_c3
    '
    Me.LHilosExt_Fluencia_c3.AutoSize = True
    Me.LHilosExt_Fluencia_c3.Location = New System.Drawing.Point(290, 27)
    Me.LHilosExt_Fluencia_c3.Name = "LHilosExt_Fluencia_c3"
    Me.LHilosExt_Fluencia_c3.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_Fluencia_c3.TabIndex = 36
    Me.LHilosExt_Fluencia_c3.Text = "C3"
    '
    'LHilosExt_Fluencia_c4
    '
    Me.LHilosExt_Fluencia_c4.AutoSize = True
    Me.LHilosExt_Fluencia_c4.Location = New System.Drawing.Point(385, 27)
    Me.LHilosExt_Fluencia_c4.Name = "LHilosExt_Fluencia_c4"
    Me.LHilosExt_Fluencia_c4.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_Fluencia_c4.TabIndex = 38
    Me.LHilosExt_Fluencia_c4.Text = "C4"
    '
    'GBHilosExt_EsfuerzosDef
    '
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.TBHilosExt_EsfDef_a4)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.TBHilosExt_EsfDef_a3)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.TBHilosExt_EsfDef_a2)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.TBHilosExt_EsfDef_a1)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.TBHilosExt_EsfDef_a0)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.LHilosExt_EsfDef_a4)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.LHilosExt_EsfDef_a3)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.LHilosExt_EsfDef_a2)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.LHilosExt_EsfDef_a1)
    Me.GBHilosExt_EsfuerzosDef.Controls.Add(Me.LHilosExt_EsfDef_a0)
    Me.GBHilosExt_EsfuerzosDef.Location = New System.Drawing.Point(9, 87)
    Me.GBHilosExt_EsfuerzosDef.Name = "GBHilosExt_EsfuerzosDef"
    Me.GBHilosExt_EsfuerzosDef.Size = New System.Drawing.Size(492, 57)
    Me.GBHilosExt_EsfuerzosDef.TabIndex = 18
    Me.GBHilosExt_EsfuerzosDef.TabStop = False
    Me.GBHilosExt_EsfuerzosDef.Text = "Esfuerzos def."
    '
    'TBHilosExt_EsfDef_a4
    '
    Me.TBHilosExt_EsfDef_a4.AcceptsTab = True
    Me.TBHilosExt_EsfDef_a4.Location = New System.Drawing.Point(411, 24)
    Me.TBHilosExt_EsfDef_a4.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_EsfDef_a4.MaxLength = 9
    Me.TBHilosExt_EsfDef_a4.Name = "TBHilosExt_EsfDef_a4"
    Me.TBHilosExt_EsfDef_a4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_EsfDef_a4.ShortcutsEnabled = False
    Me.TBHilosExt_EsfDef_a4.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_EsfDef_a4.TabIndex = 28
    Me.TBHilosExt_EsfDef_a4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_EsfDef_a3
    '
    Me.TBHilosExt_EsfDef_a3.AcceptsTab = True
    Me.TBHilosExt_EsfDef_a3.Location = New System.Drawing.Point(316, 24)
    Me.TBHilosExt_EsfDef_a3.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_EsfDef_a3.MaxLength = 9
    Me.TBHilosExt_EsfDef_a3.Name = "TBHilosExt_EsfDef_a3"
    Me.TBHilosExt_EsfDef_a3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_EsfDef_a3.ShortcutsEnabled = False
    Me.TBHilosExt_EsfDef_a3.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_EsfDef_a3.TabIndex = 26
    Me.TBHilosExt_EsfDef_a3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_EsfDef_a2
    '
    Me.TBHilosExt_EsfDef_a2.AcceptsTab = True
    Me.TBHilosExt_EsfDef_a2.Location = New System.Drawing.Point(221, 24)
    Me.TBHilosExt_EsfDef_a2.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_EsfDef_a2.MaxLength = 9
    Me.TBHilosExt_EsfDef_a2.Name = "TBHilosExt_EsfDef_a2"
    Me.TBHilosExt_EsfDef_a2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_EsfDef_a2.ShortcutsEnabled = False
    Me.TBHilosExt_EsfDef_a2.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_EsfDef_a2.TabIndex = 24
    Me.TBHilosExt_EsfDef_a2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_EsfDef_a1
    '
    Me.TBHilosExt_EsfDef_a1.AcceptsTab = True
    Me.TBHilosExt_EsfDef_a1.Location = New System.Drawing.Point(127, 24)
    Me.TBHilosExt_EsfDef_a1.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_EsfDef_a1.MaxLength = 9
    Me.TBHilosExt_EsfDef_a1.Name = "TBHilosExt_EsfDef_a1"
    Me.TBHilosExt_EsfDef_a1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_EsfDef_a1.ShortcutsEnabled = False
    Me.TBHilosExt_EsfDef_a1.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_EsfDef_a1.TabIndex = 22
    Me.TBHilosExt_EsfDef_a1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHilosExt_EsfDef_a0
    '
    Me.TBHilosExt_EsfDef_a0.AcceptsTab = True
    Me.TBHilosExt_EsfDef_a0.Location = New System.Drawing.Point(34, 24)
    Me.TBHilosExt_EsfDef_a0.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHilosExt_EsfDef_a0.MaxLength = 10
    Me.TBHilosExt_EsfDef_a0.Name = "TBHilosExt_EsfDef_a0"
    Me.TBHilosExt_EsfDef_a0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHilosExt_EsfDef_a0.ShortcutsEnabled = False
    Me.TBHilosExt_EsfDef_a0.Size = New System.Drawing.Size(66, 22)
    Me.TBHilosExt_EsfDef_a0.TabIndex = 20
    Me.TBHilosExt_EsfDef_a0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHilosExt_EsfDef_a4
    '
    Me.LHilosExt_EsfDef_a4.AutoSize = True
    Me.LHilosExt_EsfDef_a4.Location = New System.Drawing.Point(384, 27)
    Me.LHilosExt_EsfDef_a4.Name = "LHilosExt_EsfDef_a4"
    Me.LHilosExt_EsfDef_a4.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_EsfDef_a4.TabIndex = 27
    Me.LHilosExt_EsfDef_a4.Text = "A4"
    '
    'LHilosExt_EsfDef_a3
    '
    Me.LHilosExt_EsfDef_a3.AutoSize = True
    Me.LHilosExt_EsfDef_a3.Location = New System.Drawing.Point(289, 27)
    Me.LHilosExt_EsfDef_a3.Name = "LHilosExt_EsfDef_a3"
    Me.LHilosExt_EsfDef_a3.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_EsfDef_a3.TabIndex = 25
    Me.LHilosExt_EsfDef_a3.Text = "A3"
    '
    'LHilosExt_EsfDef_a2
    '
    Me.LHilosExt_EsfDef_a2.AutoSize = True
    Me.LHilosExt_EsfDef_a2.Location = New System.Drawing.Point(194, 27)
    Me.LHilosExt_EsfDef_a2.Name = "LHilosExt_EsfDef_a2"
    Me.LHilosExt_EsfDef_a2.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_EsfDef_a2.TabIndex = 23
    Me.LHilosExt_EsfDef_a2.Text = "A2"
    '
    'LHilosExt_EsfDef_a1
    '
    Me.LHilosExt_EsfDef_a1.AutoSize = True
    Me.LHilosExt_EsfDef_a1.Location = New System.Drawing.Point(101, 27)
    Me.LHilosExt_EsfDef_a1.Name = "LHilosExt_EsfDef_a1"
    Me.LHilosExt_EsfDef_a1.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_EsfDef_a1.TabIndex = 21
    Me.LHilosExt_EsfDef_a1.Text = "A1"
    '
    'LHilosExt_EsfDef_a0
    '
    Me.LHilosExt_EsfDef_a0.AutoSize = True
    Me.LHilosExt_EsfDef_a0.Location = New System.Drawing.Point(8, 27)
    Me.LHilosExt_EsfDef_a0.Name = "LHilosExt_EsfDef_a0"
    Me.LHilosExt_EsfDef_a0.Size = New System.Drawing.Size(25, 17)
    Me.LHilosExt_EsfDef_a0.TabIndex = 19
    Me.LHilosExt_EsfDef_a0.Text = "A0"
    '
    'TBHiloExt_CoefDilTerm
    '
    Me.TBHiloExt_CoefDilTerm.AcceptsTab = True
    Me.TBHiloExt_CoefDilTerm.Location = New System.Drawing.Point(421, 58)
    Me.TBHiloExt_CoefDilTerm.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHiloExt_CoefDilTerm.MaxLength = 9
    Me.TBHiloExt_CoefDilTerm.Name = "TBHiloExt_CoefDilTerm"
    Me.TBHiloExt_CoefDilTerm.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHiloExt_CoefDilTerm.ShortcutsEnabled = False
    Me.TBHiloExt_CoefDilTerm.Size = New System.Drawing.Size(87, 22)
    Me.TBHiloExt_CoefDilTerm.TabIndex = 17
    Me.TBHiloExt_CoefDilTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBHiloExt_ModElast
    '
    Me.TBHiloExt_ModElast.AcceptsTab = True
    Me.TBHiloExt_ModElast.Location = New System.Drawing.Point(420, 27)
    Me.TBHiloExt_ModElast.Margin = New System.Windows.Forms.Padding(4)
    Me.TBHiloExt_ModElast.MaxLength = 9
    Me.TBHiloExt_ModElast.Name = "TBHiloExt_ModElast"
    Me.TBHiloExt_ModElast.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBHiloExt_ModElast.ShortcutsEnabled = False
    Me.TBHiloExt_ModElast.Size = New System.Drawing.Size(87, 22)
    Me.TBHiloExt_ModElast.TabIndex = 15
    Me.TBHiloExt_ModElast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LHiloExt_CoefDilTerm
    '
    Me.LHiloExt_CoefDilTerm.AutoSize = True
    Me.LHiloExt_CoefDilTerm.Location = New System.Drawing.Point(10, 61)
    Me.LHiloExt_CoefDilTerm.Name = "LHiloExt_CoefDilTerm"
    Me.LHiloExt_CoefDilTerm.Size = New System.Drawing.Size(308, 17)
    Me.LHiloExt_CoefDilTerm.TabIndex = 16
    Me.LHiloExt_CoefDilTerm.Text = "Coeficiente de dilatación térmica  (ºCe-1x10e-6)"
    '
    'LHiloExt_ModElast
    '
    Me.LHiloExt_ModElast.AutoSize = True
    Me.LHiloExt_ModElast.Location = New System.Drawing.Point(10, 30)
    Me.LHiloExt_ModElast.Name = "LHiloExt_ModElast"
    Me.LHiloExt_ModElast.Size = New System.Drawing.Size(216, 17)
    Me.LHiloExt_ModElast.TabIndex = 14
    Me.LHiloExt_ModElast.Text = "Módulo de elasticidad (daN/mm²)"
    '
    'TBSeccion
    '
    Me.TBSeccion.AcceptsTab = True
    Me.TBSeccion.Location = New System.Drawing.Point(178, 70)
    Me.TBSeccion.Margin = New System.Windows.Forms.Padding(4)
    Me.TBSeccion.MaxLength = 9
    Me.TBSeccion.Name = "TBSeccion"
    Me.TBSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBSeccion.ShortcutsEnabled = False
    Me.TBSeccion.Size = New System.Drawing.Size(87, 22)
    Me.TBSeccion.TabIndex = 6
    Me.TBSeccion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBDiamExt
    '
    Me.TBDiamExt.AcceptsTab = True
    Me.TBDiamExt.Location = New System.Drawing.Point(435, 8)
    Me.TBDiamExt.Margin = New System.Windows.Forms.Padding(4)
    Me.TBDiamExt.MaxLength = 9
    Me.TBDiamExt.Name = "TBDiamExt"
    Me.TBDiamExt.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBDiamExt.ShortcutsEnabled = False
    Me.TBDiamExt.Size = New System.Drawing.Size(87, 22)
    Me.TBDiamExt.TabIndex = 8
    Me.TBDiamExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBPesoUnitario
    '
    Me.TBPesoUnitario.AcceptsTab = True
    Me.TBPesoUnitario.Location = New System.Drawing.Point(435, 38)
    Me.TBPesoUnitario.Margin = New System.Windows.Forms.Padding(4)
    Me.TBPesoUnitario.MaxLength = 9
    Me.TBPesoUnitario.Name = "TBPesoUnitario"
    Me.TBPesoUnitario.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBPesoUnitario.ShortcutsEnabled = False
    Me.TBPesoUnitario.Size = New System.Drawing.Size(87, 22)
    Me.TBPesoUnitario.TabIndex = 10
    Me.TBPesoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBCargaRotura
    '
    Me.TBCargaRotura.AcceptsTab = True
    Me.TBCargaRotura.Location = New System.Drawing.Point(435, 68)
    Me.TBCargaRotura.Margin = New System.Windows.Forms.Padding(4)
    Me.TBCargaRotura.MaxLength = 9
    Me.TBCargaRotura.Name = "TBCargaRotura"
    Me.TBCargaRotura.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBCargaRotura.ShortcutsEnabled = False
    Me.TBCargaRotura.Size = New System.Drawing.Size(87, 22)
    Me.TBCargaRotura.TabIndex = 12
    Me.TBCargaRotura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TBNombre
    '
    Me.TBNombre.AcceptsTab = True
    Me.TBNombre.Location = New System.Drawing.Point(127, 8)
    Me.TBNombre.Margin = New System.Windows.Forms.Padding(4)
    Me.TBNombre.MaxLength = 0
    Me.TBNombre.Name = "TBNombre"
    Me.TBNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TBNombre.ShortcutsEnabled = False
    Me.TBNombre.Size = New System.Drawing.Size(138, 22)
    Me.TBNombre.TabIndex = 2
    Me.TBNombre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LCargaRotura
    '
    Me.LCargaRotura.AutoSize = True
    Me.LCargaRotura.Location = New System.Drawing.Point(272, 73)
    Me.LCargaRotura.Name = "LCargaRotura"
    Me.LCargaRotura.Size = New System.Drawing.Size(152, 17)
    Me.LCargaRotura.TabIndex = 11
    Me.LCargaRotura.Text = "Carga de rotura  (daN)"
    '
    'LPesoUnitario
    '
    Me.LPesoUnitario.AutoSize = True
    Me.LPesoUnitario.Location = New System.Drawing.Point(272, 43)
    Me.LPesoUnitario.Name = "LPesoUnitario"
    Me.LPesoUnitario.Size = New System.Drawing.Size(135, 17)
    Me.LPesoUnitario.TabIndex = 9
    Me.LPesoUnitario.Text = "Peso unitario (kg/m)"
    '
    'LDiamExt
    '
    Me.LDiamExt.AutoSize = True
    Me.LDiamExt.Location = New System.Drawing.Point(272, 11)
    Me.LDiamExt.Name = "LDiamExt"
    Me.LDiamExt.Size = New System.Drawing.Size(152, 17)
    Me.LDiamExt.TabIndex = 7
    Me.LDiamExt.Text = "Diámetro exterior (mm)"
    '
    'LSeccion
    '
    Me.LSeccion.AutoSize = True
    Me.LSeccion.Location = New System.Drawing.Point(11, 73)
    Me.LSeccion.Name = "LSeccion"
    Me.LSeccion.Size = New System.Drawing.Size(99, 17)
    Me.LSeccion.TabIndex = 5
    Me.LSeccion.Text = "Sección (mm²)"
    '
    'LNombre
    '
    Me.LNombre.AutoSize = True
    Me.LNombre.Location = New System.Drawing.Point(11, 11)
    Me.LNombre.Name = "LNombre"
    Me.LNombre.Size = New System.Drawing.Size(58, 17)
    Me.LNombre.TabIndex = 1
    Me.LNombre.Text = "Nombre"
    '
    'ControlErrores
    '
    Me.ControlErrores.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
    Me.ControlErrores.ContainerControl = Me
    '
    'FEditarConductor_NL
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(547, 631)
    Me.Controls.Add(Me.PanelBotones)
    Me.Controls.Add(Me.PanelContenido)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FEditarConductor_NL"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = " Propiedades del conductor"
    Me.TopMost = True
    Me.PanelBotones.ResumeLayout(False)
    Me.PanelContenido.ResumeLayout(False)
    Me.PanelContenido.PerformLayout()
    Me.GBHilosInteriores.ResumeLayout(False)
    Me.GBHilosInteriores.PerformLayout()
    Me.GBHilosInt_Fluencia.ResumeLayout(False)
    Me.GBHilosInt_Fluencia.PerformLayout()
    Me.GBHilosInt_EsfuerzosDef.ResumeLayout(False)
    Me.GBHilosInt_EsfuerzosDef.PerformLayout()
    Me.GBHilosExteriores.ResumeLayout(False)
    Me.GBHilosExteriores.PerformLayout()
    Me.GBHilosExt_Fluencia.ResumeLayout(False)
    Me.GBHilosExt_Fluencia.PerformLayout()
    Me.GBHilosExt_EsfuerzosDef.ResumeLayout(False)
    Me.GBHilosExt_EsfuerzosDef.PerformLayout()
    CType(Me.ControlErrores, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents PanelBotones As System.Windows.Forms.Panel
  Friend WithEvents BAceptar As System.Windows.Forms.Button
  Friend WithEvents BCancelar As System.Windows.Forms.Button
  Friend WithEvents PanelContenido As System.Windows.Forms.Panel
  Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
  Friend WithEvents LCargaRotura As System.Windows.Forms.Label
  Friend WithEvents LPesoUnitario As System.Windows.Forms.Label
  Friend WithEvents LDiamExt As System.Windows.Forms.Label
  Friend WithEvents LSeccion As System.Windows.Forms.Label
  Friend WithEvents LNombre As System.Windows.Forms.Label
  Friend WithEvents TBSeccion As System.Windows.Forms.TextBox
  Friend WithEvents TBDiamExt As System.Windows.Forms.TextBox
  Friend WithEvents TBPesoUnitario As System.Windows.Forms.TextBox
  Friend WithEvents TBCargaRotura As System.Windows.Forms.TextBox
  Friend WithEvents TBNombre As System.Windows.Forms.TextBox
  Friend WithEvents GBHilosExteriores As System.Windows.Forms.GroupBox
  Friend WithEvents LHiloExt_CoefDilTerm As System.Windows.Forms.Label
  Friend WithEvents LHiloExt_ModElast As System.Windows.Forms.Label
  Friend WithEvents TBHiloExt_CoefDilTerm As System.Windows.Forms.TextBox
  Friend WithEvents TBHiloExt_ModElast As System.Windows.Forms.TextBox
  Friend WithEvents GBHilosExt_Fluencia As System.Windows.Forms.GroupBox
  Friend WithEvents GBHilosExt_EsfuerzosDef As System.Windows.Forms.GroupBox
  Friend WithEvents LHilosExt_EsfDef_a4 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_EsfDef_a3 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_EsfDef_a2 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_EsfDef_a1 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_EsfDef_a0 As System.Windows.Forms.Label
  Friend WithEvents TBHilosExt_EsfDef_a4 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_EsfDef_a3 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_EsfDef_a2 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_EsfDef_a1 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_EsfDef_a0 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_Fluencia_c4 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_Fluencia_c1 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosExt_Fluencia_c3 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosExt_Fluencia_c0 As System.Windows.Forms.Label
  Friend WithEvents TBHilosExt_Fluencia_c2 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosExt_Fluencia_c1 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_Fluencia_c2 As System.Windows.Forms.Label
  Friend WithEvents TBHilosExt_Fluencia_c0 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosExt_Fluencia_c3 As System.Windows.Forms.Label
  Friend WithEvents LHilosExt_Fluencia_c4 As System.Windows.Forms.Label
  Friend WithEvents GBHilosInteriores As System.Windows.Forms.GroupBox
  Friend WithEvents GBHilosInt_Fluencia As System.Windows.Forms.GroupBox
  Friend WithEvents TBHilosInt_Fluencia_d4 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_Fluencia_d1 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_Fluencia_d3 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosInt_Fluencia_d0 As System.Windows.Forms.Label
  Friend WithEvents TBHilosInt_Fluencia_d2 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosInt_Fluencia_d1 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_Fluencia_d02 As System.Windows.Forms.Label
  Friend WithEvents TBHilosInt_Fluencia_d0 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosInt_Fluencia_d3 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_Fluencia_d4 As System.Windows.Forms.Label
  Friend WithEvents GBHilosInt_EsfuerzosDef As System.Windows.Forms.GroupBox
  Friend WithEvents TBHilosInt_EsfDef_b4 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_EsfDef_b3 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_EsfDef_b2 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_EsfDef_b1 As System.Windows.Forms.TextBox
  Friend WithEvents TBHilosInt_EsfDef_b0 As System.Windows.Forms.TextBox
  Friend WithEvents LHilosInt_EsfDef_b4 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_EsfDef_b3 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_EsfDef_b2 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_EsfDef_b1 As System.Windows.Forms.Label
  Friend WithEvents LHilosInt_EsfDef_b0 As System.Windows.Forms.Label
  Friend WithEvents TBHiloInt_CoefDilTerm As System.Windows.Forms.TextBox
  Friend WithEvents TBHiloInt_ModElast As System.Windows.Forms.TextBox
  Friend WithEvents LHiloInt_CoefDilTerm As System.Windows.Forms.Label
  Friend WithEvents LHiloInt_ModElast As System.Windows.Forms.Label
  Friend WithEvents CBHilosIntExt_Diferentes As System.Windows.Forms.CheckBox
  Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
  Friend WithEvents TBTipo As System.Windows.Forms.TextBox
  Friend WithEvents LTipo As System.Windows.Forms.Label
  Friend WithEvents BContinuar As System.Windows.Forms.Button
  Friend WithEvents BGrafica As System.Windows.Forms.Button
  Friend WithEvents LTemperaturaReferencia As System.Windows.Forms.Label
  Friend WithEvents TBTemperaturaReferencia As System.Windows.Forms.TextBox
End Class
