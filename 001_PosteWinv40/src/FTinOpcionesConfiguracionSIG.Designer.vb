<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTinOpcionesConfiguracionSIG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTinOpcionesConfiguracionSIG))
        Me.GBModoTriangulos = New System.Windows.Forms.GroupBox()
        Me.TBoxRadioInscrito = New System.Windows.Forms.TextBox()
        Me.TBarRadioInscrito = New System.Windows.Forms.TrackBar()
        Me.RBRadioInscrito = New System.Windows.Forms.RadioButton()
        Me.TBarAngulo = New System.Windows.Forms.TrackBar()
        Me.RBAngulo = New System.Windows.Forms.RadioButton()
        Me.GBMallaInicialRejilla = New System.Windows.Forms.GroupBox()
        Me.TBoxMallaInicialRejilla = New System.Windows.Forms.TextBox()
        Me.TBarMallaInicialRejilla = New System.Windows.Forms.TrackBar()
        Me.GBDesviacion = New System.Windows.Forms.GroupBox()
        Me.TBoxDesviacion = New System.Windows.Forms.TextBox()
        Me.TBarDesviacion = New System.Windows.Forms.TrackBar()
        Me.GBMaxTriangulos = New System.Windows.Forms.GroupBox()
        Me.TBoxMaxTriangulos = New System.Windows.Forms.TextBox()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BGenerar = New System.Windows.Forms.Button()
        Me.GBModoTriangulos.SuspendLayout()
        CType(Me.TBarRadioInscrito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarAngulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMallaInicialRejilla.SuspendLayout()
        CType(Me.TBarMallaInicialRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBDesviacion.SuspendLayout()
        CType(Me.TBarDesviacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMaxTriangulos.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBModoTriangulos
        '
        Me.GBModoTriangulos.Controls.Add(Me.TBoxRadioInscrito)
        Me.GBModoTriangulos.Controls.Add(Me.TBarRadioInscrito)
        Me.GBModoTriangulos.Controls.Add(Me.RBRadioInscrito)
        Me.GBModoTriangulos.Controls.Add(Me.TBarAngulo)
        Me.GBModoTriangulos.Controls.Add(Me.RBAngulo)
        Me.GBModoTriangulos.Location = New System.Drawing.Point(10, 9)
        Me.GBModoTriangulos.Name = "GBModoTriangulos"
        Me.GBModoTriangulos.Size = New System.Drawing.Size(278, 249)
        Me.GBModoTriangulos.TabIndex = 0
        Me.GBModoTriangulos.TabStop = False
        Me.GBModoTriangulos.Text = "Método creación de triángulos"
        '
        'TBoxRadioInscrito
        '
        Me.TBoxRadioInscrito.Location = New System.Drawing.Point(176, 212)
        Me.TBoxRadioInscrito.Name = "TBoxRadioInscrito"
        Me.TBoxRadioInscrito.ReadOnly = True
        Me.TBoxRadioInscrito.Size = New System.Drawing.Size(93, 22)
        Me.TBoxRadioInscrito.TabIndex = 4
        '
        'TBarRadioInscrito
        '
        Me.TBarRadioInscrito.Location = New System.Drawing.Point(29, 148)
        Me.TBarRadioInscrito.Maximum = 90
        Me.TBarRadioInscrito.Minimum = 1
        Me.TBarRadioInscrito.Name = "TBarRadioInscrito"
        Me.TBarRadioInscrito.Size = New System.Drawing.Size(240, 56)
        Me.TBarRadioInscrito.TabIndex = 3
        Me.TBarRadioInscrito.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBarRadioInscrito.Value = 10
        '
        'RBRadioInscrito
        '
        Me.RBRadioInscrito.Location = New System.Drawing.Point(10, 120)
        Me.RBRadioInscrito.Name = "RBRadioInscrito"
        Me.RBRadioInscrito.Size = New System.Drawing.Size(192, 18)
        Me.RBRadioInscrito.TabIndex = 2
        Me.RBRadioInscrito.Text = "Radio inscrito :"
        '
        'TBarAngulo
        '
        Me.TBarAngulo.Location = New System.Drawing.Point(29, 55)
        Me.TBarAngulo.Maximum = 60
        Me.TBarAngulo.Name = "TBarAngulo"
        Me.TBarAngulo.Size = New System.Drawing.Size(240, 56)
        Me.TBarAngulo.TabIndex = 1
        Me.TBarAngulo.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBarAngulo.Value = 15
        '
        'RBAngulo
        '
        Me.RBAngulo.Location = New System.Drawing.Point(10, 28)
        Me.RBAngulo.Name = "RBAngulo"
        Me.RBAngulo.Size = New System.Drawing.Size(192, 22)
        Me.RBAngulo.TabIndex = 0
        Me.RBAngulo.Text = "Ángulo:     15 grados"
        '
        'GBMallaInicialRejilla
        '
        Me.GBMallaInicialRejilla.Controls.Add(Me.TBoxMallaInicialRejilla)
        Me.GBMallaInicialRejilla.Controls.Add(Me.TBarMallaInicialRejilla)
        Me.GBMallaInicialRejilla.Location = New System.Drawing.Point(298, 9)
        Me.GBMallaInicialRejilla.Name = "GBMallaInicialRejilla"
        Me.GBMallaInicialRejilla.Size = New System.Drawing.Size(339, 83)
        Me.GBMallaInicialRejilla.TabIndex = 1
        Me.GBMallaInicialRejilla.TabStop = False
        Me.GBMallaInicialRejilla.Text = "Malla inicial de rejilla"
        '
        'TBoxMallaInicialRejilla
        '
        Me.TBoxMallaInicialRejilla.Location = New System.Drawing.Point(211, 37)
        Me.TBoxMallaInicialRejilla.Name = "TBoxMallaInicialRejilla"
        Me.TBoxMallaInicialRejilla.ReadOnly = True
        Me.TBoxMallaInicialRejilla.Size = New System.Drawing.Size(122, 22)
        Me.TBoxMallaInicialRejilla.TabIndex = 5
        '
        'TBarMallaInicialRejilla
        '
        Me.TBarMallaInicialRejilla.Location = New System.Drawing.Point(10, 28)
        Me.TBarMallaInicialRejilla.Maximum = 20
        Me.TBarMallaInicialRejilla.Minimum = 1
        Me.TBarMallaInicialRejilla.Name = "TBarMallaInicialRejilla"
        Me.TBarMallaInicialRejilla.Size = New System.Drawing.Size(192, 56)
        Me.TBarMallaInicialRejilla.TabIndex = 4
        Me.TBarMallaInicialRejilla.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBarMallaInicialRejilla.Value = 5
        '
        'GBDesviacion
        '
        Me.GBDesviacion.Controls.Add(Me.TBoxDesviacion)
        Me.GBDesviacion.Controls.Add(Me.TBarDesviacion)
        Me.GBDesviacion.Location = New System.Drawing.Point(298, 102)
        Me.GBDesviacion.Name = "GBDesviacion"
        Me.GBDesviacion.Size = New System.Drawing.Size(339, 83)
        Me.GBDesviacion.TabIndex = 2
        Me.GBDesviacion.TabStop = False
        Me.GBDesviacion.Text = "Desviación"
        '
        'TBoxDesviacion
        '
        Me.TBoxDesviacion.Location = New System.Drawing.Point(211, 37)
        Me.TBoxDesviacion.Name = "TBoxDesviacion"
        Me.TBoxDesviacion.ReadOnly = True
        Me.TBoxDesviacion.Size = New System.Drawing.Size(122, 22)
        Me.TBoxDesviacion.TabIndex = 5
        '
        'TBarDesviacion
        '
        Me.TBarDesviacion.Location = New System.Drawing.Point(10, 28)
        Me.TBarDesviacion.Maximum = 150
        Me.TBarDesviacion.Minimum = 1
        Me.TBarDesviacion.Name = "TBarDesviacion"
        Me.TBarDesviacion.Size = New System.Drawing.Size(192, 56)
        Me.TBarDesviacion.TabIndex = 4
        Me.TBarDesviacion.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TBarDesviacion.Value = 100
        '
        'GBMaxTriangulos
        '
        Me.GBMaxTriangulos.Controls.Add(Me.TBoxMaxTriangulos)
        Me.GBMaxTriangulos.Location = New System.Drawing.Point(298, 194)
        Me.GBMaxTriangulos.Name = "GBMaxTriangulos"
        Me.GBMaxTriangulos.Size = New System.Drawing.Size(182, 64)
        Me.GBMaxTriangulos.TabIndex = 3
        Me.GBMaxTriangulos.TabStop = False
        Me.GBMaxTriangulos.Text = "Nº máximo de triángulos"
        '
        'TBoxMaxTriangulos
        '
        Me.TBoxMaxTriangulos.Location = New System.Drawing.Point(19, 28)
        Me.TBoxMaxTriangulos.Name = "TBoxMaxTriangulos"
        Me.TBoxMaxTriangulos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TBoxMaxTriangulos.Size = New System.Drawing.Size(144, 22)
        Me.TBoxMaxTriangulos.TabIndex = 5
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
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BCancelar.Location = New System.Drawing.Point(537, 229)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(94, 29)
        Me.BCancelar.TabIndex = 13
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BGenerar
        '
        Me.BGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGenerar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGenerar.ImageIndex = 0
        Me.BGenerar.ImageList = Me.ListaImagenes
        Me.BGenerar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BGenerar.Location = New System.Drawing.Point(537, 192)
        Me.BGenerar.Margin = New System.Windows.Forms.Padding(4)
        Me.BGenerar.Name = "BGenerar"
        Me.BGenerar.Size = New System.Drawing.Size(94, 29)
        Me.BGenerar.TabIndex = 12
        Me.BGenerar.Text = "&Generar"
        Me.BGenerar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FTinOpcionesConfiguracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(649, 279)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BGenerar)
        Me.Controls.Add(Me.GBMaxTriangulos)
        Me.Controls.Add(Me.GBDesviacion)
        Me.Controls.Add(Me.GBMallaInicialRejilla)
        Me.Controls.Add(Me.GBModoTriangulos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FTinOpcionesConfiguracion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Configuración avanzada 3D Visor"
        Me.TopMost = True
        Me.GBModoTriangulos.ResumeLayout(False)
        Me.GBModoTriangulos.PerformLayout()
        CType(Me.TBarRadioInscrito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarAngulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMallaInicialRejilla.ResumeLayout(False)
        Me.GBMallaInicialRejilla.PerformLayout()
        CType(Me.TBarMallaInicialRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBDesviacion.ResumeLayout(False)
        Me.GBDesviacion.PerformLayout()
        CType(Me.TBarDesviacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMaxTriangulos.ResumeLayout(False)
        Me.GBMaxTriangulos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBModoTriangulos As System.Windows.Forms.GroupBox
    Friend WithEvents TBoxRadioInscrito As System.Windows.Forms.TextBox
    Friend WithEvents TBarRadioInscrito As System.Windows.Forms.TrackBar
    Friend WithEvents RBRadioInscrito As System.Windows.Forms.RadioButton
    Friend WithEvents TBarAngulo As System.Windows.Forms.TrackBar
    Friend WithEvents RBAngulo As System.Windows.Forms.RadioButton
    Friend WithEvents GBMallaInicialRejilla As System.Windows.Forms.GroupBox
    Friend WithEvents TBarMallaInicialRejilla As System.Windows.Forms.TrackBar
    Friend WithEvents TBoxMallaInicialRejilla As System.Windows.Forms.TextBox
    Friend WithEvents GBDesviacion As System.Windows.Forms.GroupBox
    Friend WithEvents TBoxDesviacion As System.Windows.Forms.TextBox
    Friend WithEvents TBarDesviacion As System.Windows.Forms.TrackBar
    Friend WithEvents GBMaxTriangulos As System.Windows.Forms.GroupBox
    Friend WithEvents TBoxMaxTriangulos As System.Windows.Forms.TextBox
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BGenerar As System.Windows.Forms.Button
End Class
