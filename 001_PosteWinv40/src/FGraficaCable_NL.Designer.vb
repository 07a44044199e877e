<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGraficaCable_NL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGraficaCable_NL))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.5R, 2000.0R)
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.6R, 4000.0R)
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PBotones = New System.Windows.Forms.Panel()
        Me.BContinuar = New System.Windows.Forms.Button()
        Me.PContenido = New System.Windows.Forms.Panel()
        Me.CGrafica = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBotones.SuspendLayout()
        Me.PContenido.SuspendLayout()
        CType(Me.CGrafica, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PBotones.Controls.Add(Me.BContinuar)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.Location = New System.Drawing.Point(0, 345)
        Me.PBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PBotones.Name = "PBotones"
        Me.PBotones.Size = New System.Drawing.Size(582, 60)
        Me.PBotones.TabIndex = 3
        '
        'BContinuar
        '
        Me.BContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BContinuar.BackColor = System.Drawing.SystemColors.Control
        Me.BContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BContinuar.ImageIndex = 0
        Me.BContinuar.ImageList = Me.ListaImagenes
        Me.BContinuar.Location = New System.Drawing.Point(467, 17)
        Me.BContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.BContinuar.Name = "BContinuar"
        Me.BContinuar.Size = New System.Drawing.Size(100, 28)
        Me.BContinuar.TabIndex = 0
        Me.BContinuar.Text = "Continuar"
        Me.BContinuar.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BContinuar.UseVisualStyleBackColor = False
        '
        'PContenido
        '
        Me.PContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PContenido.Controls.Add(Me.CGrafica)
        Me.PContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PContenido.Location = New System.Drawing.Point(0, 0)
        Me.PContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PContenido.Name = "PContenido"
        Me.PContenido.Size = New System.Drawing.Size(582, 405)
        Me.PContenido.TabIndex = 2
        '
        'CGrafica
        '
        Me.CGrafica.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CGrafica.BackColor = System.Drawing.Color.Black
        Me.CGrafica.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.AxisX.Interval = 0.1R
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea1.AxisX.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.Maximum = 0.6R
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.Title = "Elongación"
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisY.Interval = 500.0R
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea1.AxisY.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.Minimum = -1000.0R
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.ScaleBreakStyle.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.Title = "Tensión (daN)"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.White
        ChartArea1.AxisY2.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY2.MinorGrid.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY2.MinorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.Name = "Grafico1"
        Me.CGrafica.ChartAreas.Add(ChartArea1)
        Legend1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Legend1.DockedToChartArea = "Grafico1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend1.Name = "Leyenda"
        Me.CGrafica.Legends.Add(Legend1)
        Me.CGrafica.Location = New System.Drawing.Point(0, 0)
        Me.CGrafica.Name = "CGrafica"
        Series1.BorderWidth = 3
        Series1.ChartArea = "Grafico1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series1.Legend = "Leyenda"
        Series1.LegendText = "Inicial - Exterior"
        Series1.LegendToolTip = "Inicial - Exterior"
        Series1.Name = "Inicial - Exterior"
        Series1.Points.Add(DataPoint1)
        Series1.Points.Add(DataPoint2)
        Series1.Points.Add(DataPoint3)
        Series1.SmartLabelStyle.IsMarkerOverlappingAllowed = True
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series2.BorderWidth = 3
        Series2.ChartArea = "Grafico1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series2.Legend = "Leyenda"
        Series2.LegendText = "Inicial - Interior"
        Series2.LegendToolTip = "Inicial - Interior"
        Series2.Name = "Inicial - Interior"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series3.BorderWidth = 3
        Series3.ChartArea = "Grafico1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Legend = "Leyenda"
        Series3.LegendText = "Creep - Exterior"
        Series3.LegendToolTip = "Creep - Exterior"
        Series3.Name = "Creep - Exterior"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series4.BorderWidth = 3
        Series4.ChartArea = "Grafico1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series4.Legend = "Leyenda"
        Series4.LegendText = "Creep - Interior"
        Series4.LegendToolTip = "Creep - Interior"
        Series4.Name = "Creep - Interior"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series5.BorderWidth = 3
        Series5.ChartArea = "Grafico1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Series5.Legend = "Leyenda"
        Series5.LegendText = "Inicial - Global"
        Series5.LegendToolTip = "Inicial - Global"
        Series5.Name = "Inicial - Global"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.CGrafica.Series.Add(Series1)
        Me.CGrafica.Series.Add(Series2)
        Me.CGrafica.Series.Add(Series3)
        Me.CGrafica.Series.Add(Series4)
        Me.CGrafica.Series.Add(Series5)
        Me.CGrafica.Size = New System.Drawing.Size(580, 342)
        Me.CGrafica.TabIndex = 0
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Title1.ForeColor = System.Drawing.Color.White
        Title1.Name = "Titulo"
        Me.CGrafica.Titles.Add(Title1)
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 5000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.OwnerDraw = True
        Me.toolTip.ReshowDelay = 100
        '
        'FGraficaCable_NL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 405)
        Me.Controls.Add(Me.PBotones)
        Me.Controls.Add(Me.PContenido)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "FGraficaCable_NL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Gráfica del cable"
        Me.TopMost = True
        Me.PBotones.ResumeLayout(False)
        Me.PContenido.ResumeLayout(False)
        CType(Me.CGrafica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PBotones As System.Windows.Forms.Panel
    Friend WithEvents BContinuar As System.Windows.Forms.Button
    Friend WithEvents PContenido As System.Windows.Forms.Panel
    Friend WithEvents CGrafica As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents toolTip As System.Windows.Forms.ToolTip
End Class
