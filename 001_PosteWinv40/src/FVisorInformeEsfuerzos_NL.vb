' Builds an HTML stress report for the supports in MConfiguracionEjecutable and shows it in the
' navegadorWeb browser. CrearPaginaWeb puts the whole document together as one string and writes
' it to a single file under the WWW directory, and the browser then loads that file. Show chooses
' the file name and gives the data table one row per support, so the binding navigator can step
' through supports. Each position change rebuilds the page for that one support. Imprimir rebuilds
' the same file for every support, loads it into a second browser, waits for a flag that the
' browser's DocumentCompleted handler sets, and then prints. FormClosing deletes the file. Option
' Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text

Public Class FVisorInformeEsfuerzos_NL

    ''' <summary>
    ''' Makes Form1_Load rescale the form on the first Load only; later loads only fade in.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Imprimir sets this to False before it navigates the print browser, and that browser's
    ''' DocumentCompleted handler sets it to True; Imprimir loops until it becomes True.
    ''' </summary>
    Private documentoImpresionCargado As Boolean
    ''' <summary>
    ''' Full path of the generated HTML file. Show sets it, every CrearPaginaWeb call overwrites it,
    ''' and FormClosing deletes it. The preview page and the print page share this one file.
    ''' </summary>
    Private destino As String

    ''' <summary>
    ''' Menu that navegadorWeb_ShowContextMenu puts in place of the browser's own on each
    ''' right-click; CrearPopup builds it once, from the constructor.
    ''' </summary>
    Dim popup As ContextMenu

    'IMAGENES DEL RESOURCE POR SI FALLAN LAS DEL DIRECTORIO.
    Private recursosImagenes As New Resources.ResourceManager("PosteWin_v4._0.Resources", System.Reflection.Assembly.GetExecutingAssembly)

#Region "CTORS Y DTOR"

    ''' <summary>
    ''' Turns on double buffering and user painting so repaints draw off-screen, then builds the
    ''' context menu. No report exists yet: Show and the Shown handler create it.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        'Pone las características para reducir el efecto de lectura
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        CrearPopup()

    End Sub

    ''' <summary>
    ''' Builds the two-item menu and wires each item to a handler that acts on navegadorWeb. The
    ''' menu is only stored here and is attached per right-click.
    ''' </summary>
    Private Sub CrearPopup()

        ' Create a popup menu to handle mouse events in the content area
        Dim popupSelctTodo As New MenuItem("Seleccionar todo")
        Dim popupCopiar As New MenuItem("Copiar")

        AddHandler popupSelctTodo.Click, AddressOf SeleccionarTodo
        AddHandler popupCopiar.Click, AddressOf Copiar

        Me.popup = New ContextMenu(New MenuItem() {popupSelctTodo, popupCopiar})

    End Sub
#End Region


#Region "FUNCIONES SOBRECARGADAS"

    ''' <summary>
    ''' Hides the base Show with one that takes a page id. The id only makes the file name unique:
    ''' idPagina 7 gives Postewin_7.html in the WWW directory. The browser's DocumentCompleted
    ''' handler clears the wait cursor set here and shows the navigator again.
    ''' </summary>
    Public Shadows Sub Show(ByVal idPagina As Integer)

        Me.Cursor = Cursors.WaitCursor

        'NO HACE FALTA PONER EL NÚMERO DEL APOYO SI NO QUE SE VISUALICE EL NAVEGADOR.
        Me.navigator.Visible = False

        ' destino must be set before MyBase.Show, because the Shown handler writes to this path
        ' and navigates to it.
        Me.destino = MRestaurarGuardarConfiguraciones.GetDirectorioWWW & String.Format("Postewin_{0}.html", idPagina)

        ' The rows must exist before the form shows, so the navigator's positions match support
        ' indices; bindingSource_PositionChanged passes that position to CrearPaginaWeb as the
        ' support index.
        CargarDataSet()

        MyBase.Show()

    End Sub

#End Region

#Region "EVENTOS"

    'FUNCION AUXILIAR QUE RESERVA ESPACIO EN EL BINDINGSOURCE PARA QUE LE PUEDA DAR VALOR DESDE
    '	CREARPAGINAWEB.
    Private Sub CargarDataSet()

        'añade esa fila al dataTable.
        Dim dt As Data.DataTable = dataSet.Tables(0)
        ' Clearing first keeps the row count equal to the current number of supports when Show
        ' runs again. The rows hold no values; only their count matters.
        dt.Rows.Clear()

        ' One empty row per support. For example, 3 supports give rows 0 to 2, which match the
        ' indices CrearPaginaWeb reads from GetListadoApoyos.
        For i As Integer = 1 To MConfiguracionEjecutable.General.GetListadoApoyos.Count
            dt.Rows.Add(dt.NewRow)
        Next

    End Sub

    ''' <summary>
    ''' Load handler. The rescale runs once, guarded by esPrimeraVez; the fade-in runs on every
    ''' Load.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        If esPrimeraVez = True Then
            'REESCALAR EL FORMULARIO EN FUNCIÓN DE LA RESOLUCIÓN DE LA PANTALLA.
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")

    End Sub

    ''' <summary>
    ''' Detaches the position handler first, so no regeneration into destino can start while the
    ''' form closes. Then it fades out and deletes the generated file. A failed delete, such as a
    ''' missing or locked file, is ignored.
    ''' </summary>
    Private Sub FVisorInformesEsfuerzos_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler Me.bindingSource.PositionChanged, AddressOf bindingSource_PositionChanged

        'EFECTO FADE?.
        MFuncionesGenericas.FormFade(Me, "out")

        Try
            IO.File.Delete(Me.destino)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Runs under FControladorMDI.objSync so the report build does not interleave with other code
    ''' that locks the same object. It writes and shows the page for position 0, resets the print
    ''' browser with an empty navigation, and tells the controller the report is loaded. The
    ''' PositionChanged handler is attached only after this, so navigator changes during setup do
    ''' not trigger a rebuild.
    ''' </summary>
    Private Sub FVisorInformesEsfuerzos_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        SyncLock FControladorMDI.objSync

            CrearPaginaWeb(Me.destino, 0)
            Me.navegadorWeb.Navigate(Me.destino)
            'NO SE LE PASA NADA PUES NO INTERESA GUARDAR EL HISTORIAL CON EL DE IMPRESIÓN.
            Me.GeckoWebBrowserPrint.Navigate(Nothing)
            FControladorMDI.InformeCargado()

            'POSICIONA LOS BOTONES DEL NAVEGADOR EN EL CENTRO DEL PANEL CONTENEDOR.
            CentrarBotonesNavegador()
        End SyncLock

        'PARA QUE SI CAMBIA DE POSICIÓN EN EL NAVEGADOR SE ADAPTE EL ARROW.
        AddHandler bindingSource.PositionChanged, AddressOf bindingSource_PositionChanged

    End Sub

    'FUNCION QUE CREA LA PÁGINA WEB
    Private Sub CrearPaginaWeb(ByVal destino As String, ByVal posApoyoParam As Integer)

        ' contador numbers every table in the document (Tabla_1, Tabla_2, ...) so that each export
        ' menu's onclick targets its own table id. It is never reset inside the support loop, so
        ' ids stay unique across all supports in the print version.
        Dim nombreTabla As String = ""
        Dim contador As Integer
        ' Reused for both the per-point cell lookup and the selected-support hypothesis loop.
        Dim esfuerzoActual As MClases_Genericas_NL.CEsfuerzosNL = Nothing

        'IMAGENES.
        Dim bytePerfilTendido As Byte() = Nothing
        ' Head-profile image bytes. They are set on every pass of the support loop and read twice:
        ' for the top image and again in the selected-support section.
        Dim bytePerfilCabeza As Byte() = Nothing

        Dim i As Integer
        ' Both bounds are Integer, so an empty list gives an end of -1 and the loop does not run.
        Dim posApoyoIni As Integer
        Dim posApoyoFin As Integer

        ' informe collects the entire HTML document and is written to disk only at the end. The
        ' css/, js/ and img/ references in it are relative, so they resolve against the folder of
        ' destino.
        Dim informe As String = ""
        Dim datosApoyo As String = ""
        Dim apoyo As MClases_Genericas.CApoyo
        Dim porcentaje As Double

        Dim j As Integer

        Dim denominacionEsfuerzo As String

        Dim puntoCable As MClases_Genericas.CPuntoCable
        Dim apSeleccionado As DataRow
        Dim denominacionApoyoSeleccionado As String

        'COMPROBAR SI ES DE IMPRESION O NO. SI ES DE IMPRESIÓN SE CARGAN TODOS LOS APOYOS.
        If posApoyoParam < 0 Then
            ' A negative position selects every row, from 0 to Rows.Count - 1; Imprimir passes -1.
            ' For example, 4 rows give supports 0 to 3.
            posApoyoIni = 0
            posApoyoFin = Me.dataSet.Tables(0).Rows.Count - 1
        Else
            ' Otherwise only one support is rendered. The preview passes the navigator position,
            ' so 2 renders support 2 only.
            posApoyoIni = posApoyoParam
            posApoyoFin = posApoyoParam
        End If

        'CABECERA DEL DOCUMENTO---------------------------------------------------------------
        informe = "<!DOCTYPE html>" & _
        "<html>" & _
        "<head>" & _
            "<title>PosteWin</title>" & _
             " <meta charset=""ISO-8859-1"">" & _
            "<title>PosteWin...</title>" & _
            "<meta http-equiv=""X-UA-Compatible"">" & _
            "<link type=""text/css"" rel=""stylesheet"" href=""css/posteWin.css"">" & _
            "<link type=""text/css"" rel=""stylesheet"" href=""css/impresion.css"" media=""print"">" & _
            "<link type=""text/css"" rel=""stylesheet"" href=""css/arbolInformes.css"">" & _
            "<link type=""text/css"" rel=""stylesheet"" href=""css/font-awesome.min.css"">" & _
            "<script type=""text/javascript"" src=""js/jquery.min.js""></script>" & _
            "<script type=""text/javascript"" src=""js/tableExport.js""></script>" & _
            "<script type=""text/javascript"" src=""js/jquery.base64.js""></script>" & _
            "<script type=""text/javascript"" src=""js/html2canvas.js""></script>" & _
            "<script type=""text/javascript"" src=""js/jspdf/libs/sprintf.js""></script>" & _
            "<script type=""text/javascript"" src=""js/jspdf/jspdf.js""></script>" & _
            "<script type=""text/javascript"" src=""js/jspdf/libs/base64.js""></script>" & _
            "<script type=""text/javascript"" src=""js/bootstrap.min.js""></script>" & _
            "<script type=""text/javascript"" src=""js/postewin.js""></script>" & _
        "</head>" & _
        "<body>" & _
        "<div id=""contenedor"">"

        'SE RECORRE EL VECTOR DE APOYOS DEL CONFIGEJECUTABLE CON UN INDICE MANUALMENTE Y SE AÑADE UN PAGEBREAK
        'ENTRE LOS APOYOS.
        Dim index As Integer
        ' Each pass emits one grupoDatosApoyoEnEsfuerzo block with a header, one stress table per
        ' load zone and, if a support is selected, its selection, dimensions and foundation
        ' tables.
        For index = posApoyoIni To posApoyoFin

            ' The loop index maps straight into GetListadoApoyos. This relies on the table rows
            ' being created one per support in CargarDataSet.
            apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(index)

            'CREAR LAS IMÁGENES DEL INFORME DE ESFUERZOS.
            bytePerfilTendido = SeleccionarImagen(apoyo.GetIndexCircuitoPredominante, apoyo.GetIndexArmado, MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra)
            ' The head profile is drawn when no stock image matches the configuration, or when a
            ' support is selected, because the selected-support section shows it too. Otherwise it
            ' is set to Nothing, so a drawing from an earlier support is not reused.
            If bytePerfilTendido Is Nothing OrElse apoyo.GetHayApoyoSeleccionado Then
                ' The Using block disposes the bitmap once its bytes are taken; only the byte
                ' array stays alive.
                Using imagenPerfil As Image = CrearImagenPerfilApoyo(apoyo)
                    bytePerfilCabeza = MFuncionesGenericas.ImageToByte(imagenPerfil)
                End Using
            Else
                bytePerfilCabeza = Nothing
            End If

            'SI HAY INFORME DE DIBUJO.
            If Not bytePerfilTendido Is Nothing Then
                'visualización de las imágenes con el caso sin esfuerzos.
                datosApoyo = "<div class=""detallesPaginaTendido2""> {0}</div>".Replace("{0}",
                            "<img height=""200px"" src=""data:image/png;base64," & Convert.ToBase64String(bytePerfilTendido.ToArray()) & """/>")
            ElseIf Not bytePerfilCabeza Is Nothing Then
                'SI EXISTE APOYO SELECCIONADO
                datosApoyo = "<div class=""detallesPaginaTendido2""> {0}</div>".Replace("{0}",
                            "<img height=""150px"" class=""imgPerfilCabeza"" src=""data:image/png;base64," & Convert.ToBase64String(bytePerfilCabeza.ToArray()) & """/>")
            End If

            'SE AÑADE UNA SECCIÓN EN LA PÁGINA CON EL INFORME DE CADA APOYO.--------------------------------------------------
            informe &=
                    "<div class=""grupoDatosApoyoEnEsfuerzo"">" & _
                        ("<div class=""cabeceraPagina"">" & _
                            "<div class=""inlineCabeceraPagina"">" & _
                                "<div class=""logo""><img src=""img/logo.jpg"" class=""imgLogo""/></div>" & _
                                "<div class=""tituloPagina""><h2>{0}</h2><h3>{1}</h3><h4 class=""h4Normal"">{2}</h4></div>{3}" & _
                            "</div>" & _
                        "</div>" & _
                        "<div class=""cuerpoContenido"">").Replace("{0}", "ESFUERZO TOTAL").Replace("{1}", String.Format("Apoyo {0}", apoyo.GetDenominacion)).Replace("{2}",
                            CStr("( " & MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(apoyo.GetIndexTipoYFuncionApoyoNL).GetDenominacion & " - " & Math.Round(apoyo.GetAlturaUtil, 2) & " m. u. )")).Replace("{3}", datosApoyo)

            'INFO DE ESFUERZO.-----------------------------------------------------------------------------------------------
            '   SE TOMA EL NOMBRE DE LOS ESFUERZOS SIEMPRE DEL PRIMER PUNTO DE CADA APOYO POR QUE LOS
            '   ESFUERZOS DE TODOS LOS PUNTOS DE CABLE SON IGUALES (NOMBRES).
            For Each denominacionEsfuerzo In apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL().Keys

                ' Zone names come from the first cable point's keys. With two zones, the first
                ' support's stress tables become Tabla_1 and Tabla_2, and any selected-support
                ' tables continue from Tabla_3.
                contador += 1
                nombreTabla = "Tabla_" & contador

                'EXPORTAR TABLA .
                informe &=
                        ("<div class=""btn-group"">" &
                            "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" &
                            "<ul class=""dropdown-menu no-print"">" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" &
                               "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" &
                            "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                            "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                            "</ul>" &
                            "{1}" &
                        "</div> <!-- btn-group -->").Replace("{0}", nombreTabla).Replace("{1}", "")

                'CUERPO DE LA TABLA DE ESFUERZO.
                informe &= ("<table id=""{0}"" class=""table table-striped"">" &
                                "<thead>" & "{1}" & "</thead>" & _
                                "<tbody>").Replace("{0}", nombreTabla).Replace("{1}", Me.CabeceraTabla(apoyo.GetVectorPuntosCable.Count, denominacionEsfuerzo))

                'SE RECORRE TODAS LAS HIPÓTESIS.
                For j = 0 To CType(apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Item(denominacionEsfuerzo), Collections.Generic.List(Of MClases_Genericas_NL.CEsfuerzosNL)).Count - 1

                    ' Each row is one hypothesis. Its name comes from the first cable point's
                    ' list, and the same j indexes every other point's list. This relies on all
                    ' points holding the same hypotheses in the same order.
                    informe &= "<tr>" & _
                                "<td>" &
                                    CType(apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Item(denominacionEsfuerzo), Collections.Generic.List(Of MClases_Genericas_NL.CEsfuerzosNL)).Item(j).GetNombreHipotesis &
                                "</td>"

                    ' Labels the three stacked values in each point cell: vertical, transverse and
                    ' longitudinal, in that order.
                    informe &= "<td>V<br/> T<br/> L</td>"

                    'SE RECORRE CADA PUNTO DE CABLE SUSPENDIDO.
                    For Each puntoCable In apoyo.GetVectorPuntosCable

                        ' Looks up the same zone key and hypothesis index on each cable point,
                        ' giving one column per point. The columns line up with the numbered
                        ' headers from CabeceraTabla.
                        esfuerzoActual = puntoCable.GetEsfuerzosNL.Item(denominacionEsfuerzo)(j)
                        ' Values are rounded to whole units. Math.Round on a Double rounds halves
                        ' to even, so 2.5 shows as 2 and 3.5 as 4.
                        informe &= "<td>" &
                                    Math.Round(esfuerzoActual.GetEsfuerzoVertical, 0) & "<br/> " &
                                    Math.Round(esfuerzoActual.GetEsfuerzoTransversal, 0) & "<br/> " &
                                    Math.Round(esfuerzoActual.GetEsfuerzoLongitudinal, 0) &
                                   "</td>"

                    Next

                    ' Closes the hypothesis row after the last cable point's cell.
                    informe &= "</tr>"

                Next

                'SE CIERRAN LAS TAGS DE LA TABLA DE ESFUERZOS.  ----------------------------------------------------------
                informe &= "</tbody></table>"

            Next 'TABLA

            'DIMENSIONES DEL APOYO SELECCIONADO.----------------------------------------------------------------------------------
            'SI TODAVIA NO HAY APOYO SELECCIONADO SOLO APARECE LA INFORMACIÓN DE ESFUERZOS EN LA TABLA.
            If apoyo.GetHayApoyoSeleccionado Then

                ' DataRow of the selected support. Its columns (D, Dm, a, b, c, g, h, K, AlfaF4p
                ' and so on) are read by name below, and DataRow throws if a named column does not
                ' exist.
                apSeleccionado = apoyo.GetApoyoSeleccionado
                informe &= "<hr/>"

                ' Title that separates the plain stress tables from the selected-support section.
                informe &= "<div class=""textoCentrado""><b><u>APOYO SELECCIONADO</u></b></div>"

                'TABLA DE SELECCIÓN POR APOYO
                i = 0

                ' i is reset once before this loop, not once per zone, so GetVectorPorcentajes is
                ' read as one flat list. With two zones of three hypotheses each, zone 1 uses
                ' indices 0 to 2 and zone 2 uses 3 to 5.
                For Each denominacionApoyoSeleccionado In apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Keys

                    contador += 1
                    ' In this export group the {1} slot carries a small table of the real phase
                    ' and ground distances, taken from columns D and Dm. The other export groups
                    ' leave {1} empty.
                    nombreTabla = "Tabla_" & contador

                    'EXPORTAR TABLA .
                    informe &=
                            ("<div class=""btn-group"">" &
                                "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" &
                                "<ul class=""dropdown-menu no-print"">" &
                                    "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" &
                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" &
                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" &
                                   "<li class=""divider""></li>" &
                                    "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" &
                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" &
                                "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" &
                                "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" &
                                "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                                "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                                "</ul>" &
                                "{1}" &
                            "</div> <!-- btn-group -->").Replace("{0}", nombreTabla).Replace("{1}",
                               ("<table class=""tablaDetalles2"">" & _
                                    "<tr>" & _
                                        "<td> D.Fases Real (m): </td>" & _
                                        "<td> {0} </td>" & _
                                    "</tr>" & _
                                    "<tr>" & _
                                        "<td> D.Masa  Real (m): </td>" & _
                                        "<td> {1} </td>" & _
                                    "</tr>" & _
                                    "</table>").Replace("{0}", CStr(apSeleccionado.Item("D"))).Replace("{1}", CStr(apSeleccionado.Item("Dm"))))

                    'CUERPO DE LA TABLA DE ESFUERZOS.
                    informe &= ("<table id=""{0}"" class=""table table-striped"">" & "<thead>" & "{1}" & "</thead>" & _
                                    "<tbody>").Replace("{0}", nombreTabla).Replace("{1}", Me.CabeceraTablaApoyoSeleccionado(apoyo.GetDenominacionApoyoSeleccionado(-1), denominacionApoyoSeleccionado))

                    'SE RECORREN LAS HIPÓTESIS.
                    Try
                        ' Any exception in this loop, such as an index past GetVectorPorcentajes
                        ' or a missing zone key, ends that zone's rows without a message. The
                        ' table is still closed below, so the HTML stays balanced.
                        For Each esfuerzoActual In CType(apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Item(denominacionApoyoSeleccionado), Collections.Generic.List(Of MClases_Genericas_NL.CEsfuerzosNL))
                            ' Utilisation percentage for this hypothesis, taken from the flat
                            ' index i.
                            porcentaje = apoyo.GetVectorPorcentajes(i)
                            informe &= "<tr>" &
                                        "<td>" & esfuerzoActual.GetNombreHipotesis & "</td>"
                            ' Utilisation is shown to two decimals with a percent sign.
                            informe &= "<td>" & Math.Round(porcentaje, 2) & "%</td>"
                            ' The safety coefficient is the tower coefficient for this zone and
                            ' hypothesis divided by the utilisation fraction: 1.5 at 75 % gives
                            ' 1.5 / 0.75 = 2. A zero percentage shows dashes instead, which avoids
                            ' dividing by zero. GetPosicionZonaNL turns the zone name into an
                            ' index, and GetPosHipotesis picks the hypothesis within that zone.
                            informe &= "<td>" &
                                            If(porcentaje <> 0, Math.Round(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCargasSobreEstructurasNL(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetPosicionZonaNL(denominacionApoyoSeleccionado))(esfuerzoActual.GetPosHipotesis).GetCoeficienteSeguridadTorre() / (porcentaje / 100), 2), "- - -") &
                                      "</td></tr>"
                            ' Advances the flat percentage index across hypotheses and across
                            ' zones.
                            i += 1
                        Next

                    Catch ex As Exception

                    End Try

                    ' Runs whether or not the Try ended early, so every opened table is closed.
                    informe &= "</tbody></table>"

                Next

                'IMAGEN
                If Not bytePerfilCabeza Is Nothing Then
                    ' Shows the head-profile drawing built at the top of this pass; that earlier
                    ' branch always draws it when a support is selected.
                    informe = informe & "<img width=""200px"" src=""data:image/png;base64," & Convert.ToBase64String(bytePerfilCabeza.ToArray()) & """/>"
                End If

                'TABLA DIMENSIONES DEL APOYO SELECCIONADO--------------------------------------------------------------------------------------------------
                contador += 1
                ' The dimensions table takes the next table id after the last zone table.
                nombreTabla = "Tabla_" & contador

                'EXPORTAR TABLA .
                informe &=
                        ("<div class=""btn-group"">" &
                            "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" &
                            "<ul class=""dropdown-menu no-print"">" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" &
                               "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" &
                            "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                            "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                            "</ul>" &
                            "{1}" &
                        "</div> <!-- btn-group -->").Replace("{0}", nombreTabla).Replace("{1}", "")

                ' The header names the selected model through
                ' GetDenominacionApoyoSeleccionado(-1).
                informe &= ("<table id=""{0}"" class=""table table-striped"">" & "<thead>" & "{1}" & "</thead>" & _
                                "<tbody>").Replace("{0}", nombreTabla).Replace("{1}", Me.CabeceraTablaDimensiones(apoyo.GetDenominacionApoyoSeleccionado(-1)))

                ' Cell order b, a, c, g, h, j follows the header columns. j is filled only when
                ' GetNumPredCablesTierra is 2; otherwise it shows dashes.
                informe = informe & "<tr>" & _
                                    "<td>" & apSeleccionado.Item("b") & "</td>" &
                                    "<td>" & apSeleccionado.Item("a") & "</td>" &
                                    "<td>" & apSeleccionado.Item("c") & "</td>" &
                                    "<td>" & apSeleccionado.Item("g") & "</td>" &
                                    "<td>" & apSeleccionado.Item("h") & "</td>" &
                                    "<td>" & If(MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2, apoyo.GetJ, "- - -") & "</td>" &
                                   "</tr>"

                ' Closes the single-row dimensions table.
                informe &= "</tbody></table>"
                'FIN DIMENSIONES----------------------------------------------------------------------------------------------------------------------------

                'FUNDACIÓN DEL APOYO SELECCIONADO-----------------------------------------------------------------------------------------------------------
                contador += 1
                ' The foundation table takes the next table id in sequence.
                nombreTabla = "Tabla_" & contador

                'EXPORTAR TABLA .
                informe &=
                        ("<div class=""btn-group"">" &
                            "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" &
                            "<ul class=""dropdown-menu no-print"">" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" &
                               "<li class=""divider""></li>" &
                                "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" &
                                "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" &
                            "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" &
                            "<li class=""divider""></li>" &
                            "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                            "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                            "</ul>" &
                            "{1}" &
                        "</div> <!-- btn-group -->").Replace("{0}", nombreTabla).Replace("{1}", "")

                ' The header from CabeceraTablaFundacion defines the eleven columns that the row
                ' below fills.
                informe &= ("<table id=""{0}"" class=""table table-striped"">" & "<thead>" & "{1}" & "</thead>" & _
                                "<tbody>").Replace("{0}", nombreTabla).Replace("{1}", Me.CabeceraTablaFundacion(apoyo.GetDenominacionApoyoSeleccionado(-1)))

                ' One row of eleven cells: three soil values, two monolithic sizes, three
                ' four-block sizes and three totals.
                informe = informe & "<tr>"

                ' Any value other than the first TIPOS_SUJECION entry takes the four-legged path:
                ' K is dashed and alpha and sigma come from the F4p columns. The first entry shows
                ' K and dashes the other two.
                If apSeleccionado("Monol/4Patas") <> MConfiguracion.TIPOS_SUJECION(0) Then
                    informe = informe & "<td>- - -</td>" &
                                        "<td>" & Math.Round(apSeleccionado("AlfaF4p"), 2) & "</td>" &
                                        "<td>" & Math.Round(apSeleccionado("SigmaF4p"), 2) & "</td>"
                Else
                    informe = informe & "<td>" & Math.Round(apSeleccionado("K"), 2) & "</td>" &
                                        "<td>" & "- - -" & "</td>" &
                                        "<td>" & "- - -" & "</td>"
                End If

                ' The same test picks the size cells: the monolithic case fills a and h and dashes
                ' the four-block b, H and c, and the four-legged case does the reverse.
                If apSeleccionado("Monol/4Patas") <> MConfiguracion.TIPOS_SUJECION(0) Then
                    informe = informe & "<td>- - -</td>" &
                                        "<td>- - -</td>" &
                                        "<td>" & apSeleccionado("bF4p") & "</td>" &
                                        "<td>" & apSeleccionado("HF4p") & "</td>" &
                                        "<td>" & apSeleccionado("cF4p") & "</td>"
                Else
                    ' Monolithic sizes are rounded to two decimals; the four-block sizes above are
                    ' written as stored.
                    informe = informe & "<td>" & Math.Round(apSeleccionado("aFm"), 2) & "</td>" &
                                        "<td>" & Math.Round(apSeleccionado("hFm"), 2) & "</td>" &
                                        "<td>" & "- - -" & "</td>" &
                                        "<td>" & "- - -" & "</td>" &
                                        "<td>" & "- - -" & "</td>"
                End If

                ' The three totals apply to both foundation types and are always rounded to two
                ' decimals.
                informe = informe & "<td>" & Math.Round(apSeleccionado("Excavación"), 2) & "</td>" &
                                    "<td>" & Math.Round(apSeleccionado("Ocupación"), 2) & "</td>" &
                                    "<td>" & Math.Round(apSeleccionado("Peso"), 2) & "</td>" &
                                   "</tr>"

                ' Closes the foundation table, which ends the selected-support section.
                informe &= "</tbody></table>"


                'FIN FUNDACIÓN----------------------------------------------------------------------------------------------------------------------------

            End If 'SI APOYO SELECCIONADO

            ' Closes the cuerpoContenido and grupoDatosApoyoEnEsfuerzo divs opened in this
            ' support's header block.
            informe &= "</div> <!-- cuerpoContenido-->" &
                        "</div> <!-- grupoDatosApoyoEnEsfuerzo -->"

            ' A page break goes only between supports. A single-support preview has none, and
            ' printing N supports gives N - 1 breaks.
            If index <> posApoyoFin Then
                informe &= "<span class=""pagebreak""></span>"
            End If

        Next

        'CERRAR LAS ETIQUETAS DEL DOCUMENTO-------------------------------------------------------------------------------------------
        informe &= ("</div> <!-- Contenedor -->" &
        "<div CLASS=""piePagina"">" &
        "<div class=""nombreFooter"">{0}</div>" &
        "<div class=""paginaFooter""></div>" &
        "</div>" &
        "</body>" &
        "</html>").Replace("{0}", If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), MConfiguracionEjecutable.General.GetNombreProyecto, "Sin título"))


        ' File.Create truncates any earlier page, so each call replaces the preview or print
        ' content in the same file. The text is encoded as Windows-1252, so accented labels such
        ' as Hipótesis take one byte each. Before this, the footer takes the project name, or Sin
        ' título when it is empty.
        Dim writer = New System.IO.StreamWriter(System.IO.File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
        writer.WriteLine(informe)
        writer.Close()

    End Sub

    ''' <summary>
    ''' Draws the support's head profile on a 265 x 204 bitmap using the report's colour constants.
    ''' The Graphics object is released here; the caller owns the bitmap, and CrearPaginaWeb
    ''' disposes it in a Using block.
    ''' </summary>
    Private Function CrearImagenPerfilApoyo(ByRef apoyo As MClases_Genericas.CApoyo) As Image

        'EXTRAIDO DEL ANTERIOR FORMULARIO FDemoEsfuerzosApoyo.
        Dim imagenDetallesGeometria As Image
        Dim g As Graphics

        imagenDetallesGeometria = New Bitmap(265, 204)
        g = Graphics.FromImage(imagenDetallesGeometria)

        MFuncionesGenericas.DibujarImagenPerfilNivel(g, apoyo, imagenDetallesGeometria.Width, imagenDetallesGeometria.Height, -1, MConfiguracion.COLOR_FONDO_IMAGEN_PERFIL_INF_APOYOS, 1, 8, 5, MConfiguracion.COLOR_LINEA_NOMENCLATURA_IMG_APOYOS_INF_APOYOS, MConfiguracion.COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL_INF_APOYOS)

        g.Dispose()

        ' The returned bitmap keeps the drawing made through g after g is disposed.
        Return imagenDetallesGeometria

    End Function

    ''' <summary>
    ''' Keeps the navigator buttons centred whenever the form size changes.
    ''' </summary>
    Private Sub FVisorInformeEsfuerzos_NL_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        CentrarBotonesNavegador()
    End Sub

    ''' <summary>
    ''' Integer division centres the buttons: a 500-wide panel and a 200-wide navigator give Left =
    ''' 250 - 100 = 150. This is skipped while the navigator has no parent.
    ''' </summary>
    Private Sub CentrarBotonesNavegador()
        'POSICIONA LOS BOTONES DEL NAVEGADOR EN EL CENTRO DEL PANEL CONTENEDOR.
        If Not Me.navigator.Parent Is Nothing Then _
            Me.navigator.Left = Me.panelNavegador.Width \ 2 - Me.navigator.Width \ 2

    End Sub

    ''' <summary>
    ''' Builds two header rows. The first has a cell spanning two columns (the hypothesis name and
    ''' the V/T/L label) and a group cell spanning all points. The second numbers the points 1 to n.
    ''' With 3 points, the group cell has colspan 3 and is followed by 1, 2 and 3.
    ''' </summary>
    Private Function CabeceraTabla(ByVal numPuntosCables As Integer, ByVal zonaStr As String) As String

        Dim cabecera As String = "<tr class=""warning"">"
        cabecera &= "<th rowspan=""2"" colspan=""2"">Hipótesis (" & zonaStr & ")</th>"
        cabecera &= "<th colspan=""" & numPuntosCables & """>Puntos cables</th>"
        cabecera &= "<tr class=""warning"">"
        For i As Integer = 1 To numPuntosCables
            cabecera &= "<th>" & i & "</th>"
        Next

        Return cabecera & "</tr>"
    End Function

    ''' <summary>
    ''' Three columns (hypothesis, utilisation, coefficient) match the three cells per row in the
    ''' selected-support loop. The first row names the selected model across all three.
    ''' </summary>
    Private Function CabeceraTablaApoyoSeleccionado(ByVal denomApSeleccionado As String, ByVal zonaStr As String) As String

        Dim cabecera As String = "<tr class=""warning""><th colspan=""3"">Denominación: <b>" & denomApSeleccionado & "</b></th></tr>"

        cabecera &= "<tr class=""warning""><th>Hipótesis (" & zonaStr & ")</th>"
        cabecera &= "<th>Utilización</th>"
        cabecera &= "<th>Coeficiente Seg.</th>"

        Return cabecera & "</tr>"

    End Function

    ''' <summary>
    ''' Six columns in the order b, a, c, g, h, j, the same order as the dimensions row.
    ''' </summary>
    Private Function CabeceraTablaDimensiones(ByVal denomApSeleccionado As String) As String

        Dim cabecera As String = "<tr class=""warning""><th colspan=""6"">Dimensiones (<b>" & denomApSeleccionado & "</b>)</th></tr>"

        cabecera &= "<tr class=""warning""><th>b (m)</th>"
        cabecera &= "<th>a (m)</th>"
        cabecera &= "<th>c (m)</th>"
        cabecera &= "<th>g (m)</th>"
        cabecera &= "<th>h (m)</th>"
        cabecera &= "<th>j (m)</th></tr>"

        Return cabecera

    End Function

    ''' <summary>
    ''' Eleven columns grouped 3 + 2 + 3 + 3 under the Terreno, Monolítica, TetraBloque and Totales
    ''' bands. The foundation row fills them in the same order.
    ''' </summary>
    Private Function CabeceraTablaFundacion(ByVal denomApSeleccionado As String) As String

        Dim cabecera As String = "<tr class=""warning""><th colspan=""11"">Fundación (<b>" & denomApSeleccionado & "</b>)</th></tr>"
        cabecera &= "<tr class=""warning""><th colspan=""3"">Terreno</th><th colspan=""2"">Monolítica</th><th colspan=""3"">TetraBloque</th><th colspan=""3"">Totales</th></tr>"

        cabecera &= "<tr class=""warning""><th>K (kg/cm³ )</th>"
        cabecera &= "<th>&alpha; (º)</th>"
        cabecera &= "<th>&sigma; (kg/cm²)</th>"
        cabecera &= "<th>a</th>"
        cabecera &= "<th>h</th>"
        cabecera &= "<th>b</th>"
        cabecera &= "<th>H</th>"
        cabecera &= "<th>c</th>"
        cabecera &= "<th>Excavación (m³)</th>"
        cabecera &= "<th>Ocupación (m²)</th>"
        cabecera &= "<th>Peso apoyo (kg)</th></tr>"

        Return cabecera

    End Function

    ''' <summary>
    ''' Any request from the page to open a new window goes to
    ''' MFuncionesGenericas_NL.ExportarInforme_NL with its event arguments.
    ''' </summary>
    Private Sub GeckoWebBrowser_CreateWindow(ByVal sender As Object, ByVal e As Gecko.GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        Call MFuncionesGenericas_NL.ExportarInforme_NL(e)
    End Sub

    'FUNCIÓN QUE SE LANZA CUANDO SE CAMBIA DE APOYO CON LOS BOTONES DEL NAVEGADOR.
    Private Sub bindingSource_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The navigator position doubles as the support index, because CargarDataSet creates one
        ' row per support.
        Dim pos As Integer = bindingSource.Position

        'no se ha creado el documento aún.
        If pos < 0 Then Exit Sub

        ' Rebuilds the page for just this support into the same file, then reloads it in the
        ' preview browser.
        CrearPaginaWeb(Me.destino, pos)

        'ASIGNAR EL INFORME ACTUALIZADO
        Me.navegadorWeb.Navigate(Me.destino)

    End Sub

    ''' <summary>
    ''' Runs after every preview load, including position changes. It ends the wait cursor set in
    ''' Show and reveals the navigator hidden there.
    ''' </summary>
    Private Sub GeckoWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As Gecko.Events.GeckoDocumentCompletedEventArgs) Handles navegadorWeb.DocumentCompleted

        'CARGA DE UN APOYO
        Me.Cursor = Cursors.Default
        Me.navigator.Visible = True

    End Sub

    ''' <summary>
    ''' Maps circuit type, arrangement and earth-wire count to a stock image resource: (0, 0, 2)
    ''' gives TR2HT and (1, 1, 0) gives Danubio. Any combination without an entry, including a NumHT
    ''' outside 0 to 2 where it is checked, leaves recurso empty and returns Nothing. CrearPaginaWeb
    ''' then draws the profile instead.
    ''' </summary>
    Private Function SeleccionarImagen(ByVal circuitoPredominante As Integer, ByVal armado As Integer, ByVal NumHT As Integer) As Byte()
        Dim recurso As String = ""

        Select Case circuitoPredominante
            Case 0 'MONOCIRCUITO
                Select Case armado
                    Case 0 ' TRESBOLILLO
                        Select Case NumHT
                            Case 0
                                recurso = "Tresbolillo"
                            Case 1
                                recurso = "TR1HT"
                            Case 2
                                recurso = "TR2HT"
                        End Select

                    Case 1 ' MONTANTE RECTO
                        Select Case NumHT
                            Case 0
                                recurso = "Montaje0"
                            Case 1
                                recurso = "M01HT"
                            Case 2
                                recurso = "M02HT"
                        End Select
                    Case 2 ' MONTANTE ASIMÉTRICO
                        recurso = "Montaje1"
                    Case 3 ' Bóveda PLANA
                        recurso = "BóvedaPlana"
                    Case 4 ' Bóveda TRIÁNGULO
                        recurso = "BóvedaTriángulo"
                    Case 5 ' BANDERA
                        Select Case NumHT
                            Case 0
                                recurso = "Bandera"
                            Case 1
                                recurso = "BAND1HT"
                            Case 2
                                recurso = "BAND2HT"
                        End Select

                    Case Else
                        recurso = ""
                End Select
            Case 1 'DOBLE CTO
                Select Case armado
                    Case 0
                        Select Case NumHT
                            Case 0
                                recurso = "DobleCircuito"
                            Case 1
                                recurso = "DC1HT"
                            Case 2
                                recurso = "DC2HT"
                        End Select

                    Case 1
                        Select Case NumHT
                            Case 0
                                recurso = "Danubio"
                            Case 1 'DANUBIO-ALTERNADO
                                recurso = "DAN1HT"
                            Case 2
                                recurso = "DAN2HT"
                        End Select

                    Case 2
                        recurso = ""
                    Case 3
                        recurso = ""
                    Case Else
                        recurso = ""
                End Select
        End Select

        ' An empty name means there is no stock image, so no resource lookup happens.
        If String.IsNullOrEmpty(recurso) Then Return Nothing
        ' Reads the image from the embedded resources through recursosImagenes and converts it to
        ' bytes for base64 embedding.
        Return MFuncionesGenericas.ImageToByte(recursosImagenes.GetObject(recurso))
    End Function

#End Region

    ''' <summary>
    ''' After the form closes, the controller updates its print buttons for this form.
    ''' </summary>
    Private Sub FVisorInformeEsfuerzos_NL_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    Private Sub GeckoWebBrowserPrint_DocumentCompleted(ByVal sender As Object, ByVal e As Gecko.Events.GeckoDocumentCompletedEventArgs) Handles GeckoWebBrowserPrint.DocumentCompleted

        ' This is the signal Imprimir's wait loop watches for.
        Me.documentoImpresionCargado = True

    End Sub

    ''' <summary>
    ''' Rebuilds the page for all supports (-1), loads it into the print browser and waits until it
    ''' has loaded. With Nothing, the print dialog shows, and the global settings get blank headers
    ''' and footers on A4 in millimetres. With settings, a clone is printed silently, so the
    ''' caller's object is not changed. The current settings are returned so a later call can pass
    ''' them back; any exception returns Nothing.
    ''' </summary>
    Public Function Imprimir(ByRef configImpresion As Gecko.nsIPrintSettings) As Gecko.nsIPrintSettings

        Try


            'PARA ESTAR SEGURO DE QUE EN LA CAPTURA DEL APOYO HA FINALIZADO EL NAVEGADOR.
            Me.documentoImpresionCargado = False

            CrearPaginaWeb(destino, -1)
            'para la impresión.
            Me.GeckoWebBrowserPrint.Navigate(destino)

            ' DoEvents lets the print browser's DocumentCompleted run on this UI thread; without
            ' it the flag would never change.
            While Not Me.documentoImpresionCargado
                Application.DoEvents()
            End While

            ' proceed to print
            Dim domWindow As Gecko.nsIDOMWindow = Me.GeckoWebBrowserPrint.Window.DomWindow
            ' Gets the printing interface from the loaded page's DOM window.
            Dim Printer As Gecko.nsIWebBrowserPrint = Gecko.Xpcom.QueryInterface(Of Gecko.nsIWebBrowserPrint)(domWindow)

            'SOLO SE MUESTRA EL DIÁLOGO DE IMPRESIÓN CUANDO NO SE RECIBE CONFIGURACIÓN.
            Gecko.GeckoPreferences.User("print.always_print_silent") = CBool(If(configImpresion Is Nothing, 0, 1))

            ' CBool(0) is False and CBool(1) is True. Silent printing is therefore on only when
            ' settings were passed in.
            If configImpresion Is Nothing Then

                ' Starts from the browser's global print settings, which are then changed below.
                configImpresion = Printer.GetGlobalPrintSettingsAttribute

                'QUITAR CABEZAS Y PIES A LAS PÁGINAS.

                configImpresion.SetHeaderStrCenterAttribute("")
                configImpresion.SetHeaderStrLeftAttribute("")
                configImpresion.SetHeaderStrRightAttribute("")
                configImpresion.SetFooterStrCenterAttribute("")
                configImpresion.SetFooterStrLeftAttribute("")
                configImpresion.SetFooterStrRightAttribute("")


                'LA UNIDAD DE MEDIDA DEL PAPEL ES MILÍMETROS.

                configImpresion.SetPaperSizeUnitAttribute(1)

                'TAMAÑO A4
                configImpresion.SetPaperWidthAttribute(210)
                configImpresion.SetPaperHeightAttribute(297)

            Else
                ' SetTitleAttribute below changes only the copy, not the object the caller passed.
                configImpresion = configImpresion.Clone()
            End If

            ' establece el título del documento a imprimir
            configImpresion.SetTitleAttribute(MConfiguracionEjecutable.General.GetNombreProyecto & If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", " - ") & Me.Text)
            ' Prints with no progress listener.
            Printer.Print(configImpresion, Nothing)

            ' These settings can be passed to the next call to print without the dialog.
            Return Printer.GetCurrentPrintSettingsAttribute()
        Catch
        End Try

        ' Reached only when an exception was caught above.
        Return Nothing

    End Function

    ''' <summary>
    ''' Repaints the form each time it moves.
    ''' </summary>
    Private Sub FVisorInformeNL_Move(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move
        'PARA QUE DIBUJE CADA VEZ QUE SE MUEVE EL DOCUMENTO.
        Me.Refresh()
    End Sub

    Private Sub navegadorWeb_ShowContextMenu(sender As Object, e As Gecko.GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        ' Replaces the browser's own context menu with the menu built in CrearPopup.
        e.ContextMenu = popup
    End Sub

    Private Sub SeleccionarTodo(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Select all the text in the control
        Me.navegadorWeb.SelectAll()
    End Sub

    Private Sub Copiar(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copy currently selected text to the clipboard
        Me.navegadorWeb.CopySelection()
    End Sub

End Class
