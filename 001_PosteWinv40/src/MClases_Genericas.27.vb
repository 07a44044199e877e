Option Compare Text

Imports System.Xml
Imports System.Globalization
Imports MapWinGIS

Partial Public Module MClases_Genericas


    Partial Public Class CSIGOnlineComunicaciones

#Region "Declaraciones"
        Private Shared Sub CrearEInsertarItemWMSCatalogoSiEsNecesario(ByVal xmlNode As Xml.XmlNode, ByVal OnlineResource As String, ByRef lista As ArrayList)
            ' Under Option Compare Text this comparison ignores case. Any node not named Layer
            ' adds nothing, and its children are not visited either.
            If xmlNode.Name = "Layer" Then

                Dim miItemOnline As New CCatalogoItemOnline
                ' Every item built from a Layer node is marked as OGC WMS, including nested
                ' layers.
                miItemOnline.DataType = COnlineDataType.OGCWMS

                'Ahora vamos buscando los nodos. Los nombres de los nodos podrían ser "name","srs","abstract","scalehint","title"
                If Not (xmlNode.ChildNodes Is Nothing) Then

                    For Each miNode As XmlNode In xmlNode.ChildNodes
                        If miNode.Name.ToLower = "name" Then
                            'encontrado!
                            miItemOnline.Name = Trim(miNode.InnerText)
                            ' ResourceLink is set only when the layer has a name node. Layers that
                            ' only have a title keep whatever ResourceLink CCatalogoItemOnline
                            ' starts with.
                            miItemOnline.ResourceLink = OnlineResource
                        ElseIf miNode.Name.ToLower = "title" Then
                            miItemOnline.Title = Trim(miNode.InnerText)
                        ElseIf miNode.Name.ToLower = "srs" Then
                            ' The SRS is stored in lowercase with "init=" removed, so
                            ' "init=EPSG:4326" is kept as "epsg:4326".
                            If Not miItemOnline.SupportedSRSes.Contains(miNode.InnerText.ToLower.Replace("init=", "")) Then
                                'No nos interesan los SRS duplicados!
                                miItemOnline.SupportedSRSes.Add(miNode.InnerText.ToLower.Replace("init=", ""))
                            End If
                        ElseIf miNode.Name.ToLower = "crs" Then
                            'No nos interesan los SRS duplicados!
                            If Not miItemOnline.SupportedSRSes.Contains(miNode.InnerText.ToLower) Then
                                miItemOnline.SupportedSRSes.Add(miNode.InnerText.ToLower)
                            End If
                        ElseIf miNode.Name.ToLower = "abstract" Then
                            miItemOnline.Abstract = miNode.InnerText
                        ElseIf miNode.Name.ToLower = "scalehint" Then
                            'Los atributos de este nodo podrían ser cuatro en una versión, final
                            'pues una capa está mejor identificada que otra angular  ¿Es ésta opción válida?
                            'Los atributos son dos en el caso del ejemplo del 2008:
                            ' minScale="" y maxScale="720000"
                            If miNode.Attributes.Count > 1 And Not miNode.Attributes("min") Is Nothing Then
                                Double.TryParse(miNode.Attributes("min").InnerText, System.Globalization.NumberStyles.Float Or System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.InvariantCulture, miItemOnline.ScaleHintMin)
                            End If
                            If miNode.Attributes.Count > 1 And Not miNode.Attributes("max") Is Nothing Then
                                Double.TryParse(miNode.Attributes("max").InnerText, System.Globalization.NumberStyles.Float Or System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.InvariantCulture, miItemOnline.ScaleHintMax)
                            End If
                        ElseIf miNode.Name.ToLower.Contains("boundingbox") Then
                            'Los atributos son minx="10052.4" miny="-1450.97" maxx="21067.3" maxy="11165.4"
                            If Not miNode.Attributes Is Nothing Then
                                Dim miBoundingBox As New CExtensionOnlineSIG
                                ' Attribute names are matched in lowercase. Commas are turned into
                                ' dots and the text is then parsed with the invariant culture, so
                                ' "10052,4" and "10052.4" both give 10052.4. Malformed numbers
                                ' throw, because no Try block surrounds this loop.
                                For i As Integer = 0 To miNode.Attributes.Count - 1
                                    If miNode.Attributes(i).Name.ToLower = "maxx" Then
                                        miBoundingBox.MaxX = Double.Parse(miNode.Attributes(i).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    If miNode.Attributes(i).Name.ToLower = "minx" Then
                                        miBoundingBox.MinX = Double.Parse(miNode.Attributes(i).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    If miNode.Attributes(i).Name.ToLower = "maxy" Then
                                        miBoundingBox.MaxY = Double.Parse(miNode.Attributes(i).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    If miNode.Attributes(i).Name.ToLower = "miny" Then
                                        miBoundingBox.MinY = Double.Parse(miNode.Attributes(i).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    If miNode.Attributes(i).Name.ToLower = "srs" Then
                                        miBoundingBox.SRS = Trim(miNode.Attributes(i).InnerText)
                                    End If
                                Next
                                ' A box whose four coordinates are all zero is treated as absent
                                ' and is not stored. A real extent of exactly 0,0,0,0 is therefore
                                ' also dropped.
                                If Not (miBoundingBox.MaxX = 0 And miBoundingBox.MaxY = 0 And miBoundingBox.MinX = 0 And miBoundingBox.MinY = 0) Then
                                    'Ha resultado un bounding box válido!
                                    miItemOnline.BoundingBox = miBoundingBox
                                End If
                            End If
                        ElseIf miNode.Name.ToLower = "layer" Then
                            'Hay más layers anidados. Los añadimos igualmente a nuestro subItem y volvemos a llamar a este método
                            CrearEInsertarItemWMSCatalogoSiEsNecesario(miNode, OnlineResource, miItemOnline.SubItems)
                        End If
                    Next
                End If
                ' A layer with both Title and Name empty is discarded together with every nested
                ' layer already gathered into its SubItems.
                If Not (miItemOnline.Title = "" And miItemOnline.Name = "") Then
                    lista.Add(miItemOnline)
                End If
            End If
        End Sub


#End Region


#Region "Extensiones disponible en ArcXML"
        ''' <summary>
        ''' The request asks the service for its information without fields, renderer or extensions.
        ''' The result is Nothing whenever the response gives no usable ENVELOPE.
        ''' </summary>
        Public Shared Function GetESRIBoundingBoxFromResourceLink(ByVal ResourceLink As String) As CExtensionOnlineSIG
            Dim miXML As String = "<?xml version='1.0' encoding='UTF-8'?><ARCXML version='1.1'><REQUEST><GET_SERVICE_INFO fields='false' envelope='false' renderer='false' extensions='false' /></REQUEST></ARCXML>"
            Return GetExtentsFromArcXMLResponse(ObtenerXMLDesdeWeb(ResourceLink, miXML))
        End Function

        ''' <summary>
        ''' Only the first ENVELOPE element is read. Any failure while loading or parsing returns
        ''' Nothing, coordinates missing from the element stay at 0, and SRS is never set.
        ''' </summary>
        Public Shared Function GetExtentsFromArcXMLResponse(ByVal xml As String) As CExtensionOnlineSIG
            Dim docXML As XmlDocument = New XmlDocument
            Try
                docXML.LoadXml(xml)

                ' GetElementsByTagName is case-sensitive. Item(0) is Nothing when no ENVELOPE
                ' exists, and the check below then returns Nothing.
                Dim elements As XmlElement = docXML.GetElementsByTagName("ENVELOPE").Item(0)

                If Not (elements Is Nothing) AndAlso Not (elements.Attributes Is Nothing) Then
                    Dim miExtension As New CExtensionOnlineSIG
                    'el atributo será envelope con un mensaje tipo: ArcXMLGenerator.new_envelope(minx, miny, maxx, maxy);
                    'ahora vamos a ver las coordenadas en el espacio de información
                    For Each atributo As XmlAttribute In elements.Attributes
                        If atributo.Name.ToLower = "minx" Then miExtension.MinX = Double.Parse(atributo.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If atributo.Name.ToLower = "maxx" Then miExtension.MaxX = Double.Parse(atributo.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If atributo.Name.ToLower = "miny" Then miExtension.MinY = Double.Parse(atributo.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If atributo.Name.ToLower = "maxy" Then miExtension.MaxY = Double.Parse(atributo.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                    Next
                    Return miExtension
                End If
            Catch

            End Try
            Return Nothing
        End Function
#End Region

        ''' <summary>
        ''' Returns an empty string on any failure. This includes a missing OUTPUT element, whose
        ''' Nothing value makes the attribute access throw inside the Try, and a missing url
        ''' attribute.
        ''' </summary>
        Public Shared Function ObtenerURLImageArcXML(ByVal xml As String) As String
            Dim cadenaResultado As String = ""
            Try
                Dim docXML As XmlDocument = New XmlDocument
                docXML.LoadXml(xml)
                Dim elementOuput As XmlElement = docXML.GetElementsByTagName("OUTPUT").Item(0)
                If Not (elementOuput.Attributes Is Nothing) Then
                    'el atributo será url con un mensaje tipo: "aaa.bbb.example/path/a.cgi?BBOX=10052.4,-1450.97,21067.3,11165.4&OutputFormat=animated_gif&Layers=all&Visible=true&Transparency=100&LAYERDEFS=&Height=120&Width=145"
                    cadenaResultado = elementOuput.Attributes("url").InnerText
                End If
            Catch
                cadenaResultado = ""
            End Try
            Return cadenaResultado
        End Function


        ''' <summary>
        ''' Nothing here is caught, so malformed XML, or text that cannot become a Double, throws to
        ''' the caller. The tag name match is case-sensitive, only the first match is used, and 0 is
        ''' returned when the tag is absent.
        ''' </summary>
        Public Shared Function GetParametroInfoWMS(ByVal xml As String, ByVal nodoABucar As String) As Double
            Dim miXML As New XmlDocument
            miXML.LoadXml(xml)
            'bucamos el que nos interesa
            Dim listadoNodos As XmlNodeList = miXML.GetElementsByTagName(nodoABucar)
            If listadoNodos.Count > 0 Then
                ' The text is converted to Double using the invariant culture after commas
                ' are changed to dots. For example, "1,5" becomes "1.5", which reads as 1.5
                ' under any current culture.
                Return Double.Parse(Trim(listadoNodos.Item(0).InnerText.Replace(",", ".")), System.Globalization.CultureInfo.InvariantCulture)
            End If
            Return 0
        End Function

    End Class

    ''' <summary>
    ''' All fields default to 0 and SRS to Nothing. ToString does not include SRS.
    ''' </summary>
    Public Class CExtensionOnlineSIG
        '-------------------------
        '    Bounding Box
        '--------------------------
        Public MinX As Double
        Public MaxX As Double
        Public MinY As Double
        Public MaxY As Double
        Public SRS As String

        Public Overrides Function ToString() As String
            Return "MinX: " & MinX.ToString & " MaxX: " & MaxX.ToString & " MinY: " & MinY.ToString & " MaxY: " & MaxY.ToString
        End Function
    End Class

    Public Class CGrid_SIG

        'Grid obtenido del SHP
        Private grid As MapWinGIS.Grid
        'Son los 4 puntos que definen el grid
        Private proyeccionesVertices(3) As MClases_Genericas.CPunto
        'Son los máximos y mínimos
        Private minX As Double
        Private maxX As Double
        Private minY As Double
        Private maxY As Double

#Region "Constructor"
        'Para instanciarlo desde un grid
        Public Sub New(ByRef grid As MapWinGIS.Grid)
            ' The steps must stay in this order. The extents are read from the vertices, and both
            ' are computed once here, so later changes to the grid header are not reflected.
            Me.grid = grid
            ObtenerProyeccionesVertices()
            ObtenerMaximosYMínimos()
            ' This changes the NodataValue of the grid object passed in, not a private copy, so
            ' every other holder of that grid sees -999 as well.
            Me.ResetearCotaNoValida()
        End Sub
#End Region

#Region "Métodos Get"
        Public Function GetGrid() As MapWinGIS.Grid
            Return grid
        End Function

        Public Function GetProyeccionesVertices() As CPunto()
            Return proyeccionesVertices
        End Function

        Public Function GetMinX() As Double
            Return minX
        End Function

        Public Function GetMaxX() As Double
            Return maxX
        End Function

        Public Function GetMinY() As Double
            Return minY
        End Function

        Public Function GetMaxY() As Double
            Return maxY
        End Function
#End Region

#Region "Otros Métodos"
        ''' <summary>
        ''' The vertex order is fixed by ObtenerProyeccionesVertices: 0 top-left, 1 top-right, 2
        ''' bottom-right, 3 bottom-left. It must run after that method, because it only reads
        ''' vertices 0, 1 and 2 and relies on row 0 being the highest Y.
        ''' </summary>
        Private Sub ObtenerMaximosYMínimos()
            minX = proyeccionesVertices(0).GetX()
            maxX = proyeccionesVertices(1).GetX()
            minY = proyeccionesVertices(2).GetY()
            maxY = proyeccionesVertices(1).GetY()
        End Sub

        Private Sub ObtenerProyeccionesVertices()
            Dim mitadTamañoCeldillaX As Double
            Dim mitadTamañoCeldillaY As Double

            Dim proyX As Double
            Dim proyY As Double

            ' CellToProj gives cell centres, so half a cell is added or taken away to reach the
            ' outer edges of the grid. Only the maximum X and maximum Y edges are pulled in by
            ' dPixels, so a point lying exactly on those edges still falls inside the last cell.
            ' For example, with 100 columns, dX = 10 and the first centre at 1005, minX is 1000
            ' and maxX is 1995 + 5 - 0.0001 = 1999.9999.
            mitadTamañoCeldillaX = grid.Header.dX / 2
            mitadTamañoCeldillaY = grid.Header.dY / 2
            'Esto lo aceptamos para evitar problemas de pixels
            Dim dPixels As Double
            dPixels = 0.0001

            'Obtenemos las proyecciones del vértice1;
            grid.CellToProj(0, 0, proyX, proyY)

            '(minX, maxY)
            proyeccionesVertices(0) = New CPunto(proyX - mitadTamañoCeldillaX, proyY + mitadTamañoCeldillaY - dPixels, 0)

            '(maxX , maxY)
            'Obtenemos las proyecciones del vértice
            grid.CellToProj(grid.Header.NumberCols - 1, 0, proyX, proyY)
            proyeccionesVertices(1) = New CPunto(proyX + mitadTamañoCeldillaX - dPixels, proyY + mitadTamañoCeldillaY - dPixels, 0)

            '(maxX,minY)
            grid.CellToProj(grid.Header.NumberCols - 1, grid.Header.NumberRows - 1, proyX, proyY)
            proyeccionesVertices(2) = New CPunto(proyX + mitadTamañoCeldillaX - dPixels, proyY - mitadTamañoCeldillaY, 0)

            '(minX,minY)
            grid.CellToProj(0, grid.Header.NumberRows - 1, proyX, proyY)
            proyeccionesVertices(3) = New CPunto(proyX - mitadTamañoCeldillaX, proyY - mitadTamañoCeldillaY, 0)
        End Sub

        ''' <summary>
        ''' All four bounds are inclusive, and they are the dPixels-adjusted extents, not the raw
        ''' cell edges.
        ''' </summary>
        Public Function EstaPuntoEnGrid(ByRef punto As CPunto) As Boolean
            If punto.GetX() >= minX AndAlso punto.GetX() <= maxX AndAlso _
               punto.GetY() >= minY AndAlso punto.GetY() <= maxY Then
                Return True
            Else
                Return False
            End If
        End Function

        'Como el grid está definido en la cota metros, si utilizo el método getCell  y es 
        'un valor de No datos 'devolverá el primer valor del grid como anormal; Por tanto 
        'se recomienda resetear el valor de No válido en aquellos grids utilizados de forma
        'interna por la aplicación. Esto se hace automaticamente en el constructor
        Public Sub ResetearCotaNoValida()
            ' -999 is used as the no-data marker for grids used inside the application.
            grid.Header.NodataValue = -999
        End Sub
#End Region

    End Class

    Public Class CImagen_SIG
        Private imagen As MapWinGIS.Image
        Private itemOnline As CCatalogoItemOnline

        Public Sub New(ByRef imagen As MapWinGIS.Image, ByRef itemOnline As CCatalogoItemOnline)
            Me.imagen = imagen
            Me.itemOnline = itemOnline
        End Sub

        Public Function GetImagen() As MapWinGIS.Image
            Return Me.imagen
        End Function

        Public Sub SetImagen(ByRef imagen As MapWinGIS.Image)
            Me.imagen = imagen
        End Sub

        Public Function GetItemOnline() As CCatalogoItemOnline
            Return Me.itemOnline
        End Function

        Public Sub SetItemOnline(ByRef itemOnline As CCatalogoItemOnline)
            Me.itemOnline = itemOnline
        End Sub

    End Class

    ''' <summary>
    ''' Pairs a crossed entity with its distance from the origin point of the line.
    ''' </summary>
    Public Class CColision
        Private entidad As CEntidadBase
        'Por si compone la lista de cruzamientos medir distancias hasta el origen
        Private distPuntoOrigen As Double

#Region "Constructores"
        Public Sub New(ByRef entidad As CEntidadBase, ByVal distPuntoOrigen As Double)
            Me.entidad = entidad
            Me.distPuntoOrigen = distPuntoOrigen
        End Sub
#End Region

#Region "Métodos set"

        Public Sub SetEntidad(ByRef entidad As CEntidadBase)
            Me.entidad = entidad
        End Sub

        Public Sub SetDistPuntoOrigen(ByVal distPuntoOrigen As Double)
            Me.distPuntoOrigen = distPuntoOrigen
        End Sub
#End Region

#Region "Métodos get"
        Public Function GetEntidad() As CEntidadBase
            Return Me.entidad
        End Function

        Public Function GetDistPuntoOrigen() As Double
            Return Me.distPuntoOrigen
        End Function
#End Region

    End Class

#Region "Clases provenientes del módulo VORTIC"
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '****************************************CBloque*************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************

    <Serializable()> _
    Public Class CBloque
        Inherits CEntidadBase

#Region "Declaraciones"
        'Definiciones del Bloque
        Private nombre As String
        Private origen As New CPunto
        Private listaEntidadesBloque As New List(Of CEntidadBase)


#End Region

#Region "Constructores"

        Public Sub New(ByVal tipo As String)
            Me.tipo = tipo
            nombre = ""
            origen.ReseteaValores()
            listaEntidadesBloque.Clear()
        End Sub

#End Region

#Region "Métodos Set"
        Public Sub SetNombre(ByVal nombre As String)
            Me.nombre = nombre
        End Sub

        Public Sub SetOrigen(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            origen.SetX(x)
            origen.SetY(y)
            origen.SetZ(z)
        End Sub

#End Region

#Region "Métodos Get"
        Public Function GetNombre() As String
            Return nombre
        End Function

        Public Function GetOrigen() As CPunto
            Return origen
        End Function

        Public Function GetListadoEntidadesBloque() As List(Of CEntidadBase)
            Return listaEntidadesBloque
        End Function
#End Region

#Region "Método Adapta a Coordenadas Planta"
        'Este método debe de ser utilizado únicamente para la importación de ficheros
        'CAD a coordenadas reales. El resto de transformación se hará cuando tengamos
        'Las coordenadas topográficas. Para adaptar la planta y el así poder trabajar
        'De forma natural en el fichero DXF pasaremos la coordenadas x e y iniciales
        'del alzado para trasladar el origen al punto [0,0,0]; Si creemos perfiles
        'Transversales, éstos se crearán a partir de los puntos originales CAD; La Z
        'se deja intacta para poder salvarla en caso de puntos horizontales.
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal yPrimerPunto As Double)
            'Se reajusta el punto de origen;
            origen.SetX((origen.GetX() - xPrimerPunto) * (XEscalaCAD / 1000))
            ' X and Y share the same XEscalaCAD / 1000 factor after the translation, and Z is
            ' untouched. For example, with an origin X of 1500, a first point of 1000 and
            ' XEscalaCAD = 500, the new X is 500 * 0.5 = 250. Only the origin moves here; the
            ' entities in listaEntidadesBloque are not adapted.
            origen.SetY((origen.GetY() - yPrimerPunto) * (XEscalaCAD / 1000))
        End Sub
#End Region

        ''' <summary>
        ''' The origin and tipo are kept; only the ID, name and entity list are reset.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            nombre = ""
            listaEntidadesBloque.Clear()
        End Sub

        Public Overloads Function Clonar(ByRef clon As CBloque) As Object
            'Clonamos sus propiedades
            'Propiedades heredadas
            clon.SetColor(GetColor)
            clon.SetTipoLinea(GetTipoLinea)
            clon.SetID(GetID)
            clon.SetIDHATCH(GetIDHATCH)
            clon.SetGrosorLinea(GetGrosorLinea)
            'Propias

            clon.nombre = nombre
            clon.origen = origen.Clonar
            ' The clone's list is cleared first, so reusing an existing clon replaces its entities
            ' instead of appending to them. Each entity is copied through its own Clonar.
            clon.listaEntidadesBloque.Clear()
            For Each objeto As CEntidadBase In listaEntidadesBloque
                clon.listaEntidadesBloque.Add(objeto.Clonar)
            Next
            Return clon
        End Function

        Public Overrides Function Clonar() As Object
            ' The new block takes the same tipo, and everything else is filled in by the overload
            ' above.
            Return Clonar(New CBloque(GetTipo))
        End Function

    End Class

    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '****************************************CBloque*************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    <Serializable()> _
    Public Class CReferenciaBloque
        Inherits CEntidadBase

#Region "Declaraciones"
        Private nombreBloque As String              'Nombre del bloque referenciado
        Private puntoInserccion As CPunto           'Punto de inserción
        Private escala As CPunto                    'Escala en X, Y y Z que se esté aplicando al bloque
        Private anguloRotacion As Double            'Angulo de rotación que se esté aplicando al mismo
#End Region

#Region "Constructores"
        Public Sub New(ByVal tipo As String)
            Me.tipo = tipo
            nombreBloque = ""
            puntoInserccion = New CPunto
            escala = New CPunto
            anguloRotacion = 0
        End Sub
#End Region

#Region "Métodos Get"
        Public Function GetNombreBloque() As String
            Return nombreBloque
        End Function

        Public Sub SetNombreBloque(ByRef nombreBloque As String)
            Me.nombreBloque = nombreBloque
        End Sub

        Public Function GetAnguloRotacion() As Double
            Return anguloRotacion
        End Function

        Public Sub SetAnguloRotacion(ByRef nombreBloque As Double)
            Me.anguloRotacion = nombreBloque
        End Sub

        Public Function GetPuntoInserccion() As CPunto
            Return puntoInserccion
        End Function

        Public Sub SetPuntoInserccion(ByRef puntoInserccion As CPunto)
            Me.puntoInserccion = puntoInserccion
        End Sub

        Public Function GetEscala() As CPunto
            Return escala
        End Function

        Public Sub SetEscala(ByRef escala As CPunto)
            Me.escala = escala
        End Sub

#End Region

#Region "Adapta a Coordenadas Planta"
        'Este método debe de ser utilizado únicamente para la importación de ficheros
        'CAD a coordenadas reales. El resto de transformación se hará cuando tengamos
        'Las coordenadas topográficas. Para adaptar la planta y el así poder trabajar
        'De forma natural en el fichero DXF pasaremos la coordenadas x e y iniciales
        'del alzado para trasladar el origen al punto [0,0,0]; Si creemos perfiles
        'Transversales, éstos se crearán a partir de los puntos originales CAD; La Z
        'se deja intacta para poder salvarla en caso de puntos horizontales.
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal yPrimerPunto As Double)
            'Se reajusta el punto de origen;
            puntoInserccion.SetX((puntoInserccion.GetX() - xPrimerPunto) * (XEscalaCAD / 1000))
            ' The same rule as CBloque applies. With an insertion Y of 2300, a first point Y of
            ' 2000 and XEscalaCAD = 1000, the new Y is 300. Z and scale are left as they are.
            puntoInserccion.SetY((puntoInserccion.GetY() - yPrimerPunto) * (XEscalaCAD / 1000))
        End Sub
#End Region

        ''' <summary>
        ''' After this call the insertion point and scale are Nothing. They must be set again before
        ''' AdaptaACoordenadasRealesPlanta or Clonar is used on this reference.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            Me.nombreBloque = ""
            puntoInserccion = Nothing
            escala = Nothing
            anguloRotacion = 0
        End Sub

        Public Overloads Function Clonar(ByRef clon As CReferenciaBloque) As Object
            'Clonamos sus propiedades
            'Propiedades heredadas
            clon.SetColor(GetColor)
            clon.SetTipoLinea(GetTipoLinea)
            clon.SetID(GetID)
            clon.SetIDHATCH(GetIDHATCH)
            clon.SetGrosorLinea(GetGrosorLinea)
            'Propias

            clon.nombreBloque = nombreBloque
            clon.puntoInserccion.CopiarDe(puntoInserccion)
            clon.escala.CopiarDe(escala)
            clon.anguloRotacion = anguloRotacion
            Return clon
        End Function

        Public Overrides Function Clonar() As Object
            Return Clonar(New CReferenciaBloque(GetTipo))
        End Function

    End Class

    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '***********************************CVisualizacionFlechasCatenarias******************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    <Serializable()> _
    Public Class CVisualizacionFlechasCatenarias

#Region "Declaraciones"

        'En caso de seleccionar por temperatura me interesan dos valores de temperatura
        Private catTempFlechaMin As Double
        Private catTempFlechaMax As Double

        'En caso de seleccionar por hielo me interesan dos valores de hielo
        Private catHieloFlechaMin As Double
        Private catHieloFlechaMax As Double

        ''' <summary>
        ''' Both sag curves are selected unless a setter turns them off.
        ''' </summary>
        Private selFlechaMinima As Boolean = True '(Parámetro utilizado interno de apoyos y vanos de comunicaciones)    'Flecha mínima seleccionada
        Private selFlechaMaxima As Boolean = True '(Parámetro utilizado interno de apoyos y vanos de comunicaciones)    'Flecha máxima seleccionada
#End Region

#Region "Métodos Get"

        Public Function GetCatTempFlechaMin() As Double
            Return catTempFlechaMin
        End Function

        Public Sub SetCatTempFlechaMin(ByVal catTempFlechaMin As Double)
            Me.catTempFlechaMin = catTempFlechaMin
        End Sub

        Public Function GetCatTempFlechaMax() As Double
            Return catTempFlechaMax
        End Function

        Public Sub SetCatTempFlechaMax(ByVal catTempFlechaMax As Double)
            Me.catTempFlechaMax = catTempFlechaMax
        End Sub

        Public Function GetCatHieloFlechaMin() As Double
            Return catHieloFlechaMin
        End Function

        Public Sub SetCatHieloFlechaMin(ByVal catHieloFlechaMin As Double)
            Me.catHieloFlechaMin = catHieloFlechaMin
        End Sub

        Public Function GetCatHieloFlechaMax() As Double
            Return catHieloFlechaMax
        End Function

        Public Sub SetCatHieloFlechaMax(ByVal catHieloFlechaMax As Double)
            Me.catHieloFlechaMax = catHieloFlechaMax
        End Sub

        Public Function GetSelFlechaMinima() As Boolean
            Return selFlechaMinima
        End Function

        Public Sub SetSelFlechaMinima(ByVal selFlechaMinima As Boolean)
            Me.selFlechaMinima = selFlechaMinima
        End Sub

        Public Function GetSelFlechaMaxima() As Boolean
            Return selFlechaMaxima
        End Function

        Public Sub SetSelFlechaMaxima(ByVal selFlechaMaxima As Boolean)
            Me.selFlechaMaxima = selFlechaMaxima
        End Sub

#End Region

        ''' <summary>
        ''' All six fields are copied into clon, which is returned as well as changed in place.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CVisualizacionFlechasCatenarias) As Object
            'Clonamos sus propiedades
            clon.catHieloFlechaMin = catHieloFlechaMin
            clon.catHieloFlechaMax = catHieloFlechaMax
            clon.catTempFlechaMax = catTempFlechaMax
            clon.catTempFlechaMin = catTempFlechaMin
            clon.selFlechaMinima = selFlechaMinima
            clon.selFlechaMaxima = selFlechaMaxima
            Return clon
        End Function

        Public Overloads Function Clonar() As Object
            Return Clonar(New CVisualizacionFlechasCatenarias)
        End Function
    End Class
#End Region

#Region "Tipos enumerados y estructuras"
    Public Enum COnlineDataType As Integer
        SINTIPO = 0
        ArcXMLFeature = 1
        ArcXMLImage = 2
        OGCWMS = 3
        OGCWFS = 4
        OGCWCS = 5
    End Enum

    Public Enum DataSourceType As Integer
        Unknown = 0
        WMS = 1
        WFS = 2
        WCS = 3
        ArcXML = 4
        ArcGISServer = 5
        EROSSOAP = 6
    End Enum

    ''' <summary>
    ''' The reference fields start as Nothing, so listaNodos and both intersection points must be
    ''' created before use.
    ''' </summary>
    Public Structure DatosCruzamientoSIGTmp
        Dim distanciaAlOrigen As Double
        Dim puntoInterseccionEnPerfil1 As CPunto
        Dim puntoInterseccionEnPerfil2 As CPunto
        Dim listaNodos As List(Of CPunto)
        Dim tipoCruzamiento As Integer
        Dim tipoShapeFile As MapWindow.Interfaces.eLayerType
        Dim anchuraCruz As Double
    End Structure

    Public Enum EModoEntradaDatos As Integer
        MODO_NINGUNO = 0
        MODO_PUNTOS_TOPOGRAFICOS = 1
        MODO_VANO = 2
        MODO_CAD_SIN_APOYOS = 3
        MODO_CAD_CON_APOYOS = 4
        MODO_SIG = 5
    End Enum

    Public Enum EModoTrabajo As Integer
        Ninguno = 0
        InsertarCatenariaModoManual = 1
        InsertarCatenariaModoTangente = 2
        InsertarCatenariaVanoConstante = 3
        InsertarCatenariaApoyoAlturaConstante = 4
        InsertarCatenariaVanoApoyoAlturaConstante = 5
        InsertarApoyo = 6
        EliminarApoyo = 7
        MoverApoyoConCambioAltura = 8
        MoverApoyoSinCambioAltura = 9
        MoverApoyoModoCatenariasTangente = 10
        MoverApoyoManualmente = 11
        EliminarCatenaria = 12
        BorrarReplanteo = 13
        SeleccionarLineaEnPlanta = 14
        SeleccionarDistanciaEnPerfil = 15
        SeleccionarCruzamientoACopiar = 16
        ' Nombres que usa la ventana de planos para los mismos modos.
        BorrarApoyo = EliminarApoyo
        BorrarCatenaria = EliminarCatenaria
        InsertarCatenariasConVanosConstantes = InsertarCatenariaVanoConstante
        InsertarCatenariasConAlturaConstante = InsertarCatenariaApoyoAlturaConstante
        InsertarCatenariasConVanoYAlturaConstante = InsertarCatenariaVanoApoyoAlturaConstante
        MoverApoyoManual = MoverApoyoConCambioAltura
        MoverApoyoModoManual = MoverApoyoConCambioAltura
        MoverApoyoConCambioAlturaNormal = MoverApoyoConCambioAltura
        MoverApoyoSinAltura = MoverApoyoSinCambioAltura
        MoverApoyoModoNormal = MoverApoyoSinCambioAltura
        MoverApoyoTangente = MoverApoyoModoCatenariasTangente
        MoverApoyoSeleccionar = MoverApoyoManualmente
        MoverApoyoModoValorDado = MoverApoyoManualmente
        MoverApoyoConCambioAlturaLibre = MoverApoyoManualmente
        IntroducirPuntoEnDistanciasRespectoOrigen = SeleccionarDistanciaEnPerfil
        EditarDistanciaRespectoOrigen = SeleccionarDistanciaEnPerfil
        SeleccionarCruzamientoCopiar = SeleccionarCruzamientoACopiar
    End Enum

    Public Enum ETipoAperturaVentanaColorGridSIG As Integer
        AbrirConCancelacion = 0
        AbrirSinCancelacion = 1
        NoAbrir = 2
        ' Nombres que usa la ventana del SIG.
        AbrirNormal = AbrirSinCancelacion
        AbrirSinDialogo = NoAbrir
    End Enum

    Public Enum FUNCION_SHAPEFILE As Integer
        TRAZADO = 0
        CONTORNO = 1
        CRUZAMIENTO = 2
        SHAPE_A_CREAR = 3
        USUARIO = 4
    End Enum

    ''' <summary>
    ''' Values start at 1, so a variable left at its default of 0 matches no member, not even
    ''' NINGUNO.
    ''' </summary>
    Public Enum SIG_ModoTrabajo As Integer
        NINGUNO = 1
        ZOOM_IN = 2
        ZOOM_OUT = 3
        PAN = 4
        INSERTAR_NODO_TRAZADO = 5
        CREAR_SHAPE = 6
        ELIMINAR_SHAPE = 7
        IDENTITY = 8
        ' Nombres que usa la ventana del SIG; FINALIZANDO_AGREGAR_SUPERFICIE no lo pone ningún botón.
        FINALIZANDO_AGREGAR_SUPERFICIE = 9
        MOVE_PAN = PAN
        QUERY_MODE = IDENTITY
        TRAZAR_PERFIL = INSERTAR_NODO_TRAZADO
    End Enum
#End Region

#Region "Clases para el TIN"
    Public Structure TinOpcionesConfiguracion
        'Configuración general
        Dim modoAngulo As Boolean                 'Transformación por ángulo o por radio inscrito
        Dim radioInscrito As Double                'Radio mínimo inscrito para los triángulos
        ''' <summary>
        ''' Integer degrees; fractional angles cannot be held here.
        ''' </summary>
        Dim angulo As Integer                      'Ángulo mínimo
        Dim numTriangulos As Integer               'Número de triángulos aproximado a generar
        Dim mallaRejiillaInicial As Integer        'Parámetro para el refinamiento inicial del TIN
        Dim desviacion As Double                   'Desviación estándar inicial de la triangulación
        'PuntosTrazado
        Dim grids() As MapWinGIS.Grid           'Contornos del mapa original en formato Grid utilizando planes horizontales y 
                                            'Superficieras de repercusión de hasta un KV
        Dim puntosTrazado As Array

    End Structure

#End Region

End Module
