<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarApoyosAEliminar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarApoyosAEliminar))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.GBApoyosCatenaria = New System.Windows.Forms.GroupBox()
        Me.CBApoyoDER = New System.Windows.Forms.CheckBox()
        Me.CBApoyoIZQ = New System.Windows.Forms.CheckBox()
        Me.PanelBotonContinuar = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido.SuspendLayout()
        Me.GBApoyosCatenaria.SuspendLayout()
        Me.PanelBotonContinuar.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.GBApoyosCatenaria)
        Me.PanelContenido.Location = New System.Drawing.Point(1, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(280, 133)
        Me.PanelContenido.TabIndex = 0
        '
        'GBApoyosCatenaria
        '
        Me.GBApoyosCatenaria.Controls.Add(Me.CBApoyoDER)
        Me.GBApoyosCatenaria.Controls.Add(Me.CBApoyoIZQ)
        Me.GBApoyosCatenaria.Location = New System.Drawing.Point(15, 10)
        Me.GBApoyosCatenaria.Margin = New System.Windows.Forms.Padding(4)
        Me.GBApoyosCatenaria.Name = "GBApoyosCatenaria"
        Me.GBApoyosCatenaria.Padding = New System.Windows.Forms.Padding(4)
        Me.GBApoyosCatenaria.Size = New System.Drawing.Size(248, 107)
        Me.GBApoyosCatenaria.TabIndex = 0
        Me.GBApoyosCatenaria.TabStop = False
        Me.GBApoyosCatenaria.Text = "Selecciones los apoyos a eliminar"
        '
        'CBApoyoDER
        '
        Me.CBApoyoDER.AutoSize = True
        Me.CBApoyoDER.Location = New System.Drawing.Point(52, 65)
        Me.CBApoyoDER.Margin = New System.Windows.Forms.Padding(4)
        Me.CBApoyoDER.Name = "CBApoyoDER"
        Me.CBApoyoDER.Size = New System.Drawing.Size(126, 21)
        Me.CBApoyoDER.TabIndex = 1
        Me.CBApoyoDER.Text = "Apoyo derecho"
        Me.CBApoyoDER.UseVisualStyleBackColor = True
        '
        'CBApoyoIZQ
        '
        Me.CBApoyoIZQ.AutoSize = True
        Me.CBApoyoIZQ.Location = New System.Drawing.Point(52, 33)
        Me.CBApoyoIZQ.Margin = New System.Windows.Forms.Padding(4)
        Me.CBApoyoIZQ.Name = "CBApoyoIZQ"
        Me.CBApoyoIZQ.Size = New System.Drawing.Size(132, 21)
        Me.CBApoyoIZQ.TabIndex = 0
        Me.CBApoyoIZQ.Text = "Apoyo izquierdo"
        Me.CBApoyoIZQ.UseVisualStyleBackColor = True
        '
        'PanelBotonContinuar
        '
        Me.PanelBotonContinuar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotonContinuar.Controls.Add(Me.BContinuar)
        Me.PanelBotonContinuar.Location = New System.Drawing.Point(1, 137)
        Me.PanelBotonContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotonContinuar.Name = "PanelBotonContinuar"
        Me.PanelBotonContinuar.Size = New System.Drawing.Size(280, 52)
        Me.PanelBotonContinuar.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(97, 10)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BContinuar.UseVisualStyleBackColor = True
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        '
        'FSeleccionarApoyosAEliminar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BContinuar
        Me.ClientSize = New System.Drawing.Size(284, 192)
        Me.Controls.Add(Me.PanelBotonContinuar)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FSeleccionarApoyosAEliminar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apoyos catenaria"
        Me.PanelContenido.ResumeLayout(False)
        Me.GBApoyosCatenaria.ResumeLayout(False)
        Me.GBApoyosCatenaria.PerformLayout()
        Me.PanelBotonContinuar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents GBApoyosCatenaria As System.Windows.Forms.GroupBox
    Friend WithEvents CBApoyoDER As System.Windows.Forms.CheckBox
    Friend WithEvents CBApoyoIZQ As System.Windows.Forms.CheckBox
    Friend WithEvents PanelBotonContinuar As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
End Class
