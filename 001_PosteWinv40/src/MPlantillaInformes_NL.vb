' Holds HTML fragments and Spanish captions that report pages are built from as plain strings. The
' fragments nest like this: a head (CABECERA_PAGINA followed by TITULO_PAGINA or TITULO_PAGINA_2,
' or CABECERA_PAGINA_CON_TITULO, which equals the first pair), then for each table NOMBRE_TABLA,
' CABECERA_TABLA, row markup and PIE_TABLA, and finally one PIE_PAGINA_* footer that closes the
' divs the head left open. Placeholders are composite-format {n} slots, and values go in without
' HTML escaping. The nested NotInheritable classes group the titles, captions and column headers
' of each report separately. Option Compare Text makes string comparisons in the module
' case-insensitive.
Option Compare Text
Friend Module MPlantillaInformes_NL

#Region "CONSTANTES PARA PLANTILLA INFORMESD DE NET LEDDI"

#Region "Generales para varios informes "
    ''' <summary>
    ''' Opens the document up to the contenedor div, which stays open; every PIE_PAGINA_* constant
    ''' closes it. The page declares ISO-8859-1, so accented text such as Sección or ºC must be
    ''' written in that encoding to display correctly. All css/ and js/ paths are relative, so those
    ''' files must sit beside the written page. jQuery loads first because tableExport and the
    ''' export menu's inline handlers call through $.
    ''' </summary>
    Public Const CABECERA_PAGINA As String = "<!DOCTYPE html><html><head><title>PosteWin</title>" & _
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
                                    "</head><body><div id=""contenedor"">"

    ''' <summary>
    ''' Logo banner: {0} fills the h2 title, {1} the h3 subtitle, and {2} is raw markup placed after
    ''' the title block inside inlineCabeceraPagina. It ends by opening cuerpoContenido, which
    ''' PIE_PAGINA_CON_PAGINACION and PIE_PAGINA_SIN_PAGINACION close. For example, "FLECHAS Y
    ''' TENSIONES", "Sin título" and "" give a banner with those two headings and nothing after
    ''' them.
    ''' </summary>
    Public Const TITULO_PAGINA As String = "<div class=""cabeceraPagina"">" & _
                                                "<div class=""inlineCabeceraPagina"">" & _
                                                    "<div class=""logo"">" & _
                                                        "<img src=""img/logo.jpg"" class=""imgLogo""/>" & _
                                                    "</div>" & _
                                                    "<div class=""tituloPagina"">" & _
                                                        "<h2>{0}</h2>" & _
                                                        "<h3>{1}</h3>" & _
                                                    "</div>" & _
                                                    "{2}" & _
                                                "</div>" & _
                                          "</div>" & _
                                          "<div class=""cuerpoContenido"">"

    ''' <summary>
    ''' Same banner as TITULO_PAGINA plus an h4 line: {0} h2, {1} h3, {2} h4, and the trailing raw
    ''' markup moves from {2} to {3}, so switching between the two templates shifts that argument by
    ''' one.
    ''' </summary>
    Public Const TITULO_PAGINA_2 As String = "<div class=""cabeceraPagina"">" & _
                                                "<div class=""inlineCabeceraPagina"">" & _
                                                    "<div class=""logo"">" & _
                                                        "<img src=""img/logo.jpg"" class=""imgLogo""/>" & _
                                                    "</div>" & _
                                                    "<div class=""tituloPagina"">" & _
                                                        "<h2>{0}</h2>" & _
                                                        "<h3>{1}</h3>" & _
                                                        "<h4 class=""h4Normal"">{2}</h4>" & _
                                                    "</div>" & _
                                                    "{3}" & _
                                                "</div>" & _
                                          "</div>" & _
                                          "<div class=""cuerpoContenido"">"


    ''' <summary>
    ''' Exactly CABECERA_PAGINA followed by TITULO_PAGINA in one constant, with the same {0} to {2}
    ''' slots; an edit to either of those must be repeated here to keep pages alike. Both contenedor
    ''' and cuerpoContenido are left open.
    ''' </summary>
    Public Const CABECERA_PAGINA_CON_TITULO As String = "<!DOCTYPE html>" & _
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
                                                            "<div id=""contenedor"">" & _
                                                            "<div class=""cabeceraPagina"">" & _
                                                                "<div class=""inlineCabeceraPagina"">" & _
                                                                    "<div class=""logo"">" & _
                                                                        "<img src=""img/logo.jpg"" class=""imgLogo""/>" & _
                                                                    "</div>" & _
                                                                    "<div class=""tituloPagina"">" & _
                                                                        "<h2>{0}</h2>" & _
                                                                        "<h3>{1}</h3>" & _
                                                                    "</div>" & _
                                                                    "{2}" & _
                                                                "</div>" & _
                                                            "</div>" & _
                                                            "<div class=""cuerpoContenido"">"

    ''' <summary>
    ''' Three detail wrappers that differ only in their CSS class (detallesPaginaTendido1, 2 and 3);
    ''' {0} is inserted as markup after a leading space.
    ''' </summary>
    Public Const CABECERA_PAGINA_DETALLES_1 As String = "<div class=""detallesPaginaTendido1"">" & _
                                                        " {0}" & _
                                                    "</div>"

    Public Const CABECERA_PAGINA_DETALLES_2 As String = "<div class=""detallesPaginaTendido2"">" & _
                                                        " {0}" & _
                                                    "</div>"
    Public Const CABECERA_PAGINA_DETALLES_3 As String = "<div class=""detallesPaginaTendido3"">" & _
                                                    " {0}" & _
                                                "</div>"
    ''' <summary>
    ''' Export dropdown: every visible entry calls tableExport on the element whose id is {0}, so
    ''' {0} must equal the id given to CABECERA_TABLA for that table. Visible entries are JSON, XML,
    ''' CSV, TXT, XLS, Word and PNG; items inside &lt;!-- --&gt; are not rendered. {1} is markup
    ''' placed after the list, still inside btn-group.
    ''' </summary>
    Public Const BOTON_EXPORTAR As String = "<div class=""btn-group"">" &
                                                                "<button data-toggle=""dropdown"" class=""btn btn-warning btn-sm dropdown-toggle no-print"">" &
                                                                    "<i class=""fa fa-bars""></i> Exportar" &
                                                                "</button>" &
                                                                "<ul class=""dropdown-menu no-print"">" &
                                                                     "<li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/json.png""> JSON</a></li>" &
                                                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'false',ignoreColumn:'[2,3]'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/json.png""> JSON (ignoreColumn)</a></li> -->" &
                                                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'json',escape:'true'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/json.png""> JSON (with Escape)</a></li> -->" &
                                                                    "<li class=""divider""></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'xml',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/xml.png""> XML</a></li>" &
                                                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'sql'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/sql.png""> SQL</a></li> -->" &
                                                                    "<li class=""divider""></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'csv',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/csv.png""> CSV</a></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'txt',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/txt.png""> TXT</a></li>" &
                                                                    "<li class=""divider""></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'excel',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/xls.png""> XLS</a></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'doc',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/word.png""> Word</a></li>" &
                                                                    "<!-- <li><a onclick=""$('#{0}').tableExport({type:'powerpoint',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/ppt.png""> PowerPoint </a></li>-->" &
                                                                    "<li class=""divider""></li>" &
                                                                    "<li><a onclick=""$('#{0}').tableExport({type:'png',escape:'false'});"" href=""#""> " &
                                                                        "<img width=""24px"" src=""icons/png.png""> PNG</a></li>" &
                                                                    "<!--<li><a onclick=""$('#{0}').tableExport({type:'pdf',pdfFontSize:'7',escape:'false'});"" href=""#""> " &
                                                                    "<img width=""24px"" src=""icons/pdf.png""> PDF </a></li>-->" &
                                                                "</ul>" &
                                                                "{1}" &
                                                            "</div> <!-- btn-group -->"
    ''' <summary>
    ''' Wraps {0} in a textoAyudaTabla span; the value is inserted as-is, so any markup in it is
    ''' kept.
    ''' </summary>
    Public Const TEXTO_SPAN As String = "<span class=""textoAyudaTabla"">" & _
                                                               "{0}" & _
                                                            "</span>"

    ''' <summary>
    ''' With {0} = "t1" and {1} = "Tabla Inicial" this yields &lt;h4 id="tituloTabla_t1"&gt;Tabla
    ''' Inicial&lt;/h4&gt;; {0} must differ per table on one page to keep the ids unique.
    ''' </summary>
    Public Const NOMBRE_TABLA As String = "<h4 id=""tituloTabla_{0}"">{1}</h4>"

    ''' <summary>
    ''' Opens a striped table with id {0} and puts {1}, the header row markup, inside thead; tbody
    ''' is left open for the rows, and PIE_TABLA must follow to close both tbody and table.
    ''' </summary>
    Public Const CABECERA_TABLA As String = "<table id=""{0}"" class=""table table-striped"">" & _
                                                "<thead>" & _
                                                    "{1}" & _
                                                "</thead>" & _
                                                "<tbody>"

    Public Const PIE_TABLA As String = "</tbody></table>"
    ''' <summary>
    ''' An empty span with only the pagebreak class; any break it causes depends on that class in
    ''' the stylesheets.
    ''' </summary>
    Public Const SALTO_PAGINA As String = "<span class=""pagebreak""></span>"
    ''' <summary>
    ''' The footer block alone, with {0} as name and an empty paginaFooter div; unlike
    ''' PIE_PAGINA_CON_PAGINACION, which wraps the same block, it closes no container divs.
    ''' </summary>
    Public Const PAGINACION As String = "<div CLASS=""piePagina""><div class=""nombreFooter"">{0}</div><div class=""paginaFooter""></div></div>"

    ''' <summary>
    ''' Ends a page opened with a title fragment: closes cuerpoContenido, adds the footer with {0}
    ''' as name, then closes contenedor, body and html.
    ''' </summary>
    Public Const PIE_PAGINA_CON_PAGINACION As String = "</div><!-- CuerpoContenido -->" & _
                                                        "<div CLASS=""piePagina"">" & _
                                                            "<div class=""nombreFooter"">{0}</div>" & _
                                                            "<div class=""paginaFooter""></div>" & _
                                                        "</div>" & _
                                                    "</div> <!-- Contenedor -->" & _
                                                "</body>" & _
                                            "</html>"

    ''' <summary>
    ''' Same closing with no footer and no placeholder, so it can be appended without formatting.
    ''' </summary>
    Public Const PIE_PAGINA_SIN_PAGINACION As String = "</div><!-- CuerpoContenido -->" & _
                                                    "</div> <!-- Contenedor -->" & _
                                                "</body>" & _
                                            "</html>"

    ''' <summary>
    ''' Closes one div, not two, then emits the footer with {0} and ends the document, so the footer
    ''' sits after the div it closed.
    ''' </summary>
    Public Const PIE_PAGINA_SIN_PAGINACION_2 As String = "</div> <!-- Contenedor -->" &
                                                         "<div CLASS=""piePagina"">" &
                                                             "<div class=""nombreFooter"">{0}</div>" &
                                                             "<div class=""paginaFooter""></div>" &
                                                         "</div>" &
                                                     "</body>" &
                                                 "</html>"

    ''' <summary>
    ''' Spanish for "untitled".
    ''' </summary>
    Public Const SIN_TITULO_INFORME_NL As String = "Sin título"


#End Region


#Region "[APP_MSG_INFORME_FLECHAS_Y_TENSIONES_NL]"
    ''' <summary>
    ''' Captions for the sag and tension report: APP_MSG_1 is the title, APP_MSG_2 the units note,
    ''' and APP_MSG_4 to APP_MSG_6 head the initial, after-creep and after-load tables.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_FLECHAS_Y_TENSIONES_NL
        Public Const APP_MSG_1 As String = "FLECHAS Y TENSIONES"
        Public Const APP_MSG_2 As String = "Tenses en daN. Flechas en metros. Vanos en metros. Cs es la relación entre la carga de rotura del cable y su tracción máxima."
        ''' <summary>
        ''' Cable data table with six slots in fixed order: {0} cross-section mm², {1} weight kg/m,
        ''' {2} breaking load kg, {3} expansion coefficient 1/ºC, {4} elastic modulus kg/mm², {5}
        ''' diameter mm. The units are written into the markup, so arguments must follow this order.
        ''' </summary>
        Public Const APP_MSG_3 As String = "<table class=""tablaDetalles"">" & _
                                                "<tr><td>Sección</td><td>{0} mm²</td></tr>" & _
                                                "<tr><td>Peso</td><td>{1} Kg/m</td></tr>" & _
                                                "<tr><td>Carga de Rotura</td><td>{2} Kg</td></tr>" & _
                                                "<tr><td>Coef. Dilatación</td><td>{3} 1/ºC</td></tr>" & _
                                                "<tr><td>Módulo elasticidad</td><td>{4} Kg/mm²</td></tr>" & _
                                                "<tr><td>Diámetro</td><td>{5} mm</td></tr>" & _
                                           "</table>"
        Public Const APP_MSG_4 As String = "Tabla Inicial"
        Public Const APP_MSG_5 As String = "Tabla Despues de Fluencia"
        Public Const APP_MSG_6 As String = "Tabla Despues de Carga"
    End Class

#End Region

#Region "[APP_MSG_INFORME_ESFUERZOS_NL]"
    ''' <summary>
    ''' Captions for the total-load report; APP_MSG_2 formats a support label, so 12 gives "Apoyo
    ''' 12".
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_ESFUERZOS_NL

        Public Const APP_MSG_1 As String = "ESFUERZO TOTAL"

        Public Const APP_MSG_2 As String = "Apoyo {0}"
        Public Const APP_MSG_3 As String = "<b><u>APOYO SELECCIONADO</u></b>"

        ''' <summary>
        ''' Two rows of real phase and mass distances in metres, {0} then {1}; it uses the
        ''' tablaDetalles2 class, not tablaDetalles.
        ''' </summary>
        Public Const APP_MSG_5 As String = "<table class=""tablaDetalles2"">" & _
                                            "<tr><td> D.Fases Real (m): </td><td> {0} </td></tr>" & _
                                            "<tr><td> D.Masa  Real (m): </td><td> {1} </td></tr></table>"
        Public Const APP_MSG_6 As String = "- - -"
        ''' <summary>
        ''' Foundation summaries as HTML lines: the monolithic form takes two values (a, h) and the
        ''' TetraBloque form three (b, H, c); each line, the last included, ends with &lt;br/&gt;.
        ''' </summary>
        Public Const APP_MSG_9 As String = "<u>Fundaciones (Monolíticas)</u><br/>a : {0}<br/>h : {1}<br/>"
        Public Const APP_MSG_10 As String = "<u>Fundaciones (TetraBloque)</u><br/>b : {0}<br/>H : {1}<br/>c : {2}<br/>"

    End Class
#End Region

#Region "[APP_MSG_INFORME_TABLA_LN]"
    ''' <summary>
    ''' Title text for the TABLA LN report.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_TABLA_LN
        Public Const APP_MSG_1 As String = "TABLA LN"
        Public Const APP_MSG_2 As String = "- - -"
    End Class

#End Region


#Region "[APP_MSG_INFORME_AP_SELECCIONADOS_LN]"
    Public NotInheritable Class APP_MSG_INFORME_AP_SELECCIONADOS_LN
        Public Const APP_MSG_1 As String = "APOYOS SELECCIONADOS"
        ''' <summary>
        ''' Three-line label: " Ángulo", then {0} and {1}, each indented two spaces. Lines are
        ''' joined with vbNewLine (CR+LF), which HTML renders as ordinary whitespace unless the
        ''' target keeps line breaks.
        ''' </summary>
        Public Const APP_MSG_2 As String = " Ángulo" & vbNewLine & _
                                            "  {0}" & vbNewLine & _
                                            "  {1}"
        ''' <summary>
        ''' The spaces in these fragments, as in " ºSex." and "Zona ", are part of the text and end
        ''' up in whatever they are joined to.
        ''' </summary>
        Public Const APP_MSG_3 As String = "Desv."
        Public Const APP_MSG_4 As String = "Comp."
        Public Const APP_MSG_5 As String = " ºSex."
        Public Const APP_MSG_6 As String = " ºCen."
        Public Const APP_MSG_7 As String = "-ANG"
        Public Const APP_MSG_8 As String = "Zona "
        ''' <summary>
        ''' Declared As Char, not String, so it can be used wherever a single Char is required.
        ''' </summary>
        Public Const APP_MSG_9 As Char = "-"c
        Public Const APP_MSG_10 As String = "- - -"

        ''' <summary>
        ''' Line summary with voltage {0} in kV, {1} conductors and {2} earth wires; the inline
        ''' margin-top of 25px applies whatever the stylesheet says.
        ''' </summary>
        Public Const APP_MSG_11 As String = "<table class=""tablaDetalles"" style=""margin-top:25px"">" & _
                                                "<tr><td>Tensión:</td><td>{0} KV<br/></td></tr>" & _
                                                "<tr><td>Nº Conductores:</td><td>{1}<br/></td></tr>" & _
                                                "<tr><td>Nº Hilos Tierra:</td><td>{2}<br/></td></tr>" & _
                                            "</table>"

    End Class
#End Region

#Region "[APP_MSG_INFORME_COND_CALCULO_LN]"
    ''' <summary>
    ''' Title and column headers for the calculation-conditions report; each array entry is one
    ''' header cell in column order, and &lt;br/&gt; inside an entry wraps that cell.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_COND_CALCULO_LN
        Public Const APP_MSG_1 As String = "CONDICIONES DE CÁLCULO"
        Public Const APP_MSG_2 As String = "- - -"

        ''' <summary>
        ''' ReadOnly fixes only the array reference; assigning an element changes that header for
        ''' every later report in the process, so the contents must be treated as constant.
        ''' </summary>
        Public Shared ReadOnly APP_MSG_CAB_ZONAS As String() = {"Denominación", "Descripción"}
        Public Shared ReadOnly APP_MSG_CAB_TIPOS_APOYOS As String() = {"Denominación", "Tipo de cadena", "Inicio-Fin de línea"}

        ''' <summary>
        ''' Eleven climate columns. The second and third entries hold {0}, the D threshold that
        ''' splits the two conductor wind pressures, so this header must be formatted with that
        ''' value before use; with 20 they read D&lt;=20 and D&gt;20.
        ''' </summary>
        Public Shared ReadOnly APP_MSG_CAB_COND_CLIMA As String() = {"Descripción", "Presión viento<br/> (daN/m^2)<br/> conductor<br/>(D<={0})", "Presión viento<br/> (daN/m^2)<br/>conductor<br/> (D>{0})", "Presión viento<br/> (daN/m^2) torre", "Presión viento<br/> (daN/m^2)<br/> contrapeso", "Presión viento<br/> (daN/m^2)<br/ >aisladores", "Espesor de hielo<br/> (cm)", "Peso a través<br/> de fórmula<br/> (x*(d)^0.5)<br/> (daN/m)", "Densidad hielo<br/> (Kg/m^3)", "Carga hielo<br/> adicional<br/> (daN/m)", "Temperatura<br/> (ºC)"}
        ''' <summary>
        ''' Single-slot sentence listing the climate cases for creep; being a Const, it is fixed at
        ''' compile time, unlike the arrays around it.
        ''' </summary>
        Public Const CASO_CLIMA_FLUENCIA_LENTA As String = "Casos de clima para fluencia lenta: {0}"
        ''' <summary>
        ''' One-entry header for the after-creep climate cases.
        ''' </summary>
        Public Shared ReadOnly APP_MSG_CAB_COND_CLIMA_FLUENCIA_CARGA As String() = {"Casos de clima para despues de fluencia"}
        ''' <summary>
        ''' Twelve headers for structure load cases; the last asks whether cable loads are adjusted,
        ''' and APP_MSG_CAB_CARGAS_ESTRUCTURAS_AJUSTES holds the five headers of those adjustments.
        ''' </summary>
        Public Shared ReadOnly APP_MSG_CAB_CARGAS_ESTRUCTURAS As String() = {"Descripción", "Caso de clima", "Condición del cable", "Dirección del viento", "Ángulo de viento", "Factor de cargas para fuerzas verticales", "Factor de carga para fuerzas debidas al viento", "Factor de carga longitudinal debido a la tensión del cable", "Factor de carga transversal debido a la tensión del cable", "Coeficiente de seguridad de la torre", "Tipos de torre sobre la que se aplica", "Ajustes de cargas de cables ¿Se ajustan?"}
        Public Shared ReadOnly APP_MSG_CAB_CARGAS_ESTRUCTURAS_AJUSTES As String() = {"Tipos de cable", "Se aplica a ...", "Tipo", "Valor 1 (%)", "Valor 2 (cantidad)"}
        ''' <summary>
        ''' Three headers for sag limits, followed by four for chain deviation angles: climate, wind
        ''' coefficient, minimum and maximum angle.
        ''' </summary>
        Public Shared ReadOnly APP_MSG_CAB_COND_FLECHA As String() = {"Límite", "Condición de clima", "Condición de cable"}
        Public Shared ReadOnly APP_MSG_CAB_ANG_DESVIO_CADENA As String() = {"Condición de clima", "Coeficiente viento", "Ángulo mínimo", "Ángulo máximo"}
    End Class

#End Region

#Region "[APP_MSG_INFORME_ANG_DESVIO_CAD]"
    ''' <summary>
    ''' The title text here reads DISTANCIAS.
    ''' </summary>
    Public NotInheritable Class APP_MSG_INFORME_ANG_DESVIO_CAD
        Public Const APP_MSG_1 As String = "DISTANCIAS"
        ''' <summary>
        ''' "- - -" is repeated as a separate constant in several classes, so changing one class's
        ''' copy leaves the others unchanged.
        ''' </summary>
        Public Const APP_MSG_2 As String = "- - -"

    End Class

#End Region

#End Region



End Module
