' Builds an HTML report of the supports in the general configuration, writes it to a per-tab file
' in the web directory, displays it in a Gecko browser control and deletes the file when the form
' closes. The custom Show(idPagina) fixes the file path and sets the wait cursor; Load scales the
' form once and fades it in; Shown, under the MDI controller's lock, generates the page, navigates
' to it, notifies the controller and restores the cursor. Imprimir is called from outside to print
' the loaded page, and the shared popup gives the browser select-all and copy actions. Option
' Compare Text makes the late-bound string comparison on the fastening type case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Data
Imports MClases_Genericas

Public Class FVisorInformeApoyosSeleccionados_NL
    ''' <summary>
    ''' Guards EscalarFormulario so the scaling runs on the first Load of this instance only, never
    ''' on later loads.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Path of the generated HTML file, set by Show(idPagina) and then used by Shown to write and
    ''' navigate and by FormClosing to delete, so the integer Show overload must be called before
    ''' the form appears.
    ''' </summary>
    Private destino As String
    ''' <summary>
    ''' Built once in the constructor and handed to the browser on every context-menu request, so
    ''' the same two items are reused each time.
    ''' </summary>
    Private popup As ContextMenu

    Public Sub New()
        InitializeComponent()

        ' Double-buffered, fully user-painted drawing reduces flicker; the Move handler below
        ' relies on Refresh to repaint cleanly.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)


        'Cargamos el popup Para las acciones a realizar 
        CrearPopup()
    End Sub

    '-----------------------------------------------------------------
    '   CREAMOS EL POPUP PARA ACCIONES
    '-----------------------------------------------------------------
    Private Sub CrearPopup()
        Dim itemSeleccionarTodo As New MenuItem("Seleccionar todo")
        Dim itemCopiar As New MenuItem("Copiar")

        ' Both items route to the browser control's own selection and clipboard methods further
        ' down.
        AddHandler itemSeleccionarTodo.Click, AddressOf SeleccionarTodo
        AddHandler itemCopiar.Click, AddressOf Copiar

        popup = New ContextMenu(New MenuItem() {itemSeleccionarTodo, itemCopiar})
    End Sub

    '-----------------------------------------------------------------
    '   SHOW CUSTOMIZADO, LE PASAMOS EL ID DE LA PESTAÑA
    '-----------------------------------------------------------------
    Public Shadows Sub Show(ByVal idPagina As Integer)
        ' Set cursor as hourglass
        Cursor = Cursors.WaitCursor

        ' Each tab gets its own file name, e.g. idPagina 3 gives "Postewin_3.html" in the web
        ' directory; the page uses relative css/, js/, img/ and icons/ links, so it has to be
        ' written in that directory for them to resolve.
        destino = MRestaurarGuardarConfiguraciones.GetDirectorioWWW() + String.Format("Postewin_{0}.html", idPagina)
        ' MyBase.Show raises Load and then Shown; the wait cursor set above stays on until the
        ' Shown handler has built and loaded the page.
        MyBase.Show()
    End Sub

    '-----------------------------------------------------------------
    '   AJUSTAMOS LA VENTNA AL FOMULARIO . 
    ' si es primer vez q se abre fuerza el ajuste de los componentes
    '-----------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Runs on every Load, whereas the scaling above runs only the first time.
        FormFade(Me, "in")
    End Sub

    '-----------------------------------------------------------------
    '  LA CERRAR BORRAMOS EL FICHERO 
    '-----------------------------------------------------------------
    Private Sub FVisorInformesApoyosSeleccionados_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades out before the file is removed.
        FormFade(Me, "out")

        ' Any deletion failure, such as a missing or still-locked file, is swallowed so closing
        ' the form is never blocked.
        Try
            File.Delete(destino)
        Catch
        End Try

    End Sub

    Private Sub FVisorInformesApoyosSeleccionados_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Holding the shared controller lock serialises page generation and navigation with other
        ' code that locks objSync, and InformeCargado is signalled before the lock is released.
        SyncLock FControladorMDI.objSync
            CrearPaginaWeb(destino)
            navegadorWeb.Navigate(destino)

            FControladorMDI.InformeCargado()
        End SyncLock
        Cursor = Cursors.Default
    End Sub

    Private Sub CrearPaginaWeb(ByVal destino As String)
        ' Holds the zone label of the current support, rebuilt from scratch for each support in
        ' the loop.
        Dim tensionAntigua As String = ""
        Dim ap As CApoyo
        ' Used both as the id of the results table and in every export button's jQuery selector,
        ' so the two must stay identical.
        Dim tabla As String = "Tabla_"
        Dim fReg As DataRow = Nothing
        Dim contenido As StreamWriter
        Dim pagina As String

        ' Running totals taken only from supports that have a selected support row; supports
        ' without one add nothing.
        Dim totalExcavacion As Double
        Dim totalPeso As Double

        ' The template uses literal {0}, {1}, {2} markers filled with Replace rather than
        ' String.Format, since the export block below contains JavaScript object literals whose
        ' braces String.Format would reject.
        pagina = "<!DOCTYPE html>" &
                 "<html><head><title>PosteWin</title> " &
                     "<meta charset=""ISO-8859-1"">" &
                     "<title>PosteWin...</title>" &
                     "<meta http-equiv=""X-UA-Compatible"">" &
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
                       "<div class=""logo"">" &
                         "<img src=""img/logo.jpg"" class=""imgLogo""/>" &
                       "</div>" &
                       "<div class=""tituloPagina"">" &
                           "<h2>{0}</h2>" &
                           "<h3>{1}</h3>" &
                       "</div>" &
                       "{2}" &
                       "</div>" &
                   "</div>" &
                  "<div class=""cuerpoContenido"">"

        pagina = pagina.Replace("{0}", "APOYOS SELECCIONADOS")
        ' The subtitle is left empty, so the h3 is emitted with no text.
        pagina = pagina.Replace("{1}", "")

        ' The inner chain runs first, putting nominal voltage, number of phases and number of
        ' earth wires into the details table, which is then wrapped in the detailsdiv and placed
        ' at {2} of the header.
        pagina = pagina.Replace("{2}",
                                "<div class=""detallesPaginaTendido3""> {0}</div>".Replace("{0}", "<table class=""tablaDetalles"" style=""margin-top:25px""><tr><td>Tensión:</td><td>{0} KV<br/></td></tr><tr><td>Nº Conductores:</td><td>{1}<br/></td></tr><tr><td>Nº Hilos Tierra:</td><td>{2}<br/></td></tr></table>".Replace("{0}", MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal()).Replace("{1}", MConfiguracionEjecutable.General.GetDatosGenerales().GetNumFases()).Replace("{2}", MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra())))

        ' Export menu; every live entry calls tableExport on #Tabla_ with a different type,
        ' disabled formats remain as HTML comments, and {1} is replaced with nothing.
        pagina += ("<div class=""btn-group"">" +
                     "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print""><i class=""fa fa-bars""></i> Exportar</button>" +
                     "<ul class=""dropdown-menu no-print"">" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON</a></li>" +
                     "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" +
                     "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> <img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" +
                     "<li class=""divider""></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xml.png""> XML</a></li>" +
                     "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> <img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" +
                     "<li class=""divider""></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/csv.png""> CSV</a></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/txt.png""> TXT</a></li>" +
                     "<li class=""divider""></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/xls.png""> XLS</a></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/word.png""> Word</a></li>" +
                     "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" +
                     "<li class=""divider""></li>" +
                     "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/png.png""> PNG</a></li>" +
                     "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> <img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" +
                     "</ul>" +
                     "{1}" +
                   "</div> <!-- btn-group -->").Replace("{0}", tabla).Replace("{1}", "")

        'Creamos la cabecera de la tabla
        pagina += ("<table id=""{0}"" class=""table table-striped"">" +
                     "<thead>{1}</thead>" +
                     "<tbody>").Replace("{0}", tabla).Replace("{1}", CabeceraTabla())

        'Recorremos todo los apoyos añadiendo los valores de la mejor solución
        For Each ap In MConfiguracionEjecutable.General.GetListadoApoyos

            ' Reset per support so one support's zones never carry over into the next row.
            tensionAntigua = ""

            'Zona
            If ap.GetCatenariaIZQ(-2) IsNot Nothing Then tensionAntigua += ap.GetCatenariaIZQ(-2).GetTextZona()
            ' Zone text from the catenaries at -2 on each side: left "A" and right "B" with
            ' different zone indexes give "A-B"; equal indexes give just "A"; only a right
            ' catenary gives "B"; no catenaries leave the cell text empty.
            If ap.GetCatenariaDER(-2) IsNot Nothing Then
                If ap.GetCatenariaIZQ(-2) IsNot Nothing Then
                    If ap.GetCatenariaIZQ(-2).GetIndexZona() <> ap.GetCatenariaDER(-2).GetIndexZona() Then tensionAntigua += "-" & ap.GetCatenariaDER(-2).GetTextZona()
                Else
                    tensionAntigua += ap.GetCatenariaDER(-2).GetTextZona()
                End If
            End If

            'Añadimos Poste, Funcion y Zona
            pagina += "<tr> "
            ' First column stacks the support name above its useful height rounded to two
            ' decimals, e.g. 12.3456 shows as 12.35.
            pagina += "<td>" + ap.GetDenominacion() + "<br/><br/>" + CStr(Math.Round(ap.GetAlturaUtil(), 2)) + "</td>"
            ' The function name is looked up by the support's type-and-function index in the
            ' calculation parameters and shown above the zone text built above.
            pagina &= "<td>" & MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(ap.GetIndexTipoYFuncionApoyoNL).GetDenominacion() & "</br><br/>" & tensionAntigua & "</br>"

            'Angulo del Apoyo (0 si esta en Angulo)
            pagina &= "<td>" & If(ap.EsDeAngulo() AndAlso Not ap.EsPrimerOUltimoApoyo(), Math.Round(AnguloFormatoSegunConfigUsuario(ap.GetAnguloSexDesvio()), 2), "-"c) & "</td>"

            ' Every row adds exactly 11 cells after the angle column, with or without a selection,
            ' matching the 14 header columns.
            If ap.GetHayApoyoSeleccionado() Then
                fReg = ap.GetApoyoSeleccionado()

                ' Rows whose fastening type equals the first entry of TIPOS_SUJECION use the
                ' monolithic fields (HFm, aFm, k) and show "-" for h, b, c, alpha and sigma; any
                ' other value uses the four-leg fields and shows "-" for K.
                If fReg("MONOL/4PATAS") = TIPOS_SUJECION(0) Then
                    'Denominacion del apoyo
                    pagina = pagina + "<td>" + ap.GetDenominacionApoyoSeleccionado(-1) + "</td>"

                    'HF 
                    pagina &= "<td>" & Math.Round(fReg("HFm"), 2) & "</td>"

                    'aF 
                    pagina &= "<td>" & Math.Round(fReg("aFm"), 2) & "</td>"

                    'hf 
                    pagina += "<td>" & "-" & "</td>"

                    'bf 
                    pagina += "<td>" & "-" & "</td>"

                    'cf 
                    pagina += "<td>" & "-" & "</td>"

                    'Excavación 
                    pagina &= "<td>" & Math.Round(fReg("Excavación"), 2) & "</td>"

                    'K Winkler 
                    pagina &= "<td>" & Math.Round(fReg("k"), 2) & "</td>"

                    'alpha 
                    pagina += "<td>" & "-" & "</td>"

                    'Sigma
                    pagina += "<td>" & "-" & "</td>"

                    'Peso
                    pagina &= "<td>" & Math.Truncate(fReg("Peso")) & "</td>"

                Else
                    'Denominacion del apoyo
                    pagina += "<td>" + ap.GetDenominacionApoyoSeleccionado(-1) + "</td>"

                    'HF 4patas
                    pagina &= "<td>" & If(fReg("HF4p") <> 0, Math.Round(fReg("HF4p"), 2), "-"c) & "</td>"

                    'aF 4patas
                    pagina &= "<td>" & If(fReg("aF4p") <> 0, Math.Round(fReg("aF4p"), 2), "-"c) & "</td>"

                    'hmF4patas
                    pagina &= "<td>" & If(fReg("hmF4p") <> 0, Math.Round(fReg("hmF4p"), 2), "-"c) & "</td>"

                    'bf 4patas
                    pagina &= "<td>" & If(fReg("bF4p") <> 0, Math.Round(fReg("bF4p"), 2), "-"c) & "</td>"

                    'cf 4patas
                    pagina &= "<td>" & Math.Round(fReg("cF4p"), 2) & "</td>"

                    'Excavación 
                    pagina &= "<td>" & Math.Round(fReg("Excavación"), 2) & "</td>"

                    'K Winkler 
                    pagina += "<td>" & "-" & "</td>"

                    'alpha 
                    pagina &= "<td>" & Math.Round(fReg("AlfaF4p"), 2) & "</td>"

                    'Sigma 
                    pagina &= "<td>" & Math.Round(fReg("SigmaF4p"), 2) & "</td>"

                    'Peso
                    pagina &= "<td>" & Math.Truncate(fReg("Peso")) & "</td>"

                End If

                ' Excavation and weight come from the DataRow as Objects and are added late-bound;
                ' in the cells the weight is truncated while the footer total is rounded to two
                ' decimals.
                totalExcavacion += fReg("Excavación")
                totalPeso += fReg("Peso")

            Else
                ' Placeholder row for supports with no selected support row: a triple dash for the
                ' name plus ten single dashes, keeping the column count at 11.
                pagina += "<td>- - -</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
                pagina += "<td>-</td>"
            End If

            pagina += "</tr>"
        Next

        ' Column alignment: colspan 8 plus one empty cell cover columns 1–9, so the excavation
        ' total lands under Exc. (column 10); colspan 3 skips K, alpha and sigma, and the weight
        ' total sits under the last column.
        pagina &= "<tfoot>" &
                    "<tr>" &
                    "<td colspan=""8"" style=""text-align:right""><b><u>TOTALES :</u></b></td>" &
                    "<td></td>" &
                    "<td><b><u>" & Math.Round(totalExcavacion, 2) & "</u></b></td>" &
                     "<td colspan=""3""></td>" &
                     "<td><b><u>" & Math.Round(totalPeso, 2) & "</u></b></td>" &
                     "</tr>" &
                  "</tfoot>"

        ' Closes the table and page; the footer shows the project name, or "Sin título" when the
        ' name is null or empty.
        pagina += "</tbody></table>" +
                  ("</div>" +
                  "<!-- CuerpoContenido -->" +
                  "<div CLASS=""piePagina"">" +
                  "<div class=""nombreFooter"">{0}</div>" +
                  "<div class=""paginaFooter""></div>" +
                  "</div>" +
                 "</div>" +
                 " <!-- Contenedor -->" +
                  "</body>" +
                 "</html>").Replace("{0}", If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()), MConfiguracionEjecutable.General.GetNombreProyecto(), "Sin título"))

        'Escribimos la página
        contenido = New StreamWriter(File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
        ' Written as Windows-1252; browsers read the ISO-8859-1 label declared in the head as that
        ' same single-byte encoding, so accented headers such as "Función" and "Ángulo" display
        ' correctly.
        contenido.WriteLine(pagina)
        ' Closing flushes the writer, so the file is complete before Shown navigates to it.
        contenido.Close()

    End Sub

    '-----------------------------------------------------------------
    '   CABECERA TABLA
    '-----------------------------------------------------------------
    Private Function CabeceraTabla() As String
        ' Two header rows: the first holds the row-spanning columns and a nine-column "Datos de
        ' las fundaciones" group, the second lists those nine sub-columns in the same order as the
        ' data cells.
        Dim cabecera As String = "<tr class=""warning"">"

        cabecera += "<th rowspan=""2"">Poste<br/><br/>Hu (m)</th>"
        cabecera += "<th rowspan=""2"">Función<br/><br/>Zona</th>"

        ' The angle label depends on user configuration, e.g. deviation and sexagesimal give
        ' "Ángulo Desv. ºSex."; the vbCrLf breaks render only as spaces in HTML.
        cabecera += "<th rowspan=""2"">" + String.Format(" Ángulo" & vbCrLf & "  {0}" & vbCrLf & "  {1}", If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio, "Desv.", "Comp."),
                                                        If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal, " ºSex.", " ºCen.")) + "</th>"

        cabecera += "<th rowspan=""2"">Denominación del apoyo</th>"
        cabecera += "<th colspan=""9"">Datos de las fundaciones</th>"
        cabecera += "<th rowspan=""2"">Peso<br/>apoyo<br/>(Kg.)</th>"
        cabecera += "</tr><tr class=""warning"">"
        cabecera += "<th>H<br/>(m)</th>"
        cabecera += "<th>a/d<br/>(m)</th>"
        cabecera += "<th>h<br/>(m)</th>"
        cabecera += "<th>b/D<br/>(m)</th>"
        cabecera += "<th>c<br/>(m)</th>"
        cabecera += "<th>Exc.<br/>(m³)</th>"
        cabecera += "<th>K<br/>(kg/cm³)</th>"
        cabecera += "<th>alpha<br/>(º)</th>"
        cabecera += "<th>sigma<br/>(kg/cm²)</th>"

        Return cabecera + "</tr>"
    End Function


    ' ----------------------------------------------------------------------------  
    '   ABRE NUEVAS VENTANAS  ( EXPORTAR O IMPORTAR GUARDAR EN ESCRITORIO INFORME )
    ' ----------------------------------------------------------------------------    
    Private Sub GeckoWebBrowser_CreateWindow(ByVal sender As Object, ByVal e As Gecko.GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        ' Window-open requests from the page, such as those raised by export actions, are passed
        ' to ExportarInforme_NL.
        ExportarInforme_NL(e)
    End Sub


    '-----------------------------------------------------------------
    '   CERRAMOS EL BROWSER
    '-----------------------------------------------------------------
    Private Sub FVisorInformeTablaLN_NL_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Lets the MDI controller refresh its print buttons once this viewer has gone.
        FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    '-----------------------------------------------------------------
    '   IMPRIME EL INFORME ( ES LLAMADA DESDE FUERA DE ESTA CLASE *IMPORTANTE )
    '-----------------------------------------------------------------
    Public Function Imprimir(ByRef configImpresion As Gecko.nsIPrintSettings) As Gecko.nsIPrintSettings
        ' With no settings supplied, the print dialog is shown using global settings with blank
        ' headers and footers on 210×297 mm paper; with settings supplied, the page prints
        ' silently with a clone of them. The settings in effect after printing are returned for
        ' the caller's next silent print, or Nothing if any step throws.
        Dim nav As Gecko.nsIDOMWindow
        Dim printer As Gecko.nsIWebBrowserPrint

        Try
            nav = Me.navegadorWeb.Window.DomWindow
            printer = Gecko.Xpcom.QueryInterface(Of Gecko.nsIWebBrowserPrint)(nav)

            ' Silent printing is switched on only when the caller passes existing settings, so the
            ' first print in a sequence shows the dialog.
            Gecko.GeckoPreferences.User("print.always_print_silent") = CBool(If(configImpresion Is Nothing, 0, 1))

            If configImpresion Is Nothing Then
                configImpresion = printer.GetGlobalPrintSettingsAttribute
                configImpresion.SetHeaderStrCenterAttribute("")
                configImpresion.SetHeaderStrLeftAttribute("")
                configImpresion.SetHeaderStrRightAttribute("")
                configImpresion.SetFooterStrCenterAttribute("")
                configImpresion.SetFooterStrLeftAttribute("")
                configImpresion.SetFooterStrRightAttribute("")
                configImpresion.SetPaperSizeUnitAttribute(Gecko.nsIPrintSettingsConsts.kPaperSizeMillimeters)
                configImpresion.SetPaperWidthAttribute(210)
                configImpresion.SetPaperHeightAttribute(297)
            Else
                ' The ByRef parameter is reassigned in both branches, so the caller's variable
                ' ends up referring to the settings object used here.
                configImpresion = configImpresion.Clone
            End If
            ' Print title is project name, " - " and the form caption, e.g. "Línea 1 - Apoyos";
            ' with no project name just the caption.
            configImpresion.SetTitleAttribute(MConfiguracionEjecutable.General.GetNombreProyecto() + If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()), "", " - ") + Me.Text)

            printer.Print(configImpresion, Nothing)
            Return printer.GetCurrentPrintSettingsAttribute
        Catch
            Return Nothing
        End Try
    End Function

    '-----------------------------------------------------------------
    '   MOVER EL VISTA WEB FORZAMOS A ARREGLAR EL MOVIMIENTO
    '-----------------------------------------------------------------
    Private Sub FVisorInformeNL_Move(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move
        ' Forces a full repaint after each move so the browser area is redrawn at its new
        ' position.
        Me.Refresh()
    End Sub

    '-----------------------------------------------------------------
    '   MOSTRAMOS EL POPUP CON ACCIONES ( ES AQUI DONDE SE GENERA )***
    '-----------------------------------------------------------------
    Private Sub navegadorWeb_ShowContextMenu(ByVal sender As Object, ByVal e As Gecko.GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        ' Replaces the browser's default context menu with the shared select-all/copy popup.
        e.ContextMenu = popup
    End Sub


    '-----------------------------------------------------------------
    '   SELECCIONAR TODO DEL POPUP
    '-----------------------------------------------------------------
    Private Sub SeleccionarTodo(ByVal sender As Object, ByVal e As EventArgs)
        ' Selects the whole rendered report so "Copiar" can copy all of it.
        Me.navegadorWeb.SelectAll()
    End Sub

    '-----------------------------------------------------------------
    '   COPIAR LA SELECCION DEL POPUP
    '-----------------------------------------------------------------
    Private Sub Copiar(ByVal sender As Object, ByVal e As EventArgs)
        ' Copies whatever is currently selected in the browser control to the clipboard.
        Me.navegadorWeb.CopySelection()
    End Sub
End Class
