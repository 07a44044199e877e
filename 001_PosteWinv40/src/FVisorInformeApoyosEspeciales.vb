' Builds and shows a Crystal Reports document about special supports (apoyos especiales) and can
' print it. RellenarInformeApoyosEspeciales runs from the viewer's Load event. It walks every
' special support and fills three tables of the form's dataset: per-level connection rows with a
' drawn plan image, id rows, and hypothesis/stress rows paged by breakage. The Shown handler binds
' that dataset to the report under a lock shared with FControladorMDI and sets the report title.
' On close the viewer is detached and the report document is closed and disposed, so the form
' cannot be shown with the same report again.
Option Compare Text
Imports MConfiguracion = PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas
Imports System.Drawing.Printing
''' <summary>
''' Form that hosts the CrystalReportViewer (VisorCrystalReport) and owns both the dataset and the
''' report document it displays.
''' </summary>
Public Class FVisorInformeApoyosEspeciales

    '=========================MANEJADORES DE DATOS====================================
    Private DSInformeApoyoEspeciales As New DSInformeApoyoEspecial
    ''' <summary>
    ''' Report document owned by this form; it is closed and disposed in the FormClosed handler and
    ''' is not recreated afterwards.
    ''' </summary>
    Private informe As New CRInformeApoyosEspeciales
    ''' <summary>
    ''' Guard so EscalarFormulario runs at most once per instance, even if Load fires again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    '===========================CONSTRUCTOR================================
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Double buffering with all painting in WM_PAINT reduces flicker while the viewer redraws
        ' and while FormFade changes the form.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub
    '============================ METODOS ====================================
    Public Overloads Sub Show()
        MyBase.Show()
    End Sub
#Region "MANEJADORES INTERFAZ"
    ''' <summary>
    ''' Connects the filled dataset to the report and the report to the viewer, then sets the report
    ''' title shown by the viewer.
    ''' </summary>
    Private Sub FVisorInformeApoyosEspeciales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Binding and the InformeCargado notification happen under FControladorMDI.objSync, so
        ' they cannot interleave with other code holding the same lock.
        SyncLock FControladorMDI.objSync
            informe.SetDataSource(DSInformeApoyoEspeciales)
            VisorCrystalReport.ReportSource = informe
            FControladorMDI.InformeCargado()
        End SyncLock
        ' Title is "<project name> - <form caption>", or just the caption when the project name is
        ' empty, e.g. "Línea Norte - Apoyos" versus "Apoyos".
        informe.SummaryInfo.ReportTitle = _
        If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", MConfiguracionEjecutable.General.GetNombreProyecto & " - ") & _
        Me.Text
    End Sub
    Private Sub FVisorInformeApoyosEspeciales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub
    ''' <summary>
    ''' Order matters: the viewer's ReportSource is cleared before the report is closed and
    ''' disposed, so the viewer holds no reference to a disposed document. The print-button state is
    ''' refreshed first, while this form is still known to the controller.
    ''' </summary>
    Private Sub FVisorInformePortada_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.ComprobarBotonesImpresion(Me)
        VisorCrystalReport.ReportSource = Nothing
        informe.Close()
        informe.Dispose()
    End Sub

    Private Sub FVisorInformeApoyosEspeciales_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub
    ''' <summary>
    ''' Filling is triggered by the viewer control's own Load rather than the form's, so the tables
    ''' are populated once the viewer is created.
    ''' </summary>
    Private Sub VisorCrystalReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load
        RellenarInformeApoyosEspeciales()
    End Sub
#End Region
    ''' <summary>
    ''' For each special support, every cable point level gets connection rows (anterior A,
    ''' derivación D, posterior P) in DTDatosApoyoEspNiveles, sharing one plan image per level. Id
    ''' rows go to DTDatosApoyoID. Stress rows go to DTDatosApoyoEspHipotesis: one page for
    ''' hypotheses 1 to 3 plus break 1, then one extra page per four further breaks. Finally it sets
    ''' the nombreProyecto formula field.
    ''' </summary>
    Public Sub RellenarInformeApoyosEspeciales()
        Dim listadoConductoresEnLinea As List(Of CConductorEnLinea) = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea

        Dim dt_hip As DataTable = DSInformeApoyoEspeciales.Tables("DTDatosApoyoEspHipotesis")
        Dim dt_niveles As DataTable = DSInformeApoyoEspeciales.Tables("DTDatosApoyoEspNiveles")
        Dim dtID As DataTable = DSInformeApoyoEspeciales.Tables("DTDatosApoyoID")
        Dim dt_plantas As DataTable = DSInformeApoyoEspeciales.Tables(1)

        Dim hip1 As String = ""
        Dim hip2 As String = ""
        Dim hip3 As String = ""
        Dim hip4 As String = ""

        Dim cs_hip1 As Double = 0
        Dim cs_hip2 As Double = 0
        Dim cs_hip3 As Double = 0
        Dim cs_hip4 As Double = 0

        Dim propiedadX As Boolean

        Const identificadorNivel As String = "_nivel"
        Dim numConductoresPorFase As Integer = _
        MConfiguracionEjecutable.General.GetDatosGenerales.GetNumConductoresFase

        ' Only the levels table is emptied here; rows already in the hypothesis and id tables
        ' stay, so a second call appends to them.
        dt_niveles.Rows.Clear()
        For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If (apoyo.EsApoyoEspecial) Then
                Dim apoyoEspecial As CApoyo = apoyo
                Dim textoArmado As String = _
                    String.Format("ESFUERZO SOBRE APOYO {0}", apoyo.GetDenominacion)

                Dim numCable As Integer

                'Recorremos cada uno de los niveles de cables del apoyo
                Dim signo As Integer = 1
                ' Levels run from 0 up to and including GetMaxNivelSegunArmado, and each level's
                ' key is the support name plus "_nivel" plus the zero-based level, e.g.
                ' "AP7_nivel0".
                For nivel As Integer = 0 To apoyoEspecial.GetMaxNivelSegunArmado
                    Dim textoNivel As String = _
                        String.Format("NIVEL {0}", nivel + 1)

                    Dim imagen As Byte()
                    ' signo is the first cable number drawn in this level's image. It grows by one
                    ' for each connection row added, so numbering continues across levels of the
                    ' same support. The image is turned into bytes and disposed right away, and
                    ' the same byte array is stored in every row of this level.
                    Using imagenNivel As Image = crearImagenPlantaSegunNivel(apoyo, nivel, signo)
                        imagen = ImageToByte(imagenNivel)
                    End Using

                    Dim nivelAlgunCableRelleno As Boolean = False

                    'Recorremos los puntos de cable que tiene cada uno de los niveles
                    For numCable = 0 To apoyoEspecial.GetVectorPuntosCable.Length - 1
                        Dim puntoCable As CPuntoCable = apoyoEspecial.GetVectorPuntosCable(numCable)

                        ' Points are filtered by level, so a point whose level is outside
                        ' 0..GetMaxNivelSegunArmado never produces a connection row.
                        If puntoCable.GetNivel = nivel Then
                            ' GetX is scaled by 1000 before storage, e.g. 0.35 becomes 350.
                            Dim xCentroidePosteMM As Double = puntoCable.GetX * 1000
                            Dim textoConductores As String = ""

                            With puntoCable.GetCamposApoyoEspecial
                                ' A position of -1 means there is no conductor on that side.
                                ' Otherwise it indexes the global list of conductors in line, and
                                ' that entry supplies the name.
                                If .GetPosConductorAnterior <> -1 Then
                                    If listadoConductoresEnLinea(.GetPosConductorAnterior).EsConductor Then
                                        ' The bundle suffix is appended only when the entry is a
                                        ' conductor. 2 to 5 conductors per phase give DUPLEX
                                        ' through QUINTUPLEX, and any other count gives no suffix.
                                        Select Case numConductoresPorFase
                                            Case 2
                                                textoConductores = " DUPLEX"
                                            Case 3
                                                textoConductores = " TRIPLEX"
                                            Case 4
                                                textoConductores = " CUADRUDUPLEX"
                                            Case 5
                                                textoConductores = " QUINTUPLEX"
                                            Case Else
                                                textoConductores = ""
                                        End Select
                                    End If
                                    ' The row label combines the 1-based point number with the
                                    ' side letter, e.g. the third point's anterior connection is
                                    ' "C 3-A". Span, angle and height difference are rounded to 4
                                    ' decimals.
                                    dt_niveles.Rows.Add(apoyo.GetDenominacion + identificadorNivel + CStr(nivel), _
                                                        textoArmado, textoNivel, _
                                                        String.Format("C {0}-{1}", numCable + 1, "A"), _
                                                        listadoConductoresEnLinea(.GetPosConductorAnterior).GetNombreConReferencia & textoConductores, _
                                                       Math.Round(.GetVanoAnterior, 4),
                                                       Math.Round(.GetAnguloAnteriorSex, 4), Math.Round(.GetDesnivelAnterior, 4), xCentroidePosteMM, _
                                                       imagen)

                                    signo += 1
                                    nivelAlgunCableRelleno = True
                                End If

                                ' Reset before each side so a suffix from the previous connection
                                ' is not carried over when this one is not a conductor.
                                textoConductores = ""
                                If .GetPosConductorDerivacion <> -1 Then
                                    If listadoConductoresEnLinea(.GetPosConductorDerivacion).EsConductor Then
                                        Select Case numConductoresPorFase
                                            Case 2
                                                textoConductores = " DUPLEX"
                                            Case 3
                                                textoConductores = " TRIPLEX"
                                            Case 4
                                                textoConductores = " CUADRUDUPLEX"
                                            Case 5
                                                textoConductores = " QUINTUPLEX"
                                            Case Else
                                                textoConductores = ""
                                        End Select
                                    End If

                                    dt_niveles.Rows.Add(apoyo.GetDenominacion + identificadorNivel + CStr(nivel), _
                                                        textoArmado, textoNivel, _
                                                        String.Format("C {0}-{1}", numCable + 1, "D"), _
                                                        listadoConductoresEnLinea(.GetPosConductorDerivacion).GetNombreConReferencia & textoConductores, _
                                                        Math.Round(.GetVanoDerivacion, 4), Math.Round(.GetAnguloDerivacionSex, 4), Math.Round(.GetDesnivelDerivacion, 4), _
                                                        xCentroidePosteMM, imagen)

                                    signo += 1
                                    nivelAlgunCableRelleno = True
                                End If

                                'Conductor Posterior
                                textoConductores = ""
                                If .GetposConductorPosterior <> -1 Then
                                    If listadoConductoresEnLinea(.GetposConductorPosterior).EsConductor Then
                                        Select Case numConductoresPorFase
                                            Case 2
                                                textoConductores = " DUPLEX"
                                            Case 3
                                                textoConductores = " TRIPLEX"
                                            Case 4
                                                textoConductores = " CUADRUDUPLEX"
                                            Case 5
                                                textoConductores = " QUINTUPLEX"
                                            Case Else
                                                textoConductores = ""
                                        End Select
                                    End If
                                    dt_niveles.Rows.Add(apoyo.GetDenominacion + identificadorNivel + CStr(nivel), _
                                                        textoArmado, textoNivel, _
                                                        String.Format("C {0}-{1}", numCable + 1, "P"), _
                                                        listadoConductoresEnLinea(.GetposConductorPosterior).GetNombreConReferencia & textoConductores, _
                                                        Math.Round(.GetVanoPosterior, 4), Math.Round(.GetAnguloPosteriorSex, 4), Math.Round(.GetDesnivelPosterior, 4), _
                                                        xCentroidePosteMM, imagen)

                                    signo += 1
                                    nivelAlgunCableRelleno = True
                                End If
                            End With
                        End If
                    Next
                    ' An id row is added only for levels that produced at least one connection
                    ' row, so empty levels get no section in the report.
                    If nivelAlgunCableRelleno Then
                        dtID.Rows.Add(New Object() {apoyo.GetDenominacion + identificadorNivel + CStr(nivel)})
                        nivelAlgunCableRelleno = False
                    End If
                Next

                ' After its level ids, each support also gets an id row with its bare name.
                dtID.Rows.Add(New Object() {apoyo.GetDenominacion})

                ' Largest counterweight weight among the support's cable points; starting at 0
                ' means the result is 0 when no point has a positive weight.
                Dim maxContraPeso As Double = 0
                ' numCableEsf is the offset into stress columns: 0 selects hypotheses 1 to 3 plus
                ' break 1, and each extra page adds 4.
                Dim numCableEsf As Integer = 0
                For Each puntoCable As CPuntoCable In apoyoEspecial.GetVectorPuntosCable
                    If puntoCable.GetContraPeso.GetPeso > maxContraPeso Then maxContraPeso = puntoCable.GetContraPeso.GetPeso
                Next

                ' Builds the labels for the first page. Hypotheses 1 and 2 both use the
                ' normal-hypothesis coefficient, normal or reinforced depending on
                ' GetIndexSeguridad being 0. Hypothesis 3 uses 1.5 when RLAT is applied, otherwise
                ' the abnormal coefficient. Rounding to 3 decimals gives labels such as "3ª Hip.
                ' (Cs=1.5)".
                For grupoHip As Integer = 0 To 3
                    Select Case grupoHip
                        Case 0
                            If apoyoEspecial.GetIndexSeguridad = 0 Then
                                cs_hip1 = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal
                                hip1 = String.Format("{0}ª Hip. (Cs={1})", "1", Math.Round(cs_hip1, 3))
                            Else
                                cs_hip1 = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada
                                hip1 = String.Format("{0}ª Hip. (Cs={1})", "1", Math.Round(cs_hip1, 3))
                            End If
                        Case 1
                            If apoyoEspecial.GetIndexSeguridad = 0 Then
                                cs_hip2 = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal
                                hip2 = String.Format("{0}ª Hip. (Cs={1})", "2", Math.Round(cs_hip2, 3))
                            Else
                                cs_hip2 = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada
                                hip2 = String.Format("{0}ª Hip. (Cs={1})", "2", Math.Round(cs_hip2, 3))
                            End If
                        Case 2
                            cs_hip3 = If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAplicarRLAT And grupoHip = 2, 1.5, _
                                         MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)
                            hip3 = String.Format("{0}ª Hip. (Cs={1})", "3", Math.Round(cs_hip3, 3))
                        ' This loop only runs for special supports, so hip4 always takes the break
                        ' form "4ª Hip. Rot. 1" here (numCableEsf is still 0), and cs_hip4 does
                        ' not appear in the label.
                        Case Else
                            cs_hip4 = If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetAplicarRLAT And grupoHip = 2, 1.5, _
                                         MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)
                            If Not apoyoEspecial.EsApoyoEspecial Then
                                hip4 = String.Format("{0}ª Hip. (Cs={1})", "4", Math.Round(cs_hip4, 3))
                            Else
                                hip4 = String.Format("{0}ª Hip. Rot. {1}", "4", numCableEsf + 1)
                            End If
                    End Select
                Next

                'OBTENEMOS LOS DATOS DE LOS NIVELES
                Dim datosNiveles As String = _
                    CStr(Math.Round(apoyoEspecial.GetAlturaUtil, 2)) & vbNewLine
                datosNiveles &= apoyoEspecial.GetTextSeguridad & vbNewLine
                datosNiveles &= apoyoEspecial.GetTextFuncion & vbNewLine
                datosNiveles &= apoyoEspecial.GetTextArmado & vbNewLine

                If apoyoEspecial.GetCatenariaIZQ(-2) IsNot Nothing Then
                    datosNiveles &= CStr(Math.Round(apoyoEspecial.GetCatenariaIZQ(-2).GetVano, 2)) & vbNewLine
                Else
                    datosNiveles &= SIN_VALOR & vbNewLine
                End If

                If apoyoEspecial.GetCatenariaDER(-2) IsNot Nothing Then
                    datosNiveles &= CStr(Math.Round(apoyoEspecial.GetCatenariaDER(-2).GetVano, 2)) & vbNewLine
                Else
                    datosNiveles &= SIN_VALOR & vbNewLine
                End If

                datosNiveles &= CStr(Math.Round(apoyoEspecial.GetN, 4)) & vbNewLine
                datosNiveles &= CStr(Math.Round(apoyoEspecial.GetDistanciaEntreFasesMaxima, 2)) & vbNewLine
                datosNiveles &= CStr(Math.Round(apoyoEspecial.GetDistanciaMinimaMasa, 2)) & vbNewLine
                datosNiveles &= CStr(Math.Round(apoyoEspecial.GetMayorAnguloDesvioCadena, 2)) & vbNewLine
                datosNiveles &= CStr(Math.Round(maxContraPeso, 2))

                'RELLENAMOS LAS TABLAS DE ESFUERZOS DEL APOYO
                Dim cantidadEsfuerzos As Integer = apoyoEspecial.CantidadDeRoturas
                ' The first page already shows break 1, and each extra page holds four more.
                ' Example: 6 breaks give Ceiling(5 / 4) = 2 extra pages. 1 break gives Ceiling(0)
                ' = 0, and 0 breaks give Ceiling(-0.25) = 0.
                Dim numHojas As Integer = If(apoyoEspecial.EsApoyoEspecial,
                                             Math.Ceiling((cantidadEsfuerzos - 1) / 4),
                                             0)
                numCable = 0

                ' Each extra page adds one header row plus one row per cable point. Example: 3
                ' points and 2 extra pages give 3 + 2 * (3 + 1) = 11 rows.
                Dim totalHq4 As Integer = apoyoEspecial.GetVectorPuntosCable.Count + (numHojas * (apoyoEspecial.GetVectorPuntosCable.Count + 1))

                For i As Integer = 0 To totalHq4 - 1
                    ' A header row is emitted when numCable has wrapped back to 0 after a full
                    ' pass and the previous row was not itself a header. The header does not
                    ' advance numCable, which lets the next iteration resume at point 0. With 3
                    ' points: rows 0 to 2 are points, row 3 a header, rows 4 to 6 points, row 7 a
                    ' header, and rows 8 to 10 points.
                    propiedadX = i > 0 AndAlso numCable = 0 AndAlso Not propiedadX
                    If propiedadX Then
                        ' Header labels name the next four breaks, numCableEsf + 2 to + 5, and are
                        ' blank past the last one. Example: 6 breaks at numCableEsf = 4 give "Rot.
                        ' 6" then three blanks. The labels also stay in hip1 to hip4 for the point
                        ' rows that follow.
                        hip1 = If(cantidadEsfuerzos >= numCableEsf + 2, String.Format("{0}ª Hip. Rot. {1}", "4", numCableEsf + 2), "")
                        hip2 = If(cantidadEsfuerzos >= numCableEsf + 3, String.Format("{0}ª Hip. Rot. {1}", "4", numCableEsf + 3), "")
                        hip3 = If(cantidadEsfuerzos >= numCableEsf + 4, String.Format("{0}ª Hip. Rot. {1}", "4", numCableEsf + 4), "")
                        hip4 = If(cantidadEsfuerzos >= numCableEsf + 5, String.Format("{0}ª Hip. Rot. {1}", "4", numCableEsf + 5), "")
                    End If

                    Dim puntoCable As CPuntoCable = apoyoEspecial.GetVectorPuntosCable(numCable)

                    With puntoCable
                        ' Point rows carry the 1-based point number (the last row of the support
                        ' stores it as text with a leading space) and twelve stress values:
                        ' vertical, longitudinal and transversal for four consecutive columns.
                        ' Header rows carry SIN_VALOR, blank stresses and the four labels in the
                        ' trailing columns.
                        dt_hip.Rows.Add(apoyo.GetDenominacion(),
                                        textoArmado, hip1, hip2, hip3, hip4,
                                        If(propiedadX,
                                           SIN_VALOR,
                                           If(i = totalHq4 - 1, " " & CStr(numCable + 1), numCable + 1)),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf, 0), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf, 1), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf, 2), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 1, 0), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 1, 1), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 1, 2), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 2, 0), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 2, 1), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 2, 2), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 3, 0), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 3, 1), ""),
                                        If(Not propiedadX, ObtenerEsfuerzo(puntoCable, numCableEsf + 3, 2), ""),
                                        If(propiedadX, hip1, ""),
                                        If(propiedadX, hip2, ""),
                                        If(propiedadX, hip3, ""),
                                        If(propiedadX, hip4, ""))
                    End With

                    If Not propiedadX Then
                        ' Only point rows advance numCable, wrapping to 0 after the last point.
                        ' Only header rows advance the stress offset, by the four breaks their
                        ' page shows.
                        numCable = If((numCable + 1) = apoyoEspecial.GetVectorPuntosCable.Count, 0, numCable + 1)
                    Else
                        numCableEsf += 4
                    End If
                Next
            End If
        Next

        ' The report's project name falls back to "Sin título" when none is configured, and is
        ' passed through the multiline conversion either way.
        If String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto) Then
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = _
            MFuncionesGenericas.PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = _
            MFuncionesGenericas.PasarATextoMultilineaCrystalReport(MConfiguracionEjecutable.General.GetNombreProyecto)
        End If
    End Sub
    ''' <summary>
    ''' Returns one rounded stress component (tipo 0 vertical, 1 longitudinal, anything else
    ''' transversal) as Object, so it can be a number or "". Columns 0 to 2 come from GetEsfuerzos.
    ''' From column 3, if special-support break data exists, column c reads break c - 3 and returns
    ''' "" past the end. Example: with 5 breaks, column 7 reads break 4 and column 8 gives "".
    ''' Without break data it falls back to GetEsfuerzos(posColumna).
    ''' </summary>
    Private Function ObtenerEsfuerzo(ByRef puntoCable As CPuntoCable, ByVal posColumna As Integer, ByVal tipo As Byte) As Object
        If posColumna >= 3 AndAlso puntoCable.GetCamposApoyoEspecial IsNot Nothing AndAlso puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura IsNot Nothing Then
            If (posColumna - 3) < puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura.Count Then
                Select Case tipo
                    Case 0
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoVertical, 0)
                    Case 1
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoLongitudinal, 0)
                    Case Else
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoTransversal, 0)
                End Select
            End If
            Return ""
        Else
            Select Case tipo
                Case 0
                    Return Math.Round(puntoCable.GetEsfuerzos(posColumna).GetEsfuerzoVertical, 0)
                Case 1
                    Return Math.Round(puntoCable.GetEsfuerzos(posColumna).GetEsfuerzoLongitudinal, 0)
                Case Else
                    Return Math.Round(puntoCable.GetEsfuerzos(posColumna).GetEsfuerzoTransversal, 0)
            End Select
        End If
    End Function
    ''' <summary>
    ''' Sends the report to the printer named in the settings, with its copy count and collation.
    ''' The 0, 0 page range asks Crystal Reports for every page.
    ''' </summary>
    Public Sub Imprimir(ByRef configImpresion As PrinterSettings)
        informe.PrintOptions.PrinterName = configImpresion.PrinterName
        informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub
    ''' <summary>
    ''' Draws the plan view of one level on a 500 x 500 bitmap, numbering cables from
    ''' numCableInicial. The Graphics is disposed here, while the returned bitmap belongs to the
    ''' caller, which in this form disposes it after converting it to bytes.
    ''' </summary>
    Public Function crearImagenPlantaSegunNivel(ByRef apoyo As MClases_Genericas.CApoyo, ByRef nivelSeleccionado As Integer, numCableInicial As Integer) As Image
        Dim imagenPlantaODesnivel As Bitmap
        Dim graphicImagen As Graphics
        imagenPlantaODesnivel = New Bitmap(500, 500)
        graphicImagen = Graphics.FromImage(imagenPlantaODesnivel)

        MFuncionesGenericas.DibujarImagenPlantaNivel(graphicImagen, apoyo, imagenPlantaODesnivel.Width, imagenPlantaODesnivel.Height, _
                                                     60, nivelSeleccionado, True, COLOR_FONDO_IMG_INF_AP_ESP, numCableInicial, _
                                                     2, 8, COLOR_LINEA_PLANTA, COLOR_LINEA_PLANTA, COLOR_LINEA_PLANTA, COLOR_LINEA_PLANTA)
        graphicImagen.Dispose()
        Return imagenPlantaODesnivel
    End Function
End Class
