Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCoordenadasSIG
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCoordenadasSIG))
        Me.LX = New System.Windows.Forms.Label()
        Me.LY = New System.Windows.Forms.Label()
        Me.TBx = New System.Windows.Forms.TextBox()
        Me.TBy = New System.Windows.Forms.TextBox()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BInsertarNodo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LX
        '
        Me.LX.AutoSize = True
        Me.LX.Location = New System.Drawing.Point(12, 9)
        Me.LX.Name = "LX"
        Me.LX.Size = New System.Drawing.Size(25, 17)
        Me.LX.TabIndex = 0
        Me.LX.Text = "X :"
        '
        'LY
        '
        Me.LY.AutoSize = True
        Me.LY.Location = New System.Drawing.Point(208, 9)
        Me.LY.Name = "LY"
        Me.LY.Size = New System.Drawing.Size(25, 17)
        Me.LY.TabIndex = 1
        Me.LY.Text = "Y :"
        '
        'TBx
        '
        Me.TBx.Location = New System.Drawing.Point(43, 6)
        Me.TBx.Name = "TBx"
        Me.TBx.Size = New System.Drawing.Size(159, 22)
        Me.TBx.TabIndex = 2
        '
        'TBy
        '
        Me.TBy.Location = New System.Drawing.Point(239, 6)
        Me.TBy.Name = "TBy"
        Me.TBy.Size = New System.Drawing.Size(159, 22)
        Me.TBy.TabIndex = 3
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        '
        'BInsertarNodo
        '
        Me.BInsertarNodo.BackColor = System.Drawing.SystemColors.Control
        Me.BInsertarNodo.ImageIndex = 0
        Me.BInsertarNodo.ImageList = Me.ListaImagenes
        Me.BInsertarNodo.Location = New System.Drawing.Point(411, 3)
        Me.BInsertarNodo.Margin = New System.Windows.Forms.Padding(4)
        Me.BInsertarNodo.Name = "BInsertarNodo"
        Me.BInsertarNodo.Size = New System.Drawing.Size(42, 28)
        Me.BInsertarNodo.TabIndex = 4
        Me.BInsertarNodo.UseVisualStyleBackColor = False
        '
        'FCoordenadasSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 37)
        Me.Controls.Add(Me.BInsertarNodo)
        Me.Controls.Add(Me.TBy)
        Me.Controls.Add(Me.TBx)
        Me.Controls.Add(Me.LY)
        Me.Controls.Add(Me.LX)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCoordenadasSIG"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = " Coordenadas UTM"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LX As System.Windows.Forms.Label
    Friend WithEvents LY As System.Windows.Forms.Label
    Friend WithEvents TBx As System.Windows.Forms.TextBox
    Friend WithEvents TBy As System.Windows.Forms.TextBox
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BInsertarNodo As System.Windows.Forms.Button
End Class
