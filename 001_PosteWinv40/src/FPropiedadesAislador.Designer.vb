<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPropiedadesAislador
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPropiedadesAislador))
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.TBPeso = New System.Windows.Forms.TextBox()
        Me.TBSuperficieExpuesta = New System.Windows.Forms.TextBox()
        Me.TBLongitud = New System.Windows.Forms.TextBox()
        Me.TBDenominacion = New System.Windows.Forms.TextBox()
        Me.LPeso = New System.Windows.Forms.Label()
        Me.LSuperficieExpuesta = New System.Windows.Forms.Label()
        Me.LLongitud = New System.Windows.Forms.Label()
        Me.LDenominación = New System.Windows.Forms.Label()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelContenido.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.TBPeso)
        Me.PanelContenido.Controls.Add(Me.TBSuperficieExpuesta)
        Me.PanelContenido.Controls.Add(Me.TBLongitud)
        Me.PanelContenido.Controls.Add(Me.TBDenominacion)
        Me.PanelContenido.Controls.Add(Me.LPeso)
        Me.PanelContenido.Controls.Add(Me.LSuperficieExpuesta)
        Me.PanelContenido.Controls.Add(Me.LLongitud)
        Me.PanelContenido.Controls.Add(Me.LDenominación)
        Me.PanelContenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(379, 155)
        Me.PanelContenido.TabIndex = 0
        '
        'TBPeso
        '
        Me.TBPeso.Enabled = False
        Me.TBPeso.Location = New System.Drawing.Point(224, 78)
        Me.TBPeso.Margin = New System.Windows.Forms.Padding(4)
        Me.TBPeso.Name = "TBPeso"
        Me.TBPeso.ReadOnly = True
        Me.TBPeso.Size = New System.Drawing.Size(132, 22)
        Me.TBPeso.TabIndex = 5
        Me.TBPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBSuperficieExpuesta
        '
        Me.TBSuperficieExpuesta.Enabled = False
        Me.TBSuperficieExpuesta.Location = New System.Drawing.Point(224, 110)
        Me.TBSuperficieExpuesta.Margin = New System.Windows.Forms.Padding(4)
        Me.TBSuperficieExpuesta.Name = "TBSuperficieExpuesta"
        Me.TBSuperficieExpuesta.ReadOnly = True
        Me.TBSuperficieExpuesta.Size = New System.Drawing.Size(132, 22)
        Me.TBSuperficieExpuesta.TabIndex = 7
        Me.TBSuperficieExpuesta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBLongitud
        '
        Me.TBLongitud.Enabled = False
        Me.TBLongitud.Location = New System.Drawing.Point(224, 42)
        Me.TBLongitud.Margin = New System.Windows.Forms.Padding(4)
        Me.TBLongitud.Name = "TBLongitud"
        Me.TBLongitud.ReadOnly = True
        Me.TBLongitud.Size = New System.Drawing.Size(132, 22)
        Me.TBLongitud.TabIndex = 3
        Me.TBLongitud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBDenominacion
        '
        Me.TBDenominacion.Enabled = False
        Me.TBDenominacion.Location = New System.Drawing.Point(224, 10)
        Me.TBDenominacion.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDenominacion.Name = "TBDenominacion"
        Me.TBDenominacion.ReadOnly = True
        Me.TBDenominacion.Size = New System.Drawing.Size(132, 22)
        Me.TBDenominacion.TabIndex = 1
        Me.TBDenominacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LPeso
        '
        Me.LPeso.AutoSize = True
        Me.LPeso.Location = New System.Drawing.Point(11, 78)
        Me.LPeso.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(77, 17)
        Me.LPeso.TabIndex = 4
        Me.LPeso.Text = "Peso ( kg )"
        '
        'LSuperficieExpuesta
        '
        Me.LSuperficieExpuesta.AutoSize = True
        Me.LSuperficieExpuesta.Location = New System.Drawing.Point(12, 110)
        Me.LSuperficieExpuesta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LSuperficieExpuesta.Name = "LSuperficieExpuesta"
        Me.LSuperficieExpuesta.Size = New System.Drawing.Size(174, 17)
        Me.LSuperficieExpuesta.TabIndex = 6
        Me.LSuperficieExpuesta.Text = "Superficie expuesta ( m ² )"
        '
        'LLongitud
        '
        Me.LLongitud.AutoSize = True
        Me.LLongitud.Location = New System.Drawing.Point(12, 46)
        Me.LLongitud.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LLongitud.Name = "LLongitud"
        Me.LLongitud.Size = New System.Drawing.Size(96, 17)
        Me.LLongitud.TabIndex = 2
        Me.LLongitud.Text = "Longitud ( m )"
        '
        'LDenominación
        '
        Me.LDenominación.AutoSize = True
        Me.LDenominación.Location = New System.Drawing.Point(12, 14)
        Me.LDenominación.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDenominación.Name = "LDenominación"
        Me.LDenominación.Size = New System.Drawing.Size(98, 17)
        Me.LDenominación.TabIndex = 0
        Me.LDenominación.Text = "Denominación"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BContinuar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 160)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(379, 47)
        Me.PanelBotones.TabIndex = 1
        '
        'BContinuar
        '
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(144, 11)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(109, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        '
        'FPropiedadesAislador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BContinuar
        Me.ClientSize = New System.Drawing.Size(379, 207)
        Me.Controls.Add(Me.PanelBotones)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPropiedadesAislador"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Propiedades aislador"
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents TBPeso As System.Windows.Forms.TextBox
    Friend WithEvents TBSuperficieExpuesta As System.Windows.Forms.TextBox
    Friend WithEvents TBLongitud As System.Windows.Forms.TextBox
    Friend WithEvents TBDenominacion As System.Windows.Forms.TextBox
    Friend WithEvents LPeso As System.Windows.Forms.Label
    Friend WithEvents LSuperficieExpuesta As System.Windows.Forms.Label
    Friend WithEvents LLongitud As System.Windows.Forms.Label
    Friend WithEvents LDenominación As System.Windows.Forms.Label
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BContinuar As System.Windows.Forms.Button
End Class
