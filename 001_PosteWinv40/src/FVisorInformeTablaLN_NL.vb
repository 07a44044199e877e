' Shows a table report of the supports ("apoyos") inside an embedded Gecko browser. Show(idPagina)
' fixes a temporary HTML path, the Shown handler builds the page into that file and navigates to
' it, and FormClosing deletes it again, so Show must run before the form appears. The page is one
' string: a fixed head of stylesheets and scripts, an export dropdown aimed at the table's id, a
' header row from CabeceraTabla, and one row per support. Imprimir prints the loaded page,
' silently with settings from the caller or with A4 defaults otherwise, and returns the settings
' it used.
Option Compare Text

Imports Gecko
Imports Gecko.DOM
Imports MClases_Genericas

Public Class FVisorInformeTablaLN_NL
    Implements nsIWebProgressListener
    ''' <summary>
    ''' Lets EscalarFormulario run at most once per instance, even if Load runs again; the fade-in
    ''' still runs on every Load.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Full path of the temporary HTML file; it is Nothing until Show(idPagina) sets it, then Shown
    ''' writes and opens it and FormClosing deletes it.
    ''' </summary>
    Private destino As String

    ''' <summary>
    ''' Menu shown instead of the browser's own context menu, created once in the constructor and
    ''' reused on every right-click.
    ''' </summary>
    Private popup As ContextMenu

    ''' <summary>
    ''' Double buffering plus user painting reduce flicker while the form fades and moves; the popup
    ''' is built here so it exists before any right-click.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Creamos el popup al crear el formulario
        CrearPopup()
    End Sub

    ''' <summary>
    ''' Only two actions are offered, each routed to a method that forwards to the browser control.
    ''' </summary>
    Private Sub CrearPopup()
        ' Creamos el popup y elegimos las herramientas que queremos
        Dim seleccionarTodo As New MenuItem("Seleccionar todo")
        Dim copiar As New MenuItem("Copiar")

        ' Creamos el método llamado al hacer click sobre cada item
        AddHandler seleccionarTodo.Click, AddressOf Me.SeleccionarTodo
        AddHandler copiar.Click, AddressOf Me.Copiar

        ' Lo añadimos al controlador
        popup = New ContextMenu({seleccionarTodo, copiar})
    End Sub

    ''' <summary>
    ''' Leaves the wait cursor on until Shown has built and loaded the page; for idPagina 7 the path
    ''' is the WWW directory followed by "Postewin_7.html".
    ''' </summary>
    Public Overloads Sub Show(ByVal idPagina As Integer)
        Cursor = Cursors.WaitCursor
        destino = MRestaurarGuardarConfiguraciones.GetDirectorioWWW() &
                      String.Format("Postewin_{0}.html", idPagina)
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Scales the form only on its first Load, then fades it in.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Fades out and then removes the temporary page; any error from the delete, such as a locked
    ''' or missing file, is swallowed so closing goes on.
    ''' </summary>
    Private Sub FVisorInformeTablaLN_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
        Try
            IO.File.Delete(Me.destino)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Building the file, navigating and notifying the controller happen under the controller's
    ''' shared lock, so no other code holding objSync interleaves with these three steps.
    ''' </summary>
    Private Sub FVisorInformeTablaLN_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        SyncLock My.Forms.FControladorMDI.objSync
            CrearPaginaWeb(destino)
            navegadorWeb.Navigate(destino)
            My.Forms.FControladorMDI.InformeCargado()
        End SyncLock
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the whole page in memory and writes it to destino; the relative css/, js/, img/ and
    ''' icons/ links resolve against that file's folder, so the WWW directory must hold those
    ''' resources.
    ''' </summary>
    Private Sub CrearPaginaWeb(destino As String)
        ' Crear una estructura común para todas las páginas web
        Dim idTabla As String = "Tabla_"

        ' Placeholders are filled with Replace instead of String.Format because the export block
        ' below holds JavaScript object literals whose braces String.Format would reject; here {0}
        ' becomes "TABLA LN" and {1} and {2} are left empty.
        Dim contenidoPagina As String = ("<!DOCTYPE html><html><head><title>PosteWin</title> <meta charset=""ISO-8859-1""><title>PosteWin...</title><meta http-equiv=""X-UA-Compatible"">" &
                                            "<link type=""text/css"" rel=""stylesheet"" href=""css/posteWin.css"">" &
                                            "<link type=""text/css"" rel=""stylesheet"" href=""css/impresion.css"" media=""print"">" &
                                            "<link type=""text/css"" rel=""stylesheet"" href=""css/arbolInformes.css"">" &
                                            "<link type=""text/css"" rel=""stylesheet"" href=""css/font-awesome.min.css"">" &
                                            "<script type=""text/javascript"" src=""js/jquery.min.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/tableExport.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/jquery.base64.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/html2canvas.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/jspdf/libs/sprintf.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/jspdf/jspdf.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/jspdf/libs/base64.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/bootstrap.min.js""></script>" &
                                            "<script type=""text/javascript"" src=""js/postewin.js""></script>" &
                                        "</head>" &
                                        "<body>" &
                                        "<div id=""contenedor"">" &
                                            "<div class=""cabeceraPagina"">" &
                                                "<div class=""inlineCabeceraPagina"">" &
                                                    "<div class=""logo""><img src=""img/logo.jpg"" class=""imgLogo""/></div>" &
                                                    "<div class=""tituloPagina""><h2>{0}</h2><h3>{1}</h3></div>{2}" &
                                                "</div>" &
                                            "</div>" &
                                            "<div class=""cuerpoContenido"">").Replace("{0}", "TABLA LN").Replace("{1}", "").Replace("{2}", "")

        ' AÑADIMOS LAS OPCIONES DE EXPORTAR DATOS
        contenidoPagina &= ("<div class=""btn-group"">" &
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
                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" & _
                                    "<li class=""divider""></li>" &
                                    "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                                    "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                                "</ul>{1}" & _
                            "</div> <!-- btn-group -->").Replace("{0}", idTabla).Replace("{1}", "")

        ' The table's id comes from idTabla, the same value the export links use in $('#Tabla_'),
        ' so both stay in step.
        contenidoPagina &= ("<table id=""{0}"" class=""table table-striped"">" &
                                       "<thead>{1}</thead>" &
                                       "<tbody>").Replace("{0}", idTabla).Replace("{1}", CabeceraTabla())

        ' Adds one row per support in listing order; an empty listing leaves a table with only its
        ' header row.
        For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            contenidoPagina &= "<tr> "
            contenidoPagina &= "<td>" + apoyo.GetDenominacion + "</td>"
            contenidoPagina &= "<td>" + apoyo.GetTextZona + "</td>"
            contenidoPagina &= "<td>" + apoyo.GetTipoFuncionNL + "</td>"
            ' First and last supports get 0; others start from the deviation angle in sexagesimal
            ' units, converted to centesimal when configured, and only then to the included angle,
            ' because DesvioAComprendido is told which unit the value is already in.
            Dim angulo As Double = If(CBool(apoyo.EsPrimerOUltimoApoyo), 0, (apoyo.GetAnguloSexDesvio))
            If (Not MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal()) Then
                angulo = MFuncionesGenericas.SexagACent(angulo)
            End If
            If (MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio() = False) Then
                angulo = MFuncionesGenericas.DesvioAComprendido(
                              MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), angulo)
            End If
            ' Rounded to 2 decimals, so 12.3456 shows as 12.35, and turned into text using the
            ' current culture's decimal separator.
            contenidoPagina &= "<td>" & Math.Round(angulo, 2) & "</td>"
            contenidoPagina &= "<td>" & Math.Round(apoyo.GetAlturaUtil, 2) & "</td>"
            ' A side with no catenary shows "- - -"; spans are rounded to 2 decimals and the
            ' height differences below to 4.
            contenidoPagina &= "<td>" & If(apoyo.GetCatenariaIZQ(-2) IsNot Nothing, Math.Round(apoyo.GetCatenariaIZQ(-2).GetVano, 2), "- - -") & "</td>"
            contenidoPagina &= "<td>" & If(apoyo.GetCatenariaDER(-2) IsNot Nothing, Math.Round(apoyo.GetCatenariaDER(-2).GetVano, 2), "- - -") & "</td>"
            contenidoPagina &= "<td>" & If(apoyo.GetCatenariaIZQ(-2) IsNot Nothing, Math.Round(apoyo.GetCatenariaIZQ(-2).GetDesnivel, 4), "- - -") & "</td>"
            contenidoPagina &= "<td>" & If(apoyo.GetCatenariaDER(-2) IsNot Nothing, Math.Round(apoyo.GetCatenariaDER(-2).GetDesnivel, 4), "- - -") & "</td>"
            ' N is rounded to 4 decimals; every row has 10 cells, in the same order as the 10
            ' header cells from CabeceraTabla.
            contenidoPagina &= "<td>" & Math.Round(apoyo.GetN, 4) & "</td>"
            contenidoPagina &= "</tr>"
        Next

        ' The footer shows the project name, or "Sin título" when that name is Nothing or empty.
        contenidoPagina &= "</tbody></table>" &
   ("</div><!-- CuerpoContenido -->" &
"<div CLASS=""piePagina"">" &
    "<div class=""nombreFooter"">{0}</div>" &
    "<div class=""paginaFooter""></div>" &
"</div>" &
"</div> <!-- Contenedor -->" &
"</body>" &
"</html>").Replace("{0}", If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()), MConfiguracionEjecutable.General.GetNombreProyecto(), "Sin título"))
        ' Grabamos el contenido de la página en un archivo temporal
        Dim archivoHtml As New IO.StreamWriter(IO.File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
        ' File.Create overwrites any earlier page at the same path; the text is written in
        ' Windows-1252 so accented letters such as those in "Función" and "Ángulo" come out as
        ' single bytes.
        archivoHtml.WriteLine(contenidoPagina)
        ' Closing flushes the text and releases the file, so the browser can read it and
        ' FormClosing can delete it later.
        archivoHtml.Close()
    End Sub

    ''' <summary>
    ''' Header cells follow the same two configuration flags as the row values; sexagesimal with
    ''' deviation gives the angle label "Ángulo (Sexag. ,  Desvio)", with two spaces after the
    ''' comma.
    ''' </summary>
    Private Function CabeceraTabla() As String
        Dim tabla As String = "<tr class=""warning"">"
        tabla &= "<th>Apoyo</th>"
        tabla &= "<th>Zona</th>"
        tabla &= "<th>Función</th>"
        tabla &= "<th>Ángulo" & (If(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloMagnitud_EsSexagesimal(), " (Sexag. , ", " (Cent. , "))
        tabla &= If(MConfiguracionEjecutable.General.GetConfiguracionGeneral().GetAnguloTipo_EsDesvio(), " Desvio)", " Comprendido)") & "</th>"
        tabla &= "<th>Altura útil (m)</th>"
        tabla &= "<th>Vano ant. (m)</th>"
        tabla &= "<th>Vano post. (m)</th>"
        tabla &= "<th>Desnivel ant.</th>"
        tabla &= "<th>Desnivel post.</th>"
        tabla &= "<th>N</th>"

        Return tabla & "</tr>"
    End Function


    ''' <summary>
    ''' When the page asks for a new window, the request is passed to ExportarInforme_NL along with
    ''' its event arguments.
    ''' </summary>
    Private Sub GeckoWebBrowser_CreateWindow(ByVal sender As Object, ByVal e As GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        MFuncionesGenericas_NL.ExportarInforme_NL(e)
    End Sub

    ''' <summary>
    ''' Runs after the form has closed, so the controller can update its print buttons without this
    ''' viewer.
    ''' </summary>
    Private Sub FVisorInformeTablaLN_NL_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Forms.FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    ''' <summary>
    ''' Waits for loading to finish by pumping messages, then prints the current page; any exception
    ''' returns Nothing. Because the parameter is ByRef, the caller's variable ends up pointing at
    ''' the global or the cloned settings.
    ''' </summary>
    Public Function Imprimir(ByRef configImpresion As nsIPrintSettings) As nsIPrintSettings
        Try
            Do While navegadorWeb.IsBusy
                Application.DoEvents()
            Loop

            Dim domWindow = navegadorWeb.Window.DomWindow
            Dim printer = Xpcom.QueryInterface(Of nsIWebBrowserPrint)(domWindow)

            ' Set on every call so the setting left by an earlier call never decides this one:
            ' silent when settings are supplied, with the print dialog otherwise.
            GeckoPreferences.User("print.always_print_silent") = configImpresion IsNot Nothing

            ' With no settings given, the global ones are cleared of header and footer text and
            ' set to 210 by 297 in unit 1, the A4 size in millimetres.
            If configImpresion Is Nothing Then
                configImpresion = printer.GetGlobalPrintSettingsAttribute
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
                ' Cloning keeps the title change below off the caller's object.
                configImpresion = configImpresion.Clone
            End If

            ' With no project name the title is just the window text; otherwise it reads "project
            ' - window text".
            configImpresion.SetTitleAttribute(MConfiguracionEjecutable.General.GetNombreProyecto &
                                              (If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", " - ") &
                                                   Me.Text))

            printer.Print(configImpresion, Nothing)

            ' Returning the settings actually used lets the caller pass them back next time for a
            ' silent print with the same choices.
            Return printer.GetCurrentPrintSettingsAttribute
        Catch
            Return Nothing
        End Try
    End Function

    Private Sub OnStatusChange(ByVal aWebProgress As nsIWebProgress, ByVal aRequest As nsIRequest, ByVal aStatus As Integer, ByVal aMessage As String) Implements nsIWebProgressListener.OnStatusChange

    End Sub

    Private Sub OnStateChange(ByVal aWebProgress As nsIWebProgress, ByVal aRequest As nsIRequest, ByVal aStateFlags As UInteger, ByVal aStatus As Integer) Implements nsIWebProgressListener.OnStateChange

    End Sub

    Private Sub OnSecurityChange(ByVal aWebProgress As nsIWebProgress, ByVal aRequest As nsIRequest, ByVal aState As UInteger) Implements nsIWebProgressListener.OnSecurityChange

    End Sub

    Private Sub OnProgressChange(ByVal aWebProgress As nsIWebProgress, ByVal aRequest As nsIRequest, ByVal aCurSelfProgress As Integer, ByVal aMaxSelfProgress As Integer, ByVal aCurTotalProgress As Integer, ByVal aMaxTotalProgress As Integer) Implements nsIWebProgressListener.OnProgressChange

    End Sub

    Private Sub OnLocationChange(ByVal aWebProgress As nsIWebProgress, ByVal aRequest As nsIRequest, ByVal aLocation As nsIURI, ByVal aFlags As UInteger) Implements nsIWebProgressListener.OnLocationChange

    End Sub

    ''' <summary>
    ''' Repaints the whole form on every move.
    ''' </summary>
    Private Sub FVisorInformeNL_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        Refresh()
    End Sub

    ''' <summary>
    ''' Swaps the browser's menu for the form's popup, so only select-all and copy are offered.
    ''' </summary>
    Private Sub navegadorWeb_ShowContextMenu(sender As Object, e As GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        e.ContextMenu = popup
    End Sub

    Private Sub SeleccionarTodo(sender As Object, e As EventArgs)
        navegadorWeb.SelectAll()
    End Sub

    Private Sub Copiar(sender As Object, e As EventArgs)
        navegadorWeb.CopySelection()
    End Sub

End Class
