<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSeleccionarPuntoColision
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSeleccionarPuntoColision))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.DGVPuntosColision = New System.Windows.Forms.DataGridView()
        Me.LSeleccionar = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreColumnDistancia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PBotones.SuspendLayout()
        CType(Me.DGVPuntosColision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PBotones
        '
        Me.PBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PBotones.Controls.Add(Me.BAceptar)
        Me.PBotones.Controls.Add(Me.BCancelar)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.Location = New System.Drawing.Point(0, 216)
        Me.PBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PBotones.Name = "PBotones"
        Me.PBotones.Size = New System.Drawing.Size(263, 60)
        Me.PBotones.TabIndex = 3
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(40, 17)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(148, 17)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'DGVPuntosColision
        '
        Me.DGVPuntosColision.AllowUserToAddRows = False
        Me.DGVPuntosColision.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGVPuntosColision.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVPuntosColision.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVPuntosColision.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVPuntosColision.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPuntosColision.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVPuntosColision.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPuntosColision.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreColumnDistancia})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Orange
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPuntosColision.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVPuntosColision.Location = New System.Drawing.Point(13, 34)
        Me.DGVPuntosColision.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVPuntosColision.MultiSelect = False
        Me.DGVPuntosColision.Name = "DGVPuntosColision"
        Me.DGVPuntosColision.ReadOnly = True
        Me.DGVPuntosColision.RowHeadersWidth = 25
        Me.DGVPuntosColision.RowTemplate.Height = 24
        Me.DGVPuntosColision.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPuntosColision.ShowCellErrors = False
        Me.DGVPuntosColision.ShowRowErrors = False
        Me.DGVPuntosColision.Size = New System.Drawing.Size(237, 174)
        Me.DGVPuntosColision.TabIndex = 4
        '
        'LSeleccionar
        '
        Me.LSeleccionar.AutoSize = True
        Me.LSeleccionar.Location = New System.Drawing.Point(10, 9)
        Me.LSeleccionar.Name = "LSeleccionar"
        Me.LSeleccionar.Size = New System.Drawing.Size(201, 17)
        Me.LSeleccionar.TabIndex = 5
        Me.LSeleccionar.Text = "Seleccionar punto de colisión :"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Distancia al punto de origen"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NombreColumnDistancia
        '
        Me.NombreColumnDistancia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreColumnDistancia.HeaderText = "Distancia al punto de origen"
        Me.NombreColumnDistancia.Name = "NombreColumnDistancia"
        Me.NombreColumnDistancia.ReadOnly = True
        Me.NombreColumnDistancia.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'FSeleccionarPuntoColision
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(263, 276)
        Me.Controls.Add(Me.LSeleccionar)
        Me.Controls.Add(Me.DGVPuntosColision)
        Me.Controls.Add(Me.PBotones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FSeleccionarPuntoColision"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Puntos colisión"
        Me.TopMost = True
        Me.PBotones.ResumeLayout(False)
        CType(Me.DGVPuntosColision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents DGVPuntosColision As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LSeleccionar As System.Windows.Forms.Label
    Friend WithEvents NombreColumnDistancia As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
