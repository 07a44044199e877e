<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGenerarContorno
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGenerarContorno))
        Me.GBOpcionesContorno = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RDCI = New System.Windows.Forms.RadioButton()
        Me.txtFLInterval = New System.Windows.Forms.TextBox()
        Me.RDFl = New System.Windows.Forms.RadioButton()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BGenerar = New System.Windows.Forms.Button()
        Me.GBOpcionesContorno.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBOpcionesContorno
        '
        Me.GBOpcionesContorno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GBOpcionesContorno.Controls.Add(Me.Panel2)
        Me.GBOpcionesContorno.Location = New System.Drawing.Point(16, 13)
        Me.GBOpcionesContorno.Margin = New System.Windows.Forms.Padding(4)
        Me.GBOpcionesContorno.Name = "GBOpcionesContorno"
        Me.GBOpcionesContorno.Padding = New System.Windows.Forms.Padding(4)
        Me.GBOpcionesContorno.Size = New System.Drawing.Size(506, 176)
        Me.GBOpcionesContorno.TabIndex = 8
        Me.GBOpcionesContorno.TabStop = False
        Me.GBOpcionesContorno.Text = "Opciones del contorno"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.RDCI)
        Me.Panel2.Controls.Add(Me.txtFLInterval)
        Me.Panel2.Controls.Add(Me.RDFl)
        Me.Panel2.Controls.Add(Me.txtInterval)
        Me.Panel2.Location = New System.Drawing.Point(4, 20)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(498, 136)
        Me.Panel2.TabIndex = 10
        '
        'RDCI
        '
        Me.RDCI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RDCI.Location = New System.Drawing.Point(11, 4)
        Me.RDCI.Margin = New System.Windows.Forms.Padding(4)
        Me.RDCI.Name = "RDCI"
        Me.RDCI.Size = New System.Drawing.Size(239, 25)
        Me.RDCI.TabIndex = 7
        Me.RDCI.Text = "Utilizar intervalo de contorno"
        '
        'txtFLInterval
        '
        Me.txtFLInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFLInterval.Location = New System.Drawing.Point(35, 103)
        Me.txtFLInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFLInterval.Name = "txtFLInterval"
        Me.txtFLInterval.Size = New System.Drawing.Size(458, 22)
        Me.txtFLInterval.TabIndex = 9
        '
        'RDFl
        '
        Me.RDFl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RDFl.Location = New System.Drawing.Point(11, 69)
        Me.RDFl.Margin = New System.Windows.Forms.Padding(4)
        Me.RDFl.Name = "RDFl"
        Me.RDFl.Size = New System.Drawing.Size(332, 25)
        Me.RDFl.TabIndex = 8
        Me.RDFl.Text = "Utilizar niveles fijados (separados por espacios)"
        '
        'txtInterval
        '
        Me.txtInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInterval.Location = New System.Drawing.Point(35, 37)
        Me.txtInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(458, 22)
        Me.txtInterval.TabIndex = 0
        Me.txtInterval.Text = "50"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BCancelar.Location = New System.Drawing.Point(428, 197)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(94, 29)
        Me.BCancelar.TabIndex = 11
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BGenerar
        '
        Me.BGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGenerar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGenerar.ImageIndex = 0
        Me.BGenerar.ImageList = Me.ListaImagenes
        Me.BGenerar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BGenerar.Location = New System.Drawing.Point(326, 197)
        Me.BGenerar.Margin = New System.Windows.Forms.Padding(4)
        Me.BGenerar.Name = "BGenerar"
        Me.BGenerar.Size = New System.Drawing.Size(94, 29)
        Me.BGenerar.TabIndex = 9
        Me.BGenerar.Text = "&Generar"
        Me.BGenerar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FGenerarContorno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 236)
        Me.Controls.Add(Me.GBOpcionesContorno)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BGenerar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FGenerarContorno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Opciones de generación del contorno"
        Me.TopMost = True
        Me.GBOpcionesContorno.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBOpcionesContorno As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RDCI As System.Windows.Forms.RadioButton
    Friend WithEvents txtFLInterval As System.Windows.Forms.TextBox
    Friend WithEvents RDFl As System.Windows.Forms.RadioButton
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BGenerar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
End Class
