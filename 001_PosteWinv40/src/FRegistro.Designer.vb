<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRegistro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRegistro))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BRegistrar = New System.Windows.Forms.Button()
        Me.GBDatosPersonales = New System.Windows.Forms.GroupBox()
        Me.LCamposObligatorios = New System.Windows.Forms.Label()
        Me.LeMailReg = New System.Windows.Forms.Label()
        Me.LEmpresaReg = New System.Windows.Forms.Label()
        Me.TBeMailReg = New System.Windows.Forms.TextBox()
        Me.TBEmpresaReg = New System.Windows.Forms.TextBox()
        Me.TBApellidosReg = New System.Windows.Forms.TextBox()
        Me.LApellidosReg = New System.Windows.Forms.Label()
        Me.TBNombreReg = New System.Windows.Forms.TextBox()
        Me.LNombreReg = New System.Windows.Forms.Label()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBDatosPersonales.SuspendLayout()
        Me.PanelContenido.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BRegistrar
        '
        Me.BRegistrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRegistrar.BackColor = System.Drawing.SystemColors.Control
        Me.BRegistrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRegistrar.ImageIndex = 0
        Me.BRegistrar.ImageList = Me.ListaImagenes
        Me.BRegistrar.Location = New System.Drawing.Point(322, 290)
        Me.BRegistrar.Margin = New System.Windows.Forms.Padding(4)
        Me.BRegistrar.Name = "BRegistrar"
        Me.BRegistrar.Size = New System.Drawing.Size(100, 28)
        Me.BRegistrar.TabIndex = 0
        Me.BRegistrar.Text = "Registrar"
        Me.BRegistrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRegistrar.UseVisualStyleBackColor = False
        '
        'GBDatosPersonales
        '
        Me.GBDatosPersonales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDatosPersonales.BackColor = System.Drawing.Color.Transparent
        Me.GBDatosPersonales.Controls.Add(Me.LCamposObligatorios)
        Me.GBDatosPersonales.Controls.Add(Me.LeMailReg)
        Me.GBDatosPersonales.Controls.Add(Me.LEmpresaReg)
        Me.GBDatosPersonales.Controls.Add(Me.TBeMailReg)
        Me.GBDatosPersonales.Controls.Add(Me.TBEmpresaReg)
        Me.GBDatosPersonales.Controls.Add(Me.TBApellidosReg)
        Me.GBDatosPersonales.Controls.Add(Me.LApellidosReg)
        Me.GBDatosPersonales.Controls.Add(Me.TBNombreReg)
        Me.GBDatosPersonales.Controls.Add(Me.LNombreReg)
        Me.GBDatosPersonales.Location = New System.Drawing.Point(13, 13)
        Me.GBDatosPersonales.Margin = New System.Windows.Forms.Padding(4)
        Me.GBDatosPersonales.Name = "GBDatosPersonales"
        Me.GBDatosPersonales.Padding = New System.Windows.Forms.Padding(4)
        Me.GBDatosPersonales.Size = New System.Drawing.Size(409, 269)
        Me.GBDatosPersonales.TabIndex = 4
        Me.GBDatosPersonales.TabStop = False
        Me.GBDatosPersonales.Text = " Datos personales "
        '
        'LCamposObligatorios
        '
        Me.LCamposObligatorios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCamposObligatorios.AutoSize = True
        Me.LCamposObligatorios.Location = New System.Drawing.Point(238, 234)
        Me.LCamposObligatorios.Name = "LCamposObligatorios"
        Me.LCamposObligatorios.Size = New System.Drawing.Size(155, 17)
        Me.LCamposObligatorios.TabIndex = 8
        Me.LCamposObligatorios.Text = "(*) Campos obligatorios"
        '
        'LeMailReg
        '
        Me.LeMailReg.AutoSize = True
        Me.LeMailReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeMailReg.Location = New System.Drawing.Point(18, 152)
        Me.LeMailReg.Name = "LeMailReg"
        Me.LeMailReg.Size = New System.Drawing.Size(69, 17)
        Me.LeMailReg.TabIndex = 7
        Me.LeMailReg.Text = "eMail (*)"
        '
        'LEmpresaReg
        '
        Me.LEmpresaReg.AutoSize = True
        Me.LEmpresaReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEmpresaReg.Location = New System.Drawing.Point(18, 114)
        Me.LEmpresaReg.Name = "LEmpresaReg"
        Me.LEmpresaReg.Size = New System.Drawing.Size(94, 17)
        Me.LEmpresaReg.TabIndex = 6
        Me.LEmpresaReg.Text = "Empresa (*)"
        '
        'TBeMailReg
        '
        Me.TBeMailReg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBeMailReg.Location = New System.Drawing.Point(124, 149)
        Me.TBeMailReg.Name = "TBeMailReg"
        Me.TBeMailReg.Size = New System.Drawing.Size(269, 22)
        Me.TBeMailReg.TabIndex = 5
        Me.TBeMailReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBEmpresaReg
        '
        Me.TBEmpresaReg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBEmpresaReg.Location = New System.Drawing.Point(124, 111)
        Me.TBEmpresaReg.Name = "TBEmpresaReg"
        Me.TBEmpresaReg.Size = New System.Drawing.Size(269, 22)
        Me.TBEmpresaReg.TabIndex = 4
        Me.TBEmpresaReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBApellidosReg
        '
        Me.TBApellidosReg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBApellidosReg.Location = New System.Drawing.Point(124, 73)
        Me.TBApellidosReg.Name = "TBApellidosReg"
        Me.TBApellidosReg.Size = New System.Drawing.Size(269, 22)
        Me.TBApellidosReg.TabIndex = 3
        Me.TBApellidosReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LApellidosReg
        '
        Me.LApellidosReg.AutoSize = True
        Me.LApellidosReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LApellidosReg.Location = New System.Drawing.Point(18, 76)
        Me.LApellidosReg.Name = "LApellidosReg"
        Me.LApellidosReg.Size = New System.Drawing.Size(97, 17)
        Me.LApellidosReg.TabIndex = 2
        Me.LApellidosReg.Text = "Apellidos (*)"
        '
        'TBNombreReg
        '
        Me.TBNombreReg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBNombreReg.Location = New System.Drawing.Point(124, 35)
        Me.TBNombreReg.Name = "TBNombreReg"
        Me.TBNombreReg.Size = New System.Drawing.Size(269, 22)
        Me.TBNombreReg.TabIndex = 1
        Me.TBNombreReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LNombreReg
        '
        Me.LNombreReg.AutoSize = True
        Me.LNombreReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNombreReg.Location = New System.Drawing.Point(18, 38)
        Me.LNombreReg.Name = "LNombreReg"
        Me.LNombreReg.Size = New System.Drawing.Size(87, 17)
        Me.LNombreReg.TabIndex = 0
        Me.LNombreReg.Text = "Nombre (*)"
        '
        'PanelContenido
        '
        Me.PanelContenido.BackgroundImage = CType(resources.GetObject("PanelContenido.BackgroundImage"), System.Drawing.Image)
        Me.PanelContenido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelContenido.Controls.Add(Me.GBDatosPersonales)
        Me.PanelContenido.Controls.Add(Me.BRegistrar)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(438, 330)
        Me.PanelContenido.TabIndex = 5
        '
        'FRegistro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 330)
        Me.Controls.Add(Me.PanelContenido)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRegistro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Registro"
        Me.TopMost = True
        Me.GBDatosPersonales.ResumeLayout(False)
        Me.GBDatosPersonales.PerformLayout()
        Me.PanelContenido.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BRegistrar As System.Windows.Forms.Button
    Friend WithEvents GBDatosPersonales As System.Windows.Forms.GroupBox
    Friend WithEvents LeMailReg As System.Windows.Forms.Label
    Friend WithEvents LEmpresaReg As System.Windows.Forms.Label
    Friend WithEvents TBeMailReg As System.Windows.Forms.TextBox
    Friend WithEvents TBEmpresaReg As System.Windows.Forms.TextBox
    Friend WithEvents TBApellidosReg As System.Windows.Forms.TextBox
    Friend WithEvents LApellidosReg As System.Windows.Forms.Label
    Friend WithEvents TBNombreReg As System.Windows.Forms.TextBox
    Friend WithEvents LNombreReg As System.Windows.Forms.Label
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LCamposObligatorios As System.Windows.Forms.Label
End Class
