Public Class FGraficaCable_NL
    Private esPrimeraVez As Boolean = True
    Private serieExterior As System.Windows.Forms.DataVisualization.Charting.Series
    Private serieInterior As System.Windows.Forms.DataVisualization.Charting.Series
    Private serieExtDespCreep As System.Windows.Forms.DataVisualization.Charting.Series
    Private serieIntDespCreep As System.Windows.Forms.DataVisualization.Charting.Series
    Private serieSumaIntExt As System.Windows.Forms.DataVisualization.Charting.Series

    Public Sub New()


        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Establece las funciones enlazadas a los objetos de la grafica.
        serieExterior = CGrafica.Series(0)
        ' These indexes follow the order the designer adds the series, so reordering them there
        ' changes which curve each field fills.
        serieInterior = CGrafica.Series(1)
        serieExtDespCreep = CGrafica.Series(2)
        serieIntDespCreep = CGrafica.Series(3)
        serieSumaIntExt = CGrafica.Series(4)
    End Sub

    ''' <summary>
    ''' Every coefficient array needs at least five entries (indexes 0 to 4) or Cargar throws before
    ''' the dialog opens; the arrays are only read.
    ''' </summary>
    Public Function ShowDialog(ByVal nombre As String, ByVal seccion As Double, ByRef vectorA() As Double, ByRef vectorB() As Double, ByRef vectorC() As Double, ByRef vectorD() As Double)
        Cargar(nombre, seccion, vectorA, vectorB, vectorC, vectorD)
        Return MyBase.ShowDialog()
    End Function

    Private Sub VaciarSeries()

        serieExterior.Points.Clear()
        serieInterior.Points.Clear()
        serieExtDespCreep.Points.Clear()
        serieIntDespCreep.Points.Clear()
        serieSumaIntExt.Points.Clear()
    End Sub

    Public Sub Cargar(ByVal nombre As String, ByVal seccion As Double, ByRef vectorA() As Double, ByRef vectorB() As Double, ByRef vectorC() As Double, ByRef vectorD() As Double)
        Dim elongacion As Double
        Dim tensionExterior As Double
        Dim tensionInterior As Double

        elongacion = 0.0
        CGrafica.Titles(0).Text = nombre
        ' Clears the three points the designer puts in the first series and any earlier load, so
        ' Cargar can run again on the same instance.
        VaciarSeries()

        While elongacion <= 0.6 'Calculo para el intervalo de elongacion hasta 0.6 %.

            'Grafica la tension exterior hasta la elongacion del cable, desde 0 al 0.6 % de elongacion.
            tensionExterior = seccion * (vectorA(0) + (vectorA(1) * elongacion) + (vectorA(2) * elongacion ^ 2) + (vectorA(3) * elongacion ^ 3) + (vectorA(4) * elongacion ^ 4))
            ' Each curve is seccion times a quartic in elongation, e.g. seccion 100 with
            ' coefficients {0, 50, 0, 0, 0} at 0.5 gives 2500.
            serieExterior.Points.AddXY(elongacion, tensionExterior)

            'Grafica la tension interior hasta la elongacion del cable, desde 0 al 0.6 % de elongacion.
            tensionInterior = seccion * (vectorB(0) + (vectorB(1) * elongacion) + (vectorB(2) * elongacion ^ 2) + (vectorB(3) * elongacion ^ 3) + (vectorB(4) * elongacion ^ 4))
            ' Both values are kept so the global curve sums initial exterior and interior; the
            ' creep curves are not summed.
            serieInterior.Points.AddXY(elongacion, tensionInterior)

            'Grafica la tension exterior despues del creep hasta la elongacion del cable, desde 0 al 0.6 % de elongacion.
            serieExtDespCreep.Points.AddXY(elongacion, seccion * (vectorC(0) + vectorC(1) * elongacion + vectorC(2) * elongacion ^ 2 + vectorC(3) * elongacion ^ 3 + vectorC(4) * elongacion ^ 4))

            'Grafico la tension interior despues del creep hasta la elongacion del cable, desde 0 al 0.6 % de elongacion.
            serieIntDespCreep.Points.AddXY(elongacion, seccion * (vectorD(0) + vectorD(1) * elongacion + vectorD(2) * elongacion ^ 2 + vectorD(3) * elongacion ^ 3 + vectorD(4) * elongacion ^ 4))

            'Grafico la suma de la exterior e interior.
            serieSumaIntExt.Points.AddXY(elongacion, tensionExterior + tensionInterior)
            ' Rounding each step keeps repeated additions of 0.01 from drifting past 0.6, which
            ' would drop the last point; with it the loop always plots 61 points, 0.00 to 0.60.
            elongacion = Math.Round(elongacion + 0.01, 2)
        End While
    End Sub

    '########################################### INICIO Rutinas del Formulario ##################################################################
    '#############################################################################################################################################     
    Private Sub FGraficaCable_NL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Scaling only once keeps it from compounding if Load runs again on this instance.
        If (esPrimeraVez = True) Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FGraficaCable_NL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
    '############################################## FIN Rutinas Formulario ######################################################################

    Private Sub BContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContinuar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CGrafica_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CGrafica.MouseMove
        Dim loc As Point = e.Location
        Dim results As System.Windows.Forms.DataVisualization.Charting.HitTestResult() = CGrafica.HitTest(loc.X, loc.Y, False, System.Windows.Forms.DataVisualization.Charting.ChartElementType.PlottingArea)
        'muestro las coordenadas justo si estoy sobre mi chartarea sino a modo de ejemplo actualizo mi toolTip
        For Each result As System.Windows.Forms.DataVisualization.Charting.HitTestResult In results
            If result.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.PlottingArea Then
                ' The offset moves the tip past the cursor so the pointer does not hide it.
                toolTip.Show("X=" & Math.Round(result.ChartArea.AxisX.PixelPositionToValue(loc.X), 2) & " , Y=" & Math.Round(result.ChartArea.AxisY.PixelPositionToValue(loc.Y), 2), CGrafica, loc.X + CInt(Me.Cursor.Size.Width * 0.5), loc.Y + CInt(Me.Cursor.Size.Height * 0.75))
            Else
                toolTip.RemoveAll()
            End If
        Next
    End Sub

    Private Sub FGraficaCable_NL_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CGrafica.Update()
    End Sub

    Private Sub FGraficaCable_NL_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Refresh()
    End Sub

End Class
