' Turns remote geodata into objects the program can use. GML feature collections become a
' MapWinGIS shapefile written at a given path. ArcXML service catalogs and OGC WMS capabilities
' documents become catalog items in a caller's list. GMLToShapefile walks the GML tree, picks one
' coordinate string per feature and hands it to AddShape, which parses it into a shape appended to
' the open file. Both catalog readers fetch XML through ObtenerXMLDesdeWeb, fill the list, and
' empty it when ExistenItemEnCatalogoValido finds nothing usable. Option Compare Text makes plain
' = string comparisons here case-insensitive, while Contains, Replace, EndsWith and
' GetElementsByTagName stay case-sensitive.
Option Compare Text

Imports System.Globalization
Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports System.Xml
Imports MapWinGIS
Imports It.SauronSoftware.Base64

Partial Public Module MClases_Genericas

#Region "Clases"

    Partial Public Class CSIGOnlineComunicaciones

        ''' <summary>
        ''' Builds a shapefile at outputFile from a GML string and returns it with edits saved. Any
        ''' failure while parsing or adding shapes yields Nothing instead of an exception. Blank
        ''' input is the exception: it throws, because that check runs before the Try.
        ''' </summary>
        Public Shared Function GMLToShapefile(ByVal inputGML As String, ByVal outputFile As String) As MapWinGIS.Shapefile

            If inputGML.Trim = "" Then
                Throw New Exception("Empty String on GMLToShapefile!")
            End If

            ' Stays Nothing until the first feature with a recognised geometry, which fixes the
            ' file's shape type; the Catch uses it to tell whether there is an open file to
            ' discard.
            Dim Result As MapWinGIS.Shapefile = Nothing

            'Try to read input as GML
            Try
                Dim doc As XmlDocument = New XmlDocument
                doc.XmlResolver = Nothing
                ' Parentheses are stripped from the whole text before parsing, so they disappear
                ' from names, values and coordinates alike.
                inputGML = inputGML.Replace("(", "")
                inputGML = inputGML.Replace(")", "")
                doc.LoadXml(inputGML)

                ' Shape type of the file once it is created; each later feature is compared
                ' against it.
                Dim CurrentType As MapWinGIS.ShpfileType = MapWinGIS.ShpfileType.SHP_NULLSHAPE
                For Each child As XmlNode In doc.ChildNodes
                    If child.Name.ToLower().Contains("featurecollection") Then
                        ' Only children whose name contains featuremember count, and of each only
                        ' the first child, the feature element, is inspected.
                        For Each feature As Object In child.ChildNodes
                            'Check for feature nodes
                            If Not (feature.Name.ToLower().Contains("featuremember") AndAlso feature.ChildNodes Is Nothing = False) Then
                                Continue For
                            End If
                            'Cargamos el primer hijo
                            Dim doc2 As XmlNode = feature.ChildNodes(0)
                            Dim Tipo As MapWinGIS.ShpfileType = MapWinGIS.ShpfileType.SHP_NULLSHAPE
                            ' Reset for every feature, so coordinates never carry over from the
                            ' previous one.
                            Dim Coordenadas As String = ""
                            For Each GeometryNodes As XmlNode In doc2.ChildNodes
                                'Check for geometry nodes
                                If Not GeometryNodes.Name.ToLower().Contains("geometry") Then
                                    Continue For
                                End If
                                ' The first child of a geometry property decides the kind; names
                                ' are matched by lowercase substring, so namespace prefixes such
                                ' as gml: do not matter.
                                If Not GeometryNodes.ChildNodes Is Nothing AndAlso GeometryNodes.ChildNodes(0).Name.ToLower().Contains("point") Then
                                    Tipo = MapWinGIS.ShpfileType.SHP_POINT

                                    For Each pp As Object In GeometryNodes.ChildNodes(0).ChildNodes
                                        ' This match is case-sensitive, unlike the lowercased name
                                        ' checks around it.
                                        If pp.Name.Contains("coordinates") Then

                                            Coordenadas = pp.InnerText
                                        End If
                                    Next
                                ElseIf Not GeometryNodes.ChildNodes Is Nothing AndAlso GeometryNodes.ChildNodes(0).Name.ToLower().Contains("polygon") Then
                                    Tipo = MapWinGIS.ShpfileType.SHP_POLYGON
                                    ' Only the first LinearRing found, the outer boundary, is
                                    ' kept.
                                    For Each Polygon As XmlNode In GeometryNodes.ChildNodes(0).ChildNodes
                                        ' Walks the polygon's boundary elements and, inside them,
                                        ' their LinearRing children.
                                        For Each Ring As XmlNode In Polygon.ChildNodes
                                            If Ring.Name.ToLower().Contains("linearring") Then
                                                For Each PND As XmlNode In Ring.ChildNodes
                                                    If PND.Name.Contains("coordinates") AndAlso Coordenadas = "" Then
                                                        Coordenadas = PND.InnerText
                                                    End If
                                                Next
                                            End If
                                        Next
                                    Next
                                ElseIf Not GeometryNodes.ChildNodes Is Nothing AndAlso GeometryNodes.ChildNodes(0).Name.ToLower().Contains("linestring") Then
                                    ' For a line, the last coordinates child found wins.
                                    Tipo = MapWinGIS.ShpfileType.SHP_POLYLINE
                                    For Each pp As Object In GeometryNodes.ChildNodes(0).ChildNodes
                                        If pp.Name.ToLower().Contains("coordinates") Then

                                            Coordenadas = pp.InnerText
                                        End If
                                    Next
                                End If
                            Next
                            ' The first typed feature creates the file; every later feature is
                            ' only compared against CurrentType.
                            If Result Is Nothing Then
                                If Not Tipo = MapWinGIS.ShpfileType.SHP_NULLSHAPE Then
                                    'Inicializamos el shapefile
                                    Result = New MapWinGIS.Shapefile
                                    Result.CreateNewWithShapeID(outputFile, Tipo)
                                    Result.StartEditingShapes(True)
                                    CurrentType = Tipo
                                End If
                            Else
                                If Not Tipo = CurrentType Then
                                    ' Thrown inside the Try, so the caller receives Nothing and
                                    ' the Catch discards the partly built file.
                                    Throw New Exception("Reading of GML that mixes feature types is not supported.")
                                End If
                            End If

                            ' A feature whose geometry had no coordinates text is skipped without
                            ' error.
                            If Not Tipo = MapWinGIS.ShpfileType.SHP_NULLSHAPE And Coordenadas <> "" Then
                                'El addshape se hace solo con las x,y
                                AddShape(Result, Tipo, Coordenadas)
                            End If
                        Next
                    End If
                Next

                ' Saves the inserted shapes and the attribute table. If no feature produced a
                ' geometry, Result is still Nothing here, so this call throws and the Catch
                ' returns Nothing.
                Result.StopEditingShapes(True, True)

                Return Result
            Catch ex As Exception
                If Result IsNot Nothing Then
                    ' Ends editing without applying changes, then closes the file, so a failed
                    ' read hands back no half-written shapefile.
                    Result.StopEditingShapes(False, True)
                    Result.Close()
                End If
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Appends one shape built from a GML coordinate string to shpFile, which must already be
        ''' in shape-editing mode, as GMLToShapefile arranges.
        ''' </summary>
        Private Shared Sub AddShape(ByRef shpFile As MapWinGIS.Shapefile, ByVal featureType As MapWinGIS.ShpfileType, ByVal Coords As String)
            ' NumShapes is the next free index, so the new shape always goes last.
            Dim newId As Long = shpFile.NumShapes
            Dim ashape As New Shape
            ashape.Create(featureType)
            Dim numPoints As Integer = 0

            ' Spaces, commas and semicolons all separate numbers, so "1.5,2 3,4" splits into 1.5,
            ' 2, 3, 4 and is read as the points (1.5, 2) and (3, 4). Values are always taken two
            ' at a time, x then y.
            Dim coordenadas As String() = Coords.Split(New Char() {" "c, ";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            'Add the points from the gml into the shape().
            For t = 0 To coordenadas.Length - 1 Step 2
                Dim puntoItem As MapWinGIS.Point = New MapWinGIS.Point
                ' Invariant culture makes the dot the decimal separator on any locale. An odd
                ' number of values makes the t + 1 index fail, which GMLToShapefile's Catch turns
                ' into Nothing.
                puntoItem.x = Double.Parse(coordenadas(t), Globalization.CultureInfo.InvariantCulture)
                puntoItem.y = Double.Parse(coordenadas(t + 1), Globalization.CultureInfo.InvariantCulture)
                ' The index advances only when an insert succeeds, so stored points stay at
                ' consecutive positions.
                If ashape.InsertPoint(puntoItem, numPoints) = True Then
                    numPoints = numPoints + 1
                End If
            Next

            shpFile.EditInsertShape(ashape, newId)
        End Sub

        ''' <summary>
        ''' Fills lista with one item per image or feature service listed by the ArcXML catalog at
        ''' link, each holding its layers as sub-items; failures while reading the listing itself
        ''' empty the list.
        ''' </summary>
        Public Shared Sub ObtenerItemsFromESRIService(ByVal link As String, ByRef lista As ArrayList)
            Try
                ' Makes a base link ending in "=", to which a service name is appended to address
                ' that service. Replace is case-sensitive, so "=Catalog" gets a second attempt on
                ' the original link.
                Dim baseLink As String = link.Replace("=catalog", "=")
                If Not baseLink.EndsWith("=") Then
                    baseLink = link.Replace("=Catalog", "=")
                End If
                Dim xmlBody As String = "<?xml version=""1.0"" encoding=""UTF-8""?><GETCLIENTSERVICES/>"
                Dim doc As XmlDocument = New XmlDocument
                doc.XmlResolver = Nothing
                ' Asks the catalog for its services by posting a GETCLIENTSERVICES request as the
                ' body.
                doc.LoadXml(ObtenerXMLDesdeWeb(link, xmlBody))
                If doc.GetElementsByTagName("ARCXML") Is Nothing OrElse doc.GetElementsByTagName("ARCXML").Count = 0 Then
                    Exit Sub
                End If
                ' Enumerating a node walks its children, here those of the first ARCXML element;
                ' the = name tests below ignore case because of Option Compare Text.
                For Each arcxml As XmlNode In doc.GetElementsByTagName("ARCXML")(0)
                    If arcxml.Name = "RESPONSE" Then
                        For Each ItemsResponse As XmlNode In arcxml.ChildNodes
                            If ItemsResponse.Name = "SERVICES" Then
                                For Each Service As XmlNode In ItemsResponse.ChildNodes
                                    If Service.Name = "SERVICE" AndAlso Service.Attributes IsNot Nothing Then
                                        Dim item As New CCatalogoItemOnline
                                        For Each atr As XmlAttribute In Service.Attributes
                                            If atr.Name.ToLower() = "name" Then
                                                item.Name = atr.InnerText
                                                ' A service's own address is the base link followed
                                                ' by its name.
                                                item.ResourceLink = baseLink & item.Name
                                                item.Title = item.Name
                                            End If
                                            If atr.Name.ToLower() = "type" Then
                                                If atr.InnerText.ToLower() = "imageserver" Then
                                                    item.DataType = COnlineDataType.ArcXMLImage
                                                ElseIf atr.InnerText.ToLower() = "featureserver" Then
                                                    item.DataType = COnlineDataType.ArcXMLFeature
                                                End If
                                            End If
                                        Next
                                        ' Errors for one service are handled here so the remaining
                                        ' services are still read; an error before lista.Add
                                        ' leaves that service out.
                                        Try
                                            If item.Name <> "" Then
                                                'Buscamos info complementaria acerca de este servicio:
                                                'De momento obtenemos solamente las capas que lo componen.
                                                Dim body As String = "<ARCXML version='1.1'><REQUEST><GET_SERVICE_INFO fields='false' renderer='false' envelope='false' extensions='false'/></REQUEST></ARCXML>"
                                                ' Second request per service, asking only for its
                                                ' layer list without fields, renderers, envelope or
                                                ' extensions.
                                                Dim serviceContent As String = ObtenerXMLDesdeWeb(baseLink & item.Name, body)
                                                If serviceContent <> "" Then
                                                    Dim serviceDoc As New XmlDocument
                                                    serviceDoc.XmlResolver = Nothing
                                                    Try
                                                        serviceDoc.LoadXml(serviceContent)
                                                        ' This throws if no SERVICEINFO element exists or a
                                                        ' LAYERINFO lacks a type, id or name attribute. The
                                                        ' inner Catch swallows it, and the service keeps
                                                        ' whatever sub-items it had gathered by then.
                                                        For Each layerinfo As XmlNode In serviceDoc.GetElementsByTagName("SERVICEINFO")(0)
                                                            If layerinfo.Name.ToLower() = "layerinfo" AndAlso (layerinfo.Attributes("type").InnerText.ToLower() = "image" Or layerinfo.Attributes("type").InnerText.ToLower() = "featureclass") Then
                                                                Dim subItem As New CCatalogoItemOnline
                                                                ' Each layer inherits the service's type, name and
                                                                ' link; only its id and title are its own, so the id
                                                                ' is what selects the layer within the service.
                                                                subItem.DataType = item.DataType
                                                                subItem.ResourceLink = baseLink & item.Name
                                                                subItem.Name = item.Name
                                                                subItem.ArcXMLFeatID = layerinfo.Attributes("id").InnerText
                                                                subItem.Title = layerinfo.Attributes("name").InnerText
                                                                Try
                                                                    ' The first FILTERCOORDSYS id of the whole reply,
                                                                    ' lowercased, is the only SRS recorded, and every
                                                                    ' layer gets the same one; when it is missing the
                                                                    ' layer simply has none.
                                                                    subItem.SupportedSRSes.Add(serviceDoc.GetElementsByTagName("FILTERCOORDSYS")(0).Attributes("id").InnerText.ToLower())
                                                                Catch

                                                                End Try

                                                                If subItem.Name <> "" AndAlso (subItem.DataType = COnlineDataType.ArcXMLFeature Or subItem.DataType = COnlineDataType.ArcXMLImage) Then
                                                                    ' subItem.Name holds the service name, so this test
                                                                    ' drops every layer of a service whose name contains
                                                                    ' browse_metadata.
                                                                    If Not subItem.Name.ToLower.Contains("browse_metadata") Then
                                                                        item.SubItems.Add(subItem)
                                                                    End If
                                                                End If
                                                            End If
                                                        Next
                                                    Catch ex As Exception

                                                    End Try

                                                End If
                                            End If
                                            ' A service is listed only if its type attribute was
                                            ' imageserver or featureserver; its layers were
                                            ' gathered before this test either way.
                                            If item.Name <> "" AndAlso (item.DataType = COnlineDataType.ArcXMLFeature Or item.DataType = COnlineDataType.ArcXMLImage) Then
                                                lista.Add(item)
                                            End If
                                        Catch exAbort As Threading.ThreadAbortException

                                        Catch exServicio As Exception
                                            ' Only a failed name lookup is shown to the user;
                                            ' timeouts, empty-string errors and aborted threads
                                            ' pass silently, and in each case the service is not
                                            ' added.
                                            If exServicio.ToString().ToLower().Contains("could not be resolved") Then
                                                MsgBox("The server was not found while attempting to get a preview." & vbCrLf & vbCrLf & "This may indicate a misconfiguration of the remote service.", MsgBoxStyle.Exclamation, "No Preview Available")
                                            ElseIf (exServicio.ToString().ToLower().Contains("time-out") Or exServicio.ToString().ToLower().Contains("timed out")) OrElse exServicio.ToString().Contains("Empty String") Then

                                            ElseIf exServicio.ToString().ToLower().Contains("respond after a period of time") Then

                                            ElseIf exServicio.ToString().ToLower().Contains("thread") And exServicio.ToString().ToLower().Contains("aborted") Then

                                            End If
                                        End Try
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
                ' Even after services were read, the list is emptied unless some item or sub-item
                ' is complete by ExistenItemEnCatalogoValido's rule.
                If Not ExistenItemEnCatalogoValido(lista) Then
                    lista.Clear()
                End If
            Catch ex As Exception
                ' Clear also removes any entries the caller had put in lista before the call.
                lista.Clear()
            End Try
        End Sub

        ''' <summary>
        ''' Fills lista from a WMS capabilities document fetched from link, giving the items made
        ''' from each child of Capability a service URL found along the way.
        ''' </summary>
        Public Shared Sub ObtenerItemsFromOGCWMSCapabilities(ByVal link As String, ByRef lista As ArrayList)
            Try
                Dim doc As XmlDocument = New XmlDocument
                doc.XmlResolver = Nothing
                doc.LoadXml(ObtenerXMLDesdeWeb(link))
                'Verificar si se obtuvo el WMT_MS_Capabilities
                If doc.GetElementsByTagName("WMT_MS_Capabilities").Count = 0 AndAlso doc.GetElementsByTagName("WMS_Capabilities").Count = 0 Then
                    Exit Sub
                End If
                Dim url_wms As String = ""
                Dim wmscapabilities As XmlNode = Nothing
                If Not doc.GetElementsByTagName("WMT_MS_Capabilities").Count = 0 Then
                    wmscapabilities = doc.GetElementsByTagName("WMT_MS_Capabilities")(0)
                ElseIf Not doc.GetElementsByTagName("WMS_Capabilities").Count = 0 Then
                    wmscapabilities = doc.GetElementsByTagName("WMS_Capabilities")(0)
                Else
                    Exit Sub
                End If
                For Each node As XmlNode In wmscapabilities
                    If node.Name = "Capability" Then
                        For Each Child As XmlNode In node.ChildNodes
                            ' The URL search runs only until one is found. That URL is then reused
                            ' for every later child, so an address found under an early child also
                            ' serves the children that follow.
                            If url_wms.Trim = "" Then
                                If Child.Name.ToLower() = "onlineresource" Then
                                    If url_wms.Trim = "" Then
                                        url_wms = Child.InnerText
                                    End If
                                    ' OnlineResource normally carries its address in an xlink:href
                                    ' attribute rather than as text; matching on the ending href
                                    ' accepts any prefix.
                                    If url_wms.Trim = "" AndAlso Child.Attributes.Count > 0 Then
                                        For Each at As XmlAttribute In Child.Attributes
                                            If at.Name.ToLower().EndsWith("href") Then
                                                If url_wms.Trim = "" Then
                                                    url_wms = at.InnerText
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                                If url_wms.Trim = "" Then
                                    ObtenerEnlaceDelNodoXMLFrom_OGCWFS_OGCCWMS(Child, url_wms)
                                End If
                            End If
                            ' Fallback when no child so far gave an address: the capabilities link
                            ' stripped of its query parameters.
                            If url_wms.Trim = "" Then
                                url_wms = MFuncionesGenericas.QuitarParametrosURL(link)
                            End If
                            ' Called for every child of Capability with the URL known at that
                            ' point.
                            CrearEInsertarItemWMSCatalogoSiEsNecesario(Child, url_wms, lista)
                        Next
                    End If
                Next
                If Not ExistenItemEnCatalogoValido(lista) Then
                    lista.Clear()
                End If
            Catch ex As Exception
                ' Any parse or network failure empties the list, including entries the caller
                ' added beforehand.
                lista.Clear()
            End Try
        End Sub

        ''' <summary>
        ''' True when listaItems or any nested SubItems list, searched depth first, holds an item
        ''' with a type other than SINTIPO and non-empty Name, Title and ResourceLink; an empty list
        ''' gives False.
        ''' </summary>
        Public Shared Function ExistenItemEnCatalogoValido(ByRef listaItems As ArrayList) As Boolean
            For Each thisItem As CCatalogoItemOnline In listaItems
                If thisItem.DataType <> COnlineDataType.SINTIPO AndAlso Not String.IsNullOrEmpty(thisItem.Name) AndAlso Not String.IsNullOrEmpty(thisItem.Title) AndAlso Not String.IsNullOrEmpty(thisItem.ResourceLink) Then
                    Return True
                End If
                ' An incomplete item still counts if one of its sub-items, at any depth, is
                ' complete.
                If ExistenItemEnCatalogoValido(thisItem.SubItems) Then
                    Return True
                End If
            Next
            Return False
        End Function

    End Class

#End Region

End Module
