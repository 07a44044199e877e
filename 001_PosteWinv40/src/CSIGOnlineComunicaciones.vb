Option Compare Text

Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Partial Public Module MClases_Genericas
    Partial Public Class CSIGOnlineComunicaciones

        ''' <summary>
        ''' Obtiene los elementos 
        ''' </summary>
        Shared Sub ObtenerItemsFromOGCWFSCapabilities(ByVal link As String, ByRef lista As ArrayList)
            ' Items are appended to whatever lista already holds. If WFS_Capabilities is missing,
            ' lista is left untouched. On any failure, lista is emptied.
            Dim docXML As XmlDocument
            Dim OnlineResource As String = ""
            Dim cabeza As CCatalogoItemOnline = Nothing
            Try
                docXML = New XmlDocument
                docXML.LoadXml(ObtenerXMLDesdeWeb(link))

                'Si no hay tag principal no es capabilities SERVICE
                If docXML.GetElementsByTagName("WFS_Capabilities")(0) Is Nothing Then
                    Exit Sub
                End If

                OnlineResource = ""
                cabeza = Nothing
                'Para encontrar el elemento host recorremos los hijos del tag Service
                For Each node As XmlNode In docXML.GetElementsByTagName("WFS_Capabilities")(0)
                    'Si el tag principal es FeatureTypeList entonces no hay servicio (y por tanto etiqueta Service)
                    If node.Name.Contains("Service") Then
                        ' Contains is an ordinal, case-sensitive check, so prefixed names such as
                        ' "wfs:Service" also match.
                        For Each child As XmlNode In node.ChildNodes
                            'Tomo el primer elemento que sea OnlineResouce
                            If (OnlineResource.Trim = "" AndAlso child.Name.ToLower = "onlineresource") Then
                                ' The first non-empty source wins, in this order: the element
                                ' text, an attribute ending in "href" (such as xlink:href), a
                                ' search through its descendants, and finally the capabilities URL
                                ' stripped by QuitarParametrosURL. The guard above skips any later
                                ' onlineresource children.
                                If OnlineResource.Trim = "" Then
                                    OnlineResource = child.InnerText
                                End If
                                If OnlineResource.Trim = "" AndAlso child.Attributes.Count > 0 Then
                                    For Each attrib As XmlAttribute In child.Attributes
                                        If attrib.Name.ToLower.EndsWith("href") Then
                                            If OnlineResource.Trim = "" Then
                                                OnlineResource = attrib.InnerText
                                            End If
                                        End If
                                    Next
                                End If
                                'Buscamos en los atributos si los tiene
                                '   y sino tomamos su InnerText que habrá que analizar
                                '   para extraer el enlace
                                If OnlineResource.Trim = "" Then
                                    ObtenerEnlaceDelNodoXMLFrom_OGCWFS_OGCCWMS(child, OnlineResource)
                                End If
                                'Si no la hemos encontrado la sacamos de la URL con que se ha cargado
                                If OnlineResource.Trim = "" Then
                                    OnlineResource = MFuncionesGenericas.QuitarParametrosURL(link)
                                End If

                            End If
                            'El título del servicio es la cabeza del mapa
                            If child.Name.ToLower = "title" Then
                                ' Each title child starts a new head, and later layers go under
                                ' the most recent one. Layers are nested only if Service comes
                                ' before FeatureTypeList in the document. Likewise, ResourceLink
                                ' is only filled if OnlineResource was found before the list is
                                ' read.
                                cabeza = New CCatalogoItemOnline
                                cabeza.Title = Trim(child.InnerText)
                                cabeza.DataType = COnlineDataType.SINTIPO
                                lista.Add(cabeza)
                            End If
                        Next
                    'Para Encontrar los sub elementos del mapa iniciamos el capabilities en el leyer FeatureTypeList/FeatureType
                    ElseIf node.Name = "FeatureTypeList" Then
                        ' Option Compare Text made the name test above case-insensitive.
                        For Each item As XmlNode In node.ChildNodes
                            'Vamos a procesar la información del item
                            Dim elemento As New CCatalogoItemOnline
                            elemento.DataType = COnlineDataType.OGCWFS
                            If item.ChildNodes IsNot Nothing Then
                                For Each child As XmlNode In item.ChildNodes
                                    If child.Name.ToLower = "name" Then
                                        elemento.Name = child.InnerText.ToString.Trim
                                        'Al nombre el ResourceLink es a lo que llamare para descargar este elemento
                                        elemento.ResourceLink = OnlineResource
                                    ElseIf child.Name.ToLower = "title" Then
                                        elemento.Title = child.InnerText.ToString.Trim
                                    ElseIf child.Name.ToLower = "srs" OrElse child.Name.ToLower = "crs" Then
                                        If Not elemento.SupportedSRSes.Contains(child.InnerText.ToLower()) Then
                                            ' Codes are stored in lower case, so "EPSG:4326" is
                                            ' kept as "epsg:4326".
                                            elemento.SupportedSRSes.Add(child.InnerText.ToLower())
                                        End If
                                    ElseIf child.Name.ToLower = "abstract" Then
                                        elemento.Abstract = child.InnerText
                                    ElseIf child.Name.ToLower = "scalehint" Then
                                        ' Both limits need at least two attributes, so a ScaleHint
                                        ' carrying only min or only max is ignored. TryParse uses
                                        ' the invariant culture and writes 0 when parsing fails.
                                        If child.Attributes.Count > 1 And child.Attributes("min") IsNot Nothing Then Double.TryParse(child.Attributes.Item("min").InnerText, System.Globalization.NumberStyles.Float Or System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.InvariantCulture, elemento.ScaleHintMin)
                                        If child.Attributes.Count > 1 And child.Attributes("max") IsNot Nothing Then Double.TryParse(child.Attributes.Item("max").InnerText, System.Globalization.NumberStyles.Float Or System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.InvariantCulture, elemento.ScaleHintMax)
                                    ElseIf child.Name.ToLower = ("latlongboundingbox") Then
                                        If child.Attributes IsNot Nothing Then
                                            'buscamos los atributos
                                            Dim ext As New CExtensionOnlineSIG
                                            For iAtt As Integer = 0 To child.Attributes.Count - 1
                                                If child.Attributes(iAtt).Name.ToLower = "maxx" Then
                                                    ' Commas become dots before an invariant parse, so
                                                    ' "12,5" reads as 12.5. Text that is not a number
                                                    ' throws, which clears the whole list.
                                                    ext.MaxX = Double.Parse(child.Attributes(iAtt).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                                End If
                                                If child.Attributes(iAtt).Name.ToLower = "minx" Then
                                                    ext.MinX = Double.Parse(child.Attributes(iAtt).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                                End If
                                                If child.Attributes(iAtt).Name.ToLower = "maxy" Then
                                                    ext.MaxY = Double.Parse(child.Attributes(iAtt).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                                End If
                                                If child.Attributes(iAtt).Name.ToLower = "miny" Then
                                                    ext.MinY = Double.Parse(child.Attributes(iAtt).InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                                                End If
                                            Next
                                            ' A box whose four values are all zero is treated as
                                            ' absent and not assigned.
                                            If Not (ext.MaxX = 0 And ext.MaxY = 0 And ext.MinX = 0 And ext.MinY = 0) Then elemento.BoundingBox = ext
                                        End If
                                    End If
                                Next
                            End If
                            'Hemos llegado al final de los hijos de Item del FeatureTypeList
                            'Incluimos el elemento
                            If Not (elemento.Title = "" And elemento.Name = "") Then
                                'Si tengo cabeza que la agrege en el que estoy
                                If cabeza IsNot Nothing Then 'Uso la variable de fuera. (Ojo!! sin new)
                                    cabeza.SubItems.Add(elemento)
                                Else 'Sino lo agrego en el nivel que estoy.
                                    ' When no Service title has been seen, layers go straight into
                                    ' the top level of lista.
                                    lista.Add(elemento)
                                End If
                            End If
                        Next
                    End If
                Next
                'Fin del proceso
                'Borramos las cabeceras que no tienen hijas
                If Not ExistenItemEnCatalogoValido(lista) Then lista.Clear()
            Catch ex As Exception
                ' Any download, XML or number-parsing error lands here and empties the whole list,
                ' including items the caller passed in.
                lista.Clear()
            End Try
        End Sub

        ''' <summary>
        ''' Exmple: http://www.ign.es/wms-inspire/ign-base?request=GetCapabilities&version=1.3.0&service=WMS
        ''' </summary>
        ''' <param name="URL">Dirección web al servicio</param>
        ''' <returns>String idicando el XML descargado</returns>
        Shared Function ObtenerXMLDesdeWeb(ByVal URL As String) As String
            Dim wClient As New WebClient()
            Dim request As HttpWebRequest = GetProxiedWebRequest(URL)
            Dim codificacion As Encoding = Encoding.UTF8

            Dim response As HttpWebResponse
            Dim stream As IO.Stream

            Try
                request.Timeout = 20000
                response = CType(request.GetResponse(), HttpWebResponse)

                ' Content-Encoding names a compression (gzip), not a character set. The character
                ' set comes from the charset parameter of Content-Type, when the server sends one.
                If response.ContentType IsNot Nothing AndAlso response.ContentType.ToLower.Contains("charset=") Then
                    Try
                        codificacion = Encoding.GetEncoding(response.CharacterSet.Trim(""""c, " "c))
                    Catch

                    End Try
                End If
                stream = response.GetResponseStream()
            Catch ex As Exception
                ' The 407 and connection cases are recognised by searching the exception text.
                ' They return "", which then makes LoadXml in the caller throw.
                If ex.ToString.ToLower.Contains("407") Then
                    MsgBox("The specified proxy server refused your connection. Ensure that the username and password are correct.", MsgBoxStyle.Exclamation, "Proxy Server Failure")
                    Return ""
                End If
                If ex.ToString.ToLower.Contains("unable to connect to the remote server") Then
                    MsgBox("The server refused your connection. Please ensure that the address is correct.", MsgBoxStyle.Exclamation, "Unable to Connect")
                    Return ""
                End If
                ' Every other failure propagates to the caller.
                Throw ex
            End Try

            Dim tempfileName As String = IO.Path.GetTempFileName()
            Dim bFile As IO.FileStream = System.IO.File.Create(tempfileName)
            Dim oBinaryWriter As New IO.BinaryWriter(bFile)
            ' The array holds 1025 bytes, but reads take at most 1024 at a time.
            Dim buffer(1024) As Byte
            Dim recibido As Integer = 0

            Do
                Try
                    ' A read error removes the temporary file and is passed on to the caller.
                    recibido = stream.Read(buffer, 0, 1024)

                    If recibido = 0 Then
                        Exit Do
                    End If
                    oBinaryWriter.Write(buffer, 0, recibido)
                Catch ex As Exception
                    oBinaryWriter.Close()
                    stream.Close()
                    Try
                        IO.File.Delete(tempfileName)
                    Catch
                    End Try
                    Throw
                End Try
            Loop
            oBinaryWriter.Close()
            bFile.Close()
            bFile.Dispose()
            stream.Close()

            ' The text is decoded with codificacion, and a byte order mark overrides that.
            Dim txtReader As IO.TextReader = New IO.StreamReader(tempfileName, codificacion, True)
            Dim result As String = txtReader.ReadToEnd()
            txtReader.Close()
            ' If deletion fails, the temporary file stays behind.
            Try
                IO.File.Delete(tempfileName)
            Catch ex As Exception

            End Try


            Return result
        End Function

        ''' <summary>
        ''' Envía datos por POST a una dirección web y devuelve la respuesta
        ''' </summary>
        ''' <param name="url">Dirección web al servicio</param>
        ''' <param name="postdata">Datos a enviar en formato de formulario</param>
        ''' <returns>Contenido de la respuesta, o cadena vacía si hay error</returns>
        Shared Function ObtenerXMLDesdeWeb(ByVal url As String, ByVal postdata As String) As String
            Dim resultado As String
            Dim requestStream As IO.Stream
            Dim request As HttpWebRequest = Nothing
            requestStream = Nothing
            Dim response As HttpWebResponse = Nothing
            Try
                request = CType(WebRequest.Create(url), HttpWebRequest)
                request.AllowAutoRedirect = True
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"
                ' This must equal the number of bytes written below, otherwise the request fails.
                request.ContentLength = postdata.Length
                request.Timeout = 20000
                If Not String.IsNullOrEmpty("") Then
                    Dim proxy As New WebProxy("", 80)
                    proxy.Credentials = New NetworkCredential("", "")
                    request.Proxy = proxy
                End If
                requestStream = request.GetRequestStream()
                Dim datos As Byte() = Encoding.ASCII.GetBytes(postdata)
                requestStream.Write(datos, 0, datos.Length)
                ' GetResponse throws WebException for error statuses, and redirects are followed
                ' automatically. Only other statuses reach the checks below.
                response = CType(request.GetResponse(), HttpWebResponse)
                Dim estado As HttpStatusCode = response.StatusCode
                If estado = HttpStatusCode.OK Then
                    Dim reader As New IO.StreamReader(response.GetResponseStream(), Encoding.UTF8)
                    resultado = reader.ReadToEnd()
                    Return resultado
                End If
                ' These exceptions are caught below, so the caller only ever receives "" on
                ' failure.
                If estado = HttpStatusCode.Found OrElse estado = HttpStatusCode.MovedPermanently Then Throw New Exception(String.Format("Unable to read response content.  URL has moved. StatusCode={0}.", response.StatusCode))
                If estado = HttpStatusCode.NotFound Then Throw New Exception(String.Format("Unable to read response content. URL not found. StatusCode={0}.", response.StatusCode))
                Throw New Exception(String.Format("Unable to read response content. StatusCode={0}.", response.StatusCode))
            Catch wex As WebException
                resultado = ""
                Return resultado
            Catch ex As Exception
                resultado = ""
                Return resultado
            Finally
                ' This also runs after the early Return of the response text.
                If Not IsNothing(requestStream) Then requestStream.Close()
                If Not IsNothing(response) Then response.Close()
            End Try
        End Function

        ''' <summary>
        ''' Descarga la información de una dirección web como si fuera un fichero
        ''' </summary>
        ''' <param name="URL">Dirección de la página web</param>
        ''' <param name="rutaArchivo">Opcional: Pasar la ruta donde se descargará el contenido de la página, Sino se coje la ruta temporal</param>
        ''' <returns>Ruta donde se ha descargado la página</returns>
        Public Shared Function DescargarFicheroBinarioDesdeWeb(ByVal URL As String, Optional ByVal rutaArchivo As String = Nothing) As String
            ' Nothing or an empty path means a fresh temporary file is used.
            If rutaArchivo Is Nothing Or String.IsNullOrEmpty(rutaArchivo) Then rutaArchivo = IO.Path.GetTempFileName()
            Dim myStream As IO.Stream = Nothing
            Dim myWebRequest As HttpWebRequest = Nothing
            Dim myWebResponse As HttpWebResponse = Nothing
            Dim myBFile As IO.FileStream = Nothing
            Dim myBinaryWriter As IO.BinaryWriter = Nothing
            Try
                'Cramos un web request
                myWebRequest = GetProxiedWebRequest(URL)
                myWebRequest.AllowAutoRedirect = True
                myWebRequest.Timeout = 20000
                myWebResponse = CType(myWebRequest.GetResponse(), HttpWebResponse)
                'Obtenems un stream a la web
                myStream = myWebResponse.GetResponseStream()
                ' An existing file at this path is overwritten.
                myBFile = IO.File.Create(rutaArchivo)
                myBinaryWriter = New IO.BinaryWriter(myBFile)

                'Descargamos el WebStream enviando el resultado a un FileSream a través del BinaryWritter
                Dim buffer(1024) As Byte
                Dim recibido As Integer = 0
                Do
                    Try
                        ' A read error is passed to the outer handler, so "" is returned.
                        recibido = myStream.Read(buffer, 0, 1024)
                        If recibido = 0 Then
                            Exit Do
                        End If
                        myBinaryWriter.Write(buffer, 0, recibido)
                    Catch
                        Throw
                    End Try
                Loop
                'Finalmente retornamos la ruta donde se ha descargado el archivo
                Return rutaArchivo
            Catch ex As Exception
                ' After the message, the function returns "". A file created before the failure is
                ' left on disk.
                If ex.ToString.ToLower.Contains("407") Then
                    MsgBox("The specified proxy server refused your connection. Ensure that the username and password are correct.", MsgBoxStyle.Exclamation, "Proxy Server Failure")
                ElseIf ex.ToString.ToLower.Contains("unable to connect to the remote server") Then
                    MsgBox("The server refused your connection. Please ensure that the address is correct.", MsgBoxStyle.Exclamation, "Unable to Connect")
                End If
            Finally
                'Cerramos todos los recursos
                If Not myWebResponse Is Nothing Then myWebResponse.Close()
                If Not myStream Is Nothing Then myStream.Close()
                If Not myBFile Is Nothing Then myBFile.Close()
                If Not myBinaryWriter Is Nothing Then myBinaryWriter.Close()
            End Try
            'Retorno cadena vacia por error
            Return ""
        End Function

        ''' <summary>
        ''' Busca la definición Proj4 de un código EPSG en el fichero epsg.txt de configuración
        ''' </summary>
        ''' <param name="epsg">Código EPSG (admite los prefijos epsg: y crs:)</param>
        ''' <returns>La cadena Proj4, cadena vacía si no se encuentra, o -1 si no existe el fichero</returns>
        Public Function FindProj4(ByVal epsg As String) As String
            ' Passing Nothing makes this line throw.
            epsg = Trim(epsg.Trim())
            Dim codigo, proj4, rutaFichero As String
            Dim lector As IO.StreamReader
            Dim linea As String
            ' Under Option Compare Text this also matches "all" or "All".
            If epsg = "ALL" Then
                Return "+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs"
            Else
                rutaFichero = MRestaurarGuardarConfiguraciones.GetDirectorioConfiguracion() & "epsg.txt"
                If Not IO.File.Exists(rutaFichero) Then
                    ' The missing-file result is the text "-1", so callers must tell it apart from
                    ' "", which means the code was not found.
                    Return CStr(-1)
                Else
                    ' The prefixes are removed wherever they appear, so "EPSG:23030" and
                    ' "crs:23030" both become "23030".
                    epsg = epsg.ToLower().Replace("epsg:", "")
                    epsg = epsg.ToLower().Replace("crs:", "")
                    If epsg.Trim() = "" Then
                        Return ""
                    Else
                        lector = New IO.StreamReader(rutaFichero)
                        Try
                        Do While Not lector.EndOfStream
                            linea = lector.ReadLine()
                            linea = linea.Trim()
                            ' Lines starting with "#" are comments in epsg.txt.
                            If Not linea.StartsWith("#") AndAlso linea.Replace("<>", "").Contains(">") Then
                                linea = linea.Replace(" no_defs", "")
                                linea = linea.Replace("<>", "").Trim()
                                ' Lines without ">" apart from "<>" are skipped. For example, "<4326>
                                ' +proj=longlat +datum=WGS84 <>" gives code "4326" and definition
                                ' "+proj=longlat +datum=WGS84".
                                proj4 = linea.Substring(linea.IndexOf(">") + 1).Trim()
                                codigo = linea.Substring(0, linea.IndexOf(">")).Replace("<", "").Trim()
                                ' Option Compare Text makes this comparison case-insensitive. The
                                ' first matching line wins.
                                If codigo = epsg Then
                                    lector.Close()
                                    Return proj4.Trim()
                                End If
                            End If
                        Loop
                        lector.Close()
                        Return ""
                        Finally
                            lector.Close()
                        End Try
                    End If
                End If
            End If
        End Function

#Region "Funciones Reproyector de Servicios SIG"
        ''' <summary>
        ''' Devuelve el enlace al servicios ArcXML en donde descagar una imagen deseada
        ''' </summary>
        ''' <param name="XMLString">Cadena con el XML</param>
        ''' <returns>La dirección URL que será el enlace a la imagen </returns>
        ''' <remarks>El formato de radesa para repostar las peticiones GetMap en ArcXML Response es
        ''' <?xml version="1.0" encoding="utf-8" ?>
        ''' <ARCXML version="1.1">
        '''    <RESPONSE>
        '''        <GETMAP>
        '''            <OUTPUT content-type="image/tiff" url="http://www.dominio.com/imagen.tiff"/>
        '''        <ENVELOPE minx="0.0" miny="0.0" maxx="100.0" maxy="100.0"/>
        '''        <IMAGESIZE height="650.0" width="650.0"/>
        '''        </GETMAP>
        '''    </RESPONSE>
        '''</ARCXML>
        ''' Se ha de buscar el tag OUTPUT, y de dicho elemento consultar su atributo url Value
        ''' Ej: server.GetArcXML("/*[name()='ARCXML']/*[name()='RESPONSE']/*[name()='GETMAP']/*[name()='OUTPUT']/@url")
        ''' NOTA: Esta función no valida los datos, que deberán ser correctos los que nos proporcione el servidor
        ''' </remarks>
        Shared Function GetImgURLFromArcXMLResponse(ByVal XMLString As String, Optional ByRef Envelope As CExtensionOnlineSIG = Nothing) As String
            Dim myarcxml As New XmlDocument
            Dim myoutputElm As XmlElement
            Try
                ' Text that is not XML returns "" without a message.
                myarcxml.LoadXml(XMLString)
            Catch
                Return ""
            End Try
            Dim url As String = ""
            ' XmlDocument tag names are case-sensitive, so only upper-case OUTPUT and ENVELOPE are
            ' found.
            If myarcxml.GetElementsByTagName("OUTPUT") Is Nothing OrElse myarcxml.GetElementsByTagName("OUTPUT").Count = 0 Then
                MessageBox.Show("No OUTPUT tag in ArcXML response: " & XMLString.Replace(vbCrLf, String.Empty))
                Return ""
            End If
            'Obtenemos el enlace url
            myoutputElm = CType(myarcxml.GetElementsByTagName("OUTPUT")(0), XmlElement)
            If myoutputElm.Attributes IsNot Nothing Then
                ' An OUTPUT without a url attribute makes this line throw, and nothing in this
                ' function catches it.
                url = myoutputElm.Attributes.Item("url").InnerText
            End If

            'Ahora procedemos a evaluar el extent
            If Envelope IsNot Nothing Then
                ' A response without ENVELOPE makes the next line throw.
                myoutputElm = CType(myarcxml.GetElementsByTagName("ENVELOPE")(0), XmlElement)
                If myoutputElm.Attributes IsNot Nothing Then
                    For Each attrib As XmlAttribute In myoutputElm.Attributes
                        ' Commas become dots before an invariant parse, so "0,5" reads as 0.5.
                        If attrib.Name.ToLower = "minx" Then Envelope.MinX = Double.Parse(attrib.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If attrib.Name.ToLower = "miny" Then Envelope.MinY = Double.Parse(attrib.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If attrib.Name.ToLower = "maxx" Then Envelope.MaxX = Double.Parse(attrib.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        If attrib.Name.ToLower = "maxy" Then Envelope.MaxY = Double.Parse(attrib.InnerText.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                    Next
                End If

            End If
            Return url
        End Function
#End Region

        ''' <summary>
        ''' Busca recursivamente en los hijos del nodo el enlace OnlineResource
        ''' </summary>
        ''' <param name="node">Nodo XML en el que buscar</param>
        ''' <param name="OnlineResource">Enlace encontrado</param>
        Private Shared Sub ObtenerEnlaceDelNodoXMLFrom_OGCWFS_OGCCWMS(ByVal node As XmlNode, ByRef OnlineResource As String)
            ' This is a depth-first walk over all descendants of node.
            For Each hijo As XmlNode In node.ChildNodes
                If hijo.Name.ToLower = "onlineresource" Then
                    ' This assignment has no guard, so a later onlineresource sibling with text
                    ' replaces a value found earlier.
                    If hijo.InnerText <> "" Then OnlineResource = hijo.InnerText
                    If OnlineResource.Trim = "" AndAlso hijo.Attributes.Count > 0 Then
                        For Each attrib As XmlAttribute In hijo.Attributes
                            If attrib.Name.ToLower.EndsWith("href") Then
                                If OnlineResource.Trim = "" Then OnlineResource = attrib.InnerText
                            End If
                        Next
                    End If
                End If
                ' The search descends only while nothing has been found yet.
                If OnlineResource.Trim = "" Then ObtenerEnlaceDelNodoXMLFrom_OGCWFS_OGCCWMS(hijo, OnlineResource)
            Next
        End Sub
    End Class
End Module
