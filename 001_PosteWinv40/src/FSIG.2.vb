' Builds a form that hosts a MapWinGIS map with a bound legend and keeps collections of loaded
' shapefiles, grids, images, point lists and crossings. The constructor prepares the map, the file
' dialog and the point and polyline shapes before the form appears. Load scales the form once and
' fades it in, then Shown calls CargarSIG, sets the work mode to NINGUNO and prompts for input.
Option Compare Text
Option Strict On
Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements MapWinGIS.ICallback

    Private WithEvents BarraEstado As System.Windows.Forms.StatusStrip

    Dim shapeFiles As New List(Of MClases_Genericas.CShapeFile_SIG)
    Dim grids As New Dictionary(Of Integer, MClases_Genericas.CGrid_SIG)
    Dim images As New Dictionary(Of Integer, MClases_Genericas.CImagen_SIG)


    Dim dlg As New OpenFileDialog

    Private listaPuntosPerfil As New List(Of MClases_Genericas.CPuntoTopografico)
    Private listaPuntosPlanta As New List(Of MClases_Genericas.CPunto)

    Private listaPuntosShapeACrear As New List(Of MClases_Genericas.CPunto)

    Private listaDatosCruzamientosSIG As New List(Of MClases_Genericas.DatosCruzamientoSIGTmp)

    Friend listaCruzamientos As New List(Of MClases_Genericas.CCruzMadre)

    Dim ZoomingLevels As Boolean = False
    Dim ZoomExtents As New ArrayList()

    ''' <summary>
    ''' Cleared in FSIG_Load so the form is scaled once, even if Load runs again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Private cotasValidas As Boolean = False

    Private alturaCruzDefault As Double = 15.0
    Private anchuraCruzDefault As Double = 20.0

    Private idLineaDrawing As Integer = -1
    Private reseteandoCapas As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' Together with UserPaint, these flags turn on double-buffered painting.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Binding the legend to the map's underlying OCX lets it list that map's layers.
        leyenda.Map = CType(map.GetOcx, MapWinGIS.Map)
        map.MapUnits = MapWinGIS.tkUnitsOfMeasure.umMeters
        ' The first entry allows any file; each MapWinGIS object then adds its own filter, joined
        ' with "|".
        dlg.Filter = "All files(*.*)|*.*|" & (New MapWinGIS.Shapefile).CdlgFilter & "|" & (New MapWinGIS.Grid()).CdlgFilter & "|" & (New MapWinGIS.Image()).CdlgFilter
        dlg.CheckFileExists = True
        Me.CrearShapesPuntosYPolilinea()
    End Sub

    ''' <summary>
    ''' Hides the base method and returns its DialogResult boxed as Object.
    ''' </summary>
    Public Shadows Function ShowDialog() As Object
        Return MyBase.ShowDialog
    End Function

    Private Sub FSIG_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The mode and status prompt are set only after CargarSIG returns.
        CargarSIG()
        CambiarModoTrabajo(MClases_Genericas.SIG_ModoTrabajo.NINGUNO)
        ActualizarTextoBarraEstado("Insertar un shapefile, grid o imagen !!!")

    End Sub

    Private Sub FSIG_Load(sender As Object, e As EventArgs) Handles Me.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
        BarraProgreso.Value = 0
    End Sub


End Class
