<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCargandoOnlineSIG
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCargandoOnlineSIG))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LComunicando = New System.Windows.Forms.Label()
        Me.PBBarraProgreso = New System.Windows.Forms.ProgressBar()
        Me.LMensajeActual = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(8, 15)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(173, 159)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.UseWaitCursor = True
        '
        'LComunicando
        '
        Me.LComunicando.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LComunicando.Location = New System.Drawing.Point(184, 15)
        Me.LComunicando.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LComunicando.Name = "LComunicando"
        Me.LComunicando.Size = New System.Drawing.Size(276, 25)
        Me.LComunicando.TabIndex = 1
        Me.LComunicando.Text = "Comunicando ..."
        Me.LComunicando.UseWaitCursor = True
        '
        'PBBarraProgreso
        '
        Me.PBBarraProgreso.Location = New System.Drawing.Point(8, 181)
        Me.PBBarraProgreso.Margin = New System.Windows.Forms.Padding(4)
        Me.PBBarraProgreso.Name = "PBBarraProgreso"
        Me.PBBarraProgreso.Size = New System.Drawing.Size(564, 18)
        Me.PBBarraProgreso.TabIndex = 4
        Me.PBBarraProgreso.UseWaitCursor = True
        '
        'LMensajeActual
        '
        Me.LMensajeActual.Location = New System.Drawing.Point(185, 129)
        Me.LMensajeActual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LMensajeActual.Name = "LMensajeActual"
        Me.LMensajeActual.Size = New System.Drawing.Size(383, 44)
        Me.LMensajeActual.TabIndex = 3
        Me.LMensajeActual.Text = "Current Task: waiting for the programmer to enter text (dynamically set)"
        Me.LMensajeActual.UseWaitCursor = True
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(191, 53)
        Me.LInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(373, 74)
        Me.LInfo.TabIndex = 5
        Me.LInfo.Text = "The server is now being queried. Any individual operation will time out if it fai" & _
            "ls to complete in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LInfo.UseWaitCursor = True
        '
        'FCargandoOnlineSIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 207)
        Me.ControlBox = False
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.PBBarraProgreso)
        Me.Controls.Add(Me.LMensajeActual)
        Me.Controls.Add(Me.LComunicando)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCargandoOnlineSIG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Cargando ..."
        Me.TopMost = True
        Me.UseWaitCursor = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents LComunicando As System.Windows.Forms.Label
    Friend WithEvents PBBarraProgreso As System.Windows.Forms.ProgressBar
    Friend WithEvents LMensajeActual As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
