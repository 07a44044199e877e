<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FElegirTipoPlanoAGenerar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FElegirTipoPlanoAGenerar))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBTipo = New System.Windows.Forms.GroupBox()
        Me.RBPlanoContinuo = New System.Windows.Forms.RadioButton()
        Me.RBPlanoEnTramos = New System.Windows.Forms.RadioButton()
        Me.GBOpcVis = New System.Windows.Forms.GroupBox()
        Me.CBDibujarTendidosPlanos = New System.Windows.Forms.CheckBox()
        Me.CBConservarPlanta = New System.Windows.Forms.CheckBox()
        Me.LDistanciaTramos = New System.Windows.Forms.Label()
        Me.TBDistanciaTramos = New System.Windows.Forms.TextBox()
        Me.LMedidaDistTramos = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBCotaInicial = New System.Windows.Forms.TextBox()
        Me.LCotaInicial = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.GBTipo.SuspendLayout()
        Me.GBOpcVis.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBTipo)
        Me.PanelContenido.Controls.Add(Me.GBOpcVis)
        Me.PanelContenido.Controls.Add(Me.Label2)
        Me.PanelContenido.Controls.Add(Me.TBCotaInicial)
        Me.PanelContenido.Controls.Add(Me.LCotaInicial)
        Me.PanelContenido.Location = New System.Drawing.Point(0, -1)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(250, 232)
        Me.PanelContenido.TabIndex = 2
        '
        'GBTipo
        '
        Me.GBTipo.Controls.Add(Me.RBPlanoContinuo)
        Me.GBTipo.Controls.Add(Me.RBPlanoEnTramos)
        Me.GBTipo.Location = New System.Drawing.Point(12, 32)
        Me.GBTipo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBTipo.Name = "GBTipo"
        Me.GBTipo.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBTipo.Size = New System.Drawing.Size(225, 82)
        Me.GBTipo.TabIndex = 4
        Me.GBTipo.TabStop = False
        Me.GBTipo.Text = " Tipo "
        '
        'RBPlanoContinuo
        '
        Me.RBPlanoContinuo.AutoSize = True
        Me.RBPlanoContinuo.Checked = True
        Me.RBPlanoContinuo.Location = New System.Drawing.Point(8, 24)
        Me.RBPlanoContinuo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.RBPlanoContinuo.Name = "RBPlanoContinuo"
        Me.RBPlanoContinuo.Size = New System.Drawing.Size(96, 17)
        Me.RBPlanoContinuo.TabIndex = 2
        Me.RBPlanoContinuo.TabStop = True
        Me.RBPlanoContinuo.Text = "Plano continuo"
        Me.RBPlanoContinuo.UseVisualStyleBackColor = True
        '
        'RBPlanoEnTramos
        '
        Me.RBPlanoEnTramos.AutoSize = True
        Me.RBPlanoEnTramos.Location = New System.Drawing.Point(8, 50)
        Me.RBPlanoEnTramos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.RBPlanoEnTramos.Name = "RBPlanoEnTramos"
        Me.RBPlanoEnTramos.Size = New System.Drawing.Size(216, 17)
        Me.RBPlanoEnTramos.TabIndex = 3
        Me.RBPlanoEnTramos.Text = "Plano discontinuo por tramos de ángulos"
        Me.RBPlanoEnTramos.UseVisualStyleBackColor = True
        '
        'GBOpcVis
        '
        Me.GBOpcVis.Controls.Add(Me.CBDibujarTendidosPlanos)
        Me.GBOpcVis.Controls.Add(Me.CBConservarPlanta)
        Me.GBOpcVis.Controls.Add(Me.LDistanciaTramos)
        Me.GBOpcVis.Controls.Add(Me.TBDistanciaTramos)
        Me.GBOpcVis.Controls.Add(Me.LMedidaDistTramos)
        Me.GBOpcVis.Location = New System.Drawing.Point(12, 120)
        Me.GBOpcVis.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBOpcVis.Name = "GBOpcVis"
        Me.GBOpcVis.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBOpcVis.Size = New System.Drawing.Size(225, 98)
        Me.GBOpcVis.TabIndex = 4
        Me.GBOpcVis.TabStop = False
        Me.GBOpcVis.Text = " Opciones de visualización "
        '
        'CBDibujarTendidosPlanos
        '
        Me.CBDibujarTendidosPlanos.AutoSize = True
        Me.CBDibujarTendidosPlanos.Checked = True
        Me.CBDibujarTendidosPlanos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBDibujarTendidosPlanos.Location = New System.Drawing.Point(8, 26)
        Me.CBDibujarTendidosPlanos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBDibujarTendidosPlanos.Name = "CBDibujarTendidosPlanos"
        Me.CBDibujarTendidosPlanos.Size = New System.Drawing.Size(219, 17)
        Me.CBDibujarTendidosPlanos.TabIndex = 9
        Me.CBDibujarTendidosPlanos.Text = "Dibujar la/s tabla/s condiciones tendidos"
        Me.CBDibujarTendidosPlanos.UseVisualStyleBackColor = True
        '
        'CBConservarPlanta
        '
        Me.CBConservarPlanta.AutoSize = True
        Me.CBConservarPlanta.Location = New System.Drawing.Point(8, 73)
        Me.CBConservarPlanta.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBConservarPlanta.Name = "CBConservarPlanta"
        Me.CBConservarPlanta.Size = New System.Drawing.Size(206, 17)
        Me.CBConservarPlanta.TabIndex = 5
        Me.CBConservarPlanta.Text = "Conservar trazado original de la planta"
        Me.CBConservarPlanta.UseVisualStyleBackColor = True
        '
        'LDistanciaTramos
        '
        Me.LDistanciaTramos.AutoSize = True
        Me.LDistanciaTramos.Location = New System.Drawing.Point(5, 51)
        Me.LDistanciaTramos.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDistanciaTramos.Name = "LDistanciaTramos"
        Me.LDistanciaTramos.Size = New System.Drawing.Size(122, 13)
        Me.LDistanciaTramos.TabIndex = 10
        Me.LDistanciaTramos.Text = "Separación entre tramos"
        '
        'TBDistanciaTramos
        '
        Me.TBDistanciaTramos.Location = New System.Drawing.Point(140, 49)
        Me.TBDistanciaTramos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBDistanciaTramos.Name = "TBDistanciaTramos"
        Me.TBDistanciaTramos.Size = New System.Drawing.Size(49, 20)
        Me.TBDistanciaTramos.TabIndex = 4
        Me.TBDistanciaTramos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LMedidaDistTramos
        '
        Me.LMedidaDistTramos.AutoSize = True
        Me.LMedidaDistTramos.Location = New System.Drawing.Point(192, 51)
        Me.LMedidaDistTramos.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LMedidaDistTramos.Name = "LMedidaDistTramos"
        Me.LMedidaDistTramos.Size = New System.Drawing.Size(21, 13)
        Me.LMedidaDistTramos.TabIndex = 5
        Me.LMedidaDistTramos.Text = "(m)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(215, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "(m)"
        '
        'TBCotaInicial
        '
        Me.TBCotaInicial.Location = New System.Drawing.Point(163, 11)
        Me.TBCotaInicial.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBCotaInicial.Name = "TBCotaInicial"
        Me.TBCotaInicial.Size = New System.Drawing.Size(49, 20)
        Me.TBCotaInicial.TabIndex = 1
        Me.TBCotaInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LCotaInicial
        '
        Me.LCotaInicial.AutoSize = True
        Me.LCotaInicial.Location = New System.Drawing.Point(101, 12)
        Me.LCotaInicial.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LCotaInicial.Name = "LCotaInicial"
        Me.LCotaInicial.Size = New System.Drawing.Size(58, 13)
        Me.LCotaInicial.TabIndex = 0
        Me.LCotaInicial.Text = "Cota inicial"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 232)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(249, 42)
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
        Me.BCancelar.Location = New System.Drawing.Point(161, 10)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 7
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
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(80, 10)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 6
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FElegirTipoPlanoAGenerar
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(249, 274)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FElegirTipoPlanoAGenerar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Elegir tipo de plano a generar"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.GBTipo.ResumeLayout(False)
        Me.GBTipo.PerformLayout()
        Me.GBOpcVis.ResumeLayout(False)
        Me.GBOpcVis.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents RBPlanoEnTramos As System.Windows.Forms.RadioButton
    Friend WithEvents RBPlanoContinuo As System.Windows.Forms.RadioButton
    Friend WithEvents CBConservarPlanta As System.Windows.Forms.CheckBox
    Friend WithEvents LMedidaDistTramos As System.Windows.Forms.Label
    Friend WithEvents TBDistanciaTramos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBCotaInicial As System.Windows.Forms.TextBox
    Friend WithEvents LCotaInicial As System.Windows.Forms.Label
    Friend WithEvents CBDibujarTendidosPlanos As System.Windows.Forms.CheckBox
    Friend WithEvents LDistanciaTramos As System.Windows.Forms.Label
    Friend WithEvents GBTipo As System.Windows.Forms.GroupBox
    Friend WithEvents GBOpcVis As System.Windows.Forms.GroupBox
End Class
