' Displays a sags-and-tensions report for one conductor of the line as an HTML page in an embedded
' Gecko browser. Show stores the conductor position and builds the temporary file path. The Shown
' handler then writes the page with CrearPaginaWeb and navigates to it while holding the
' controller's shared lock, and FormClosing deletes the file. CrearPaginaWeb walks cable-condition
' passes, cantons and spans, asking the shared configuration for tense, sag and safety coefficient
' under each climate, and CabeceraTabla supplies each zone table's header. Imprimir prints the
' loaded page, and a custom context menu offers select-all and copy.
Imports Gecko
Imports Gecko.Events

Public Class FVisorInformeTendidos_NL

#Region "Atributos"
    ''' <summary>
    ''' Set in the constructor and cleared on the first Load, so scaling runs once per instance even
    ''' if Load fires again.
    ''' </summary>
    Private esPrimeraVez As Boolean

    ''' <summary>
    ''' Index of the conductor being reported: selects the conductor from the line's list and tells
    ''' each canton which conductor to check for presence.
    ''' </summary>
    Private posConductorNL As Int32
    ''' <summary>
    ''' Full path of the generated HTML file. Show sets it, the Shown handler writes and loads it,
    ''' and FormClosing deletes it, so Show must run before the form appears.
    ''' </summary>
    Private destino As String
    ''' <summary>
    ''' Replaces the browser's own context menu (see navegadorWeb_ShowContextMenu); built once in
    ''' the constructor.
    ''' </summary>
    Private popup As ContextMenu
#End Region


#Region "Constructor"
    Sub New()
        MyBase.New()
        esPrimeraVez = True
        posConductorNL = 0


        InitializeComponent()
        ' Double buffering with all painting in WM_PAINT reduces flicker during the fades and the
        ' repaint done on every Move.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        CrearPopup()
    End Sub
#End Region


#Region "Métodos de la Clase"
    ''' <summary>
    ''' Builds the two-item menu once; each item forwards to the browser's own select-all or copy
    ''' command.
    ''' </summary>
    Private Sub CrearPopup()
        Dim contextoMitem1 As New MenuItem("Seleccionar todo")
        Dim contextoMitem2 As New MenuItem("Copiar")

        AddHandler contextoMitem1.Click, AddressOf SeleccionarTodo
        AddHandler contextoMitem2.Click, AddressOf Copiar

        popup = New ContextMenu(New MenuItem() {contextoMitem1, contextoMitem2})
    End Sub

    ''' <summary>
    ''' Shadows the base Show so callers pass the page id and conductor position. Both must be
    ''' stored before MyBase.Show, because the Shown handler reads them. Example: idPagina 7 gives
    ''' the web directory followed by "Postewin_7.html".
    ''' </summary>
    Public Shadows Sub Show(ByVal idPagina As Int32, ByVal posConductorNL As Int32)
        Me.posConductorNL = posConductorNL

        Me.destino = MRestaurarGuardarConfiguraciones.GetDirectorioWWW() & String.Format("Postewin_{0}.html", idPagina)
        MyBase.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Scaling is applied only the first time, since scaling an already scaled form again would
        ' enlarge it twice.
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FVisorInformesTendidos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The fade runs on every close, before the file is removed.
        MFuncionesGenericas.FormFade(Me, "out")

        ' Any error while deleting the file is swallowed, so the form still closes.
        Try
            System.IO.File.Delete(destino)
        Catch
        End Try
    End Sub

    Private Sub FVisorInformesTendidos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Page generation, navigation and the InformeCargado notification all run under the
        ' controller's shared lock, so other code locking the same object cannot interleave with
        ' this report being loaded.
        SyncLock FControladorMDI.objSync
            CrearPaginaWeb(destino)

            navegadorWeb.Navigate(destino)
            FControladorMDI.InformeCargado()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Builds the whole page as one string and writes it to destino. There is one pass per cable
    ''' condition; within a pass, cantons are visited in list order. A new table starts at the first
    ''' canton of a pass (non-linear conductors) or whenever the zone changes. Each span of a canton
    ''' becomes one row, and each climate of the zone becomes one column.
    ''' </summary>
    Private Sub CrearPaginaWeb(ByVal destino As String)
        Dim canton As MClases_Genericas_NL.CCantonNL
        Dim apoyoInicial As MClases_Genericas.CApoyo = Nothing
        Dim apoyoFinal As MClases_Genericas.CApoyo = Nothing
        Dim criterioMasDesfavorable As MClases_Genericas_NL.CondicionMasDesfavorable
        Dim tenseMxInt, tenseMxExt As Double

        Dim clima As MClases_Genericas_NL.CCondicionClimaNL
        Dim conductor As MClases_Genericas_NL.CConductorNL
        Dim pendiente As Double
        Dim tense, flecha As Double

        Dim primerApoyoCanton As Int32 = 1
        Dim ultimoApoyoCanton As Int32 = 1
        Dim sobreCarga As Double
        Dim proCondUsada As Boolean

        Dim criteriosMasDesfavorables() As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
        Dim diferenciaCotas As Double = 0.0#
        Dim areaPeso As Double


        Dim posZona As Integer = -1
        Dim ultimaPosZona As Integer = -1

        Dim tagCabecera As String
        Dim horizontal As Double

        Dim tensionDeCorte As Double
        Dim tipoCondicionCable As MClases_Genericas_NL.ETipoCondicionesCable
        Dim islaAnalizada As Object
        Dim tenseTemp As Double

        Dim vanoAnterior As Double = 0.0
        Dim vanoPosterior As Double = 0.0

        Dim datos As String
        ' Every value in the tables belongs to this single conductor, which is picked by the
        ' position given to Show.
        conductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(posConductorNL)
        criterioMasDesfavorable = Nothing
        islaAnalizada = Nothing
        ' One value is read up front and passed unchanged to every CalcularSobreCarga call below.
        tenseTemp = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetValorCorteDiametroCable

        '*********************************************** Primera Hoja

        Dim contTablas As Int32 = 0

        Dim conductorLeido As Boolean = False

        '********************BUCLE PARA IR PINTANDO LOS VANOS*****************
        Dim esConductorInterrumpidoYCalculadoConValorExterior As Boolean = (conductor.GetEsLineal = False AndAlso conductor.GetHilos_Int_Ext_Diferentes() = True)

        With conductor
            datos = "<!DOCTYPE html>" &
                    "<html>" &
                    "<head>" &
                    "<title>PosteWin</title> " &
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

            ' Header placeholders are filled in order. First {0} becomes the title. Then {2}
            ' becomes the conductor data table, whose own {0} to {5} are replaced inside that
            ' inner string before insertion. The name goes into {1} last.
            datos = datos.Replace("{0}", "FLECHAS Y TENSIONES")

            datos = datos.Replace("{2}", "<div class=""detallesPaginaTendido1""> {0}</div>".Replace("{0}",
                                        ("<table class=""tablaDetalles"">" &
                                        "<tr><td>Sección</td><td>{0} mm²</td></tr>" &
                                        "<tr><td>Peso</td><td>{1} Kg/m</td></tr>" &
                                        "<tr><td>Carga de Rotura</td><td>{2} Kg</td></tr>" &
                                        "<tr><td>Coef. Dilatación</td><td>{3} 1/ºC</td></tr>" &
                                        "<tr><td>Módulo elasticidad</td><td>{4} Kg/mm²</td></tr>" &
                                        "<tr><td>Diámetro exterior</td><td>{5} mm</td></tr>" &
                                    "</table>").Replace("{0}", .GetSeccion).Replace("{1}", .GetPesoUnitario).Replace("{2}", .GetCargaDeRotura).Replace("{3}", .GetHilosExt_CoefDilTerm).Replace("{4}", .GetHilosExt_ModuloElast).Replace("{5}", .GetDiametroExterior)))


            'Datos de cabecera
            datos = datos.Replace("{1}", System.Web.HttpUtility.HtmlEncode(conductor.GetNombreConReferencia))

            ' A linear conductor gets a single pass. Any other conductor gets three passes, one
            ' per cable condition.
            Dim dieMin As Int32 = 1
            Dim dieMax As Int32 = If(.GetEsLineal = True, 1, 3) 'Si Entra aqui con una conductor HADA muestra 3 tablas!!! Para instalación es lo que hace.

            For die As Int32 = dieMin To dieMax
                ' The pass number minus one is cast to the condition enum, so pass 1 uses the enum
                ' value 0. A linear conductor only ever uses that condition.
                Dim condicionCable As MClases_Genericas_NL.ETipoCondicionesCable = die - 1
                ' For non-linear conductors this forces a new titled table at the first canton of
                ' each pass. For linear conductors it starts False, so a table opens only when the
                ' zone differs from ultimaPosZona, which is -1 before the first canton.
                Dim esInicial As Boolean = If(.GetEsLineal = True, False, True)
                ' The number the first table of this pass will receive, used by the centring
                ' script after the pass.
                Dim tablaInicialPasada As Int32 = contTablas + 1

                For Each canton In MConfiguracionEjecutable.General.GetListadoCantonesNL()
                    'Comprobamos si estamos en la misma Zonas.
                    primerApoyoCanton = canton.GetIndexApoyoInicial()  'Desde la clase CCanton están ordenados de forma ascendente
                    ' The zone is taken from the canton's first support and decides which
                    ' climates, and therefore which columns, the table has.
                    posZona = MConfiguracionEjecutable.General.GetListadoApoyos(primerApoyoCanton).GetCatenariaDER(-2).GetIndexZona()

                    ultimoApoyoCanton = canton.GetIndexApoyoFinal()

                    If esInicial = True OrElse posZona <> ultimaPosZona Then
                        ' Closes the previous zone's table and its title div when the zone changes
                        ' in mid-pass. At the start of a pass nothing is closed here, because the
                        ' previous pass closed its own table after its canton loop.
                        If Not esInicial AndAlso ultimaPosZona <> -1 AndAlso ultimaPosZona <> posZona Then datos &= "</tbody></table></div>" 'Comprobamos si estamos pintando por primera vez

                        ' The counter spans all passes, so table ids stay unique across the whole
                        ' page. Example: three passes of two zones each give Tabla_1 to Tabla_6.
                        contTablas = contTablas + 1
                        datos &= "<div class=""tituloConTabla"">"

                        If esInicial Then
                            Select Case condicionCable
                                Case ETipoCondicionesCable.CABLE_NUEVO
                                    datos &= "<h4 id=""tituloTabla_{0}"">{1}</h4>".Replace("{0}", contTablas).Replace("{1}", "Tabla Inicial")
                                Case ETipoCondicionesCable.DESPUES_FLUENCIA 'De Montaje en Cable Nuevo y en Cable Viejo (bueno es lo mismo para nosotros!)
                                    datos &= "<h4 id=""tituloTabla_{0}"">{1}</h4>".Replace("{0}", contTablas).Replace("{1}", "Tabla Despues de Fluencia")
                                Case ETipoCondicionesCable.DESPUES_TEMPORAL
                                    datos &= "<h4 id=""tituloTabla_{0}"">{1}</h4>".Replace("{0}", contTablas).Replace("{1}", "Tabla Despues de Carga")
                            End Select
                        End If

                        ' The same id is used by the export menu's jQuery selectors and by the
                        ' table element, so the two must stay equal.
                        tagCabecera = "Tabla_" & contTablas

                        datos &= ("<div class=""btn-group"">" &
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
                             "</div> <!-- btn-group -->").Replace("{0}", tagCabecera).Replace("{1}", CStr(String.Format("<span class=""textoAyudaTabla"">{0}</span>", "Tenses en daN. Flechas en metros. Vanos en metros. Cs es la relación entre la carga de rotura del cable y su tracción máxima.")))

                        ' The header is built for the current zone, so its column count matches
                        ' the climate cells written for each row of that zone.
                        datos &= "<table id=""{0}"" class=""table table-striped"">".Replace("{0}", tagCabecera) &
                                    "<thead>{0}</thead>".Replace("{0}", CabeceraTabla(posZona)) &
                                "<tbody>"

                        esInicial = False
                    End If

                    ' Remembered after every canton, and across passes, so the next canton can
                    ' detect a zone change.
                    ultimaPosZona = posZona

                    'rellenamos la fila con la tablaSeparadores
                    Do While primerApoyoCanton <> ultimoApoyoCanton

                        'Al no ser una selección puntual, el primer vanoParcial es el vano del poste inicial. No obstante al estar pareado con todos los demás conductores es cogidos el vano de la cadena DER.
                        apoyoInicial = MConfiguracionEjecutable.General.GetListadoApoyos(primerApoyoCanton)
                        ' Rows pair each support with the next one. A canton from support 3 to 6
                        ' gives rows 3-4, 4-5 and 5-6, and a canton whose first and last support
                        ' are equal gives no rows.
                        apoyoFinal = MConfiguracionEjecutable.General.GetListadoApoyos(primerApoyoCanton + 1)

                        vanoAnterior = apoyoInicial.GetCatenariaDER(-2).GetVano()
                        ' The second span argument given to CalcularTense is the canton's ruling
                        ' span, not the following span.
                        vanoPosterior = canton.GetVanoRegulacion()

                        pendiente = apoyoInicial.GetCatenariaDER(-2).GetDesnivel

                        ' Only the canton's last span gets the bottom-border class, which visually
                        ' separates cantons.
                        datos &= "<tr " & If(primerApoyoCanton = ultimoApoyoCanton - 1, " class=""colorBorderBottomFinDeCanton""", "") & ">"
                        datos &= "<td>" & apoyoInicial.GetDenominacion & "<br/> " & apoyoFinal.GetDenominacion & "</td>"
                        datos &= "<td>" & CStr(Math.Round(vanoAnterior, 1)) & "</td>"
                        datos &= "<td>" & CStr(Math.Round(canton.GetVanoRegulacion(), 1)) & "</td>"

                        ' These labels give the line order of every value cell in the row, so each
                        ' cell below must write its values in the same order.
                        If esConductorInterrumpidoYCalculadoConValorExterior Then
                            datos &= "<td>T<br/> T-int<br/>T-ext<br/>F<br/>Cs</td>"
                        Else
                            datos &= "<td>T<br/> F<br/>Cs</td>"
                        End If


                        ' When the conductor is absent from this canton, every climate cell shows
                        ' the marker character instead of calculated values.
                        conductorLeido = canton.GetConductoresDisponibles(posConductorNL)
                        ' Iterates the same climate list that CabeceraTabla counts for its
                        ' colspan, so cells stay aligned with the header columns.
                        For Each clima In MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL().GetListadoClimas(posZona)

                            If conductorLeido = True Then
                                sobreCarga = .CalcularSobreCarga(tenseTemp, clima, True)
                                ' criterioMasDesfavorable, tenseMxInt and tenseMxExt are handed to
                                ' CalcularTense here and read just below. The bold tests and the
                                ' extra T-int/T-ext lines rely on this call having filled them.
                                tense = MConfiguracionEjecutable.General.CalcularTense(clima.GetTemperatura, condicionCable, posZona, vanoAnterior, vanoPosterior, pendiente, sobreCarga, conductor, criterioMasDesfavorable, canton, tenseMxInt, tenseMxExt, 0.0R)

                                datos &= "<td>"
                                If tense = -1 Then 'Puede ser que no este definina una tabla de cable viejo para una zona y es interna (conductor HADA y HEDRA)
                                    ' The placeholder count matches the row labels: five lines for
                                    ' the inner/outer layout, three otherwise.
                                    For d = 1 To If(esConductorInterrumpidoYCalculadoConValorExterior, 5, 3)
                                        datos &= "###<br/>"
                                    Next

                                    datos &= "</td>"
                                Else
                                    'Colorea de Negrita la Carga mas desfavorable del par Cable y Condicion climatologica para la tabla que pinta ninguna debe de ser la

                                    If (clima Is criterioMasDesfavorable.condiciones.GetCondicionClima()) AndAlso
                                   (condicionCable = criterioMasDesfavorable.condiciones.GetCondicionCable() OrElse _
                                    conductor.GetEsLineal = True) AndAlso _
                                    (Not criterioMasDesfavorable.esConCoeficienteSeguridad) Then

                                        ' Math.Round with 0 digits rounds midpoints to even, so
                                        ' 1234.5 shows as 1234 and 1235.5 as 1236. The & operator
                                        ' formats the number with the current culture's decimal
                                        ' separator.
                                        datos &= "<b>" & Math.Round(tense, 0) & "</b>"
                                    Else
                                        datos &= Math.Round(tense, 0)
                                    End If

                                    If esConductorInterrumpidoYCalculadoConValorExterior Then
                                        datos &= "<br/>" & Math.Round(tenseMxInt, 0) & "<br/>" & Math.Round(tenseMxExt, 0)
                                    End If

                                    'flecha
                                    datos &= "<br/>" & Math.Round(MConfiguracionEjecutable.General.CalcularFlecha(tense, sobreCarga, vanoAnterior, pendiente), 2) & "<br/> "

                                    'Coeficiente de Seguridad!
                                    If (clima Is criterioMasDesfavorable.condiciones.GetCondicionClima()) AndAlso (condicionCable = criterioMasDesfavorable.condiciones.GetCondicionCable() OrElse conductor.GetEsLineal = True) AndAlso criterioMasDesfavorable.esConCoeficienteSeguridad Then
                                        ' The B value is read from the same GetCatenariaDER(-2) as
                                        ' the span and slope, so all inputs describe the same
                                        ' span.
                                        datos &= "<b>" & Math.Round(MConfiguracionEjecutable.General.CalcularCoeficienteSeguridad(tense, sobreCarga, conductor, vanoAnterior, pendiente, apoyoInicial.GetCatenariaDER(-2).GetB()), 2) & "</b></td>"
                                    Else
                                        datos &= Math.Round(MConfiguracionEjecutable.General.CalcularCoeficienteSeguridad(tense, sobreCarga, conductor, vanoAnterior, pendiente, apoyoInicial.GetCatenariaDER(-2).GetB()), 2) & "</td>"
                                    End If

                                End If
                            Else
                                ' Writes the marker on three lines, one per line of the standard
                                ' layout.
                                datos &= "<td>" & CStr(MConfiguracion.CARACTER_CONDUCTOR_NO_EN_CANTON) & "<br/> " & CStr(MConfiguracion.CARACTER_CONDUCTOR_NO_EN_CANTON) & "<br/> " & CStr(MConfiguracion.CARACTER_CONDUCTOR_NO_EN_CANTON) & "</td>"
                            End If
                        Next
                        datos &= "</tr>"
                        ' Advancing the start support walks the canton span by span until the
                        ' next-to-last support has produced its row.
                        primerApoyoCanton += 1
                    Loop
                Next
                ' Closes the last table of the pass together with its title div, so the next pass
                ' starts outside any table.
                datos &= "</tbody></table>"
                datos &= "</div>"
                ' Runs once per pass with the first table number of that pass, the one with the title.
                datos &= "<script type=""text/javascript"">centrarTituloEnTabla('tituloTabla_" & CStr(tablaInicialPasada) & "','Tabla_" & CStr(tablaInicialPasada) & "');</script>"
            Next


            ' Falls back to "Sin título" when the project has no name. The footer template's {0}
            ' is filled after the whole body is built.
            datos &= ("</div><!-- CuerpoContenido --><div CLASS=""piePagina""><div class=""nombreFooter"">{0}</div><div class=""paginaFooter""></div></div>" &
"</div> <!-- Contenedor -->" &
"</body>" &
"</html>").Replace("{0}", If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()), MConfiguracionEjecutable.General.GetNombreProyecto(), "Sin título"))

            ' File.Create overwrites any earlier file at this path. The single-byte code page is
            ' needed for characters such as ², º and accented letters in the text.
            Dim sw As IO.StreamWriter = New IO.StreamWriter(IO.File.Create(destino), System.Text.Encoding.GetEncoding("Windows-1252"))
            sw.WriteLine(datos)
            ' Closing the writer flushes the text and releases the file, so the browser can read
            ' it and FormClosing can delete it.
            sw.Close()
        End With
    End Sub

    ''' <summary>
    ''' Builds the two header rows for one zone. The first four columns span both rows, followed by
    ''' one cell spanning every climate of the zone. Example: with 4 climates the first row covers 4
    ''' + 4 = 8 columns, matching the 4 fixed cells plus 4 climate cells of each body row.
    ''' </summary>
    Private Function CabeceraTabla(posZona As Int32) As String
        Dim estadosCableCondicion As Int32 = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL().GetListadoClimas(posZona).Count
        Dim cabecera As String
        Dim climaLB As MClases_Genericas_NL.CCondicionClimaNL
        'Apuntamos a estados de cable

        cabecera = "<tr class=""warning"">"
        cabecera &= "<th rowspan=""2"">" & "A. Ini<br/> A. Fin." & "</th>"
        cabecera &= "<th rowspan=""2"">" & "Vano" & "</th>"
        cabecera &= "<th rowspan=""2"">" & "Vano<br/> Regul." & "</th>"
        cabecera &= "<th rowspan=""2"">" & "T<br/> F" & "</th>"

        cabecera &= "<th colspan=""" & CStr(estadosCableCondicion) & """>" & "Condiciones en " & MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetNombreZonaNL(posZona) & "</th>"
        cabecera &= "</tr>"

        cabecera &= "<tr class=""warning"">"

        ' The second row lists the climates in the same order the body loop writes them.
        For Each climaLB In MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL().GetListadoClimas(posZona)
            cabecera &= "<th>" & climaLB.GetDescripcion & "</th>"
        Next
        cabecera &= "</tr>"


        Return cabecera
    End Function

    ''' <summary>
    ''' Requests from the page to open a new window are passed with their event arguments to
    ''' ExportarInforme_NL.
    ''' </summary>
    Private Sub GeckoWebBrowser_CreateWindow(ByVal sender As Object, ByVal e As GeckoCreateWindow2EventArgs) Handles navegadorWeb.CreateWindow
        MFuncionesGenericas_NL.ExportarInforme_NL(e)
    End Sub

    Private Sub FVisorInformeTendidos_NL_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Lets the controller update its print buttons now that this report is gone.
        FControladorMDI.ComprobarBotonesImpresion(Me)
    End Sub

    ''' <summary>
    ''' Prints the loaded page. With no settings, the print dialog is used (silent printing off),
    ''' starting from the browser's global settings with headers and footers blanked and A4 paper of
    ''' 210 x 297 mm. With settings, printing is silent on a clone, so the caller's object is not
    ''' modified. The settings actually used are returned so the caller can print further reports
    ''' silently. Any failure returns Nothing.
    ''' </summary>
    Public Function Imprimir(ByRef configImpresion As nsIPrintSettings) As nsIPrintSettings
        Try
            ' Pumps messages until navigation finishes, so the print does not start on a partly
            ' loaded page.
            Do While navegadorWeb.IsBusy
                Application.DoEvents()
            Loop

            Dim window = navegadorWeb.Window.DomWindow

            Dim webBrowserPrint = Xpcom.QueryInterface(Of nsIWebBrowserPrint)(window)

            ' When settings are supplied, printing is silent. When they are not, the dialog is
            ' shown so the user picks the printer once.
            GeckoPreferences.User("print.always_print_silent") = If(Not (configImpresion Is Nothing), True, False)

            If configImpresion Is Nothing Then
                ' ByRef means the caller's variable ends up holding the settings object used here,
                ' whether global or cloned.
                configImpresion = webBrowserPrint.GetGlobalPrintSettingsAttribute()

                configImpresion.SetHeaderStrCenterAttribute("")
                configImpresion.SetHeaderStrLeftAttribute("")
                configImpresion.SetHeaderStrRightAttribute("")
                configImpresion.SetFooterStrCenterAttribute("")
                configImpresion.SetFooterStrLeftAttribute("")
                configImpresion.SetFooterStrRightAttribute("")

                configImpresion.SetPaperSizeUnitAttribute(nsIPrintSettingsConsts.kPaperSizeMillimeters)
                configImpresion.SetPaperWidthAttribute(210)
                configImpresion.SetPaperHeightAttribute(297)
            Else
                configImpresion = configImpresion.Clone()
            End If

            ' The print job title is the project name, then " - ", then the form caption; an empty
            ' project name leaves just the caption.
            configImpresion.SetTitleAttribute(MConfiguracionEjecutable.General.GetNombreProyecto & If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", " - ") & Text)

            webBrowserPrint.Print(configImpresion, Nothing)

            ' After printing, the current settings reflect the user's choices in the dialog, which
            ' lets the next call skip the dialog.
            Return webBrowserPrint.GetCurrentPrintSettingsAttribute()
        Catch e As Exception
            Return Nothing
        End Try
    End Function
#End Region

#Region "Eventos"
    Private Sub FVisorInformeNL_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Forces a repaint after each move, which works with the user-paint and double-buffer
        ' styles set in the constructor.
        Me.Refresh()
    End Sub

    Private Sub navegadorWeb_ShowContextMenu(ByVal sender As Object, ByVal e As Gecko.GeckoContextMenuEventArgs) Handles navegadorWeb.ShowContextMenu
        ' Replaces the browser's default menu with the two-item menu built in CrearPopup.
        e.ContextMenu = popup
    End Sub

    Private Sub SeleccionarTodo(ByVal sender As Object, ByVal e As EventArgs)
        navegadorWeb.SelectAll()
    End Sub

    Private Sub Copiar(ByVal sender As Object, ByVal e As EventArgs)
        navegadorWeb.CopySelection()
    End Sub
#End Region

End Class
