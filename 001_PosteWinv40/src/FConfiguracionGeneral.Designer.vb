<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfiguracionGeneral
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
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConfiguracionGeneral))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Magnitud")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ángulos", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Referencia desnivel")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Referencia apoyo")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cotas", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Alturas")
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.PanelMagnitud = New System.Windows.Forms.Panel()
        Me.GBMagnitud = New System.Windows.Forms.GroupBox()
        Me.RBMagnitudGradosSexagesimales = New System.Windows.Forms.RadioButton()
        Me.ListaImagenes2 = New System.Windows.Forms.ImageList(Me.components)
        Me.RBMagnitudGradosCentesimales = New System.Windows.Forms.RadioButton()
        Me.PanelAlturas = New System.Windows.Forms.Panel()
        Me.GBAlturas = New System.Windows.Forms.GroupBox()
        Me.RBAlturasSueloCrucetaInferior = New System.Windows.Forms.RadioButton()
        Me.RBAlturasSueloPuntoEngrape = New System.Windows.Forms.RadioButton()
        Me.PanelRefDesnivel = New System.Windows.Forms.Panel()
        Me.GBRefDesnivel = New System.Windows.Forms.GroupBox()
        Me.RBRefDesnivelCota2Cota1 = New System.Windows.Forms.RadioButton()
        Me.RBRefDesnivelCota1Cota2 = New System.Windows.Forms.RadioButton()
        Me.PanelTipo = New System.Windows.Forms.Panel()
        Me.GBTipo = New System.Windows.Forms.GroupBox()
        Me.RBTipoComprendido = New System.Windows.Forms.RadioButton()
        Me.RBTipoDesvio = New System.Windows.Forms.RadioButton()
        Me.PanelRefApoyo = New System.Windows.Forms.Panel()
        Me.GBRefApoyo = New System.Windows.Forms.GroupBox()
        Me.RBRefApoyoAGrapa = New System.Windows.Forms.RadioButton()
        Me.RBRefApoyoASuelo = New System.Windows.Forms.RadioButton()
        Me.TVConfiguracion = New System.Windows.Forms.TreeView()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes1 = New System.Windows.Forms.ImageList(Me.components)
        Me.bCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.PanelMagnitud.SuspendLayout()
        Me.GBMagnitud.SuspendLayout()
        Me.PanelAlturas.SuspendLayout()
        Me.GBAlturas.SuspendLayout()
        Me.PanelRefDesnivel.SuspendLayout()
        Me.GBRefDesnivel.SuspendLayout()
        Me.PanelTipo.SuspendLayout()
        Me.GBTipo.SuspendLayout()
        Me.PanelRefApoyo.SuspendLayout()
        Me.GBRefApoyo.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.PanelMagnitud)
        Me.PanelContenido.Controls.Add(Me.PanelAlturas)
        Me.PanelContenido.Controls.Add(Me.PanelRefDesnivel)
        Me.PanelContenido.Controls.Add(Me.PanelTipo)
        Me.PanelContenido.Controls.Add(Me.PanelRefApoyo)
        Me.PanelContenido.Controls.Add(Me.TVConfiguracion)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(661, 301)
        Me.PanelContenido.TabIndex = 0
        '
        'PanelMagnitud
        '
        Me.PanelMagnitud.Controls.Add(Me.GBMagnitud)
        Me.PanelMagnitud.Location = New System.Drawing.Point(216, 12)
        Me.PanelMagnitud.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMagnitud.Name = "PanelMagnitud"
        Me.PanelMagnitud.Size = New System.Drawing.Size(433, 277)
        Me.PanelMagnitud.TabIndex = 1
        '
        'GBMagnitud
        '
        Me.GBMagnitud.Controls.Add(Me.RBMagnitudGradosSexagesimales)
        Me.GBMagnitud.Controls.Add(Me.RBMagnitudGradosCentesimales)
        Me.GBMagnitud.Location = New System.Drawing.Point(4, 4)
        Me.GBMagnitud.Margin = New System.Windows.Forms.Padding(4)
        Me.GBMagnitud.Name = "GBMagnitud"
        Me.GBMagnitud.Padding = New System.Windows.Forms.Padding(4)
        Me.GBMagnitud.Size = New System.Drawing.Size(424, 268)
        Me.GBMagnitud.TabIndex = 0
        Me.GBMagnitud.TabStop = False
        Me.GBMagnitud.Text = " Magnitud "
        '
        'RBMagnitudGradosSexagesimales
        '
        Me.RBMagnitudGradosSexagesimales.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBMagnitudGradosSexagesimales.ImageIndex = 1
        Me.RBMagnitudGradosSexagesimales.ImageList = Me.ListaImagenes2
        Me.RBMagnitudGradosSexagesimales.Location = New System.Drawing.Point(219, 28)
        Me.RBMagnitudGradosSexagesimales.Margin = New System.Windows.Forms.Padding(4)
        Me.RBMagnitudGradosSexagesimales.Name = "RBMagnitudGradosSexagesimales"
        Me.RBMagnitudGradosSexagesimales.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBMagnitudGradosSexagesimales.Size = New System.Drawing.Size(189, 224)
        Me.RBMagnitudGradosSexagesimales.TabIndex = 1
        Me.RBMagnitudGradosSexagesimales.TabStop = True
        Me.RBMagnitudGradosSexagesimales.Text = "Grados Sexagesimales"
        Me.RBMagnitudGradosSexagesimales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBMagnitudGradosSexagesimales.UseVisualStyleBackColor = True
        '
        'ListaImagenes2
        '
        Me.ListaImagenes2.ImageStream = CType(resources.GetObject("ListaImagenes2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes2.TransparentColor = System.Drawing.Color.Empty
        Me.ListaImagenes2.Images.SetKeyName(0, "angulo100.bmp")
        Me.ListaImagenes2.Images.SetKeyName(1, "angulo90.bmp")
        Me.ListaImagenes2.Images.SetKeyName(2, "desvio.bmp")
        Me.ListaImagenes2.Images.SetKeyName(3, "comprendido.bmp")
        Me.ListaImagenes2.Images.SetKeyName(4, "cota 2-cota1.bmp")
        Me.ListaImagenes2.Images.SetKeyName(5, "cota 1-cota 2.bmp")
        Me.ListaImagenes2.Images.SetKeyName(6, "a suelo.bmp")
        Me.ListaImagenes2.Images.SetKeyName(7, "a grapa.bmp")
        Me.ListaImagenes2.Images.SetKeyName(8, "suelo punto engrape.bmp")
        Me.ListaImagenes2.Images.SetKeyName(9, "suelo cruceta inferior.bmp")
        '
        'RBMagnitudGradosCentesimales
        '
        Me.RBMagnitudGradosCentesimales.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBMagnitudGradosCentesimales.ImageIndex = 0
        Me.RBMagnitudGradosCentesimales.ImageList = Me.ListaImagenes2
        Me.RBMagnitudGradosCentesimales.Location = New System.Drawing.Point(16, 28)
        Me.RBMagnitudGradosCentesimales.Margin = New System.Windows.Forms.Padding(4)
        Me.RBMagnitudGradosCentesimales.Name = "RBMagnitudGradosCentesimales"
        Me.RBMagnitudGradosCentesimales.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBMagnitudGradosCentesimales.Size = New System.Drawing.Size(189, 224)
        Me.RBMagnitudGradosCentesimales.TabIndex = 0
        Me.RBMagnitudGradosCentesimales.TabStop = True
        Me.RBMagnitudGradosCentesimales.Text = "Grados Centesimales"
        Me.RBMagnitudGradosCentesimales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBMagnitudGradosCentesimales.UseVisualStyleBackColor = True
        '
        'PanelAlturas
        '
        Me.PanelAlturas.Controls.Add(Me.GBAlturas)
        Me.PanelAlturas.Location = New System.Drawing.Point(216, 12)
        Me.PanelAlturas.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelAlturas.Name = "PanelAlturas"
        Me.PanelAlturas.Size = New System.Drawing.Size(433, 277)
        Me.PanelAlturas.TabIndex = 5
        '
        'GBAlturas
        '
        Me.GBAlturas.Controls.Add(Me.RBAlturasSueloCrucetaInferior)
        Me.GBAlturas.Controls.Add(Me.RBAlturasSueloPuntoEngrape)
        Me.GBAlturas.Location = New System.Drawing.Point(4, 4)
        Me.GBAlturas.Margin = New System.Windows.Forms.Padding(4)
        Me.GBAlturas.Name = "GBAlturas"
        Me.GBAlturas.Padding = New System.Windows.Forms.Padding(4)
        Me.GBAlturas.Size = New System.Drawing.Size(424, 268)
        Me.GBAlturas.TabIndex = 0
        Me.GBAlturas.TabStop = False
        Me.GBAlturas.Text = " Alturas "
        '
        'RBAlturasSueloCrucetaInferior
        '
        Me.RBAlturasSueloCrucetaInferior.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBAlturasSueloCrucetaInferior.FlatAppearance.BorderSize = 3
        Me.RBAlturasSueloCrucetaInferior.ImageIndex = 9
        Me.RBAlturasSueloCrucetaInferior.ImageList = Me.ListaImagenes2
        Me.RBAlturasSueloCrucetaInferior.Location = New System.Drawing.Point(219, 28)
        Me.RBAlturasSueloCrucetaInferior.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAlturasSueloCrucetaInferior.Name = "RBAlturasSueloCrucetaInferior"
        Me.RBAlturasSueloCrucetaInferior.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBAlturasSueloCrucetaInferior.Size = New System.Drawing.Size(189, 224)
        Me.RBAlturasSueloCrucetaInferior.TabIndex = 6
        Me.RBAlturasSueloCrucetaInferior.Text = "Suelo - cruceta inferior"
        Me.RBAlturasSueloCrucetaInferior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBAlturasSueloCrucetaInferior.UseVisualStyleBackColor = True
        '
        'RBAlturasSueloPuntoEngrape
        '
        Me.RBAlturasSueloPuntoEngrape.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBAlturasSueloPuntoEngrape.BackColor = System.Drawing.SystemColors.Control
        Me.RBAlturasSueloPuntoEngrape.Checked = True
        Me.RBAlturasSueloPuntoEngrape.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RBAlturasSueloPuntoEngrape.ImageIndex = 8
        Me.RBAlturasSueloPuntoEngrape.ImageList = Me.ListaImagenes2
        Me.RBAlturasSueloPuntoEngrape.Location = New System.Drawing.Point(16, 28)
        Me.RBAlturasSueloPuntoEngrape.Margin = New System.Windows.Forms.Padding(4)
        Me.RBAlturasSueloPuntoEngrape.Name = "RBAlturasSueloPuntoEngrape"
        Me.RBAlturasSueloPuntoEngrape.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBAlturasSueloPuntoEngrape.Size = New System.Drawing.Size(189, 224)
        Me.RBAlturasSueloPuntoEngrape.TabIndex = 5
        Me.RBAlturasSueloPuntoEngrape.TabStop = True
        Me.RBAlturasSueloPuntoEngrape.Text = "Suelo - punto engrape"
        Me.RBAlturasSueloPuntoEngrape.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBAlturasSueloPuntoEngrape.UseVisualStyleBackColor = True
        '
        'PanelRefDesnivel
        '
        Me.PanelRefDesnivel.Controls.Add(Me.GBRefDesnivel)
        Me.PanelRefDesnivel.Location = New System.Drawing.Point(216, 12)
        Me.PanelRefDesnivel.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelRefDesnivel.Name = "PanelRefDesnivel"
        Me.PanelRefDesnivel.Size = New System.Drawing.Size(433, 277)
        Me.PanelRefDesnivel.TabIndex = 3
        '
        'GBRefDesnivel
        '
        Me.GBRefDesnivel.Controls.Add(Me.RBRefDesnivelCota2Cota1)
        Me.GBRefDesnivel.Controls.Add(Me.RBRefDesnivelCota1Cota2)
        Me.GBRefDesnivel.Location = New System.Drawing.Point(4, 4)
        Me.GBRefDesnivel.Margin = New System.Windows.Forms.Padding(4)
        Me.GBRefDesnivel.Name = "GBRefDesnivel"
        Me.GBRefDesnivel.Padding = New System.Windows.Forms.Padding(4)
        Me.GBRefDesnivel.Size = New System.Drawing.Size(424, 268)
        Me.GBRefDesnivel.TabIndex = 0
        Me.GBRefDesnivel.TabStop = False
        Me.GBRefDesnivel.Text = " Referencia desnivel "
        '
        'RBRefDesnivelCota2Cota1
        '
        Me.RBRefDesnivelCota2Cota1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefDesnivelCota2Cota1.ImageIndex = 4
        Me.RBRefDesnivelCota2Cota1.ImageList = Me.ListaImagenes2
        Me.RBRefDesnivelCota2Cota1.Location = New System.Drawing.Point(219, 28)
        Me.RBRefDesnivelCota2Cota1.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefDesnivelCota2Cota1.Name = "RBRefDesnivelCota2Cota1"
        Me.RBRefDesnivelCota2Cota1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefDesnivelCota2Cota1.Size = New System.Drawing.Size(189, 224)
        Me.RBRefDesnivelCota2Cota1.TabIndex = 6
        Me.RBRefDesnivelCota2Cota1.TabStop = True
        Me.RBRefDesnivelCota2Cota1.Text = "cota 2 - cota 1"
        Me.RBRefDesnivelCota2Cota1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefDesnivelCota2Cota1.UseVisualStyleBackColor = True
        '
        'RBRefDesnivelCota1Cota2
        '
        Me.RBRefDesnivelCota1Cota2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefDesnivelCota1Cota2.ImageIndex = 5
        Me.RBRefDesnivelCota1Cota2.ImageList = Me.ListaImagenes2
        Me.RBRefDesnivelCota1Cota2.Location = New System.Drawing.Point(16, 28)
        Me.RBRefDesnivelCota1Cota2.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefDesnivelCota1Cota2.Name = "RBRefDesnivelCota1Cota2"
        Me.RBRefDesnivelCota1Cota2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefDesnivelCota1Cota2.Size = New System.Drawing.Size(189, 224)
        Me.RBRefDesnivelCota1Cota2.TabIndex = 5
        Me.RBRefDesnivelCota1Cota2.TabStop = True
        Me.RBRefDesnivelCota1Cota2.Text = "cota 1 - cota 2"
        Me.RBRefDesnivelCota1Cota2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefDesnivelCota1Cota2.UseVisualStyleBackColor = True
        '
        'PanelTipo
        '
        Me.PanelTipo.Controls.Add(Me.GBTipo)
        Me.PanelTipo.Location = New System.Drawing.Point(216, 12)
        Me.PanelTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelTipo.Name = "PanelTipo"
        Me.PanelTipo.Size = New System.Drawing.Size(433, 277)
        Me.PanelTipo.TabIndex = 2
        '
        'GBTipo
        '
        Me.GBTipo.Controls.Add(Me.RBTipoComprendido)
        Me.GBTipo.Controls.Add(Me.RBTipoDesvio)
        Me.GBTipo.Location = New System.Drawing.Point(4, 4)
        Me.GBTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBTipo.Name = "GBTipo"
        Me.GBTipo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBTipo.Size = New System.Drawing.Size(424, 268)
        Me.GBTipo.TabIndex = 0
        Me.GBTipo.TabStop = False
        Me.GBTipo.Text = " Tipo "
        '
        'RBTipoComprendido
        '
        Me.RBTipoComprendido.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBTipoComprendido.ImageIndex = 3
        Me.RBTipoComprendido.ImageList = Me.ListaImagenes2
        Me.RBTipoComprendido.Location = New System.Drawing.Point(219, 28)
        Me.RBTipoComprendido.Margin = New System.Windows.Forms.Padding(4)
        Me.RBTipoComprendido.Name = "RBTipoComprendido"
        Me.RBTipoComprendido.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBTipoComprendido.Size = New System.Drawing.Size(189, 224)
        Me.RBTipoComprendido.TabIndex = 6
        Me.RBTipoComprendido.TabStop = True
        Me.RBTipoComprendido.Text = "Comprendido"
        Me.RBTipoComprendido.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBTipoComprendido.UseVisualStyleBackColor = True
        '
        'RBTipoDesvio
        '
        Me.RBTipoDesvio.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBTipoDesvio.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.RBTipoDesvio.ImageIndex = 2
        Me.RBTipoDesvio.ImageList = Me.ListaImagenes2
        Me.RBTipoDesvio.Location = New System.Drawing.Point(16, 28)
        Me.RBTipoDesvio.Margin = New System.Windows.Forms.Padding(4)
        Me.RBTipoDesvio.Name = "RBTipoDesvio"
        Me.RBTipoDesvio.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBTipoDesvio.Size = New System.Drawing.Size(189, 224)
        Me.RBTipoDesvio.TabIndex = 5
        Me.RBTipoDesvio.TabStop = True
        Me.RBTipoDesvio.Text = "Desvio"
        Me.RBTipoDesvio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBTipoDesvio.UseVisualStyleBackColor = True
        '
        'PanelRefApoyo
        '
        Me.PanelRefApoyo.Controls.Add(Me.GBRefApoyo)
        Me.PanelRefApoyo.Location = New System.Drawing.Point(216, 12)
        Me.PanelRefApoyo.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelRefApoyo.Name = "PanelRefApoyo"
        Me.PanelRefApoyo.Size = New System.Drawing.Size(433, 277)
        Me.PanelRefApoyo.TabIndex = 4
        '
        'GBRefApoyo
        '
        Me.GBRefApoyo.Controls.Add(Me.RBRefApoyoAGrapa)
        Me.GBRefApoyo.Controls.Add(Me.RBRefApoyoASuelo)
        Me.GBRefApoyo.Location = New System.Drawing.Point(4, 4)
        Me.GBRefApoyo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBRefApoyo.Name = "GBRefApoyo"
        Me.GBRefApoyo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBRefApoyo.Size = New System.Drawing.Size(424, 268)
        Me.GBRefApoyo.TabIndex = 0
        Me.GBRefApoyo.TabStop = False
        Me.GBRefApoyo.Text = " Referencia apoyo"
        '
        'RBRefApoyoAGrapa
        '
        Me.RBRefApoyoAGrapa.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefApoyoAGrapa.ImageIndex = 7
        Me.RBRefApoyoAGrapa.ImageList = Me.ListaImagenes2
        Me.RBRefApoyoAGrapa.Location = New System.Drawing.Point(219, 28)
        Me.RBRefApoyoAGrapa.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefApoyoAGrapa.Name = "RBRefApoyoAGrapa"
        Me.RBRefApoyoAGrapa.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefApoyoAGrapa.Size = New System.Drawing.Size(189, 224)
        Me.RBRefApoyoAGrapa.TabIndex = 6
        Me.RBRefApoyoAGrapa.TabStop = True
        Me.RBRefApoyoAGrapa.Text = "A grapa"
        Me.RBRefApoyoAGrapa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefApoyoAGrapa.UseVisualStyleBackColor = True
        '
        'RBRefApoyoASuelo
        '
        Me.RBRefApoyoASuelo.Appearance = System.Windows.Forms.Appearance.Button
        Me.RBRefApoyoASuelo.ImageIndex = 6
        Me.RBRefApoyoASuelo.ImageList = Me.ListaImagenes2
        Me.RBRefApoyoASuelo.Location = New System.Drawing.Point(16, 28)
        Me.RBRefApoyoASuelo.Margin = New System.Windows.Forms.Padding(4)
        Me.RBRefApoyoASuelo.Name = "RBRefApoyoASuelo"
        Me.RBRefApoyoASuelo.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.RBRefApoyoASuelo.Size = New System.Drawing.Size(189, 224)
        Me.RBRefApoyoASuelo.TabIndex = 5
        Me.RBRefApoyoASuelo.TabStop = True
        Me.RBRefApoyoASuelo.Text = "A suelo"
        Me.RBRefApoyoASuelo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RBRefApoyoASuelo.UseVisualStyleBackColor = True
        '
        'TVConfiguracion
        '
        Me.TVConfiguracion.Location = New System.Drawing.Point(13, 16)
        Me.TVConfiguracion.Margin = New System.Windows.Forms.Padding(4)
        Me.TVConfiguracion.Name = "TVConfiguracion"
        TreeNode1.Name = "Magnitud"
        TreeNode1.Tag = "0"
        TreeNode1.Text = "Magnitud"
        TreeNode2.Name = "Tipo"
        TreeNode2.Tag = "1"
        TreeNode2.Text = "Tipo"
        TreeNode3.Name = "Angulo"
        TreeNode3.Tag = "0"
        TreeNode3.Text = "Ángulos"
        TreeNode4.Name = "ReferenciaDesnivel"
        TreeNode4.Tag = "2"
        TreeNode4.Text = "Referencia desnivel"
        TreeNode5.Name = "ReferenciaApoyo"
        TreeNode5.Tag = "3"
        TreeNode5.Text = "Referencia apoyo"
        TreeNode6.Name = "Cotas"
        TreeNode6.Tag = "2"
        TreeNode6.Text = "Cotas"
        TreeNode7.Name = "Alturas"
        TreeNode7.Tag = "4"
        TreeNode7.Text = "Alturas"
        Me.TVConfiguracion.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode6, TreeNode7})
        Me.TVConfiguracion.Size = New System.Drawing.Size(193, 269)
        Me.TVConfiguracion.TabIndex = 0
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.bCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 303)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(661, 50)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes1
        Me.BAceptar.Location = New System.Drawing.Point(417, 9)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes1
        '
        Me.ListaImagenes1.ImageStream = CType(resources.GetObject("ListaImagenes1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes1.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes1.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'bCancelar
        '
        Me.bCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.bCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bCancelar.ImageIndex = 1
        Me.bCancelar.ImageList = Me.ListaImagenes1
        Me.bCancelar.Location = New System.Drawing.Point(526, 9)
        Me.bCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.bCancelar.Name = "bCancelar"
        Me.bCancelar.Size = New System.Drawing.Size(101, 27)
        Me.bCancelar.TabIndex = 1
        Me.bCancelar.Text = "Cancelar"
        Me.bCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bCancelar.UseVisualStyleBackColor = False
        '
        'FConfiguracionGeneral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancelar
        Me.ClientSize = New System.Drawing.Size(661, 353)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfiguracionGeneral"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Configuración General"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelMagnitud.ResumeLayout(False)
        Me.GBMagnitud.ResumeLayout(False)
        Me.PanelAlturas.ResumeLayout(False)
        Me.GBAlturas.ResumeLayout(False)
        Me.PanelRefDesnivel.ResumeLayout(False)
        Me.GBRefDesnivel.ResumeLayout(False)
        Me.PanelTipo.ResumeLayout(False)
        Me.GBTipo.ResumeLayout(False)
        Me.PanelRefApoyo.ResumeLayout(False)
        Me.GBRefApoyo.ResumeLayout(False)
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents ListaImagenes1 As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents bCancelar As System.Windows.Forms.Button
    Friend WithEvents TVConfiguracion As System.Windows.Forms.TreeView
    Friend WithEvents PanelMagnitud As System.Windows.Forms.Panel
    Friend WithEvents GBMagnitud As System.Windows.Forms.GroupBox
    Friend WithEvents ListaImagenes2 As System.Windows.Forms.ImageList
    Friend WithEvents RBMagnitudGradosCentesimales As System.Windows.Forms.RadioButton
    Friend WithEvents RBMagnitudGradosSexagesimales As System.Windows.Forms.RadioButton
    Friend WithEvents PanelTipo As System.Windows.Forms.Panel
    Friend WithEvents GBTipo As System.Windows.Forms.GroupBox
    Friend WithEvents RBTipoDesvio As System.Windows.Forms.RadioButton
    Friend WithEvents PanelRefDesnivel As System.Windows.Forms.Panel
    Friend WithEvents GBRefDesnivel As System.Windows.Forms.GroupBox
    Friend WithEvents RBRefDesnivelCota2Cota1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBRefDesnivelCota1Cota2 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelRefApoyo As System.Windows.Forms.Panel
    Friend WithEvents GBRefApoyo As System.Windows.Forms.GroupBox
    Friend WithEvents RBRefApoyoAGrapa As System.Windows.Forms.RadioButton
    Friend WithEvents RBRefApoyoASuelo As System.Windows.Forms.RadioButton
    Friend WithEvents PanelAlturas As System.Windows.Forms.Panel
    Friend WithEvents GBAlturas As System.Windows.Forms.GroupBox
    Friend WithEvents RBAlturasSueloCrucetaInferior As System.Windows.Forms.RadioButton
    Friend WithEvents RBAlturasSueloPuntoEngrape As System.Windows.Forms.RadioButton
    Friend WithEvents RBTipoComprendido As System.Windows.Forms.RadioButton
End Class
