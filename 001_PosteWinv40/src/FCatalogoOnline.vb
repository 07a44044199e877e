' Lets the user choose a GIS server from a list kept in servidoresSIG.xml, read that server's
' layer catalog into a tree, preview one layer and accept it. Entries are added or removed by
' rewriting the XML file and reloading the combo box, whose "description   (url)" texts are later
' parsed back by the connect and delete handlers. Connecting fills catalogItems by trying ESRI,
' WFS and WMS requests in turn, and the tree is built from that list. Selecting a node finds its
' item again by text, keeps it in capaSeleccionada and starts background threads that update the
' UI only through Invoke. FinalizarHilos must run before each new selection, connection or close,
' and callers read GetItemDelCatalogo and GetPathDestino after an OK result.
Option Compare Text
Public Class FCatalogoOnline
    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load, so showing the same instance again does
    ''' not scale it twice.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Top-level CCatalogoItemOnline objects from the last connection. The tree is built from this
    ''' list and node lookup searches it, and ListarCapasDelServidor clears it before each query.
    ''' </summary>
    Dim catalogItems As New ArrayList
    ''' <summary>
    ''' Kept in fields so that FinalizarHilos can abort the bounding-box and preview threads before
    ''' new work starts.
    ''' </summary>
    Dim boundboxRetrieveThread As Threading.Thread
    Dim previewThread As Threading.Thread
    ''' <summary>
    ''' Nothing whenever no resolvable layer is selected; BAceptar is enabled only while this holds
    ''' an item.
    ''' </summary>
    Dim capaSeleccionada As CCatalogoItemOnline

    ''' <summary>
    ''' Needs the thread that owns the map control, which is why CrearImagenWFS calls it through
    ''' Invoke when it runs on the preview thread. Makes the shapefile the only layer, zooms to it,
    ''' redraws, saves a snapshot of the current extents to rutaImgTmp, then removes the layer and
    ''' closes both the image and the shapefile.
    ''' </summary>
    Private Sub ObtenerSnapshotMapa(ByVal map As AxMapWinGIS.AxMap, ByVal sf As MapWinGIS.Shapefile, ByVal rutaImgTmp As String)
        MessageBox.Show(sf.NumShapes)
        MessageBox.Show(sf.ErrorMsg(sf.LastErrorCode))
        map.RemoveAllLayers()
        Dim layerHandle As Integer = map.AddLayer(sf, True)
        mapControl.ZoomToLayer(layerHandle)
        MessageBox.Show(sf.ErrorMsg(sf.LastErrorCode))
        mapControl.Redraw()
        mapControl.Refresh()
        Dim imgSnap As MapWinGIS.Image = mapControl.SnapShot(mapControl.Extents)
        imgSnap.Save(rutaImgTmp)
        map.RemoveAllLayers()
        imgSnap.Close()
        sf.Close()
    End Sub
    ''' <summary>
    ''' Has the same signature as ObtenerSnapshotMapa so Control.Invoke can call it with a
    ''' three-element argument array.
    ''' </summary>
    Private Delegate Sub ObtenerSnapshotMapa_Delegate(ByVal map As AxMapWinGIS.AxMap, _
                                                      ByVal sf As MapWinGIS.Shapefile, _
                                                      ByVal rutaImgTmp As String)

    ''' <summary>
    ''' AllPaintingInWmPaint together with DoubleBuffer and UserPaint makes the form paint through
    ''' an off-screen buffer, which cuts flicker during FormFade.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Hides the base ShowDialog and returns its DialogResult boxed as Object.
    ''' </summary>
    Public Shadows Function ShowDialog() As Object
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Resets the tree, the server list, the selection and the Accept button on every Load, so a
    ''' reused instance opens with nothing selected.
    ''' </summary>
    Private Sub FCatalogoWMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
        TreeListadoMapas.Nodes.Clear()
        CargarListaDeServidores()
        capaSeleccionada = Nothing
        BAceptar.Enabled = False

    End Sub

    ''' <summary>
    ''' Rebuilds the combo box with the placeholder at index 0 and then one entry per valid server.
    ''' For example, description "Red%20viaria" with url U is shown as "Red viaria   (U)", with U
    ''' decoded as well. If the file is missing and cannot be created, the method returns before any
    ''' selection is set. Any exception while loading or parsing is swallowed, which leaves the
    ''' entries added so far.
    ''' </summary>
    Private Sub CargarListaDeServidores(Optional ByVal PreselectName As String = "")
        Dim index As Integer = 0

        Me.CBListaServidores.Items.Clear()
        Me.CBListaServidores.Items.Add("(Ninguno seleccionado)")

        Dim pathConfiguracionSIG As String = GetDirectorioConfiguracion() & "servidoresSIG.xml"
        If Not IO.File.Exists(pathConfiguracionSIG) Then
            MsgBox("No se encuentra el fichero de configuración de servidores. Se creará uno nuevo vacío !", _
                   MsgBoxStyle.Exclamation, "Error en listado de servidores")
            If Not CrearFicheroConfiguracion(pathConfiguracionSIG) Then
                Return
            End If
        End If
        Try
            Dim xmldoc As New Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.Load(pathConfiguracionSIG)

            ' Takes the first element whose name is in slot 0 of NODOS_LISTADO_SERVIDORES_SIG. In
            ' this file, slot 1 names the entry element, slot 2 the url attribute and slot 3 the
            ' description attribute.
            Dim xmlnodelist As Xml.XmlNode = xmldoc.GetElementsByTagName(NODOS_LISTADO_SERVIDORES_SIG(0))(0)

            For Each xmlnode As Xml.XmlNode In xmlnodelist.ChildNodes
                If xmlnode.Attributes IsNot Nothing Then
                    If xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)) IsNot Nothing AndAlso
                        xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)) IsNot Nothing Then
                        ' Entries that lack either attribute, or that have either one empty, are
                        ' skipped, so combo positions do not follow the order of nodes in the
                        ' file.
                        If xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)).InnerText <> "" AndAlso
                           xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)).InnerText <> "" Then
                            Me.CBListaServidores.Items.Add(System.Web.HttpUtility.UrlDecode(xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)).InnerText) & _
                                                           "   (" & System.Web.HttpUtility.UrlDecode(xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)).InnerText) & ")")
                            ' Compares the raw, undecoded description with PreselectName, ignoring
                            ' case and outer spaces; when entries share a description the last one
                            ' wins, and with no match the placeholder stays selected.
                            If PreselectName.ToLower.Trim = xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)).InnerText.ToLower.Trim Then
                                index = Me.CBListaServidores.Items.Count - 1
                            End If
                        End If
                    End If
                End If
            Next

            Me.CBListaServidores.SelectedIndex = index
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the entry whose display text, rebuilt exactly as in CargarListaDeServidores, equals
    ''' the combo text; Option Compare Text makes that equality ignore case. The file is saved and
    ''' the list reloaded without preselection, so the combo returns to the placeholder.
    ''' </summary>
    Private Sub BEliminarServidor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEliminarServidor.Click
        ' Contains is a String method and does not follow Option Compare Text, so this match is
        ' case-sensitive.
        If Me.CBListaServidores.Text.Contains("Ninguno seleccionado") Then
            Return
        End If
        If MsgBox("¿ Deseas eliminar el servidor seleccionado de la lista?", vbQuestion + vbYesNo) = vbYes Then
            'Elimina el servidor seleccionado del documento
            Dim pathConfiguracionSIG As String = GetDirectorioConfiguracion() & "servidoresSIG.xml"
            If Not IO.File.Exists(pathConfiguracionSIG) Then
                MsgBox("No se encuentra el fichero de configuración de servidores. Se creará uno nuevo vacío !", _
                       MsgBoxStyle.Exclamation, "Error en listado de servidores")
                If Not CrearFicheroConfiguracion(pathConfiguracionSIG) Then
                    Return
                End If
            End If
            Dim xmldoc As New Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.Load(pathConfiguracionSIG)

            Dim xmlnodelist As Xml.XmlNode = xmldoc.GetElementsByTagName(NODOS_LISTADO_SERVIDORES_SIG(0))(0)

            For Each xmlnode As Xml.XmlNode In xmlnodelist.ChildNodes
                If xmlnode.Attributes IsNot Nothing Then
                    If xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)) IsNot Nothing AndAlso
                        xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)) IsNot Nothing Then
                        If xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)).InnerText <> "" AndAlso
                           xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)).InnerText <> "" Then
                            If System.Web.HttpUtility.UrlDecode(xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(3)).InnerText) & _
                               "   (" & System.Web.HttpUtility.UrlDecode(xmlnode.Attributes(NODOS_LISTADO_SERVIDORES_SIG(2)).InnerText) & ")" = Me.CBListaServidores.Text Then
                                xmlnodelist.RemoveChild(xmlnode)
                            End If
                        End If
                    End If
                End If
            Next

            xmldoc.Save(pathConfiguracionSIG)

            Me.CargarListaDeServidores()
        End If
    End Sub

    ''' <summary>
    ''' Writes only the empty root element, so later loads find the root node and list no servers.
    ''' Returns False after showing an error when writing fails, and every caller then stops.
    ''' </summary>
    Private Function CrearFicheroConfiguracion(ByVal pathFichero As String) As Boolean
        Dim strXmlVacio As String = "<" & NODOS_LISTADO_SERVIDORES_SIG(0) & "></" & NODOS_LISTADO_SERVIDORES_SIG(0) & ">"
        Try
            Dim sw As New IO.StreamWriter(pathFichero)
            sw.WriteLine(strXmlVacio)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox("No puede crearse el fichero de listado de servidores !", MsgBoxStyle.Critical, "Error en listado de servidores")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs only when the input dialog returns OK. It appends an entry holding the url and
    ''' description exactly as FInsertarServidorSIG returns them; the listing applies UrlDecode only
    ''' when it displays them. The file is saved, then reloaded with the new description
    ''' preselected, which works because preselection compares the raw attribute.
    ''' </summary>
    Private Sub BAgregarServidor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAgregarServidor.Click
        If FInsertarServidorSIG.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim pathConfiguracionSIG As String = GetDirectorioConfiguracion() & "servidoresSIG.xml"
            If Not IO.File.Exists(pathConfiguracionSIG) Then
                MsgBox("No se encuentra el fichero de configuración de servidores. Se creará uno nuevo vacío !", _
                       MsgBoxStyle.Exclamation, "Error en listado de servidores")
                If Not CrearFicheroConfiguracion(pathConfiguracionSIG) Then
                    Return
                End If
            End If
            Dim xmldoc As New Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.Load(pathConfiguracionSIG)

            Dim xmlnodelist As Xml.XmlNode = xmldoc.GetElementsByTagName(NODOS_LISTADO_SERVIDORES_SIG(0))(0)

            Dim xmlnode As Xml.XmlElement = xmldoc.CreateElement(NODOS_LISTADO_SERVIDORES_SIG(1))

            Dim xmlattrURL As Xml.XmlAttribute = xmldoc.CreateAttribute(NODOS_LISTADO_SERVIDORES_SIG(2))
            Dim xmlattrDescripcion As Xml.XmlAttribute = xmldoc.CreateAttribute(NODOS_LISTADO_SERVIDORES_SIG(3))

            xmlattrURL.InnerText = FInsertarServidorSIG.GetDireccion()
            xmlattrDescripcion.InnerText = FInsertarServidorSIG.GetDescripcion()

            xmlnode.Attributes.Append(xmlattrURL)
            xmlnode.Attributes.Append(xmlattrDescripcion)

            xmlnodelist.AppendChild(xmlnode)

            xmldoc.Save(pathConfiguracionSIG)

            CargarListaDeServidores(FInsertarServidorSIG.GetDescripcion())
        End If
    End Sub

    ''' <summary>
    ''' Threads are aborted before the fade-out so that no preview or bounding-box thread tries to
    ''' Invoke on a form that is closing.
    ''' </summary>
    Private Sub FCatalogoWMS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FinalizarHilos()
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Clears the tree and catalogItems first, so a failed or empty query leaves both empty. The
    ''' root is expanded only when it has child nodes. The result is True only when the tree got
    ''' nodes, which can be False even when items were found, because InsertarCapas may skip every
    ''' one of them.
    ''' </summary>
    Private Function ListarCapasDelServidor(ByVal server As String) As Boolean
        Me.TreeListadoMapas.Nodes.Clear()
        Me.catalogItems.Clear()
        Try
            If Me.ObtenerItemsCatalogo(server) Then
                InsertarCapas(Me.catalogItems, Me.TreeListadoMapas)
                If Me.TreeListadoMapas.Nodes.Count > 0 AndAlso Me.TreeListadoMapas.Nodes(0).Nodes.Count > 0 Then
                    Me.TreeListadoMapas.Nodes(0).Expand()
                End If
            Else
                MsgBox("No se ha encontrado ningún servicio en el servidor.", MsgBoxStyle.Information, "")
            End If
        Catch
            Me.TreeListadoMapas.Nodes.Clear()
            Me.catalogItems.Clear()
            MsgBox("No se ha encontrado ningún servicio en el servidor.", MsgBoxStyle.Information, "")
        End Try
        Return Me.TreeListadoMapas.Nodes.Count > 0
    End Function

    ''' <summary>
    ''' Walks the items recursively and builds node text as "Title (DataType)", or just the title
    ''' for SINTIPO. For example, a SINTIPO item "Capas" with an OGCWMS child "Rios" gives "Capas"
    ''' with child "Rios (OGCWMS)". addToNode is Object, so Nodes.Add is late-bound and works for
    ''' the TreeView and for a TreeNode alike.
    ''' </summary>
    Private Sub InsertarCapas(ByRef items As ArrayList, ByVal addToNode As Object)
        Dim added As Object = Nothing
        Dim addedBefore As Object = Nothing

        For i As Integer = 0 To items.Count - 1
            Dim Item As CCatalogoItemOnline = CType(items(i), CCatalogoItemOnline)
            added = Nothing
            If Item IsNot Nothing Then
                If Item.Name Is Nothing Then Item.Name = ""
                If Item.Title Is Nothing Then
                    Item.Title = ""
                ElseIf String.IsNullOrEmpty(Item.Title) AndAlso Not String.IsNullOrEmpty(Item.Name) Then
                    Item.Title = Item.Name
                End If

                ' Titles containing "metadata" in any case get no node, but their sub-items are
                ' still inserted.
                If Not String.IsNullOrEmpty(Item.Title) AndAlso Not Item.Title.ToLower.Contains("metadata") Then
                    added = addToNode.Nodes.Add(Trim(Item.Title) & If(Item.DataType = COnlineDataType.SINTIPO, "", " (" & Trim(Item.DataType.ToString) & ")"))
                End If

                If Item.SubItems.Count > 0 Then
                    addedBefore = added
                    ' When the item got no node of its own, its children go under the current
                    ' parent, so that level is flattened.
                    If added Is Nothing And addToNode IsNot Nothing Then added = addToNode
                    If addToNode IsNot Nothing Then InsertarCapas(Item.SubItems, added)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a wait form, adds a protocol to the URL when it lacks one, and tries up to six
    ''' requests, stopping at the first that leaves items in catalogItems. Each call appends to the
    ''' list, so the count checks depend on the caller clearing it first. An exception skips the
    ''' remaining attempts and the "unable to detect" message, and the method returns False. The
    ''' wait form is closed after the Try, so it closes in both cases.
    ''' </summary>
    Private Function ObtenerItemsCatalogo(ByVal url As String) As Boolean
        Dim encontrado As Boolean = False
        Dim esperar As New FCargandoOnlineSIG
        esperar.Owner = Me
        esperar.LMensajeActual.Text = "Current Task: Querying server..."
        esperar.Show()
        esperar.Refresh()
        url = ComprobarEInsertarProctocoloHTTPaURL(url)

        Try
            CSIGOnlineComunicaciones.ObtenerItemsFromESRIService(url, catalogItems)
            If catalogItems.Count > 0 Then
                encontrado = True
            Else
                ' The ESRI catalog servlet path is added to the URL passed through
                ' QuitarParametrosURL. A slash goes in between unless the original url already
                ' ends with one.
                CSIGOnlineComunicaciones.ObtenerItemsFromESRIService(QuitarParametrosURL(url) & _
                                                                     If(url.EndsWith("/"), "", "/") & _
                                                                     "servlet/com.esri.esrimap.Esrimap?ServiceName=catalog", catalogItems)
                If catalogItems.Count > 0 Then
                    encontrado = True
                Else
                    CSIGOnlineComunicaciones.ObtenerItemsFromOGCWFSCapabilities(url, catalogItems)
                    If catalogItems.Count > 0 Then
                        encontrado = True
                    Else
                        ' Falls back to an explicit WFS 1.0.0 GetCapabilities request, then WMS at
                        ' the given URL, then an explicit WMS 1.1.1 request.
                        CSIGOnlineComunicaciones.ObtenerItemsFromOGCWFSCapabilities(QuitarParametrosURL(url) & "?SERVICE=WFS&REQUEST=getcapabilities&VERSION=1.0.0", catalogItems)
                        If catalogItems.Count > 0 Then
                            encontrado = True
                        Else
                            CSIGOnlineComunicaciones.ObtenerItemsFromOGCWMSCapabilities(url, catalogItems)
                            If catalogItems.Count > 0 Then
                                encontrado = True
                            Else
                                CSIGOnlineComunicaciones.ObtenerItemsFromOGCWMSCapabilities(QuitarParametrosURL(url) & "?SERVICE=WMS&REQUEST=getcapabilities&VERSION=1.1.1", catalogItems)
                                If catalogItems.Count > 0 Then
                                    encontrado = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            If Not encontrado Then
                MsgBox("Could not detect what type of server this is. Please ensure that the URL is correct, possibly including a capabilities request if needed.", vbInformation, "Unable to Detect Server Type")
            End If
        Catch ex As Exception

        End Try

        esperar.Close()
        Return encontrado
    End Function

    ''' <summary>
    ''' Aborts running threads first, because the new query replaces catalogItems and the tree that
    ''' those threads were started from.
    ''' </summary>
    Private Sub BConectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConectar.Click
        FinalizarHilos()
        If Me.CBListaServidores.Text.Contains("Ninguno seleccionado") Then
            MsgBox("Please select a server first.", MsgBoxStyle.Information, "Select Server First")
            Return
        End If

        ' Takes the URL out of the combo text, then checks connectivity against the URL with its
        ' protocol added before querying.
        Dim url As String = GetURL(Me.CBListaServidores.Text)
        If Not MFuncionesGenericas.HayConexionAIntenet(ComprobarEInsertarProctocoloHTTPaURL(url)) Then
            MsgBox("Internet connection is not available. Try again after connecting to the internet", MsgBoxStyle.Information, "No Internet Connection")
            Return
        End If


        Me.ListarCapasDelServidor(url)
    End Sub

    ''' <summary>
    ''' Returns the text between the last "(" and the final character. For example, "ab   (xy)" has
    ''' length 9 with "(" at 5, so the substring starts at 6 with length 9-5-2=2 and gives "xy".
    ''' </summary>
    Private Function GetURL(ByVal s As String) As String
        Return s.Substring(s.LastIndexOf("(") + 1, s.Length - s.LastIndexOf("(") - 2)
    End Function

    ''' <summary>
    ''' Depth-first search that returns the first item whose "title (datatype)", lower-cased, equals
    ''' the trimmed lower-cased node text, or Nothing when none matches. The suffix is always added,
    ''' so SINTIPO nodes, which have no suffix, never resolve. Item.Title is read directly, which
    ''' relies on InsertarCapas having replaced Nothing titles with "".
    ''' </summary>
    Public Function ObtenerItemDelCatalogoValido(ByVal text As String, ByVal currentList As ArrayList) As CCatalogoItemOnline
        Dim item As CCatalogoItemOnline

        For i As Integer = 0 To currentList.Count - 1
            item = CType(currentList(i), CCatalogoItemOnline)
            If text.ToLower.Trim = Trim((item.Title.ToLower & " (" & item.DataType.ToString.ToLower & ")").ToLower.Trim) Then
                Return item
            End If
            If item.SubItems.Count > 0 Then
                For j As Integer = 0 To item.SubItems.Count - 1
                    Dim capa As CCatalogoItemOnline = ObtenerItemDelCatalogoValido(text, item.SubItems)
                    If capa IsNot Nothing Then Return capa
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears the picture and shows the label that takes the image's place.
    ''' </summary>
    Private Sub ResetPreviewPicture()
        PBImagenPrevia.Image = Nothing
        LVistaPrevia.Show()
    End Sub

    ''' <summary>
    ''' Stops the earlier threads so that a slow preview cannot replace the new one. The description
    ''' falls back from Abstract to Title to "Sin datos". Extents come from a new thread for
    ''' ArcXMLFeature items without a box, from the preview's ArcXML response for ArcXMLImage items,
    ''' and otherwise directly from BoundingBox or "Sin datos". Every resolved item starts a preview
    ''' thread and enables Accept; a node that does not resolve disables Accept.
    ''' </summary>
    Private Sub TreeListaServicios_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeListadoMapas.AfterSelect
        FinalizarHilos()
        If Not String.IsNullOrEmpty(TreeListadoMapas.SelectedNode.Text) Then
            ResetPreviewPicture()
            capaSeleccionada = ObtenerItemDelCatalogoValido(TreeListadoMapas.SelectedNode.Text, catalogItems)
            If capaSeleccionada IsNot Nothing Then
                If capaSeleccionada.Abstract = "" Then
                    If capaSeleccionada.Title <> "" Then
                        Me.TBAbstract.Text = capaSeleccionada.Title
                    Else
                        Me.TBAbstract.Text = "Sin datos"
                    End If
                Else
                    Me.TBAbstract.Text = capaSeleccionada.Abstract
                End If
                Me.ToolTip.SetToolTip(Me.TBAbstract, Me.TBAbstract.Text)

                If capaSeleccionada.BoundingBox Is Nothing AndAlso _
                   capaSeleccionada.DataType = COnlineDataType.ArcXMLFeature Then
                    ActualizarExtents("Intentando recibir ...")
                    ' The ResourceLink is passed as the thread's start parameter, so
                    ' GetESRIBoundingBoxFromResourceLink runs away from the UI thread.
                    Me.boundboxRetrieveThread = New System.Threading.Thread(AddressOf CSIGOnlineComunicaciones.GetESRIBoundingBoxFromResourceLink)
                    Me.boundboxRetrieveThread.Start(capaSeleccionada.ResourceLink)
                Else
                    If capaSeleccionada.BoundingBox Is Nothing And _
                        capaSeleccionada.DataType = COnlineDataType.ArcXMLImage Then
                        ActualizarExtents("Intentando recibir ...")
                    Else
                        If capaSeleccionada.BoundingBox Is Nothing Then
                            ActualizarExtents("Sin datos")
                        Else
                            ActualizarExtents(capaSeleccionada.BoundingBox)
                        End If
                    End If
                End If
                Me.previewThread = New System.Threading.Thread(AddressOf GetImagenVistaPrevia)
                ' The preview thread is set to MTA; map-control work it needs is sent to the UI
                ' thread by CrearImagenWFS.
                Me.previewThread.SetApartmentState(Threading.ApartmentState.MTA)
                Me.previewThread.Start(capaSeleccionada)

                Me.BAceptar.Enabled = True
            Else
                Me.BAceptar.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no InvokeRequired check, so it must run on the UI thread; in this file it is called from
    ''' AfterSelect and from the other overload after that overload has marshalled.
    ''' </summary>
    Public Sub ActualizarExtents(ByVal contenido As String)
        Me.TBMinX.Text = contenido
        Me.TBMaxX.Text = contenido
        Me.TBMinY.Text = contenido
        Me.TBMaxY.Text = contenido
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread when GetImagenVistaPrevia calls it from the preview thread.
    ''' InvariantCulture keeps the decimal point as "." whatever the locale, so 2.5 shows as "2.5",
    ''' not "2,5". Nothing falls back to "Sin datos".
    ''' </summary>
    Public Sub ActualizarExtents(ByVal boundBox As CExtensionOnlineSIG)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of CExtensionOnlineSIG)(AddressOf ActualizarExtents), boundBox)
            Return
        End If
        If Not boundBox Is Nothing Then
            Me.TBMinX.Text = boundBox.MinX.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Me.TBMaxX.Text = boundBox.MaxX.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Me.TBMinY.Text = boundBox.MinY.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Me.TBMaxY.Text = boundBox.MaxY.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Else
            Me.ActualizarExtents("Sin datos")
        End If
    End Sub

    ''' <summary>
    ''' Turns GML into a temporary shapefile and renders it to a temporary bitmap, returning that
    ''' bitmap's path. An empty gml or any error returns "", and the caller's Bitmap constructor
    ''' then throws so its catch resets the preview.
    ''' </summary>
    Public Function CrearImagenWFS(ByVal gml As String) As String
        Dim rutaImgTmp As String = ""
        If gml IsNot Nothing And Not String.IsNullOrEmpty(gml) Then
            Try
                ' GetTempFileName creates a unique .tmp file, and ChangeExtension changes only the
                ' string, so the .shp and .bmp names come from unique temp names.
                Dim rutaTmpShp As String = IO.Path.ChangeExtension(IO.Path.GetTempFileName(), ".shp")
                rutaImgTmp = IO.Path.ChangeExtension(IO.Path.GetTempFileName(), ".bmp")
                Dim sfconverted As MapWinGIS.Shapefile = _
                    CSIGOnlineComunicaciones.GMLToShapefile(gml, rutaTmpShp)
                ' Invoke blocks until the snapshot has been saved, so the returned path points to
                ' a finished file.
                If Me.mapControl.InvokeRequired Then
                    Dim oDelegate As New ObtenerSnapshotMapa_Delegate(AddressOf ObtenerSnapshotMapa)
                    Me.mapControl.Invoke(oDelegate, New Object() {Me.mapControl, sfconverted, rutaImgTmp})
                Else
                    ObtenerSnapshotMapa(mapControl, sfconverted, rutaImgTmp)
                End If
            Catch ex As Exception

            End Try
        End If
        Return rutaImgTmp
    End Function

    ''' <summary>
    ''' Runs on previewThread and builds one request per data type, sized to the picture box. For
    ''' WMS the BBOX is minX,minY,maxX,maxY in invariant culture, so a box from 0 to 10 in X and 40
    ''' to 45 in Y gives BBOX=0,40,10,45; a Nothing box throws there and lands in the catch.
    ''' ArcXMLImage sends a GET_IMAGE request, fills the extents from the response, and downloads
    ''' the image at the URL that response gives. WFS asks for at most 50 features, since
    ''' CDbl(50).ToString() gives "50". SINTIPO leaves the path as "", so the Bitmap call throws and
    ''' the preview resets.
    ''' </summary>
    Private Sub GetImagenVistaPrevia(ByVal item As CCatalogoItemOnline)
        Dim imgSize As Size = Me.PBImagenPrevia.Size
        Dim extensiones As CExtensionOnlineSIG = item.BoundingBox
        Dim rutaImgTmp As String = ""

        Try
            Select Case item.DataType
                Case COnlineDataType.OGCWMS
                    rutaImgTmp = CSIGOnlineComunicaciones.DescargarFicheroBinarioDesdeWeb(QuitarParametrosURL(item.ResourceLink) & _
                                                                                          "?SERVICE=WMS&REQUEST=getmap&LAYERS=" & item.Name & _
                                                                                          "&FORMAT=image/png&SRS=" & item.GetSRS() & _
                                                                                          "&VERSION=1.1.1&WIDTH=" & imgSize.Width.ToString() & _
                                                                                          "&HEIGHT=" & imgSize.Height.ToString() & _
                                                                                          "&BBOX=" & extensiones.MinX.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                                                                                     extensiones.MinY.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                                                                                     extensiones.MaxX.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                                                                                     extensiones.MaxY.ToString(System.Globalization.CultureInfo.InvariantCulture), Nothing)
                Case COnlineDataType.ArcXMLImage
                    Dim xmlImageRequest As String = "<ARCXML version='1.1'><REQUEST><GET_IMAGE><PROPERTIES><IMAGESIZE width='" & imgSize.Width.ToString() & "' height='" & imgSize.Height.ToString() & "' /></PROPERTIES></GET_IMAGE></REQUEST></ARCXML>"
                    Dim xmlRes As String = CSIGOnlineComunicaciones.ObtenerXMLDesdeWeb(item.ResourceLink, xmlImageRequest)
                    Me.ActualizarExtents(CSIGOnlineComunicaciones.GetExtentsFromArcXMLResponse(xmlRes))
                    rutaImgTmp = CSIGOnlineComunicaciones.DescargarFicheroBinarioDesdeWeb(CSIGOnlineComunicaciones.ObtenerURLImageArcXML(xmlRes), Nothing)
                Case COnlineDataType.OGCWFS
                    rutaImgTmp = Me.CrearImagenWFS(CSIGOnlineComunicaciones.ObtenerXMLDesdeWeb(item.ResourceLink & "?SERVICE=WFS&VERSION=1.0.0&REQUEST=getfeature&TYPENAME=" & _
                                                                                                      item.Name & "&MAXFEATURES=" & CDbl(50).ToString()))
                Case COnlineDataType.SINTIPO
            End Select
            Me.VisualizarImagenPrevia(New Bitmap(rutaImgTmp))
        Catch ex As Exception
            ' A 404 is detected by searching the exception text; every failure, 404 or not, ends
            ' with the preview reset.
            If ex.ToString.ToLower.Contains("404") Then MsgBox("A preview cannot be generated - the server returned 404 (not found).", MsgBoxStyle.Information, "404 Not Found")
            Me.VisualizarImagenPrevia(Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread when called from the preview thread; Nothing resets the picture
    ''' and shows the label.
    ''' </summary>
    Public Sub VisualizarImagenPrevia(ByVal img As Bitmap)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Bitmap)(AddressOf VisualizarImagenPrevia), img)
            Return
        End If
        If img Is Nothing Then
            Me.ResetPreviewPicture()
        Else
            Me.PBImagenPrevia.Image = CType(img, Image)
            Me.LVistaPrevia.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the temp path under which the chosen layer would be saved: .png for WMS and
    ''' ArcXMLImage, .shp for WFS, and "" with no selection or another type. For example, the title
    ''' "Rios/2" becomes "Rios_2.png" in the temp folder.
    ''' </summary>
    Public Function GetPathDestino() As String
        If Me.capaSeleccionada IsNot Nothing Then

            Select Case Me.capaSeleccionada.DataType
                Case COnlineDataType.OGCWMS, COnlineDataType.ArcXMLImage
                    Return IO.Path.GetTempPath() & NombreFicheroCapa(Me.capaSeleccionada.Title) & ".png"
                Case COnlineDataType.OGCWFS
                    Return IO.Path.GetTempPath() & NombreFicheroCapa(Me.capaSeleccionada.Title) & ".shp"

            End Select
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Replaces each character that is invalid in a file name with "_", so the length stays the
    ''' same; a Nothing title gives "".
    ''' </summary>
    Private Function NombreFicheroCapa(ByVal titulo As String) As String
        If titulo Is Nothing Then Return ""
        Dim invalidos As Char() = IO.Path.GetInvalidFileNameChars()
        Dim sb As New System.Text.StringBuilder(titulo.Length)
        For Each c As Char In titulo
            If Array.IndexOf(invalidos, c) >= 0 Then
                sb.Append("_"c)
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Checks FSIG.ExisteCapa against the file name only, such as "Rios.png". A clash shows an
    ''' error and leaves the dialog open; otherwise setting DialogResult closes the modal dialog
    ''' with OK.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Dim nombreFichero As String = GetPathDestino()

        If FSIG.ExisteCapa(IO.Path.GetFileName(nombreFichero)) Then
            MsgBox(String.Format("Ya existe una capa con dicha denominación ({0})", IO.Path.GetFileName(nombreFichero)),
                   MsgBoxStyle.Critical, "")
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Function GetItemDelCatalogo() As CCatalogoItemOnline
        Return Me.capaSeleccionada
    End Function

    ''' <summary>
    ''' Each Abort has its own Try, so a failure on the first thread does not skip the second. Only
    ''' threads that are still alive are aborted.
    ''' </summary>
    Private Sub FinalizarHilos()
        ' Called from AfterSelect, BConectar_Click and FormClosing, each time before new threads
        ' or new data replace the old ones.
        Try
            If Me.previewThread IsNot Nothing AndAlso Me.previewThread.IsAlive Then
                previewThread.Abort()
            End If
        Catch
        End Try
        Try
            If Me.boundboxRetrieveThread IsNot Nothing AndAlso Me.boundboxRetrieveThread.IsAlive Then
                boundboxRetrieveThread.Abort()
            End If
        Catch
        End Try
    End Sub

End Class
