Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConnecting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FConnecting))
        Me.LBienvenido = New System.Windows.Forms.Label()
        Me.PBConectando = New System.Windows.Forms.PictureBox()
        Me.TBMensajes = New System.Windows.Forms.TextBox()
        Me.BReintentar = New System.Windows.Forms.Button()
        CType(Me.PBConectando, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBienvenido
        '
        Me.LBienvenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBienvenido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBienvenido.Location = New System.Drawing.Point(17, 9)
        Me.LBienvenido.Name = "LBienvenido"
        Me.LBienvenido.Size = New System.Drawing.Size(486, 29)
        Me.LBienvenido.TabIndex = 0
        Me.LBienvenido.Text = "Bienvenido"
        Me.LBienvenido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBienvenido.UseWaitCursor = True
        '
        'PBConectando
        '
        Me.PBConectando.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBConectando.Image = CType(resources.GetObject("PBConectando.Image"), System.Drawing.Image)
        Me.PBConectando.Location = New System.Drawing.Point(424, 61)
        Me.PBConectando.MaximumSize = New System.Drawing.Size(60, 60)
        Me.PBConectando.MinimumSize = New System.Drawing.Size(60, 60)
        Me.PBConectando.Name = "PBConectando"
        Me.PBConectando.Size = New System.Drawing.Size(60, 60)
        Me.PBConectando.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBConectando.TabIndex = 1
        Me.PBConectando.TabStop = False
        Me.PBConectando.UseWaitCursor = True
        '
        'TBMensajes
        '
        Me.TBMensajes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBMensajes.BackColor = System.Drawing.Color.White
        Me.TBMensajes.Location = New System.Drawing.Point(17, 47)
        Me.TBMensajes.Multiline = True
        Me.TBMensajes.Name = "TBMensajes"
        Me.TBMensajes.ReadOnly = True
        Me.TBMensajes.Size = New System.Drawing.Size(380, 123)
        Me.TBMensajes.TabIndex = 2
        Me.TBMensajes.UseWaitCursor = True
        '
        'BReintentar
        '
        Me.BReintentar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BReintentar.Enabled = False
        Me.BReintentar.Location = New System.Drawing.Point(403, 145)
        Me.BReintentar.Name = "BReintentar"
        Me.BReintentar.Size = New System.Drawing.Size(100, 25)
        Me.BReintentar.TabIndex = 3
        Me.BReintentar.Text = "Reintentar"
        Me.BReintentar.UseVisualStyleBackColor = True
        Me.BReintentar.UseWaitCursor = True
        '
        'FConnecting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(517, 182)
        Me.Controls.Add(Me.BReintentar)
        Me.Controls.Add(Me.TBMensajes)
        Me.Controls.Add(Me.PBConectando)
        Me.Controls.Add(Me.LBienvenido)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConnecting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Registro"
        Me.TopMost = True
        Me.UseWaitCursor = True
        CType(Me.PBConectando, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBienvenido As System.Windows.Forms.Label
    Friend WithEvents PBConectando As System.Windows.Forms.PictureBox
    Friend WithEvents TBMensajes As System.Windows.Forms.TextBox
    Friend WithEvents BReintentar As System.Windows.Forms.Button
End Class
