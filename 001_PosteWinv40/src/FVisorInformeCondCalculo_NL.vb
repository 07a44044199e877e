' Builds an HTML report of the NL calculation conditions, writes it to a file and shows it in an
' embedded Gecko browser. The report covers zones, support types, climate cases, creep and load
' climates, structure load criteria, chain deviation angles and maximum and minimum sag
' conditions. Show(idPagina) fixes the file path in destino, the Shown handler generates the page
' and navigates the visible browser, and FormClosing tries to delete the file. Imprimir
' regenerates the same file with its tree expanded, loads it into a second Gecko browser, pumps
' messages until that browser reports the document complete, and then prints it. Every table
' carries an export menu that calls the page's jQuery tableExport plugin by table id.
Option Compare Text

Imports Gecko
Imports Gecko.Events

Public Class FVisorInformeCondCalculo_NL

    ''' <summary>
    ''' Starts True and is cleared by the first Load, so EscalarFormulario is applied to this
    ''' instance only once even if Load is raised again; the fade-in in Load is not guarded by it.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Full path of the generated HTML file. Show(idPagina) sets it, and the Shown handler,
    ''' Imprimir and FormClosing read it, so the form must be opened through that overload; opened
    ''' any other way, these handlers work with Nothing.
    ''' </summary>
    Private destino As String
    ''' <summary>
    ''' Handshake between GeckoWebBrowserPrint_DocumentCompleted, which sets it, and Imprimir, which
    ''' clears it before navigating and then loops until it turns True again.
    ''' </summary>
    Private documentoImpresionCargado As Boolean
    ''' <summary>
    ''' Context menu that navegadorWeb_ShowContextMenu hands to the browser in place of the
    ''' browser's own menu; it is built once in the constructor and reused for every right-click.
    ''' </summary>
    Private popup As ContextMenu

    ''' <summary>
    ''' Constructor.
    ''' </summary>
    Public Sub New()
        ' Creates the designer controls first, then enables double-buffered, user-drawn painting
        ' so the whole form is painted from one buffer during fades and moves. The popup is built
        ' here, before any context menu event can ask for it.
        MyBase.New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' Activar doble buffer
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' Pintado "de usuario"
        CrearPopup()
    End Sub

    ''' <summary>
    ''' Crear el menu popup.
    ''' </summary>
    Private Sub CrearPopup()
        ' Both items act only on navegadorWeb, the visible browser; the print browser never gets
        ' this menu.
        Dim selectAll As New MenuItem("Seleccionar todo")
        Dim copiar As New MenuItem("Copiar")
        AddHandler selectAll.Click, AddressOf SeleccionarTodo
        AddHandler copiar.Click, AddressOf Me.Copiar
        popup = New ContextMenu(New MenuItem() {selectAll, copiar})
    End Sub

    ''' <summary>
    ''' Mostrar el diálogo.
    ''' </summary>
    Public Overloads Sub Show(idPagina As Integer)
        ' The wait cursor set here is restored at the end of the Shown handler, once the page has
        ' been written and navigated. destino must be assigned before MyBase.Show() because the
        ' Shown handler, which reads it, runs after the form is displayed. Example: with idPagina
        ' 7 the file name is "Postewin_7.html", appended to GetDirectorioWWW's string by plain
        ' concatenation, so no path separator is added. The page's relative css/, js/, img/ and
        ' icons/ links resolve against the folder the file lands in.
        Me.Cursor = Cursors.WaitCursor
        Me.destino = PosteWin_v4._0.MRestaurarGuardarConfiguraciones.GetDirectorioWWW() + String.Format("Postewin_{0}.html", idPagina)
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Runs on every Load: scaling happens only while esPrimeraVez is still True, and the fade-in
    ''' is applied each time.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.esPrimeraVez Then
            PosteWin_v4._0.MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        PosteWin_v4._0.MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Fades out first, then tries to remove the report file. Any exception from Delete is
    ''' swallowed because a browser may still hold the file open; in that case the file stays on
    ''' disk and closing continues. FormClosed is raised after this.
    ''' </summary>
    Private Sub FVisorInformesCondCalculo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        PosteWin_v4._0.MFuncionesGenericas.FormFade(Me, "out")
        Try
            ' The same path is rewritten by every Imprimir call, so this single delete also
            ' removes the expanded print version.
            IO.File.Delete(destino)
        Catch
            ' Bueno, no podemos borrarlo resulta que puede estar aun en uso
        End Try
    End Sub

    ''' <summary>
    ''' The page is written and navigated, and InformeCargado reported, while this thread holds the
    ''' controller's objSync lock, so other code locking the same object waits until the report is
    ''' in place. The cursor is reset only after the lock is released.
    ''' </summary>
    Private Sub FVisorInformesCondCalculo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        SyncLock My.Forms.FControladorMDI.objSync
            ' Crear la página web
            CrearPaginaWeb(destino)

            ' Mostrar en a Web
            Me.navegadorWeb.Navigate(destino)
            ' The print browser is given no address here; Imprimir navigates it to the report only
            ' when printing is requested.
            Me.GeckoWebBrowserPrint.Navigate(Nothing)

            ' Carga acabada!
            My.Forms.FControladorMDI.InformeCargado()
        End SyncLock
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Crear un informe de la selección del usuario en la ruta y con el nombre especificados.
    ''' </summary>
    Private Sub CrearPaginaWeb(ByVal destino As String, Optional ByVal expandible As Boolean = False)
        ' Objetos que nos harán falta
        Dim financieros As CParametrosDeCalculoNL = DirectCast(PosteWin_v4._0.MConfiguracionEjecutable.General.GetParametrosDeCalculo(), CParametrosDeCalculoNL)
        ' CrearPaginaWeb builds the whole page as one string, section by section in a fixed order,
        ' and then writes it to destino in a single call. The DirectCast above throws
        ' InvalidCastException if the configured calculation parameters are not
        ' CParametrosDeCalculoNL. Every section after TIPOS DE APOYOS loops over the zone index i
        ' and reads other lists at that same index, so each of those lists must hold at least as
        ' many entries as GetZonasNL(). Otherwise the indexing throws, and no file is written.
        Dim objetoWebWriter As IO.StreamWriter
        Dim idTabla As String
        Dim nombreSubseccción As String

        ' Texto que contendrá la página
        Dim textoPagina As String

        ' Crear todas las tablas de forma iniciada
        ' Cabecera general de la página
        textoPagina = ("<!DOCTYPE html><html>" _
                       + "<head>" _
                       + "<title>PosteWin</title> " _
                       + "<meta charset=""ISO-8859-1"">" _
                       + "<title>PosteWin...</title>" _
                       + "<meta http-equiv=""X-UA-Compatible"">" _
                       + "<link type=""text/css"" rel=""stylesheet"" href=""css/posteWin.css"">" _
                       + "<link type=""text/css"" rel=""stylesheet"" href=""css/impresion.css"" media=""print"">" _
                       + "<link type=""text/css"" rel=""stylesheet"" href=""css/arbolInformes.css"">" _
                       + "<link type=""text/css"" rel=""stylesheet"" href=""css/font-awesome.min.css"">" _
                       + "<script type=""text/javascript"" src=""js/jquery.min.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/tableExport.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/jquery.base64.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/html2canvas.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/jspdf/libs/sprintf.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/jspdf/jspdf.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/jspdf/libs/base64.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/bootstrap.min.js""></script>" _
                       + "<script type=""text/javascript"" src=""js/postewin.js""></script>" _
                       + "</head>" _
                       + "<body>" _
                       + "<div id=""contenedor"">" _
                       + "<div class=""cabeceraPagina"">" _
                       + "<div class=""inlineCabeceraPagina"">" _
                       + "<div class=""logo""><img src=""img/logo.jpg"" class=""imgLogo""/></div>" _
                       + "<div class=""tituloPagina""><h2>{0}</h2><h3>{1}</h3></div>{2}" _
                       + "</div>" _
                       + "</div>" _
                       + "<div class=""cuerpoContenido"">").Replace("{0}", "CONDICIONES DE CÁLCULO").Replace("{1}", "").Replace("{2}", "")

        '=======================================================================================================================

        '*** Tabla de zonas 
        nombreSubseccción = "ZONAS"
        ' Opens the outer "tree" list. It stays open through every section and is closed only
        ' after the minimum-sag section. ZONAS is its first item and holds its table inside a
        ' "tree2" child list.
        textoPagina += "<ul class=""tree"">" _
                       + "<li><a href=""#"">" + nombreSubseccción + "</a>" _
                       + "<ul class=""tree2""><li>"
        ' The id is the section name with spaces removed, so "ZONAS" gives "Tabla_ZONAS". The
        ' export menu below inserts the id with String.Replace rather than String.Format because
        ' its JavaScript option objects such as {type:'json',escape:'false'} contain braces that
        ' Format would reject; Replace changes only the literal "{0}" and "{1}" markers. Ids must
        ' be unique in the page because the menu's $('#id') selector acts on the first element
        ' with that id.
        idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "")
        ' Añadir contenido que permite la exportación 
        ' y mostrar un menú para elegir tabla y formato
        textoPagina += ("<div class=""btn-group"">" _
                            + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                            + "<ul class=""dropdown-menu no-print"">" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                            + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                            + "</ul>" _
                            + "{1}" _
                            + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

        ' Opens the ZONAS table, whose heading row comes from APP_MSG_CAB_ZONAS through
        ' CabeceraTabla with no "{0}" substitution. The same id is used by the export menu just
        ' written.
        textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_ZONAS, Nothing))
        ' Mostrar todas las zonas que tiene definida el usuario
        For Each zona In financieros.GetZonasNL()
            ' One row per zone, in the order GetZonasNL returns them; with no zones the table has
            ' only its heading row.
            textoPagina += "<tr> "
            textoPagina += ("<td>" + zona.GetDenominacion() + "</td>")
            textoPagina += ("<td>" + zona.GetDescripcion() + "</td>")
            textoPagina += "</tr>"
        Next
        ' Cerrar la tabla y sección
        textoPagina += "</tbody></table>"
        ' Closes the table cell item, the "tree2" list and the ZONAS item, leaving the outer
        ' "tree" list open for the next section.
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** Tabla de las funciones de apoyo 
        nombreSubseccción = "TIPOS DE APOYOS"
        ' Second item of the outer tree, built the same way as ZONAS; its table id becomes
        ' "Tabla_TIPOSDEAPOYOS".
        textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree2""><li>"
        idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "")
        ' Añadir contenido que permite la exportación 
        ' y mostrar un menú para elegir tabla y formato
        textoPagina += ("<div class=""btn-group"">" _
                            + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                            + "<ul class=""dropdown-menu no-print"">" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                            + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                            + "<li class=""divider""></li>" _
                            + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                            + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                            + "</ul>" _
                            + "{1}" _
                            + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

        textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_TIPOS_APOYOS, Nothing))
        For Each funcion As CTipoFuncionApoyoNL In financieros.GetTiposYFuncionesApoyosNL()
            textoPagina += "<tr> "
            textoPagina += ("<td>" + funcion.GetDenominacion() + "</td>")
            ' The stored function code is not printed as it is; it serves as the key into
            ' FUNCIONES_APOYOS_NL, and the text found there goes into the cell.
            textoPagina += ("<td>" + MConfiguracion_NL.FUNCIONES_APOYOS_NL(funcion.GetFuncion()) + "</td>")
            ' The flag is written as the literal text "SÍ" or "NO", so the exported formats also
            ' carry that text rather than a boolean.
            textoPagina += ("<td>" + If(funcion.GetEsInicioFinDeLinea(), "SÍ", "NO") + "</td>")
            textoPagina += "</tr>"
        Next
        ' Cerrar la tabla y sección
        textoPagina += "</tbody></table>"
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================


        '*** Tabla de condiciones de clima
        textoPagina += "<li><a href=""#"">CONDICIONES DE CLIMA</a>" + "<ul class=""tree2"">"
        ' One child node per zone, with the loop index also used to pick this zone's climate list.
        ' Example: a zone named "B 2" gives the node "CONDICIONES DE CLIMA (B 2)" and the id
        ' "Tabla_CONDICIONESDECLIMA_B2_", after spaces are removed and each parenthesis is turned
        ' into "_". Two zones whose names differ only in spaces, such as "B 2" and "B2", produce
        ' the same id. With zero zones the loop body does not run and the section node has no
        ' children.
        For i = 0 To financieros.GetZonasNL().Count - 1
            nombreSubseccción = "CONDICIONES DE CLIMA (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

            ' The cable diameter cut-off value is converted with CStr and replaces every "{0}" in
            ' the APP_MSG_CAB_COND_CLIMA headings. The value comes from the shared
            ' climate-conditions object rather than from zone i, so every zone's table shows the
            ' same figure.
            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}",
                                                                                                                                       CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_COND_CLIMA, CStr(financieros.GetCondicionesClimasNL().GetValorCorteDiametroCable())))
            ' The climate cases of zone i are taken from GetListadoClimas()(i), so that outer list
            ' must follow the same order as GetZonasNL().
            For Each cClima In financieros.GetCondicionesClimasNL().GetListadoClimas()(i)
                textoPagina += "<tr>"
                textoPagina += ("<td>" + cClima.GetDescripcion() + "</td>")
                ' CStr formats numbers with the current culture, so 0.5 appears as "0,5" under
                ' Spanish regional settings. The eleven cells written per row must keep the order
                ' and count of the APP_MSG_CAB_COND_CLIMA headings for the columns to line up.
                textoPagina += ("<td>" + CStr(cClima.GetPresionVientoConductorDmenor()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetPresionVientoConductorDmayor()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetPresionVientoTorre()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetPresionVientoContraPeso()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetPresionVientoAisladores()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetEspesorHielo()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetPesoATravesDeFormula()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetDensidadHielo()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetCargaHieloAdicional()) + "</td>")
                textoPagina += ("<td>" + CStr(cClima.GetTemperatura()) + "</td>")
                textoPagina += "</tr>"
            Next
            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            ' Closes the zone's table item and its "tree3" list; the section's "tree2" list stays
            ' open for the next zone.
            textoPagina += "</li></ul></li>"
        Next
        ' Closes the climate-conditions section after the last zone.
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** Tabla de condiciones de clima para carga
        textoPagina += "<li><a href=""#"">CONDICIONES DE CLIMA PARA FLUENCIA Y CARGA</a>" + "<ul class=""tree2"">"
        ' Same per-zone scheme as the climate section, with the zone's creep and load data taken
        ' from GetCondicionesClimaFluenciaCargaNL()(i).
        For i = 0 To financieros.GetZonasNL().Count - 1
            nombreSubseccción = "CONDICIONES DE CLIMA PARA FLUENCIA Y CARGA (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' This object also fills the export menu's {1} slot with a help line. Example: a creep
            ' climate described as "Invierno" gives "Casos de clima para fluencia lenta:
            ' Invierno". When no creep climate is set, nothing follows the colon.
            Dim condFluenCarga As CCondicionClimaFluenciaCargaNL = financieros.GetCondicionesClimaFluenciaCargaNL()(i)
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}",
                                                                                                String.Format("<span class=""textoAyudaTabla"">{0}</span>",
                                                                                                              "Casos de clima para fluencia lenta: {0}".Replace("{0}", If(condFluenCarga.GetClimaParaFluenciaLenta() Is Nothing, "", condFluenCarga.GetClimaParaFluenciaLenta().GetDescripcion()))
                                                                                                        ))

            ' Only the after-load climate cases become rows; the creep case appears solely in the
            ' help text above the table.
            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_COND_CLIMA_FLUENCIA_CARGA, Nothing))
            For Each condClimaLento In condFluenCarga.GetClimasParaDespuesDeCarga()
                ' Nothing entries in the after-load list are skipped, so the table can have fewer
                ' rows than the list has slots.
                If condClimaLento IsNot Nothing Then
                    textoPagina += "<tr>"
                    textoPagina += "<td>" + condClimaLento.GetDescripcion() + "</td>"
                    textoPagina += "</tr>"
                End If
            Next
            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            condFluenCarga = Nothing
            textoPagina += "</li></ul></li>"
        Next
        ' Closes the creep and load section after the last zone.
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** tabla de cargas sobre estructuras
        Dim numColsAjustesCargas As Integer = 0
        ' Item for the structure load criteria. Each zone's table is widened to fit the largest
        ' number of load adjustments found in that zone.
        textoPagina += "<li><a href=""#"">CRITERIOS CARGAS SOBRE ESTRUCTURAS</a><ul class=""tree2"">"
        For i = 0 To financieros.GetZonasNL().Count - 1
            nombreSubseccción = "CRITERIOS CARGAS SOBRE ESTRUCTURAS (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

            ' Reset for each zone so that a zone with many adjustments does not widen the next
            ' zone's table.
            numColsAjustesCargas = 0
            For Each ajCargas In financieros.GetCargasSobreEstructurasNL()(i)
                ' MaxDouble returns a Double, which CInt turns back into a column count. Example:
                ' structures with 0, 2 and 1 adjustments leave the value at 2.
                numColsAjustesCargas = CInt(MFuncionesGenericas.MaxDouble(numColsAjustesCargas, ajCargas.GetAjustesCargas().Count))
            Next
            ' Uses the repeating overload of CabeceraTabla: the base headings followed by
            ' numColsAjustesCargas copies of the adjustment headings. With 2, the adjustment
            ' headings appear twice.
            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}",
                                                                                                                                       CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_CARGAS_ESTRUCTURAS, MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_CARGAS_ESTRUCTURAS_AJUSTES, numColsAjustesCargas))

            ' One row per structure criterion of zone i; GetCargasSobreEstructurasNL() must also
            ' be indexed in zone order.
            For Each condEstructura In financieros.GetCargasSobreEstructurasNL()(i)
                Dim tiposTorresApl As String
                textoPagina += "<tr>"
                textoPagina += ("<td>" + condEstructura.GetDescripcion() + "</td>")
                ' Unlike the sag sections, there is no Nothing check here, so every criterion must
                ' have a climate condition set.
                textoPagina += ("<td>" + condEstructura.GetCondicionClima().GetDescripcion() + "</td>")
                ' The cable-condition and wind-direction codes are turned into display text by
                ' using them as keys into their MConfiguracion_NL tables.
                textoPagina += ("<td>" + MConfiguracion_NL.CONDICIONES_CABLE_NL(condEstructura.GetCondicionCable()) + "</td>")
                textoPagina += ("<td>" + MConfiguracion_NL.DIRECCIONES_DEL_VIENTO_CRITERIOS_CARGAS(condEstructura.GetDireccionViento()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetAnguloViento()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetFactorCargaFuerzasVerticales()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetFactorCargaFuerzasSegunViento()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetFactorCargaLongitudinalSegunTension()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetFactorCargaTransversalSegunTension()) + "</td>")
                textoPagina += ("<td>" + CStr(condEstructura.GetCoeficienteSeguridadTorre()) + "</td>")
                textoPagina += "<td>"
                ' Tower types go into one cell as a comma-separated list, or "- - -" when the list
                ' is empty.
                If condEstructura.GetListadoTiposTorreAplicados().Count > 0 Then
                    ' Listado de traducido
                    tiposTorresApl = ""
                    For Each tTorre In condEstructura.GetListadoTiposTorreAplicados()
                        tiposTorresApl += tTorre.GetDenominacion() + ","
                    Next
                    ' Drops the trailing comma added by the loop. Example: "T1,T2," has its last
                    ' comma at index 5, so Substring(0, 5) gives "T1,T2". A comma inside a name
                    ' does not affect this, because the last comma is always the one the loop
                    ' appended.
                    textoPagina += tiposTorresApl.Substring(0, tiposTorresApl.LastIndexOf(","c))
                Else
                    textoPagina += "- - -"
                End If
                textoPagina += "</td>"

                ' Same "SÍ"/"NO" text convention as the support-type table.
                textoPagina += ("<td>" + If(condEstructura.GetSeAjustanCargas(), "SÍ", "NO") + "</td>")
                ' Each adjustment writes five cells: the cable kind, where it applies, the
                ' adjustment type, value 1 and value 2.
                For Each ajCargas In condEstructura.GetAjustesCargas()
                    ' The three generic cable kinds show a fixed label from
                    ' DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS. A MENSAJERO adjustment instead
                    ' shows its own cable's name with reference, so Getcable() must be set for
                    ' that kind. Any other kind shows dashes.
                    Select Case ajCargas.GetTipoDeCable()
                        Case ETipoDeCable.CADENA
                            textoPagina += ("<td>" + MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.CADENA) + "</td>")
                        Case ETipoDeCable.CONDUCTOR
                            textoPagina += ("<td>" + MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.CONDUCTOR) + "</td>")
                        Case ETipoDeCable.GUARDA
                            textoPagina += ("<td>" + MConfiguracion_NL.DENOMINACION_TIPOS_CABLES_CARGAS_ESTRUCTURAS(ETipoDeCable.GUARDA) + "</td>")
                        Case ETipoDeCable.MENSAJERO
                            textoPagina += ("<td>" + ajCargas.Getcable().GetNombreConReferencia() + "</td>")
                        Case Else
                            textoPagina += "<td>- - -</td>"
                    End Select
                    textoPagina += ("<td>" + MConfiguracion_NL.SE_APLICA_A_CRITERIOS_CARGAS(ajCargas.GetSeAplicaA()) + "</td>")
                    textoPagina += ("<td>" + MConfiguracion_NL.TIPO_AJUSTE_CRITERIOS_CARGAS(ajCargas.GetTipo()) + "</td>")
                    textoPagina += ("<td>" + CStr(ajCargas.GetValor1_Porcentaje()) + "</td>")
                    ' The & operator is used because the If expression mixes a String with the
                    ' numeric value, and & always concatenates text whatever type that expression
                    ' has. For horizontal-tension percentage adjustments only value 1 is
                    ' meaningful, so value 2 shows "- - -".
                    textoPagina &= "<td>" & If(ajCargas.GetTipo() = ETipoEnAjusteCarga.PORCENTAGE_TRACCION_HOR, "- - -", ajCargas.GetValor2_Cantidad()) & "</td>"
                Next

                ' Si el tamaño de ajustes actual es inferior a los tipos de ajustes
                ' los valores que faltan se rellenarán con - - -
                For actAjuste = condEstructura.GetAjustesCargas().Count + 1 To numColsAjustesCargas
                    ' Cada ajuste tiene n parámetros
                    For espAjuste = 1 To MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_CARGAS_ESTRUCTURAS_AJUSTES.Count
                        textoPagina += "<td>- - -</td>"
                    Next
                Next
                ' Ends the row only after the padding, so every row in the zone has the same
                ' number of cells as the heading row.
                textoPagina += "</tr>"
            Next
            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            textoPagina += "</li></ul></li>"
        Next
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** Tabla ángulo desvio cadena
        textoPagina += "<li><a href=""#"">ÁNGULO DESVIO DE LA CADENA</a><ul class=""tree2"">"
        ' The chain deviation section writes exactly one row per zone, taken from
        ' GetAnguloDesvioCadenaNL()(i).
        For i = 0 To financieros.GetZonasNL().Count - 1
            Dim cDesvioCadena As CAnguloDesvioCadenaNL
            nombreSubseccción = "ANGULO DESVÍO DE LA CADENA (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_ANG_DESVIO_CADENA, Nothing))
            textoPagina += "<tr>"
            cDesvioCadena = financieros.GetAnguloDesvioCadenaNL()(i)
            ' The climate and wind-coefficient columns are filled only when the tension condition
            ' applies; otherwise both show dashes, so the row keeps four cells in every case.
            If cDesvioCadena.EsCondicionDelTense() Then
                ' A Nothing description is shown as dashes, but GetCondicionDeClima() itself must
                ' not be Nothing when EsCondicionDelTense is True.
                textoPagina += "<td>" + If(cDesvioCadena.GetCondicionDeClima().GetDescripcion() IsNot Nothing, cDesvioCadena.GetCondicionDeClima().GetDescripcion(), "- - -") + "</td>"
                textoPagina += "<td>" + CStr(cDesvioCadena.GetCoeficienteViento()) + "</td>"
            Else
                textoPagina += "<td>- - -</td>"
                textoPagina += "<td>- - -</td>"
            End If
            ' As with value 2 of the load adjustments, & joins text with a numeric or dash value.
            ' Each angle is shown only when its own flag is set, so the minimum and maximum angles
            ' are independent.
            textoPagina &= "<td>" & If(cDesvioCadena.EsCondicionAnguloMinimo(), cDesvioCadena.GetAnguloMinimo(), "- - -") & "</td>"
            textoPagina &= "<td>" & If(cDesvioCadena.EsCondicionAnguloMaximo(), cDesvioCadena.GetAnguloMaximo(), "- - -") & "</td>"
            cDesvioCadena = Nothing

            textoPagina += "</tr>"

            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            textoPagina += "</li></ul></li>"
        Next
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** Tabla de condiciones de flecha máxima 
        textoPagina += "<li><a href=""#"">CONDICIONES DE FLECHA MÁXIMA</a><ul class=""tree2"">"
        ' One node and table per zone for the maximum-sag conditions, read from
        ' GetCondicionesFlechaMaximaNL()(i).
        For i = 0 To financieros.GetZonasNL().Count - 1
            nombreSubseccción = "CONDICIONES DE FLECHA MÁXIMA (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_COND_FLECHA, Nothing))
            For Each condFlechaMax In financieros.GetCondicionesFlechaMaximaNL()(i).GetCondicionesFlecha()
                ' Conditions without a climate are left out entirely rather than shown as dash
                ' rows.
                If condFlechaMax.GetCondicionDeClima() IsNot Nothing Then
                    textoPagina += "<tr>"
                    textoPagina += ("<td>" + condFlechaMax.GetDenominacion() + "</td>")
                    textoPagina += ("<td>" + If(condFlechaMax.GetCondicionDeClima() IsNot Nothing, condFlechaMax.GetCondicionDeClima().GetDescripcion(), "- - -") + "</td>")
                    ' A negative cable-condition code is shown as dashes instead of being used as
                    ' a key into CONDICIONES_CABLE_NL.
                    textoPagina += ("<td>" + If(condFlechaMax.GetCondicionCable() >= 0, MConfiguracion_NL.CONDICIONES_CABLE_NL(condFlechaMax.GetCondicionCable()), "- - -") + "</td>")
                    textoPagina += "</tr>"
                End If
            Next

            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            textoPagina += "</li></ul></li>"
        Next
        textoPagina += "</li></ul></li>"

        '=======================================================================================================================

        '*** Tabla de condiciones de flecha mínima 
        textoPagina += "<li><a href=""#"">CONDICIONES DE FLECHA MÍNIMA</a><ul class=""tree2"">"
        ' Built the same way as the maximum-sag section, from GetCondicionesFlechaMinimaNL()(i).
        For i = 0 To financieros.GetZonasNL().Count - 1
            nombreSubseccción = "CONDICIONES DE FLECHA MÍNIMA (" + financieros.GetZonasNL()(i).GetDenominacion() + ")"
            textoPagina += "<li><a href=""#"">" + nombreSubseccción + "</a>" + "<ul class=""tree3""><li>"
            idTabla = "Tabla_" + nombreSubseccción.Replace(" ", "").Replace("(", "_").Replace(")", "_")
            ' Añadir contenido que permite la exportación 
            ' y mostrar un menú para elegir tabla y formato
            textoPagina += ("<div class=""btn-group"">" _
                                + "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" _
                                + "<ul class=""dropdown-menu no-print"">" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" _
                                + "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" _
                                + "<li class=""divider""></li>" _
                                + "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" _
                                + "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" _
                                + "</ul>" _
                                + "{1}" _
                                + "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

            ' Reuses the APP_MSG_CAB_COND_FLECHA headings of the maximum-sag tables, so both sag
            ' sections have the same columns.
            textoPagina += ("<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla(MPlantillaInformes_NL.APP_MSG_INFORME_COND_CALCULO_LN.APP_MSG_CAB_COND_FLECHA, Nothing))
            For Each condFlechaMin In financieros.GetCondicionesFlechaMinimaNL()(i).GetCondicionesFlecha()
                If condFlechaMin.GetCondicionDeClima() IsNot Nothing Then
                    textoPagina += "<tr>"
                    textoPagina += ("<td>" + condFlechaMin.GetDenominacion() + "</td>")
                    textoPagina += ("<td>" + If(condFlechaMin.GetCondicionDeClima() IsNot Nothing, condFlechaMin.GetCondicionDeClima().GetDescripcion(), "- - -") + "</td>")
                    textoPagina += ("<td>" + If(condFlechaMin.GetCondicionCable() >= 0, MConfiguracion_NL.CONDICIONES_CABLE_NL(condFlechaMin.GetCondicionCable()), "- - -") + "</td>")
                    textoPagina += "</tr>"
                End If
            Next

            ' Cerrar la tabla y sección
            textoPagina += "</tbody></table>"
            textoPagina += "</li></ul></li>"
        Next
        ' The extra "</ul>" closes the outer "tree" list opened before the ZONAS item.
        textoPagina += "</li></ul></li></ul>"

        '=======================================================================================================================

        '=======================================================================================================================
        'Pie final
        textoPagina += ("</div><!-- CuerpoContenido -->" _
                        + "<div CLASS=""piePagina"">" _
                        + "<div class=""nombreFooter"">{0}</div>" _
                        + "<div class=""paginaFooter""></div>" _
                        + "</div>" _
                        + "</div> <!-- Contenedor -->" _
                        + "</body>" _
                        + "</html>").Replace("{0}", If(Not String.IsNullOrEmpty(PosteWin_v4._0.MConfiguracionEjecutable.General.GetNombreProyecto()),
                                                       PosteWin_v4._0.MConfiguracionEjecutable.General.GetNombreProyecto(),
                                                       "Sin título"
                                                   ))

        ' The footer above shows the project name, or "Sin título" when it is Nothing or empty.
        ' The nested-list script is appended after the closing html tag, after all the tree markup
        ' in the string.
        textoPagina += "<script src=""js/multiNestedList.js""></script>"
        ' Only Imprimir passes True. The inline script then clicks every element of class
        ' "toogle", a class the markup built here does not itself contain, so that the printed
        ' copy shows the tree opened.
        If expandible Then textoPagina += "<script>$("".toogle"").click();</script>"

        ' Volcar la página a disco
        objetoWebWriter = New IO.StreamWriter(IO.File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
        ' File.Create creates the file or truncates an existing one, so each call fully replaces
        ' the previous page. The writer encodes with Windows-1252 while the page's meta tag
        ' declares ISO-8859-1; the accented capitals used in the literals here (Á, É, Í) have the
        ' same code in both.
        objetoWebWriter.WriteLine(textoPagina)

        ' LIberar recursos
        objetoWebWriter.Close()
    End Sub

    ''' <summary>
    ''' Builds one heading row of class "warning" with a th for each name, in array order. When
    ''' replace is given, every "{0}" in the finished row is replaced. Example: names {"A", "B {0}"}
    ''' with "12" give "&lt;th&gt;A&lt;/th&gt;&lt;th&gt;B 12&lt;/th&gt;".
    ''' </summary>
    Private Function CabeceraTabla(ByRef nombresCabecera() As String, Optional replace As String = Nothing) As String
        Dim strCabeceraTabla As String = "<tr class=""warning"">"
        For Each cabecera In nombresCabecera
            strCabeceraTabla += ("<th>" + cabecera + "</th>")
        Next
        strCabeceraTabla += "</tr>"
        ' With replace left as Nothing, the row is returned untouched, so any "{0}" marker appears
        ' literally in the heading.
        Return If(replace IsNot Nothing, strCabeceraTabla.Replace("{0}", replace), strCabeceraTabla)
    End Function

    ''' <summary>
    ''' Writes the base headings, then the cabecerasARepetir group repeticiones times. Example: 3
    ''' base headings, 5 repeated headings and 2 repetitions give 13 th cells. Zero or a negative
    ''' count writes only the base headings, which is the case when no structure in the zone has
    ''' adjustments.
    ''' </summary>
    Private Function CabeceraTabla(ByRef nombresCabecera() As String, ByRef cabecerasARepetir() As String, repeticiones As Integer) As String
        Dim strCabeceraTabla As String = "<tr class=""warning"">"
        For Each cabecera In nombresCabecera
            strCabeceraTabla += ("<th>" + cabecera + "</th>")
        Next
        If repeticiones > 0 Then
            For contRep = 1 To repeticiones
                For Each campoCabecera In cabecerasARepetir
                    strCabeceraTabla += ("<th>" + campoCabecera + "</th>")
                Next
            Next
        End If
        strCabeceraTabla += "</tr>"

        Return strCabeceraTabla
    End Function

    Private Sub GeckoWebBrowser_CreateWindow(sender As Object, e As Gecko.GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        ' New-window requests from the page are not opened as browser windows; the event arguments
        ' are passed to ExportarInforme_NL, which handles them.
        PosteWin_v4._0.MFuncionesGenericas_NL.ExportarInforme_NL(e)
    End Sub

    Private Sub FVisorInformeCondCalculo_NL_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Raised after FormClosing has faded the form and tried to delete the file; this form is
        ' passed so the controller can update its print buttons.
        My.Forms.FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    Private Sub GeckoWebBrowserPrint_DocumentCompleted(sender As Object, e As GeckoDocumentCompletedEventArgs) Handles GeckoWebBrowserPrint.DocumentCompleted
        ' Sets the flag that ends Imprimir's wait loop.
        Me.documentoImpresionCargado = True
    End Sub

    ''' <summary>
    ''' Imprime el informe.
    ''' </summary>
    Public Function Imprimir(ByRef configImpresion As nsIPrintSettings) As nsIPrintSettings
        ' Imprimir regenerates the page expanded, loads it into the print browser, waits for it to
        ' finish, then prints with either the caller's settings or the global settings.
        ' configImpresion is ByRef and is reassigned below, so the caller's variable ends up
        ' holding the global settings object or the clone.
        Try
            ' Cleared before navigating so that a completion left over from an earlier load cannot
            ' end the wait below early.
            Me.documentoImpresionCargado = False
            ' Rewrites the file that navegadorWeb is showing; the visible browser is not reloaded,
            ' so what it shows does not change.
            CrearPaginaWeb(Me.destino, True)
            Me.GeckoWebBrowserPrint.Navigate(Me.destino)

            ' Esperar hasta que el documento se haya cargado
            Do Until Me.documentoImpresionCargado
                ' DoEvents pumps the message queue so that DocumentCompleted, raised on this UI
                ' thread, can run and set the flag; without it the loop could never end. The form
                ' also keeps handling other input while it waits.
                System.Windows.Forms.Application.DoEvents()
            Loop

            ' Obtener las propiedades la impresora
            Dim wnd As Gecko.nsIDOMWindow = Me.GeckoWebBrowserPrint.Window.DomWindow
            ' Obtains the nsIWebBrowserPrint interface from the print browser's DOM window through
            ' an XPCOM QueryInterface call; it supplies the settings and performs the print.
            Dim browserprint As Gecko.nsIWebBrowserPrint = Gecko.Xpcom.QueryInterface(Of nsIWebBrowserPrint)(wnd)

            ' Sets the Gecko user preference to True when the caller supplies settings, so
            ' printing proceeds without the print dialog, and to False when it passes Nothing, so
            ' the dialog is shown. The preference is global to Gecko and keeps this value after
            ' the method returns.
            Gecko.GeckoPreferences.User("print.always_print_silent") = CBool(If(configImpresion Is Nothing, 0, 1))
            ' With no settings supplied, the global print settings are used with all six header
            ' and footer strings blanked. The paper is set to A4, 210 by 297 with unit 1, which is
            ' millimetres in nsIPrintSettings.
            If configImpresion Is Nothing Then
                ' Imprimir sin la ventana del sistema.
                configImpresion = browserprint.GetGlobalPrintSettingsAttribute()
                configImpresion.SetHeaderStrCenterAttribute("")
                configImpresion.SetHeaderStrLeftAttribute("")
                configImpresion.SetHeaderStrRightAttribute("")
                configImpresion.SetFooterStrCenterAttribute("")
                configImpresion.SetFooterStrLeftAttribute("")
                configImpresion.SetFooterStrRightAttribute("")
                configImpresion.SetPaperSizeUnitAttribute(1)
                configImpresion.SetPaperWidthAttribute(210)
                configImpresion.SetPaperHeightAttribute(297)
            Else
                ' The clone keeps the title change below from altering the settings object the
                ' caller passed.
                configImpresion = configImpresion.Clone()
            End If

            ' Example: project "Línea Norte" and form text "Condiciones" give the title "Línea
            ' Norte - Condiciones". With an empty project name the title is just the form text,
            ' with no leading " - ".
            configImpresion.SetTitleAttribute(PosteWin_v4._0.MConfiguracionEjecutable.General.GetNombreProyecto() +
                                              If(String.IsNullOrEmpty(PosteWin_v4._0.MConfiguracionEjecutable.General.GetNombreProyecto()), "", " - ") +
                                              Me.Text)

            ' Inicializar impresión
            browserprint.Print(configImpresion, Nothing)
            ' Returns the settings actually used, so a caller that passes them back on the next
            ' call prints silently with the same choices.
            Return browserprint.GetCurrentPrintSettingsAttribute()
        Catch
            ' Any exception during generation, loading or printing ends here and returns Nothing,
            ' so the caller receives no settings.
            Return Nothing
        End Try
    End Function

    Private Sub FVisorInformeNL_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        ' Repaints the whole form after each move, in line with the user-paint style enabled in
        ' the constructor.
        Me.Refresh()
    End Sub

    Private Sub navegadorWeb_ShowContextMenu(sender As Object, e As GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        ' Replaces the browser's default menu with the two-item popup built in CrearPopup.
        e.ContextMenu = Me.popup
    End Sub

    Private Sub SeleccionarTodo(sender As Object, e As EventArgs)
        ' Selects everything in the visible report, which Copiar can then place on the clipboard.
        Me.navegadorWeb.SelectAll()
    End Sub

    Private Sub Copiar(sender As Object, e As EventArgs)
        ' Copies whatever is currently selected in the visible browser, whether it was selected by
        ' hand or through SeleccionarTodo.
        Me.navegadorWeb.CopySelection()
    End Sub
End Class
