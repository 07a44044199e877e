<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPropiedadesConductorDisponible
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPropiedadesConductorDisponible))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBComposición = New System.Windows.Forms.TextBox()
        Me.LComposición = New System.Windows.Forms.Label()
        Me.TBResistenciaA20Grados = New System.Windows.Forms.TextBox()
        Me.LResistenciaA20Grados = New System.Windows.Forms.Label()
        Me.TBNombreUNE = New System.Windows.Forms.TextBox()
        Me.LNombreUNE = New System.Windows.Forms.Label()
        Me.TabZonas = New System.Windows.Forms.TabControl()
        Me.ZonaA = New System.Windows.Forms.TabPage()
        Me.GBZonaA = New System.Windows.Forms.GroupBox()
        Me.LZonaACond1 = New System.Windows.Forms.Label()
        Me.TBZonaACond1 = New System.Windows.Forms.TextBox()
        Me.LZonaACond2 = New System.Windows.Forms.Label()
        Me.TBZonaACond2 = New System.Windows.Forms.TextBox()
        Me.ZonaB = New System.Windows.Forms.TabPage()
        Me.GBZonaB = New System.Windows.Forms.GroupBox()
        Me.LZonaBCond1 = New System.Windows.Forms.Label()
        Me.TBZonaBCond1 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond2 = New System.Windows.Forms.Label()
        Me.TBZonaBCond2 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond3 = New System.Windows.Forms.Label()
        Me.TBZonaBCond3 = New System.Windows.Forms.TextBox()
        Me.LZonaBCond4 = New System.Windows.Forms.Label()
        Me.TBZonaBCond4 = New System.Windows.Forms.TextBox()
        Me.ZonaC = New System.Windows.Forms.TabPage()
        Me.GBZonaC = New System.Windows.Forms.GroupBox()
        Me.LZonaCCond1 = New System.Windows.Forms.Label()
        Me.TBZonaCCond1 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond2 = New System.Windows.Forms.Label()
        Me.TBZonaCCond2 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond3 = New System.Windows.Forms.Label()
        Me.TBZonaCCond3 = New System.Windows.Forms.TextBox()
        Me.LZonaCCond4 = New System.Windows.Forms.Label()
        Me.TBZonaCCond4 = New System.Windows.Forms.TextBox()
        Me.LTenseLimPredefinido = New System.Windows.Forms.Label()
        Me.TBCoeficienteDilatacion = New System.Windows.Forms.TextBox()
        Me.TBModuloElasticidad = New System.Windows.Forms.TextBox()
        Me.TBCargaRotura = New System.Windows.Forms.TextBox()
        Me.TBDiametroAparente = New System.Windows.Forms.TextBox()
        Me.TBPeso = New System.Windows.Forms.TextBox()
        Me.TBSeccion = New System.Windows.Forms.TextBox()
        Me.TBNombre = New System.Windows.Forms.TextBox()
        Me.LCoeficienteDilatacion = New System.Windows.Forms.Label()
        Me.LModuloElasticidad = New System.Windows.Forms.Label()
        Me.LCargaRotura = New System.Windows.Forms.Label()
        Me.LDiametro = New System.Windows.Forms.Label()
        Me.LPeso = New System.Windows.Forms.Label()
        Me.LSeccion = New System.Windows.Forms.Label()
        Me.LNombre = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido.SuspendLayout()
        Me.TabZonas.SuspendLayout()
        Me.ZonaA.SuspendLayout()
        Me.GBZonaA.SuspendLayout()
        Me.ZonaB.SuspendLayout()
        Me.GBZonaB.SuspendLayout()
        Me.ZonaC.SuspendLayout()
        Me.GBZonaC.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBComposición)
        Me.PanelContenido.Controls.Add(Me.LComposición)
        Me.PanelContenido.Controls.Add(Me.TBResistenciaA20Grados)
        Me.PanelContenido.Controls.Add(Me.LResistenciaA20Grados)
        Me.PanelContenido.Controls.Add(Me.TBNombreUNE)
        Me.PanelContenido.Controls.Add(Me.LNombreUNE)
        Me.PanelContenido.Controls.Add(Me.TabZonas)
        Me.PanelContenido.Controls.Add(Me.LTenseLimPredefinido)
        Me.PanelContenido.Controls.Add(Me.TBCoeficienteDilatacion)
        Me.PanelContenido.Controls.Add(Me.TBModuloElasticidad)
        Me.PanelContenido.Controls.Add(Me.TBCargaRotura)
        Me.PanelContenido.Controls.Add(Me.TBDiametroAparente)
        Me.PanelContenido.Controls.Add(Me.TBPeso)
        Me.PanelContenido.Controls.Add(Me.TBSeccion)
        Me.PanelContenido.Controls.Add(Me.TBNombre)
        Me.PanelContenido.Controls.Add(Me.LCoeficienteDilatacion)
        Me.PanelContenido.Controls.Add(Me.LModuloElasticidad)
        Me.PanelContenido.Controls.Add(Me.LCargaRotura)
        Me.PanelContenido.Controls.Add(Me.LDiametro)
        Me.PanelContenido.Controls.Add(Me.LPeso)
        Me.PanelContenido.Controls.Add(Me.LSeccion)
        Me.PanelContenido.Controls.Add(Me.LNombre)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(559, 557)
        Me.PanelContenido.TabIndex = 0
        '
        'TBComposición
        '
        Me.TBComposición.Location = New System.Drawing.Point(381, 283)
        Me.TBComposición.Margin = New System.Windows.Forms.Padding(4)
        Me.TBComposición.Name = "TBComposición"
        Me.TBComposición.ReadOnly = True
        Me.TBComposición.Size = New System.Drawing.Size(132, 22)
        Me.TBComposición.TabIndex = 19
        Me.TBComposición.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LComposición
        '
        Me.LComposición.AutoSize = True
        Me.LComposición.Location = New System.Drawing.Point(11, 286)
        Me.LComposición.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LComposición.Name = "LComposición"
        Me.LComposición.Size = New System.Drawing.Size(88, 17)
        Me.LComposición.TabIndex = 18
        Me.LComposición.Text = "Composición"
        '
        'TBResistenciaA20Grados
        '
        Me.TBResistenciaA20Grados.Location = New System.Drawing.Point(381, 253)
        Me.TBResistenciaA20Grados.Margin = New System.Windows.Forms.Padding(4)
        Me.TBResistenciaA20Grados.Name = "TBResistenciaA20Grados"
        Me.TBResistenciaA20Grados.ReadOnly = True
        Me.TBResistenciaA20Grados.Size = New System.Drawing.Size(132, 22)
        Me.TBResistenciaA20Grados.TabIndex = 17
        Me.TBResistenciaA20Grados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LResistenciaA20Grados
        '
        Me.LResistenciaA20Grados.AutoSize = True
        Me.LResistenciaA20Grados.Location = New System.Drawing.Point(11, 256)
        Me.LResistenciaA20Grados.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LResistenciaA20Grados.Name = "LResistenciaA20Grados"
        Me.LResistenciaA20Grados.Size = New System.Drawing.Size(161, 17)
        Me.LResistenciaA20Grados.TabIndex = 16
        Me.LResistenciaA20Grados.Text = "Resistencia a 20 grados"
        '
        'TBNombreUNE
        '
        Me.TBNombreUNE.Location = New System.Drawing.Point(381, 43)
        Me.TBNombreUNE.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNombreUNE.Name = "TBNombreUNE"
        Me.TBNombreUNE.ReadOnly = True
        Me.TBNombreUNE.Size = New System.Drawing.Size(132, 22)
        Me.TBNombreUNE.TabIndex = 3
        Me.TBNombreUNE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LNombreUNE
        '
        Me.LNombreUNE.AutoSize = True
        Me.LNombreUNE.Location = New System.Drawing.Point(11, 46)
        Me.LNombreUNE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombreUNE.Name = "LNombreUNE"
        Me.LNombreUNE.Size = New System.Drawing.Size(91, 17)
        Me.LNombreUNE.TabIndex = 2
        Me.LNombreUNE.Text = "Nombre UNE"
        '
        'TabZonas
        '
        Me.TabZonas.Controls.Add(Me.ZonaA)
        Me.TabZonas.Controls.Add(Me.ZonaB)
        Me.TabZonas.Controls.Add(Me.ZonaC)
        Me.TabZonas.Location = New System.Drawing.Point(15, 335)
        Me.TabZonas.Margin = New System.Windows.Forms.Padding(4)
        Me.TabZonas.Name = "TabZonas"
        Me.TabZonas.SelectedIndex = 0
        Me.TabZonas.Size = New System.Drawing.Size(527, 191)
        Me.TabZonas.TabIndex = 21
        '
        'ZonaA
        '
        Me.ZonaA.Controls.Add(Me.GBZonaA)
        Me.ZonaA.Location = New System.Drawing.Point(4, 25)
        Me.ZonaA.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaA.Name = "ZonaA"
        Me.ZonaA.Padding = New System.Windows.Forms.Padding(4)
        Me.ZonaA.Size = New System.Drawing.Size(519, 162)
        Me.ZonaA.TabIndex = 0
        Me.ZonaA.Text = "Zona A"
        Me.ZonaA.UseVisualStyleBackColor = True
        '
        'GBZonaA
        '
        Me.GBZonaA.Controls.Add(Me.LZonaACond1)
        Me.GBZonaA.Controls.Add(Me.TBZonaACond1)
        Me.GBZonaA.Controls.Add(Me.LZonaACond2)
        Me.GBZonaA.Controls.Add(Me.TBZonaACond2)
        Me.GBZonaA.Location = New System.Drawing.Point(3, 0)
        Me.GBZonaA.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaA.Name = "GBZonaA"
        Me.GBZonaA.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaA.Size = New System.Drawing.Size(505, 148)
        Me.GBZonaA.TabIndex = 22
        Me.GBZonaA.TabStop = False
        '
        'LZonaACond1
        '
        Me.LZonaACond1.AutoSize = True
        Me.LZonaACond1.Location = New System.Drawing.Point(7, 21)
        Me.LZonaACond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond1.Name = "LZonaACond1"
        Me.LZonaACond1.Size = New System.Drawing.Size(122, 17)
        Me.LZonaACond1.TabIndex = 23
        Me.LZonaACond1.Text = "Condición 1 (daN)"
        '
        'TBZonaACond1
        '
        Me.TBZonaACond1.Location = New System.Drawing.Point(359, 17)
        Me.TBZonaACond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond1.Name = "TBZonaACond1"
        Me.TBZonaACond1.ReadOnly = True
        Me.TBZonaACond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond1.TabIndex = 24
        Me.TBZonaACond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaACond2
        '
        Me.LZonaACond2.AutoSize = True
        Me.LZonaACond2.Location = New System.Drawing.Point(7, 53)
        Me.LZonaACond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaACond2.Name = "LZonaACond2"
        Me.LZonaACond2.Size = New System.Drawing.Size(122, 17)
        Me.LZonaACond2.TabIndex = 25
        Me.LZonaACond2.Text = "Condición 2 (daN)"
        '
        'TBZonaACond2
        '
        Me.TBZonaACond2.Location = New System.Drawing.Point(359, 49)
        Me.TBZonaACond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaACond2.Name = "TBZonaACond2"
        Me.TBZonaACond2.ReadOnly = True
        Me.TBZonaACond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaACond2.TabIndex = 26
        Me.TBZonaACond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZonaB
        '
        Me.ZonaB.Controls.Add(Me.GBZonaB)
        Me.ZonaB.Location = New System.Drawing.Point(4, 25)
        Me.ZonaB.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaB.Name = "ZonaB"
        Me.ZonaB.Padding = New System.Windows.Forms.Padding(4)
        Me.ZonaB.Size = New System.Drawing.Size(519, 162)
        Me.ZonaB.TabIndex = 1
        Me.ZonaB.Text = "ZonaB"
        Me.ZonaB.UseVisualStyleBackColor = True
        '
        'GBZonaB
        '
        Me.GBZonaB.Controls.Add(Me.LZonaBCond1)
        Me.GBZonaB.Controls.Add(Me.TBZonaBCond1)
        Me.GBZonaB.Controls.Add(Me.LZonaBCond2)
        Me.GBZonaB.Controls.Add(Me.TBZonaBCond2)
        Me.GBZonaB.Controls.Add(Me.LZonaBCond3)
        Me.GBZonaB.Controls.Add(Me.TBZonaBCond3)
        Me.GBZonaB.Controls.Add(Me.LZonaBCond4)
        Me.GBZonaB.Controls.Add(Me.TBZonaBCond4)
        Me.GBZonaB.Location = New System.Drawing.Point(3, 0)
        Me.GBZonaB.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaB.Name = "GBZonaB"
        Me.GBZonaB.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaB.Size = New System.Drawing.Size(505, 148)
        Me.GBZonaB.TabIndex = 22
        Me.GBZonaB.TabStop = False
        '
        'LZonaBCond1
        '
        Me.LZonaBCond1.AutoSize = True
        Me.LZonaBCond1.Location = New System.Drawing.Point(7, 21)
        Me.LZonaBCond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond1.Name = "LZonaBCond1"
        Me.LZonaBCond1.Size = New System.Drawing.Size(122, 17)
        Me.LZonaBCond1.TabIndex = 23
        Me.LZonaBCond1.Text = "Condición 1 (daN)"
        '
        'TBZonaBCond1
        '
        Me.TBZonaBCond1.Location = New System.Drawing.Point(359, 17)
        Me.TBZonaBCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond1.Name = "TBZonaBCond1"
        Me.TBZonaBCond1.ReadOnly = True
        Me.TBZonaBCond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond1.TabIndex = 24
        Me.TBZonaBCond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond2
        '
        Me.LZonaBCond2.AutoSize = True
        Me.LZonaBCond2.Location = New System.Drawing.Point(7, 53)
        Me.LZonaBCond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond2.Name = "LZonaBCond2"
        Me.LZonaBCond2.Size = New System.Drawing.Size(122, 17)
        Me.LZonaBCond2.TabIndex = 25
        Me.LZonaBCond2.Text = "Condición 2 (daN)"
        '
        'TBZonaBCond2
        '
        Me.TBZonaBCond2.Location = New System.Drawing.Point(359, 49)
        Me.TBZonaBCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond2.Name = "TBZonaBCond2"
        Me.TBZonaBCond2.ReadOnly = True
        Me.TBZonaBCond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond2.TabIndex = 26
        Me.TBZonaBCond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond3
        '
        Me.LZonaBCond3.AutoSize = True
        Me.LZonaBCond3.Location = New System.Drawing.Point(7, 85)
        Me.LZonaBCond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond3.Name = "LZonaBCond3"
        Me.LZonaBCond3.Size = New System.Drawing.Size(122, 17)
        Me.LZonaBCond3.TabIndex = 27
        Me.LZonaBCond3.Text = "Condición 3 (daN)"
        '
        'TBZonaBCond3
        '
        Me.TBZonaBCond3.Location = New System.Drawing.Point(359, 81)
        Me.TBZonaBCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond3.Name = "TBZonaBCond3"
        Me.TBZonaBCond3.ReadOnly = True
        Me.TBZonaBCond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond3.TabIndex = 28
        Me.TBZonaBCond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaBCond4
        '
        Me.LZonaBCond4.AutoSize = True
        Me.LZonaBCond4.Location = New System.Drawing.Point(7, 117)
        Me.LZonaBCond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaBCond4.Name = "LZonaBCond4"
        Me.LZonaBCond4.Size = New System.Drawing.Size(122, 17)
        Me.LZonaBCond4.TabIndex = 29
        Me.LZonaBCond4.Text = "Condición 4 (daN)"
        '
        'TBZonaBCond4
        '
        Me.TBZonaBCond4.Location = New System.Drawing.Point(359, 113)
        Me.TBZonaBCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaBCond4.Name = "TBZonaBCond4"
        Me.TBZonaBCond4.ReadOnly = True
        Me.TBZonaBCond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaBCond4.TabIndex = 30
        Me.TBZonaBCond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZonaC
        '
        Me.ZonaC.Controls.Add(Me.GBZonaC)
        Me.ZonaC.Location = New System.Drawing.Point(4, 25)
        Me.ZonaC.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonaC.Name = "ZonaC"
        Me.ZonaC.Size = New System.Drawing.Size(519, 162)
        Me.ZonaC.TabIndex = 2
        Me.ZonaC.Text = "ZonaC"
        Me.ZonaC.UseVisualStyleBackColor = True
        '
        'GBZonaC
        '
        Me.GBZonaC.Controls.Add(Me.LZonaCCond1)
        Me.GBZonaC.Controls.Add(Me.TBZonaCCond1)
        Me.GBZonaC.Controls.Add(Me.LZonaCCond2)
        Me.GBZonaC.Controls.Add(Me.TBZonaCCond2)
        Me.GBZonaC.Controls.Add(Me.LZonaCCond3)
        Me.GBZonaC.Controls.Add(Me.TBZonaCCond3)
        Me.GBZonaC.Controls.Add(Me.LZonaCCond4)
        Me.GBZonaC.Controls.Add(Me.TBZonaCCond4)
        Me.GBZonaC.Location = New System.Drawing.Point(3, 0)
        Me.GBZonaC.Margin = New System.Windows.Forms.Padding(4)
        Me.GBZonaC.Name = "GBZonaC"
        Me.GBZonaC.Padding = New System.Windows.Forms.Padding(4)
        Me.GBZonaC.Size = New System.Drawing.Size(505, 148)
        Me.GBZonaC.TabIndex = 0
        Me.GBZonaC.TabStop = False
        '
        'LZonaCCond1
        '
        Me.LZonaCCond1.AutoSize = True
        Me.LZonaCCond1.Location = New System.Drawing.Point(7, 21)
        Me.LZonaCCond1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond1.Name = "LZonaCCond1"
        Me.LZonaCCond1.Size = New System.Drawing.Size(122, 17)
        Me.LZonaCCond1.TabIndex = 23
        Me.LZonaCCond1.Text = "Condición 1 (daN)"
        '
        'TBZonaCCond1
        '
        Me.TBZonaCCond1.Location = New System.Drawing.Point(359, 17)
        Me.TBZonaCCond1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond1.Name = "TBZonaCCond1"
        Me.TBZonaCCond1.ReadOnly = True
        Me.TBZonaCCond1.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond1.TabIndex = 24
        Me.TBZonaCCond1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond2
        '
        Me.LZonaCCond2.AutoSize = True
        Me.LZonaCCond2.Location = New System.Drawing.Point(7, 53)
        Me.LZonaCCond2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond2.Name = "LZonaCCond2"
        Me.LZonaCCond2.Size = New System.Drawing.Size(122, 17)
        Me.LZonaCCond2.TabIndex = 25
        Me.LZonaCCond2.Text = "Condición 2 (daN)"
        '
        'TBZonaCCond2
        '
        Me.TBZonaCCond2.Location = New System.Drawing.Point(359, 49)
        Me.TBZonaCCond2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond2.Name = "TBZonaCCond2"
        Me.TBZonaCCond2.ReadOnly = True
        Me.TBZonaCCond2.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond2.TabIndex = 26
        Me.TBZonaCCond2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond3
        '
        Me.LZonaCCond3.AutoSize = True
        Me.LZonaCCond3.Location = New System.Drawing.Point(7, 85)
        Me.LZonaCCond3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond3.Name = "LZonaCCond3"
        Me.LZonaCCond3.Size = New System.Drawing.Size(122, 17)
        Me.LZonaCCond3.TabIndex = 27
        Me.LZonaCCond3.Text = "Condición 3 (daN)"
        '
        'TBZonaCCond3
        '
        Me.TBZonaCCond3.Location = New System.Drawing.Point(359, 81)
        Me.TBZonaCCond3.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond3.Name = "TBZonaCCond3"
        Me.TBZonaCCond3.ReadOnly = True
        Me.TBZonaCCond3.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond3.TabIndex = 28
        Me.TBZonaCCond3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZonaCCond4
        '
        Me.LZonaCCond4.AutoSize = True
        Me.LZonaCCond4.Location = New System.Drawing.Point(7, 117)
        Me.LZonaCCond4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LZonaCCond4.Name = "LZonaCCond4"
        Me.LZonaCCond4.Size = New System.Drawing.Size(122, 17)
        Me.LZonaCCond4.TabIndex = 29
        Me.LZonaCCond4.Text = "Condición 4 (daN)"
        '
        'TBZonaCCond4
        '
        Me.TBZonaCCond4.Location = New System.Drawing.Point(359, 113)
        Me.TBZonaCCond4.Margin = New System.Windows.Forms.Padding(4)
        Me.TBZonaCCond4.Name = "TBZonaCCond4"
        Me.TBZonaCCond4.ReadOnly = True
        Me.TBZonaCCond4.Size = New System.Drawing.Size(132, 22)
        Me.TBZonaCCond4.TabIndex = 30
        Me.TBZonaCCond4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LTenseLimPredefinido
        '
        Me.LTenseLimPredefinido.AutoSize = True
        Me.LTenseLimPredefinido.Location = New System.Drawing.Point(11, 313)
        Me.LTenseLimPredefinido.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTenseLimPredefinido.Name = "LTenseLimPredefinido"
        Me.LTenseLimPredefinido.Size = New System.Drawing.Size(257, 17)
        Me.LTenseLimPredefinido.TabIndex = 20
        Me.LTenseLimPredefinido.Text = "Tense limitante predefinido ( Opcional )"
        '
        'TBCoeficienteDilatacion
        '
        Me.TBCoeficienteDilatacion.Location = New System.Drawing.Point(381, 223)
        Me.TBCoeficienteDilatacion.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCoeficienteDilatacion.Name = "TBCoeficienteDilatacion"
        Me.TBCoeficienteDilatacion.ReadOnly = True
        Me.TBCoeficienteDilatacion.Size = New System.Drawing.Size(132, 22)
        Me.TBCoeficienteDilatacion.TabIndex = 15
        Me.TBCoeficienteDilatacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBModuloElasticidad
        '
        Me.TBModuloElasticidad.Location = New System.Drawing.Point(381, 193)
        Me.TBModuloElasticidad.Margin = New System.Windows.Forms.Padding(4)
        Me.TBModuloElasticidad.Name = "TBModuloElasticidad"
        Me.TBModuloElasticidad.ReadOnly = True
        Me.TBModuloElasticidad.Size = New System.Drawing.Size(132, 22)
        Me.TBModuloElasticidad.TabIndex = 13
        Me.TBModuloElasticidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCargaRotura
        '
        Me.TBCargaRotura.Location = New System.Drawing.Point(381, 163)
        Me.TBCargaRotura.Margin = New System.Windows.Forms.Padding(4)
        Me.TBCargaRotura.Name = "TBCargaRotura"
        Me.TBCargaRotura.ReadOnly = True
        Me.TBCargaRotura.Size = New System.Drawing.Size(132, 22)
        Me.TBCargaRotura.TabIndex = 11
        Me.TBCargaRotura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBDiametroAparente
        '
        Me.TBDiametroAparente.Location = New System.Drawing.Point(381, 133)
        Me.TBDiametroAparente.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDiametroAparente.Name = "TBDiametroAparente"
        Me.TBDiametroAparente.ReadOnly = True
        Me.TBDiametroAparente.Size = New System.Drawing.Size(132, 22)
        Me.TBDiametroAparente.TabIndex = 9
        Me.TBDiametroAparente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBPeso
        '
        Me.TBPeso.Location = New System.Drawing.Point(381, 103)
        Me.TBPeso.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPeso.Name = "TBPeso"
        Me.TBPeso.ReadOnly = True
        Me.TBPeso.Size = New System.Drawing.Size(132, 22)
        Me.TBPeso.TabIndex = 7
        Me.TBPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBSeccion
        '
        Me.TBSeccion.Location = New System.Drawing.Point(381, 73)
        Me.TBSeccion.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSeccion.Name = "TBSeccion"
        Me.TBSeccion.ReadOnly = True
        Me.TBSeccion.Size = New System.Drawing.Size(132, 22)
        Me.TBSeccion.TabIndex = 5
        Me.TBSeccion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBNombre
        '
        Me.TBNombre.Location = New System.Drawing.Point(381, 13)
        Me.TBNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNombre.Name = "TBNombre"
        Me.TBNombre.ReadOnly = True
        Me.TBNombre.Size = New System.Drawing.Size(132, 22)
        Me.TBNombre.TabIndex = 1
        Me.TBNombre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LCoeficienteDilatacion
        '
        Me.LCoeficienteDilatacion.AutoSize = True
        Me.LCoeficienteDilatacion.Location = New System.Drawing.Point(11, 226)
        Me.LCoeficienteDilatacion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCoeficienteDilatacion.Name = "LCoeficienteDilatacion"
        Me.LCoeficienteDilatacion.Size = New System.Drawing.Size(233, 17)
        Me.LCoeficienteDilatacion.TabIndex = 14
        Me.LCoeficienteDilatacion.Text = "Coef.  dilatación ( º Ce -1 x 10 e -6 )"
        '
        'LModuloElasticidad
        '
        Me.LModuloElasticidad.AutoSize = True
        Me.LModuloElasticidad.Location = New System.Drawing.Point(11, 196)
        Me.LModuloElasticidad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LModuloElasticidad.Name = "LModuloElasticidad"
        Me.LModuloElasticidad.Size = New System.Drawing.Size(216, 17)
        Me.LModuloElasticidad.TabIndex = 12
        Me.LModuloElasticidad.Text = "Módulo elasticidad ( daN / mm ² )"
        '
        'LCargaRotura
        '
        Me.LCargaRotura.AutoSize = True
        Me.LCargaRotura.Location = New System.Drawing.Point(11, 166)
        Me.LCargaRotura.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCargaRotura.Name = "LCargaRotura"
        Me.LCargaRotura.Size = New System.Drawing.Size(136, 17)
        Me.LCargaRotura.TabIndex = 10
        Me.LCargaRotura.Text = "Carga rotura ( daN )"
        '
        'LDiametro
        '
        Me.LDiametro.AutoSize = True
        Me.LDiametro.Location = New System.Drawing.Point(11, 136)
        Me.LDiametro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDiametro.Name = "LDiametro"
        Me.LDiametro.Size = New System.Drawing.Size(170, 17)
        Me.LDiametro.TabIndex = 8
        Me.LDiametro.Text = "Diámetro aparente ( mm )"
        '
        'LPeso
        '
        Me.LPeso.AutoSize = True
        Me.LPeso.Location = New System.Drawing.Point(11, 106)
        Me.LPeso.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(102, 17)
        Me.LPeso.TabIndex = 6
        Me.LPeso.Text = "Peso ( Kg / m )"
        '
        'LSeccion
        '
        Me.LSeccion.AutoSize = True
        Me.LSeccion.Location = New System.Drawing.Point(11, 76)
        Me.LSeccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LSeccion.Name = "LSeccion"
        Me.LSeccion.Size = New System.Drawing.Size(111, 17)
        Me.LSeccion.TabIndex = 4
        Me.LSeccion.Text = "Sección ( mm ² )"
        '
        'LNombre
        '
        Me.LNombre.AutoSize = True
        Me.LNombre.Location = New System.Drawing.Point(11, 16)
        Me.LNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(58, 17)
        Me.LNombre.TabIndex = 0
        Me.LNombre.Text = "Nombre"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 537)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(559, 45)
        Me.PanelBotones.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(244, 7)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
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
        '
        'FPropiedadesConductorDisponible
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BContinuar
        Me.ClientSize = New System.Drawing.Size(559, 582)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FPropiedadesConductorDisponible"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Propiedades del conductor disponible"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TabZonas.ResumeLayout(False)
        Me.ZonaA.ResumeLayout(False)
        Me.GBZonaA.ResumeLayout(False)
        Me.GBZonaA.PerformLayout()
        Me.ZonaB.ResumeLayout(False)
        Me.GBZonaB.ResumeLayout(False)
        Me.GBZonaB.PerformLayout()
        Me.ZonaC.ResumeLayout(False)
        Me.GBZonaC.ResumeLayout(False)
        Me.GBZonaC.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents LNombre As System.Windows.Forms.Label
    Friend WithEvents LSeccion As System.Windows.Forms.Label
    Friend WithEvents TabZonas As System.Windows.Forms.TabControl
    Friend WithEvents ZonaA As System.Windows.Forms.TabPage
    Friend WithEvents TBZonaACond2 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaACond1 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaACond2 As System.Windows.Forms.Label
    Friend WithEvents LZonaACond1 As System.Windows.Forms.Label
    Friend WithEvents ZonaB As System.Windows.Forms.TabPage
    Friend WithEvents ZonaC As System.Windows.Forms.TabPage
    Friend WithEvents LTenseLimPredefinido As System.Windows.Forms.Label
    Friend WithEvents TBCoeficienteDilatacion As System.Windows.Forms.TextBox
    Friend WithEvents TBModuloElasticidad As System.Windows.Forms.TextBox
    Friend WithEvents TBCargaRotura As System.Windows.Forms.TextBox
    Friend WithEvents TBDiametroAparente As System.Windows.Forms.TextBox
    Friend WithEvents TBPeso As System.Windows.Forms.TextBox
    Friend WithEvents TBSeccion As System.Windows.Forms.TextBox
    Friend WithEvents TBNombre As System.Windows.Forms.TextBox
    Friend WithEvents LCoeficienteDilatacion As System.Windows.Forms.Label
    Friend WithEvents LModuloElasticidad As System.Windows.Forms.Label
    Friend WithEvents LCargaRotura As System.Windows.Forms.Label
    Friend WithEvents LDiametro As System.Windows.Forms.Label
    Friend WithEvents LPeso As System.Windows.Forms.Label
    Friend WithEvents TBZonaBCond4 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaBCond1 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaBCond4 As System.Windows.Forms.Label
    Friend WithEvents LZonaBCond1 As System.Windows.Forms.Label
    Friend WithEvents LZonaBCond3 As System.Windows.Forms.Label
    Friend WithEvents LZonaBCond2 As System.Windows.Forms.Label
    Friend WithEvents TBZonaBCond3 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaBCond2 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaCCond3 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaCCond2 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaCCond3 As System.Windows.Forms.Label
    Friend WithEvents LZonaCCond2 As System.Windows.Forms.Label
    Friend WithEvents TBZonaCCond4 As System.Windows.Forms.TextBox
    Friend WithEvents TBZonaCCond1 As System.Windows.Forms.TextBox
    Friend WithEvents LZonaCCond4 As System.Windows.Forms.Label
    Friend WithEvents LZonaCCond1 As System.Windows.Forms.Label
    Friend WithEvents TBNombreUNE As System.Windows.Forms.TextBox
    Friend WithEvents LNombreUNE As System.Windows.Forms.Label
    Friend WithEvents TBComposición As System.Windows.Forms.TextBox
    Friend WithEvents LComposición As System.Windows.Forms.Label
    Friend WithEvents TBResistenciaA20Grados As System.Windows.Forms.TextBox
    Friend WithEvents LResistenciaA20Grados As System.Windows.Forms.Label
    Friend WithEvents GBZonaA As System.Windows.Forms.GroupBox
    Friend WithEvents GBZonaB As System.Windows.Forms.GroupBox
    Friend WithEvents GBZonaC As System.Windows.Forms.GroupBox
End Class
