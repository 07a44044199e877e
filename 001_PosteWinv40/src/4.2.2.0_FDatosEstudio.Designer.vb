<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDatosEstudio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDatosEstudio))
        Me.LReferencia = New System.Windows.Forms.Label()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBNombreProyecto = New System.Windows.Forms.TextBox()
        Me.TBNumeroEstudio = New System.Windows.Forms.TextBox()
        Me.TBPersContacto = New System.Windows.Forms.TextBox()
        Me.TBEmpresa = New System.Windows.Forms.TextBox()
        Me.TBReferencia = New System.Windows.Forms.TextBox()
        Me.LNombreProyecto = New System.Windows.Forms.Label()
        Me.LNumeroEstudio = New System.Windows.Forms.Label()
        Me.LPersonalContacto = New System.Windows.Forms.Label()
        Me.v = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.PanelContenido.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'LReferencia
        '
        Me.LReferencia.AutoSize = True
        Me.LReferencia.Location = New System.Drawing.Point(12, 16)
        Me.LReferencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LReferencia.Name = "LReferencia"
        Me.LReferencia.Size = New System.Drawing.Size(77, 17)
        Me.LReferencia.TabIndex = 0
        Me.LReferencia.Text = "Referencia"
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBNombreProyecto)
        Me.PanelContenido.Controls.Add(Me.TBNumeroEstudio)
        Me.PanelContenido.Controls.Add(Me.TBPersContacto)
        Me.PanelContenido.Controls.Add(Me.TBEmpresa)
        Me.PanelContenido.Controls.Add(Me.TBReferencia)
        Me.PanelContenido.Controls.Add(Me.LNombreProyecto)
        Me.PanelContenido.Controls.Add(Me.LNumeroEstudio)
        Me.PanelContenido.Controls.Add(Me.LPersonalContacto)
        Me.PanelContenido.Controls.Add(Me.v)
        Me.PanelContenido.Controls.Add(Me.LReferencia)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(490, 179)
        Me.PanelContenido.TabIndex = 0
        '
        'TBNombreProyecto
        '
        Me.TBNombreProyecto.Location = New System.Drawing.Point(156, 140)
        Me.TBNombreProyecto.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNombreProyecto.MaxLength = 500
        Me.TBNombreProyecto.Name = "TBNombreProyecto"
        Me.TBNombreProyecto.Size = New System.Drawing.Size(319, 22)
        Me.TBNombreProyecto.TabIndex = 9
        '
        'TBNumeroEstudio
        '
        Me.TBNumeroEstudio.Location = New System.Drawing.Point(156, 108)
        Me.TBNumeroEstudio.Margin = New System.Windows.Forms.Padding(4)
        Me.TBNumeroEstudio.MaxLength = 500
        Me.TBNumeroEstudio.Name = "TBNumeroEstudio"
        Me.TBNumeroEstudio.Size = New System.Drawing.Size(319, 22)
        Me.TBNumeroEstudio.TabIndex = 7
        '
        'TBPersContacto
        '
        Me.TBPersContacto.Location = New System.Drawing.Point(156, 76)
        Me.TBPersContacto.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPersContacto.MaxLength = 500
        Me.TBPersContacto.Name = "TBPersContacto"
        Me.TBPersContacto.Size = New System.Drawing.Size(319, 22)
        Me.TBPersContacto.TabIndex = 5
        '
        'TBEmpresa
        '
        Me.TBEmpresa.Location = New System.Drawing.Point(156, 44)
        Me.TBEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.TBEmpresa.MaxLength = 500
        Me.TBEmpresa.Name = "TBEmpresa"
        Me.TBEmpresa.Size = New System.Drawing.Size(319, 22)
        Me.TBEmpresa.TabIndex = 3
        '
        'TBReferencia
        '
        Me.TBReferencia.Location = New System.Drawing.Point(156, 12)
        Me.TBReferencia.Margin = New System.Windows.Forms.Padding(4)
        Me.TBReferencia.MaxLength = 500
        Me.TBReferencia.Name = "TBReferencia"
        Me.TBReferencia.Size = New System.Drawing.Size(319, 22)
        Me.TBReferencia.TabIndex = 1
        '
        'LNombreProyecto
        '
        Me.LNombreProyecto.AutoSize = True
        Me.LNombreProyecto.Location = New System.Drawing.Point(12, 144)
        Me.LNombreProyecto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombreProyecto.Name = "LNombreProyecto"
        Me.LNombreProyecto.Size = New System.Drawing.Size(117, 17)
        Me.LNombreProyecto.TabIndex = 8
        Me.LNombreProyecto.Text = "Nombre proyecto"
        '
        'LNumeroEstudio
        '
        Me.LNumeroEstudio.AutoSize = True
        Me.LNumeroEstudio.Location = New System.Drawing.Point(12, 112)
        Me.LNumeroEstudio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNumeroEstudio.Name = "LNumeroEstudio"
        Me.LNumeroEstudio.Size = New System.Drawing.Size(74, 17)
        Me.LNumeroEstudio.TabIndex = 6
        Me.LNumeroEstudio.Text = "Nº Estudio"
        '
        'LPersonalContacto
        '
        Me.LPersonalContacto.AutoSize = True
        Me.LPersonalContacto.Location = New System.Drawing.Point(12, 80)
        Me.LPersonalContacto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LPersonalContacto.Name = "LPersonalContacto"
        Me.LPersonalContacto.Size = New System.Drawing.Size(99, 17)
        Me.LPersonalContacto.TabIndex = 4
        Me.LPersonalContacto.Text = "Pers. contacto"
        '
        'v
        '
        Me.v.AutoSize = True
        Me.v.Location = New System.Drawing.Point(12, 48)
        Me.v.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.v.Name = "v"
        Me.v.Size = New System.Drawing.Size(64, 17)
        Me.v.TabIndex = 2
        Me.v.Text = "Empresa"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 182)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(490, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(262, 10)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(101, 27)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(372, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 27)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'FDatosEstudio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(490, 233)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDatosEstudio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Datos estudio"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LReferencia As System.Windows.Forms.Label
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LPersonalContacto As System.Windows.Forms.Label
    Friend WithEvents v As System.Windows.Forms.Label
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents LNombreProyecto As System.Windows.Forms.Label
    Friend WithEvents LNumeroEstudio As System.Windows.Forms.Label
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents TBNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents TBNumeroEstudio As System.Windows.Forms.TextBox
    Friend WithEvents TBPersContacto As System.Windows.Forms.TextBox
    Friend WithEvents TBEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents TBReferencia As System.Windows.Forms.TextBox
End Class
