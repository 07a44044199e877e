' Shows the rows of a DataTable in a grid with fade-in and fade-out effects. Show stores the
' table, and the Load event copies it into the grid.
Option Compare Text
Public Class FPruebaControlErrores2
    Dim tablaDS As DataTable
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' This overload must be used to open the form, because ActualizarDS reads tablaDS, and a
    ''' Nothing table would throw when its Rows are read.
    ''' </summary>
    Public Overloads Sub Show(ByRef DS As DataTable)
        Me.tablaDS = DS
        MyBase.Show()
    End Sub

    Public Sub ActualizarDS()
        ' Clearing first means a repeated call replaces the grid rows instead of adding to them.
        Me.DataGridView1.Rows.Clear()
        For Each dr As DataRow In Me.tablaDS.Rows
            Me.DataGridView1.Rows.Add(dr("denominación"), dr("altura total"), dr("den armado"), dr("Peso"), dr("altura suelo_cruceta"))
        Next
    End Sub

    Private Sub FPrueba_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ActualizarDS()
        FormFade(Me, "in") 'Muestra suave 
    End Sub

    Private Sub FPrueba_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out") 'Cierre suave
    End Sub
End Class
