<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInsertarServidorSIG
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FInsertarServidorSIG))
        Me.TBDireccion = New System.Windows.Forms.TextBox
        Me.TBDescripcion = New System.Windows.Forms.TextBox
        Me.LDireccion = New System.Windows.Forms.Label
        Me.LDescripcion = New System.Windows.Forms.Label
        Me.BInsertar = New System.Windows.Forms.Button
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BValidar = New System.Windows.Forms.Button
        Me.BCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TBDireccion
        '
        Me.TBDireccion.Location = New System.Drawing.Point(131, 47)
        Me.TBDireccion.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDireccion.Name = "TBDireccion"
        Me.TBDireccion.Size = New System.Drawing.Size(308, 22)
        Me.TBDireccion.TabIndex = 1
        '
        'TBDescripcion
        '
        Me.TBDescripcion.Location = New System.Drawing.Point(131, 15)
        Me.TBDescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDescripcion.Name = "TBDescripcion"
        Me.TBDescripcion.Size = New System.Drawing.Size(308, 22)
        Me.TBDescripcion.TabIndex = 0
        '
        'LDireccion
        '
        Me.LDireccion.AutoSize = True
        Me.LDireccion.Location = New System.Drawing.Point(13, 50)
        Me.LDireccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDireccion.Name = "LDireccion"
        Me.LDireccion.Size = New System.Drawing.Size(117, 17)
        Me.LDireccion.TabIndex = 2
        Me.LDireccion.Text = "Dirección (URL) :"
        '
        'LDescripcion
        '
        Me.LDescripcion.AutoSize = True
        Me.LDescripcion.Location = New System.Drawing.Point(13, 18)
        Me.LDescripcion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDescripcion.Name = "LDescripcion"
        Me.LDescripcion.Size = New System.Drawing.Size(90, 17)
        Me.LDescripcion.TabIndex = 3
        Me.LDescripcion.Text = "Descripción :"
        '
        'BInsertar
        '
        Me.BInsertar.Enabled = False
        Me.BInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BInsertar.ImageIndex = 0
        Me.BInsertar.ImageList = Me.ListaImagenes
        Me.BInsertar.Location = New System.Drawing.Point(123, 92)
        Me.BInsertar.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertar.Name = "BInsertar"
        Me.BInsertar.Size = New System.Drawing.Size(100, 28)
        Me.BInsertar.TabIndex = 3
        Me.BInsertar.Text = "&Insertar"
        Me.BInsertar.UseVisualStyleBackColor = True
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BValidar
        '
        Me.BValidar.Location = New System.Drawing.Point(231, 92)
        Me.BValidar.Margin = New System.Windows.Forms.Padding(4)
        Me.BValidar.Name = "BValidar"
        Me.BValidar.Size = New System.Drawing.Size(100, 28)
        Me.BValidar.TabIndex = 2
        Me.BValidar.Text = "&Validar"
        Me.BValidar.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(339, 92)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'FInsertarServidorSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 133)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BValidar)
        Me.Controls.Add(Me.BInsertar)
        Me.Controls.Add(Me.LDescripcion)
        Me.Controls.Add(Me.LDireccion)
        Me.Controls.Add(Me.TBDescripcion)
        Me.Controls.Add(Me.TBDireccion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FInsertarServidorSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Insertar servidor al listado"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBDireccion As System.Windows.Forms.TextBox
    Friend WithEvents TBDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LDireccion As System.Windows.Forms.Label
    Friend WithEvents LDescripcion As System.Windows.Forms.Label
    Friend WithEvents BInsertar As System.Windows.Forms.Button
    Friend WithEvents BValidar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
End Class
