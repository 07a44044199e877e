' Holds the data objects for support load hypotheses, safety coefficients, counterweights, GIS
' layers and online catalog entries, plus a helper that builds HTTP requests. Most classes pair a
' Clonar(ByRef target) that copies fields into an existing object with a parameterless Clonar that
' creates a fresh instance and delegates to it, so nested objects are copied into the target's own
' sub-objects rather than shared. The hypothesis data nests three levels: CHipotesis keeps four
' zone arrays of four CCondicionesHipotesis, and each of those holds four CCondicionHipotesis.
' Counterweight wind loads read the global calculation parameters in
' MConfiguracionEjecutable.General, so those must be set before calling the parameterless
' CalcularViento.
Option Compare Text

Imports MapWinGIS
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Math
Imports MapWindow.Interfaces
Imports System.IO
Imports System.Web

Partial Public Module MClases_Genericas

    Partial Public Class CCondicionHipotesis
        Inherits CCondicionTraccionOFlechasOTendidoOAngDesvCad

        Public Sub SetHT(ByVal HT As Double)
            Me.HT = HT
        End Sub
        Public Function GetCond() As Double
            Return Cond
        End Function
        Public Sub SetCond(ByVal cond As Double)
            Me.Cond = cond
        End Sub
        Public Function GetActivo() As Boolean
            Return activo
        End Function
        ''' <summary>
        ''' Stores True for any nonzero argument and False only for exactly zero, because the
        ''' comparison binds tighter than Not; for example 1 or -2.5 give True and 0.0 gives False.
        ''' </summary>
        Public Sub SetActivo(ByVal activo As Double)
            Me.activo = Not activo = 0
        End Sub

        ''' <summary>
        ''' The base class copies its own part first, then this level adds HT, Cond and activo; the
        ''' passed object is filled in place and also returned.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionHipotesis) As CCondicionHipotesis
            MyBase.Clonar(clon)
            clon.HT = HT
            clon.Cond = Cond
            clon.activo = activo
            Return clon
        End Function

        Public Overloads Function Clonar() As CCondicionHipotesis
            Return Me.Clonar(New CCondicionHipotesis)
        End Function

    End Class

    ''' <summary>
    ''' Groups four independent hypothesis conditions; each one is created in the constructor, so
    ''' the getters never return Nothing for a newly built instance.
    ''' </summary>
    <Serializable()> Public Class CCondicionesHipotesis
        Private condicion1H As CCondicionHipotesis
        Private condicion2H As CCondicionHipotesis
        Private condicion3H As CCondicionHipotesis
        Private condicion4H As CCondicionHipotesis

        Public Sub New()
            condicion1H = New CCondicionHipotesis
            condicion2H = New CCondicionHipotesis
            condicion3H = New CCondicionHipotesis
            condicion4H = New CCondicionHipotesis

        End Sub
        Public Function GetCondicion1H() As CCondicionHipotesis
            Return condicion1H
        End Function
        Public Function GetCondicion2H() As CCondicionHipotesis
            Return condicion2H
        End Function
        Public Function GetCondicion3H() As CCondicionHipotesis
            Return condicion3H
        End Function
        Public Function GetCondicion4H() As CCondicionHipotesis
            Return condicion4H
        End Function
        ''' <summary>
        ''' Copies each condition into the matching condition already held by clon instead of
        ''' replacing it, so clon must come from the constructor with all four conditions present,
        ''' or the call fails on a Nothing target.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CCondicionesHipotesis) As CCondicionesHipotesis

            condicion1H.Clonar(clon.condicion1H)
            condicion2H.Clonar(clon.condicion2H)
            condicion3H.Clonar(clon.condicion3H)
            condicion4H.Clonar(clon.condicion4H)

            Return clon
        End Function
        Public Overloads Function Clonar() As CCondicionesHipotesis
            Return Me.Clonar(New CCondicionesHipotesis)
        End Function
    End Class

    ''' <summary>
    ''' Gives a point on a support head together with its level and crossarm position.
    ''' </summary>
    <Serializable()> Public Class CCoordenadasCabezaApoyo
        Private x As Double
        Private y As Double
        ''' <summary>
        ''' The 1 to 5 range for nivel and posCruceta is only noted here; neither the constructor
        ''' nor the setters check it.
        ''' </summary>
        Private nivel As Integer '1...5
        Private posCruceta As Integer '1...5

        Public Sub New(x As Double, y As Double, nivel As Integer, posCruceta As Integer)
            Me.x = x
            Me.y = y
            Me.nivel = nivel
            Me.posCruceta = posCruceta
        End Sub

        Public Function GetX() As Double
            Return x
        End Function
        Public Sub SetX(x As Double)
            Me.x = x
        End Sub
        Public Function GetY() As Double
            Return y
        End Function
        Public Sub SetY(y As Double)
            Me.y = y
        End Sub
        Public Function GetNivel() As Integer
            Return nivel
        End Function
        Public Sub SetNivel(y As Integer)
            nivel = y
        End Sub
        Public Function GetPosCruceta() As Integer
            Return posCruceta
        End Function
        Public Sub SetPosCruceta(posCruceta As Integer)
            Me.posCruceta = posCruceta
        End Sub
    End Class

    ''' <summary>
    ''' Keeps four arrays of four hypothesis sets, one array per zone (A, B, C, U), which gives 4 x
    ''' 4 x 4 = 64 individual conditions in all.
    ''' </summary>
    <Serializable()> Public Class CHipotesis
        ''' <summary>
        ''' Declaring an array with (3) in VB gives indexes 0 to 3, that is four elements, which
        ''' matches the 0 To 3 loops below.
        ''' </summary>
        Private listaHipotesisZonaA(3) As CCondicionesHipotesis
        Private listaHipotesisZonaB(3) As CCondicionesHipotesis
        Private listaHipotesisZonaC(3) As CCondicionesHipotesis
        Private listaHipotesisZonaU(3) As CCondicionesHipotesis
        Private aplicar3HEnEjeApoyo As Boolean


        ''' <summary>
        ''' Every array slot gets its own new object, so Clonar and the getters can index any
        ''' position 0 to 3 without a null check.
        ''' </summary>
        Public Sub New()
            For i = 0 To 3
                listaHipotesisZonaA(i) = New CCondicionesHipotesis
            Next
            For i = 0 To 3
                listaHipotesisZonaB(i) = New CCondicionesHipotesis
            Next
            For i = 0 To 3
                listaHipotesisZonaC(i) = New CCondicionesHipotesis
            Next
            For i = 0 To 3
                listaHipotesisZonaU(i) = New CCondicionesHipotesis
            Next
            aplicar3HEnEjeApoyo = False
        End Sub

        ''' <summary>
        ''' Returns the live array, so changes a caller makes to its elements change this hypothesis
        ''' directly.
        ''' </summary>
        Public Function GetListaHipotesisZonaA() As CCondicionesHipotesis()
            Return listaHipotesisZonaA
        End Function
        Public Function GetListaHipotesisZonaB() As CCondicionesHipotesis()
            Return listaHipotesisZonaB
        End Function
        Public Function GetListaHipotesisZonaC() As CCondicionesHipotesis()
            Return listaHipotesisZonaC
        End Function
        Public Function GetListaHipotesisZonaU() As CCondicionesHipotesis()
            Return listaHipotesisZonaU
        End Function

        Public Function GetAplicar3HEnEjeApoyo() As Boolean
            Return aplicar3HEnEjeApoyo
        End Function
        Public Sub SetAplicar3HAnEjeApoyo(ByVal aplicar3HEnEjeApoyo As Boolean)
            Me.aplicar3HEnEjeApoyo = aplicar3HEnEjeApoyo
        End Sub

        ''' <summary>
        ''' Walks the four indexes once and copies all four zones at the same index into the objects
        ''' clon already holds; clon therefore needs filled arrays, which New CHipotesis supplies.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CHipotesis) As CHipotesis
            For i = 0 To 3
                listaHipotesisZonaA(i).Clonar(clon.listaHipotesisZonaA(i))
                listaHipotesisZonaB(i).Clonar(clon.listaHipotesisZonaB(i))
                listaHipotesisZonaC(i).Clonar(clon.listaHipotesisZonaC(i))
                listaHipotesisZonaU(i).Clonar(clon.listaHipotesisZonaU(i))
            Next
            clon.aplicar3HEnEjeApoyo = aplicar3HEnEjeApoyo
            Return clon
        End Function

        Public Overloads Function Clonar() As CHipotesis
            Return Me.Clonar(New CHipotesis)
        End Function

    End Class

    ''' <summary>
    ''' Defaults are 1.5 for normal hypothesis with normal safety, 1.875 for normal hypothesis with
    ''' reinforced safety, and 1.2 for abnormal hypothesis; the setters accept any value.
    ''' </summary>
    <Serializable()> Public Class CCoeficienteSeguridadApoyos
        Private coefHipNormalSegNormal As Double
        Private coefHipNormalSegReforzada As Double
        Private coefHipAnormal As Double

        Public Sub New()
            coefHipNormalSegNormal = 1.5
            coefHipNormalSegReforzada = 1.875
            coefHipAnormal = 1.2
        End Sub

        Public Function GetCoefHipNormalSegNormal() As Double
            Return coefHipNormalSegNormal
        End Function
        Public Sub SetCoefHipNormalSegNormal(coefHipNormalSegNormal As Double)
            Me.coefHipNormalSegNormal = coefHipNormalSegNormal
        End Sub
        Public Function GetCoefHipNormalSegReforzada() As Double
            Return coefHipNormalSegReforzada
        End Function
        Public Sub SetCoefHipNormalSegReforzada(coefHipNormalSegReforzada As Double)
            Me.coefHipNormalSegReforzada = coefHipNormalSegReforzada
        End Sub
        Public Function GetCoefHipAnormal() As Double
            Return coefHipAnormal
        End Function
        Public Sub SetCoefHipAnormal(coefHipAnormal As Double)
            Me.coefHipAnormal = coefHipAnormal
        End Sub

        Public Overloads Function Clonar(ByRef clon As CCoeficienteSeguridadApoyos) As CCoeficienteSeguridadApoyos
            clon.coefHipNormalSegNormal = coefHipNormalSegNormal
            clon.coefHipNormalSegReforzada = coefHipNormalSegReforzada
            clon.coefHipAnormal = coefHipAnormal
            Return clon
        End Function

        Public Overloads Function Clonar() As CCoeficienteSeguridadApoyos
            Return Me.Clonar(New CCoeficienteSeguridadApoyos)
        End Function

    End Class

    ''' <summary>
    ''' Gives a weight and an exposed area for a counterweight at a cable point; both start at zero,
    ''' so its wind load is zero until an area is set.
    ''' </summary>
    <Serializable()> Public Class CContraPesoPuntoCable
        Private peso As Double 'daN
        Private superficie As Double 'm2
        Public Sub New()
            peso = 0
            superficie = 0
        End Sub

        Public Function GetPeso() As Double
            Return peso
        End Function
        Public Sub SetPeso(ByVal peso As Double)
            Me.peso = peso
        End Sub
        Public Function GetSuperficie() As Double
            Return superficie
        End Function
        Public Sub SetSuperficie(ByVal superficie As Double)
            Me.superficie = superficie
        End Sub
        ''' <summary>
        ''' Picks the wind overload from the global configuration: the cylindrical surface value
        ''' when the configured counterweight is cylindrical, otherwise the flat surface value. The
        ''' result is area times overload; for example an area of 0.0095 and an overload of 100 give
        ''' 0.95.
        ''' </summary>
        Public Function CalcularViento() As Double
            ' The shape is read from the counterweight in the global configuration, not from this
            ' object, so a CContraPeso's own esCilindrico does not affect this overload.
            If MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso().GetEsCilindrico() Then
                Return Me.superficie * _
                    MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnSupCilindricas()
            Else 'superficie plana
                Return Me.superficie * _
                    MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesViento.GetSobreCargaEnSupPlanas()
            End If
        End Function
        ''' <summary>
        ''' Uses the pressure of the given climate condition instead of the global overloads; for
        ''' example an area of 0.0095 with a pressure of 50 gives 0.475.
        ''' </summary>
        Public Function CalcularViento(ByRef condClima As CCondicionClimaNL) As Double
            Return Me.superficie * condClima.GetPresionVientoContraPeso()
        End Function
        Public Overloads Function Clonar(ByRef clon As CContraPesoPuntoCable) As CContraPesoPuntoCable
            clon.peso = peso
            clon.superficie = superficie

            Return clon
        End Function
        Public Overloads Function Clonar() As CContraPesoPuntoCable
            Return Me.Clonar(New CContraPesoPuntoCable)
        End Function
    End Class

    ''' <summary>
    ''' Adds a cylindrical or flat shape flag to the base weight and area, and starts from a preset
    ''' counterweight instead of zeros.
    ''' </summary>
    <Serializable()> Public Class CContraPeso
        Inherits CContraPesoPuntoCable
        Private esCilindrico As Boolean
        Public Sub New()
            MyBase.New()
            ' Preset values are 10 daN of weight and 0.0095 m2 of area, in the units the base
            ' fields note.
            Me.SetPeso(10)
            Me.SetSuperficie(0.0095)
            esCilindrico = True
        End Sub
        Public Function GetEsCilindrico() As Boolean
            Return esCilindrico
        End Function
        Public Sub SetEsCilindrico(ByVal esCilindrico As Boolean)
            Me.esCilindrico = esCilindrico
        End Sub
        ''' <summary>
        ''' Copies weight and area through the base Clonar and then copies the shape flag, so the
        ''' clone matches on all three values.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CContraPeso) As CContraPeso
            MyBase.Clonar(clon)
            clon.esCilindrico = esCilindrico
            Return clon
        End Function
        Public Overloads Function Clonar() As CContraPeso
            Return Me.Clonar(New CContraPeso)
        End Function
    End Class

    ''' <summary>
    ''' Carries a crossing together with a minimum and maximum distance; none of them can change
    ''' after construction.
    ''' </summary>
    Public Class CDatosTmpCruzLineas
        Private cruz As CCruzMadre
        Private minimaDistancia As Double
        Private maximaDistancia As Double
        Public Sub New(ByRef cruz As CCruzMadre, minimaDistancia As Double, maximaDistancia As Double)
            Me.cruz = cruz
            Me.minimaDistancia = minimaDistancia
            Me.maximaDistancia = maximaDistancia
        End Sub

        Public Function GetCruzamientoLinea() As CCruzMadre
            Return cruz
        End Function
        Public Function GetMinimaDistancia() As Double
            Return minimaDistancia
        End Function
        Public Function GetMaximaDistancia() As Double
            Return maximaDistancia
        End Function
    End Class

    ''' <summary>
    ''' Stores drawing style values for a layer: a color, a line type and a line weight.
    ''' </summary>
    Public Class CDatosCapaTmp

        Private color As Integer
        Private tipoLinea As Integer
        Private lWeight As Integer
        Public Sub New(ByVal color As Integer, ByVal tipoLinea As Integer, ByVal lWeight As Integer)
            Me.color = color
            Me.tipoLinea = tipoLinea
            Me.lWeight = lWeight
        End Sub
        Public Function GetColor() As Integer
            Return color
        End Function
        Public Sub SetColor(ByVal color As Integer)
            Me.color = color
        End Sub

        Public Function GetTipoLinea() As Integer
            Return tipoLinea
        End Function
        Public Sub SetTipoLinea(ByVal tipoLinea As Integer)
            Me.tipoLinea = tipoLinea
        End Sub
        Public Function GetLWeight() As Integer
            Return lWeight
        End Function
        Public Sub SetLWeight(ByVal lWeight As Integer)
            Me.lWeight = lWeight
        End Sub

    End Class

    ''' <summary>
    ''' Describes one GIS layer by its kind and its absolute path, with optional crossing type and
    ''' shapefile role.
    ''' </summary>
    <Serializable()> Public Class CCapaSIG
        Public Enum ETipoCapa As Integer
            ShapeFile = 0
            Grid = 1
            Image = 2
            Online = 3
        End Enum
        ''' <summary>
        ''' Starts at -1 and keeps it until SetTipoCruzamiento is called.
        ''' </summary>
        Private tipoCruzamiento As Integer = -1
        ''' <summary>
        ''' Forces -1 into the enumeration so a layer holds that value until SetFuncionShapefile
        ''' assigns a real role.
        ''' </summary>
        Private funcionShapefile As FUNCION_SHAPEFILE = CType(-1, FUNCION_SHAPEFILE)
        Private tipoCapa As ETipoCapa
        Private rutaAbsoluta As String = "" 'Si es un ShapeFile

        Public Sub New(rutaAbsoluta As String, tipoCapa As ETipoCapa)
            Me.rutaAbsoluta = rutaAbsoluta
            Me.tipoCapa = tipoCapa
        End Sub

        Public Function GetTipoCruzamiento() As Integer
            Return tipoCruzamiento
        End Function

        Public Sub SetTipoCruzamiento(ByVal tipoCruzamiento As Integer)
            Me.tipoCruzamiento = tipoCruzamiento
        End Sub

        Public Function GetFuncionShapefile() As FUNCION_SHAPEFILE
            Return funcionShapefile
        End Function

        Public Sub SetFuncionShapefile(ByVal funcionShapefile As FUNCION_SHAPEFILE)
            Me.funcionShapefile = funcionShapefile
        End Sub

        Public Function GetTipoCapa() As ETipoCapa
            Return tipoCapa
        End Function
        Public Function GetRutaAbsoluta() As String
            Return rutaAbsoluta
        End Function
        Public Sub SetRutaAbsoluta(ByVal rutaAbsoluta As String)
            Me.rutaAbsoluta = rutaAbsoluta
        End Sub
    End Class

    ''' <summary>
    ''' Keeps origin offsets, default crossing width and height, and the list of layers for the map.
    ''' </summary>
    <Serializable()> Public Class CSIG
        Private distanciaXAlOrigen As Double
        Private distanciaYAlOrigen As Double
        Private anchuraCruzDefault As Double
        Private alturaCruzDefault As Double
        ''' <summary>
        ''' Created empty in the constructor and handed out by reference, so callers add and remove
        ''' layers directly on this list.
        ''' </summary>
        Private listadoCapas As List(Of CCapaSIG)

        Public Sub New()
            Me.listadoCapas = New List(Of CCapaSIG)
        End Sub
        Public Function GetDistanciaXAlOrigen() As Double
            Return distanciaXAlOrigen
        End Function
        Public Sub SetDistanciaXAlOrigen(ByVal distanciaXAlOrigen As Double)
            Me.distanciaXAlOrigen = distanciaXAlOrigen
        End Sub
        Public Function GetDistanciaYAlOrigen() As Double
            Return distanciaYAlOrigen
        End Function
        Public Sub SetDistanciaYAlOrigen(ByVal distanciaYAlOrigen As Double)
            Me.distanciaYAlOrigen = distanciaYAlOrigen
        End Sub
        Public Function GetListadoCapas() As List(Of CCapaSIG)
            Return listadoCapas
        End Function
        Public Function GetAnchuraCruzDefault() As Double
            Return anchuraCruzDefault
        End Function
        Public Sub SetAnchuraCruzDefault(anchuraCruzDefault As Double)
            Me.anchuraCruzDefault = anchuraCruzDefault
        End Sub
        Public Function GetAlturaCruzDefault() As Double
            Return alturaCruzDefault
        End Function
        Public Sub SetAlturaCruzDefault(alturaCruzDefault As Double)
            Me.alturaCruzDefault = alturaCruzDefault
        End Sub
    End Class

    <Serializable()> Public Class CLindero

    End Class

    ''' <summary>
    ''' Wraps an opened MapWinGIS shapefile with its id, crossing type, role and layer type, plus
    ''' temporary lists of shapes created and deleted.
    ''' </summary>
    <Serializable()> Public Class CShapeFile_SIG
        Public idShapeFile As Integer
        Public shapeFile As Shapefile = Nothing
        Public tipoCruzamiento As Integer = -1
        Public funcionShapeFile As FUNCION_SHAPEFILE
        Public tipoShapeFile As eLayerType
        ''' <summary>
        ''' Each instance starts with its own empty lists, so temporary shape changes are never
        ''' shared between layers.
        ''' </summary>
        Public shapesNuevosCreadosTmp As List(Of MapWinGIS.Shape) = _
            New List(Of MapWinGIS.Shape)
        Public shapesEliminadosTmp As List(Of MapWinGIS.Shape) = _
            New List(Of MapWinGIS.Shape)
        Public nombreCapa As String

        ''' <summary>
        ''' The shapefile must not be Nothing, because its Filename is read at once to build the
        ''' layer name.
        ''' </summary>
        Public Sub New(idShapeFile As Integer, ByRef shapeFile As Shapefile, _
            funcionShapeFile As FUNCION_SHAPEFILE, _
            tipoShapeFile As eLayerType)
            Me.idShapeFile = idShapeFile
            Me.shapeFile = shapeFile
            Me.funcionShapeFile = funcionShapeFile
            Me.tipoShapeFile = tipoShapeFile
            ' Keeps only the file name without folder or extension; for example a file at
            ' capas\rios.shp gives the name rios.
            Me.nombreCapa = System.IO.Path.GetFileNameWithoutExtension(shapeFile.Filename)
        End Sub

        ''' <summary>
        ''' Returns the layer name, so list and combo controls that show items through ToString
        ''' display that name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me.nombreCapa
        End Function
    End Class

    ''' <summary>
    ''' Gives one entry of an online map service catalog: names, data type, bounds, link, supported
    ''' reference systems and scale hints; SubItems holds nested entries.
    ''' </summary>
    Public Class CCatalogoItemOnline
        Public Name As String
        Public Title As String
        Public SubItems As New ArrayList
        Public DataType As COnlineDataType
        Public ArcXMLFeatID As String
        Public [Abstract] As String
        Public BoundingBox As CExtensionOnlineSIG
        Public ResourceLink As String
        Public SupportedSRSes As New ArrayList '<String>
        Public ScaleHintMin As Double
        Public ScaleHintMax As Double
        ''' <summary>
        ''' Chooses the reference system in three steps: when any SRS is listed, the bounding box's
        ''' SRS wins if it is present and not empty, otherwise the first listed SRS; with no listed
        ''' SRS the fixed default is returned. For example a list of two codes and a box with no SRS
        ''' yields the first code in the list.
        ''' </summary>
        Public Function GetSRS() As String
            If SupportedSRSes.Count > 0 Then
                If BoundingBox IsNot Nothing AndAlso Not String.IsNullOrEmpty(BoundingBox.SRS) Then
                    Return BoundingBox.SRS
                Else
                    Return CStr(SupportedSRSes(0))
                End If
            Else
                Return "epsg:4326" 'Default SRS
            End If
        End Function
    End Class

    Partial Public Class CSIGOnlineComunicaciones
        ''' <summary>
        ''' Builds an HTTP request for the URL; the result of WebRequest.Create is converted to
        ''' HttpWebRequest, so the URL must use an http or https scheme or the conversion fails.
        ''' </summary>
        Public Shared Function GetProxiedWebRequest(ByVal URL As String) As System.Net.HttpWebRequest
            Const PROXY_HOST As String = ""
            Const PROXY_PORT As Integer = 80
            Const PROXY_USER As String = ""
            Const PROXY_PASS As String = ""

            ' With a proxy host set, the request goes through that proxy with the given
            ' credentials and uses HTTP 1.0.
            If PROXY_HOST <> "" Then
                Dim oProxy As System.Net.WebProxy = New System.Net.WebProxy(PROXY_HOST, PROXY_PORT)
                oProxy.Credentials = New System.Net.NetworkCredential(PROXY_USER, PROXY_PASS)
                Dim oWR As System.Net.HttpWebRequest = System.Net.WebRequest.Create(URL)
                oWR.ProtocolVersion = System.Net.HttpVersion.Version10
                oWR.Proxy = oProxy
                Return oWR
            Else
                ' Without a proxy host, the request uses HTTP 1.1 and its Proxy is set to Nothing,
                ' which makes it connect directly and skip any system default proxy.
                Dim oWR As System.Net.HttpWebRequest = System.Net.WebRequest.Create(URL)
                oWR.ProtocolVersion = System.Net.HttpVersion.Version11
                oWR.Proxy = Nothing
                Return oWR
            End If
        End Function
    End Class

End Module
