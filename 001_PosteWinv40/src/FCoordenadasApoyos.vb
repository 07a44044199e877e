Option Compare Text

Imports System.Windows

Public Class FCoordenadasApoyos

    Dim esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'Inicializamos las variables
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Sub FCoordenadasApoyos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Scaling runs only on the first Load of this instance, so a repeated Load does not scale
        ' the controls twice.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        'Cargamos con el efecto fade
        FormFade(Me, "in")

        Cargar()
    End Sub

    Private Sub FCoordenadasApoyos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Limpiamos el dgv
        Me.dgvCoordenadasApoyos.Rows.Clear()

        'Cerramos con el efecto fade
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Rows are cleared first so reloading lists each support once instead of appending duplicates.
    ''' </summary>
    Private Sub Cargar()
        'Limpiamos el dgv
        Me.dgvCoordenadasApoyos.Rows.Clear()

        'Introducimos los apoyos con sus coordenadas
        For Each ApoyoActual As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            ' Z comes from the support's first node, not its plan coordinates; each value is
            ' rounded to two decimals, e.g. 123.456 becomes 123.46.
            Me.dgvCoordenadasApoyos.Rows.Add(New String() { _
                    ApoyoActual.GetDenominacion, _
                    CStr(Math.Round(ApoyoActual.GetCoordenadasPlanta.GetX, 2)), _
                    CStr(Math.Round(ApoyoActual.GetCoordenadasPlanta.GetY, 2)), _
                    CStr(Math.Round(ApoyoActual.GetPrimerNodo.GetZ, 2))})
        Next

    End Sub

    Private Sub BContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContinuar.Click
        Me.Close()
    End Sub

    Private Sub BExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BExportar.Click
        ExportarDGV(Me.dgvCoordenadasApoyos, Nothing)
    End Sub
End Class
