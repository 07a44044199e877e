' Builds an HTML report with one table row per support from the general configuration, giving its
' function type, string deviation angle and clearance distances, and shows it in an embedded Gecko
' browser. Show(idPagina) must be called first, because it sets the temporary file path that every
' later step uses. The Shown event then writes the file and navigates to it under a lock shared
' with FControladorMDI, and FormClosing deletes the file. Imprimir prints the loaded page and
' returns the settings it used, so a later call can print silently with them.
Option Compare Text
Option Strict Off
Imports Gecko

Public Class FVisorInformeDistancias_NL
    ''' <summary>
    ''' Lets EscalarFormulario run only on the first Load, so a second Load does not scale the form
    ''' again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    '' Para el menu de la aplicación.      
    Private destino As String
    ''' <summary>
    ''' Built once in the constructor and handed to the browser each time it asks for a context
    ''' menu.
    ''' </summary>
    Private popup As ContextMenu

    ''' <summary>
    ''' Double buffering with user painting reduces flicker. The popup is created here so it exists
    ''' before the browser can raise ShowContextMenu.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
       
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        '' Creación del popup.
        CrearPopup()
    End Sub

    ''' <summary>
    ''' Wires the two menu entries to SeleccionarTodo and Copiar, which act on the browser's current
    ''' document.
    ''' </summary>
    Private Sub CrearPopup()
        '' Menu de navegación.
        Dim menuItem1 As MenuItem = New MenuItem("Seleccionar todo")
        Dim menuItem2 As MenuItem = New MenuItem("Copiar")

        AddHandler menuItem1.Click, AddressOf SeleccionarTodo
        AddHandler menuItem2.Click, AddressOf Copiar

        popup = New ContextMenu(New MenuItem() {menuItem1, menuItem2})
    End Sub

    ''' <summary>
    ''' Sets destino before the base Show so that the Shown and FormClosing handlers have a path.
    ''' Calling the base Show directly would leave destino as Nothing. For idPagina 3 the file is
    ''' "Postewin_3.html" in the web directory. The wait cursor stays until the Shown handler resets
    ''' it.
    ''' </summary>
    Public Overloads Sub Show(ByVal idPagina As Integer)
        Me.Cursor = Cursors.WaitCursor
        Me.destino = MRestaurarGuardarConfiguraciones.GetDirectorioWWW() & String.Format("Postewin_{0}.html", idPagina)
        MyBase.Show()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (Me.esPrimeraVez) Then
            MFuncionesGenericas.EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        Call MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Fades the form out and then removes the report file. Any failure is ignored, for example
    ''' when the file was never written.
    ''' </summary>
    Private Sub FVisorInformeDistancias_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call MFuncionesGenericas.FormFade(Me, "out")

        '' Me quito el fichero temporal de la carpeta.
        Try
            IO.File.Delete(destino)
        Catch
            '' Nos da igual si falla.
            '' No hacemos nada.
        End Try
    End Sub

    Private Sub FVisorInformeDistancias_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Writing the file, navigating and calling InformeCargado run as one unit with respect to
        ' other code that locks objSync. The file must be written before Navigate so the browser
        ' finds it complete.
        SyncLock FControladorMDI.objSync
            Me.CrearPaginaWeb(destino)
            Me.navegadorWeb.Navigate(destino)
            FControladorMDI.InformeCargado()
        End SyncLock
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Concatenates the head, title block, export menu, table header, one row per support and the
    ''' footer, then writes the result to destino. The css/, js/, img/ and icons/ links are
    ''' relative, so they resolve against the folder that holds the file.
    ''' </summary>
    Private Sub CrearPaginaWeb(ByVal destino As String)
        Dim punteroFichero As IO.StreamWriter

        ' Used both as the table id and in every export link selector, so the export buttons act
        ' on this table.
        Dim idTabla As String = "Tabla_"

        '' Creo la cabecera y el pie de página. 
        Dim header As String = "<!DOCTYPE html>" & _
                                   "<html><head><title>PosteWin</title> " & _
                                        "<meta charset=""ISO-8859-1"">" & _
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

        ' The {0}, {1} and {2} slots are filled with Replace rather than String.Format. The export
        ' template contains JavaScript object literals in braces, which String.Format would
        ' reject.
        Dim cabeceraPagina As String = "<div class=""cabeceraPagina""><div class=""inlineCabeceraPagina"">" & _
                                       "<div class=""logo""><img src=""img/logo.jpg"" class=""imgLogo""/></div>" & _
                                       "<div class=""tituloPagina""><h2>{0}</h2><h3>{1}</h3></div>{2}" & _
                                       "</div></div>" & _
                                       "<div class=""cuerpoContenido"">"

        '' Tabla
        Dim botonExportar As String = "<div class=""btn-group"">" & _
                                      "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" & _
                                      "<ul class=""dropdown-menu no-print"">" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" & _
                                      "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" & _
                                      "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" & _
                                      "<li class=""divider""></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" & _
                                      "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" & _
                                      "<li class=""divider""></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" & _
                                      "<li class=""divider""></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" & _
                                      "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" & _
                                      "<li class=""divider""></li>" & _
                                      "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" & _
                                     "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" & _
                                      "</ul>" & _
                                      "{1}" & _
                                      "</div> <!-- btn-group -->"

        Dim header_pagina As String = header & cabeceraPagina

        Dim tablaWeb As String = String.Empty
        ' Fills the title with DISTANCIAS and empties the subtitle and extra slot. Header and
        ' title block are joined first, so the Replace calls also reach any matching text in the
        ' head.
        tablaWeb &= header_pagina.Replace("{0}", "DISTANCIAS").Replace("{1}", "").Replace("{2}", "")
        ' Every {0} in the export links, including the commented-out ones, becomes the table id,
        ' and the trailing {1} slot is emptied.
        tablaWeb &= botonExportar.Replace("{0}", idTabla).Replace("{1}", "")

        ' The tbody is left open here. The loop appends the rows, and the footer string closes
        ' tbody and table.
        Dim plantillaTabla As String = "<table id=""{0}"" class=""table table-striped""><thead>{1}</thead><tbody>"
        tablaWeb &= plantillaTabla.Replace("{0}", idTabla).Replace("{1}", CabeceraTabla())

        ' Each support adds eight cells, in the same order as the columns built by CabeceraTabla.
        For Each objApoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            tablaWeb &= "<tr> "

            tablaWeb &= "<td>" & objApoyo.GetDenominacion() & "</td>"

            '' Tipo de función.
            tablaWeb &= "<td>" & objApoyo.GetTipoFuncionNL() & "</td>"

            ' The angle is shown only when GetIndexFuncion is 0 and the angle is not negative;
            ' otherwise the cell shows dashes. For example, 12.3456 becomes 12.35. Numbers turn
            ' into text with the current culture's decimal separator.
            tablaWeb &= "<td>" & If(objApoyo.GetIndexFuncion() = 0 AndAlso objApoyo.GetMayorAnguloDesvioCadena() >= 0, Math.Round(objApoyo.GetMayorAnguloDesvioCadena(), 2), "- - -") & "</td>"
            ' These two distances have no placeholder check and are always rounded to two
            ' decimals.
            tablaWeb &= "<td>" & Math.Round(objApoyo.GetDistanciaMinimaMasa(), 2) & "</td>"
            tablaWeb &= "<td>" & Math.Round(objApoyo.GetDistanciaAMasa(), 2) & "</td>"
            ' A value of -1 means there is no value, and the cell shows dashes; any other value,
            ' including other negatives, is rounded.
            tablaWeb &= "<td>" & If(objApoyo.GetDistanciaEntreFasesMaxima() <> -1, Math.Round(objApoyo.GetDistanciaEntreFasesMaxima(), 2), "- - -") & "</td>"
            tablaWeb &= "<td>" & If(objApoyo.GetDistanciaEntreFasesMaxHor() <> -1, Math.Round(objApoyo.GetDistanciaEntreFasesMaxHor(), 2), "- - -") & "</td>"
            tablaWeb &= "<td>" & If(objApoyo.GetDistanciaEntreFasesMaxVer() <> -1, Math.Round(objApoyo.GetDistanciaEntreFasesMaxVer(), 2), "- - -") & "</td>"

            tablaWeb &= "</tr>"
        Next

        '' Creación del pie. 
        Dim pie As String = "</tbody></table>" & _
                            "</div><!-- CuerpoContenido -->" & _
                            "<div CLASS=""piePagina"">" & _
                                "<div class=""nombreFooter"">{0}</div>" & _
                                "<div class=""paginaFooter""></div>" & _
                            "</div></div> <!-- Contenedor -->" & _
                        "</body></html>"
        ' The footer shows the project name, or "Sin título" when the name is null or empty.
        tablaWeb &= pie.Replace("{0}", If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()), MConfiguracionEjecutable.General.GetNombreProyecto(), "Sin título"))

        '' Grabamos el documento en disco.
        punteroFichero = New IO.StreamWriter(IO.File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
        punteroFichero.WriteLine(tablaWeb)
        punteroFichero.Close()
    End Sub


    ''' <summary>
    ''' Returns a single header row of eight columns. Its order must match the cells written in
    ''' CrearPaginaWeb's loop.
    ''' </summary>
    Private Function CabeceraTabla() As String
        Dim nombreColumnas As String = "<tr class=""warning"">"
        nombreColumnas &= "<th>Apoyo</th>"
        nombreColumnas &= "<th>Función</th>"
        nombreColumnas &= "<th>Ángulo desvío<br/> de la cadena (º)</th>"
        nombreColumnas &= "<th>Distancia mínima<br/> a masa (m)</th>"
        nombreColumnas &= "<th>Distancia a masa (m)</th>"
        nombreColumnas &= "<th>Distancia entre<br/> fases mínima (m)</th>"
        nombreColumnas &= "<th>Distancia entre fases<br/> mínima horizontal (m)</th>"
        nombreColumnas &= "<th>Distancia entre fases<br/> mínima vertical (m)</th>"
        nombreColumnas &= "</tr>"

        Return nombreColumnas
    End Function

    ''' <summary>
    ''' Requests from the page to open a new window go to ExportarInforme_NL together with the event
    ''' data.
    ''' </summary>
    Private Sub GeckoWebBrowser_CreateWindow(sender As Object, e As GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        MFuncionesGenericas_NL.ExportarInforme_NL(e)
    End Sub

    ''' <summary>
    ''' Once this viewer has closed, the controller can update its print buttons to match.
    ''' </summary>
    Private Sub FVisorInformeDistancias_NL_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    ''' <summary>
    ''' configImpresion is ByRef. With Nothing, the caller's variable receives the global settings
    ''' edited below. Otherwise it receives a clone of what was passed. Returns the browser's
    ''' current print settings, or Nothing if any step throws.
    ''' </summary>
    Public Function Imprimir(ByRef configImpresion As nsIPrintSettings) As nsIPrintSettings
        Try
            ' Pumps messages until navigation finishes, so the page is fully loaded before it is
            ' printed.
            While Me.navegadorWeb.IsBusy
                Application.DoEvents()
            End While

            Dim winPadre As nsIDOMWindow = Me.navegadorWeb.Window.DomWindow
            Dim printPadre As nsIWebBrowserPrint = Xpcom.QueryInterface(Of Gecko.nsIWebBrowserPrint)(winPadre)

            ' Printing is silent only when settings are supplied. A first call with Nothing shows
            ' the print dialog, and later calls can reuse the returned settings without prompting.
            GeckoPreferences.User("print.always_print_silent") = CBool(If(configImpresion Is Nothing, 0, 1))

            '' Hay que establecer definir cómo queremos que se imprima.
            If configImpresion Is Nothing Then
                ' Blanks the six header and footer strings so the printed pages carry no default
                ' header or footer text.
                configImpresion = printPadre.GetGlobalPrintSettingsAttribute()
                configImpresion.SetHeaderStrCenterAttribute("")
                configImpresion.SetHeaderStrLeftAttribute("")
                configImpresion.SetHeaderStrRightAttribute("")
                configImpresion.SetFooterStrCenterAttribute("")
                configImpresion.SetFooterStrLeftAttribute("")
                configImpresion.SetFooterStrRightAttribute("")
                '' Definimos el papel en milímetros.
                configImpresion.SetPaperSizeUnitAttribute(CShort(1))
                configImpresion.SetPaperWidthAttribute(210)
                configImpresion.SetPaperHeightAttribute(297)
            Else
                ' Cloning keeps the object the caller passed in unchanged when the title is set
                ' below.
                configImpresion = configImpresion.Clone()
            End If
            ' For a project named "Linea A" and form text "Distancias", the title is "Linea A -
            ' Distancias". With an empty project name, the title is the form text alone.
            configImpresion.SetTitleAttribute(MConfiguracionEjecutable.General.GetNombreProyecto & If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", " - ") & Me.Text)
            printPadre.Print(configImpresion, Nothing)
            Return printPadre.GetCurrentPrintSettingsAttribute
        Catch
            '' Nos da igual
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With UserPaint set, the form repaints itself after each move.
    ''' </summary>
    Private Sub FVisorInformeNL_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        Me.Refresh()
    End Sub

    '' Menu de contexto.
    Private Sub navegadorWeb_ShowContextMenu(sender As Object, e As Gecko.GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        ' Replaces the browser's own context menu with the select-all and copy popup.
        e.ContextMenu = Me.popup
    End Sub

    Private Sub SeleccionarTodo(ByVal sender As Object, ByVal e As EventArgs)
        navegadorWeb.SelectAll()
    End Sub

    Private Sub Copiar(ByVal sender As Object, ByVal e As EventArgs)
        navegadorWeb.CopySelection()
    End Sub
End Class
