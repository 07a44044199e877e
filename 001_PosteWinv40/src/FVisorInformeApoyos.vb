' Builds and shows the support report: for every support in the project it fills one table of
' DSInformeApoyo with rows and hands that data to a Crystal Reports document. Each support gives
' one row per cable point, plus extra header rows for further rupture hypotheses when the support
' is special. Each row carries the support summary text, its images, the per-point forces from
' ObtenerEsfuerzo and, when a commercial support has been selected, its catalogue data and safety
' ratios. The viewer's Load event and its ReportRefresh event both rebuild the rows through
' RellenarInformeApoyos. Shown then binds the dataset to the report under a shared lock, and
' FormClosed releases the report. Text comparison is case-insensitive throughout this file, which
' matters for the string test on the "Monol/4Patas" column.
Option Compare Text

Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MFuncionesGenericas
Imports System.Drawing.Printing
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MClases_Genericas
Imports CrystalDecisions.Windows.Forms
Imports System.Xml.XPath
Imports System.Resources

''' <summary>
''' Clase donde se genera la visualización y la impresión del informe de apoyos
''' </summary>
''' <remarks></remarks>
Public Class FVisorInformeApoyos
    ''' <summary>
    ''' Typed dataset that backs the report. RellenarInformeApoyos clears and refills its first
    ''' table, and Shown hands it to the report through SetDataSource.
    ''' </summary>
    Private DSInformeApoyo As New DSInformeApoyo
    ''' <summary>
    ''' Report document built once per form and reused on every refresh. Its formula fields, print
    ''' options and summary are written here, and it is closed and disposed when the form closes.
    ''' </summary>
    Private informe As New CRInformeApoyos
    ''' <summary>
    ''' Makes the Load handler scale the form only once, even if Load runs again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Reads the embedded resources of this assembly. SeleccionarImagen looks up the
    ''' cable-circumference pictures in it by name.
    ''' </summary>
    Private recursosImagenes As New ResourceManager("PosteWin_v4._0.Resources", System.Reflection.Assembly.GetExecutingAssembly())

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Activar el doble búfer del formulario y sus controles
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' Together with the double-buffer flags above, the form paints itself off-screen, which
        ' avoids flicker while the viewer redraws.
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Muestra el formulario
    ''' </summary>
    ''' <remarks></remarks>
    Public Shadows Sub Show()
        ' Only forwards to the base Show, so the form's Load and Shown handlers run as usual.
        MyBase.Show()
    End Sub


    ''' <summary>
    ''' Función que devuelve el array de byte correspondiente a la imagen de la circunferencia de cables de tierra que tiene
    ''' el apoyo
    ''' </summary>
    ''' <param name="circuitoPredominante">Índice del circuito predominante (MConfiguracion.CIRCUITOS)</param>
    ''' <param name="armado">Armado del apoyo</param>
    ''' <param name="NumHT">Número de hilos de tierra</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SeleccionarImagen(ByVal circuitoPredominante As Integer _
                                       , ByVal armado As Integer _
                                       , ByVal NumHT As Integer _
                                       ) As Byte()

        ' Stays empty for any combination the selects below do not list. The empty name is what
        ' makes the function return Nothing instead of reading a resource.
        Dim nombreRecurso as string = ""

        ' The picture depends on the predominant circuit (0 or 1), then the armado index, then the
        ' number of ground wires (0 to 2). For example, circuit 0, armado 5 and NumHT 2 picks
        ' "BAND2HT". Circuit 1 with armado 1 and NumHT 0 picks "Danubio". Any circuit index other
        ' than 0 or 1 leaves the name empty.
        Select Case circuitoPredominante
            'Circuito simple
            Case 0

                'según el armado
                Select Case armado
                    'Tresbolillo
                    Case 0
                        ' A ground-wire count outside 0 to 2 matches no case here, so the name
                        ' stays empty and no image is returned.
                        Select Case NumHT
                            Case 0
                                nombreRecurso = "Tresbolillo"
                            Case 1
                                nombreRecurso = "TR1HT"
                            Case 2
                                nombreRecurso = "TR2HT"
                        End Select

                    'Montaje
                    Case 1
                        Select Case NumHT
                            Case 0
                                nombreRecurso = "Montaje0"
                            Case 1
                                nombreRecurso = "M01HT"
                            Case 2
                                nombreRecurso = "M02HT"
                        End Select

                    'Montaje (Armado especial)
                    Case 2
                        ' Armados 2, 3 and 4 of the single circuit use one fixed picture and
                        ' ignore the number of ground wires.
                        nombreRecurso = "Montaje1"

                    'Bóveda - Plana
                    Case 3
                        nombreRecurso = "BóvedaPlana"

                    'Bóveda - Triángulo
                    Case 4
                        nombreRecurso = "BóvedaTriángulo"

                    'Bandera
                    Case 5
                        Select Case NumHT
                            Case 0
                                nombreRecurso = "Bandera"
                            Case 1
                                nombreRecurso = "BAND1HT"
                            Case 2
                                nombreRecurso = "BAND2HT"
                        End Select

                    ' Unknown single-circuit armados give no picture. The caller then falls back
                    ' to the generated profile image.
                    Case Else
                        nombreRecurso = ""
                End Select

                'Doble circuito
            Case 1
                'segun el armado
                Select Case armado 
                    'Doble circuito
                    Case 0
                        Select Case NumHT
                            Case 0
                                nombreRecurso = "DobleCircuito"
                            Case 1
                                nombreRecurso = "DC1HT"
                            Case 2
                                nombreRecurso = "DC2HT"
                        End Select

                    'Danubio
                    Case 1
                        Select Case NumHT
                            Case 0
                                nombreRecurso = "Danubio"
                            Case 1
                                nombreRecurso = "DAN1HT"
                            Case 2
                                nombreRecurso = "DAN2HT"
                        End Select

                    'Brazos Vientos interiores
                    Case 2
                        ' Armados 2 and 3 of the double circuit have no picture. They take the
                        ' same no-image path as unknown values.
                        nombreRecurso = ""

                    'Brazos Vientos al chopo
                    Case 3
                        nombreRecurso = ""

                    Case Else
                        nombreRecurso = ""

                End Select

        End Select

        ' A Nothing result is meaningful to RellenarInformeApoyos. It makes that method draw the
        ' profile image and place it in the alternative image column.
        If String.IsNullOrEmpty(nombreRecurso) Then
            Return Nothing
        Else
            ' The resource object is turned into a byte array because the dataset image columns
            ' hold raw bytes.
            return MFuncionesGenericas.ImageToByte(recursosImagenes.GetObject(nombreRecurso))
        End If
    End Function

    ''' <summary>
    ''' Rellena el informe de apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RellenarInformeApoyos()
        'Elementos necesarios para el bucle
        Dim ImagenCircunferenciaCables() As Byte = Nothing
        Dim ImagenPerfilNivel() As Byte = Nothing
        Dim alturaUtil As String = ""
        Dim textoHipotesis1 As String = ""
        Dim textoHipotesis2 As String = ""
        Dim textoHipotesis3 As String = ""
        Dim textoHipotesis4 As String = ""
        Dim seguridad1 As Double = 0
        Dim seguridad2 As Double = 0
        Dim seguridad3 As Double = 0
        Dim seguridad4 As Double = 0
        Dim pesoMayorCp As Double = 0
        Dim contextoDeTexto As String = ""
        Dim apoyoSeleccionado As DataRow = Nothing
        Dim puntoCable As CPuntoCable
        ' These three flags and the point counter are declared outside the support loop, so their
        ' values carry from one support to the next. Each is recomputed on the first row of a
        ' support (j = 0), so the carried values are overwritten before they are read.
        Dim pasoApoyoEspecial As Boolean
        Dim columnaPunto As Integer
        Dim EsLaUltimaVuelta As Boolean

        'Limpio el dataset
        DSInformeApoyo.Tables(0).Rows.Clear()


        ' The table was emptied just before this loop, so a refresh replaces the rows instead of
        ' adding to them. Each support adds its own block of rows in list order.
        For Each apoyo As CApoyo In General.GetListadoApoyos

            ' Written on every pass, so after the loop the formula holds the title of the last
            ' support in the list. The extra " " gives two spaces, for example denomination 12
            ' gives "Apoyo  12".
            informe.DataDefinition.FormulaFields("titulo").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(String.Format("Apoyo {0}", " " & apoyo.GetDenominacion))

            With apoyo
                ' The heaviest counterweight among the support's cable points is shown as the last
                ' line of the summary text. It starts at 0, so a support with no points or no
                ' counterweights shows 0.
                pesoMayorCp = 0
                Dim indexApoyoEspecial As Integer = 0

                ' Keeps the largest counterweight weight over the points; equal weights leave the
                ' value unchanged.
                For Each puntoCable In .GetVectorPuntosCable
                    If puntoCable.GetContraPeso.GetPeso > pesoMayorCp Then pesoMayorCp = puntoCable.GetContraPeso.GetPeso
                Next


                ' Works out the safety coefficient and header text of the four hypothesis columns.
                ' Hypotheses 1 and 2 use the normal-hypothesis coefficient of the normal or
                ' reinforced security level. Hypotheses 3 and 4 use the abnormal coefficient,
                ' except where the RLAT rule sets 1.5. The coefficients are kept because the
                ' safety ratios in the rows divide them by the utilisation percentages.
                For i As Integer = 0 To 3 Step 1
                    Select Case i
                        'Hipótesis 1
                        Case 0
                            ' Security index 0 selects the normal-security coefficient; any other
                            ' index selects the reinforced one. Headers round to three decimals,
                            ' for example 1.5 gives "1ª Hip. (Cs=1.5)".
                            If .GetIndexSeguridad = 0 Then
                                seguridad1 = General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal
                                textoHipotesis1 = String.Format("{0}ª Hip. (Cs={1})", "1", Math.Round(seguridad1, 3))
                            Else
                                seguridad1 = General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada
                                textoHipotesis1 = String.Format("{0}ª Hip. (Cs={1})", "1", Math.Round(seguridad1, 3))
                            End If

                        'Hipótesis 2
                        Case 1
                            If .GetIndexSeguridad = 0 Then
                                seguridad2 = General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegNormal
                                textoHipotesis2 = String.Format("{0}ª Hip. (Cs={1})", "2", Math.Round(seguridad2, 3))
                            Else
                                seguridad2 = General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipNormalSegReforzada
                                textoHipotesis2 = String.Format("{0}ª Hip. (Cs={1})", "2", Math.Round(seguridad2, 3))
                            End If

                        'Hipótesis 3
                        Case 2
                            ' In this branch i is always 2, so the value is 1.5 when RLAT is
                            ' applied and the abnormal-hypothesis coefficient otherwise.
                            seguridad3 = If(General.GetParametrosDeCalculo.GetAplicarRLAT _
                                           And i = 2 _
                                           , 1.5 _
                                           , General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)
                            textoHipotesis3 = String.Format("{0}ª Hip. (Cs={1})", "3", Math.Round(seguridad3, 3))

                        'Hipótesis 4
                        Case Else
                            seguridad4 = If(General.GetParametrosDeCalculo.GetAplicarRLAT _
                                           And i = 2 _
                                           , 1.5 _
                                           , General.GetParametrosDeCalculo.GetCoeficienteSeguridadApoyos.GetCoefHipAnormal)

                            'Si NO es un apoyo especial
                            If Not .EsApoyoEspecial Then
                                ' Ordinary supports show the coefficient in the fourth header.
                                ' Special supports show "4ª Hip. Rot. 1" instead, because their
                                ' fourth column starts the list of rupture hypotheses that
                                ' ObtenerEsfuerzo reads from index 0.
                                textoHipotesis4 = String.Format("{0}ª Hip. (Cs={1})", "4", Math.Round(seguridad4, 3))
                                'Si es un apoyo especial
                            Else
                                textoHipotesis4 = String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 1)
                            End If
                    End Select
                Next

                'Selecciono la imagen de la circunferencia de cables de tierra
                ImagenCircunferenciaCables = SeleccionarImagen(.GetIndexCircuitoPredominante _
                                                               , .GetIndexArmado _
                                                               , General.GetDatosGenerales.GetNumPredCablesTierra() _
                                                               )

                ' Reset on every support so that a support with no profile image does not reuse
                ' the bytes of the previous one.
                ImagenPerfilNivel = Nothing
                ' The condition is equal to "no circumference picture, or a support has been
                ' selected". The profile is drawn in those two cases only. With a picture and no
                ' selected support, ImagenPerfilNivel stays Nothing.
                If Not (ImagenCircunferenciaCables IsNot Nothing _
                        AndAlso Not .GetHayApoyoSeleccionado) Then
                    ' The bitmap is disposed as soon as its bytes are copied, because the rows
                    ' keep only the byte array.
                    Using imgPerfil As Image = crearImagenPerfilApoyo(apoyo)
                        ImagenPerfilNivel = MFuncionesGenericas.ImageToByte(imgPerfil)
                    End Using
                End If

                ' Builds one multi-line text whose lines fill the report's summary block in a
                ' fixed order. The values are useful height, security, function and armado texts,
                ' left and right span, N, maximum phase distance, minimum distance to earth,
                ' largest chain deflection angle and heaviest counterweight. Inserting or removing
                ' a line shifts every value below it in the report.
                alturaUtil = Math.Round(.GetAlturaUtil(), 2) & vbNewLine
                alturaUtil &= .GetTextSeguridad() & vbNewLine
                alturaUtil &= .GetTextFuncion() & vbNewLine
                alturaUtil &= .GetTextArmado() & vbNewLine

                ' A missing catenary on either side shows SIN_VALOR instead of a span, so the line
                ' count stays the same.
                If .GetCatenariaIZQ(-2) IsNot Nothing Then
                    alturaUtil &= Math.Round(.GetCatenariaIZQ(-2).GetVano(), 2) & vbNewLine
                Else
                    alturaUtil &= SIN_VALOR & vbNewLine
                End If

                If .GetCatenariaDER(-2) IsNot Nothing Then
                    alturaUtil &= Math.Round(.GetCatenariaDER(-2).GetVano(), 2) & vbNewLine
                Else
                    alturaUtil &= SIN_VALOR & vbNewLine
                End If

                alturaUtil &= Math.Round(.GetN(), 4) & vbNewLine
                alturaUtil &= Math.Round(.GetDistanciaEntreFasesMaxima(), 2) & vbNewLine
                alturaUtil &= Math.Round(.GetDistanciaMinimaMasa(), 2) & vbNewLine
                alturaUtil &= Math.Round(.GetMayorAnguloDesvioCadena(), 2) & vbNewLine
                ' The last value has no trailing newline, so the text has exactly eleven lines.
                alturaUtil &= Math.Round(pesoMayorCp, 2)

                ' Número de hipótesis de rotura del apoyo
                Dim numeroHipotesis As Integer = .CantidadDeRoturas()
                ' For special supports, every extra group of four rupture hypotheses after the
                ' first needs one more pass over the points. For example, 9 hypotheses give
                ' Ceiling(8 / 4) = 2 extra groups, and 5 hypotheses give 1. Ordinary supports get
                ' 0 and produce one row per point.
                Dim numeroLineas As Integer = If(.EsApoyoEspecial _
                                                 , Math.Ceiling((numeroHipotesis - 1) / 4) _
                                                 , 0)

                ' Número de puntos del apoyo
                Dim numeroDePuntos As Integer = .GetVectorPuntosCable.Count

                ' Index of the cable point that the current row describes. It wraps back to 0
                ' after the last point, and that wrap is what triggers a header row.
                Dim columnaPuntoAComprobar As Integer = 0
                Dim cantidadPuntos As Integer

                ' Both branches walk the same row sequence. With a selected support, each point
                ' row also carries the catalogue, foundation and safety data read from
                ' apoyoSeleccionado. Without one, those columns are filled with SIN_VALOR and
                ' empty strings.
                If .GetHayApoyoSeleccionado Then
                    apoyoSeleccionado = .GetApoyoSeleccionado()
                    ' One row per point for the first group, plus, for each extra group, one
                    ' header row and one row per point. For example, 5 points and 9 hypotheses
                    ' give 5 + 2 * (5 + 1) = 17 iterations.
                    cantidadPuntos = numeroDePuntos + numeroLineas * (.GetVectorPuntosCable.Count + 1)

                    ' Trace with 5 points and 2 extra groups: j = 0 to 4 write points 1 to 5 using
                    ' force columns from index 0. At j = 5 the point index has wrapped to 0, so a
                    ' header row names Rot. 2 to 5 and the index moves to 4. At j = 6 to 10 the
                    ' points repeat with that offset, and so on. When the previous row ended a
                    ' group, the header iteration writes nothing and only advances the index.
                    For j As Integer = 0 To cantidadPuntos - 1 Step 1
                        'Si estoy en la última vuelta de un giro y estoy en el primer punto
                        If j > 0 _
                            AndAlso columnaPuntoAComprobar = 0 _
                            AndAlso Not EsLaUltimaVuelta Then

                            ' A header row is produced only when the point index has just wrapped
                            ' to 0 and the previous row was not itself a header. This stops two
                            ' header rows from following each other.
                            EsLaUltimaVuelta = True
                        Else
                            EsLaUltimaVuelta = False
                        End If

                        If EsLaUltimaVuelta Then
                            ' A header row lists the next four rupture hypotheses after the
                            ' current offset and leaves a slot empty once the count is passed. For
                            ' example, offset 4 with 9 hypotheses gives Rot. 6, 7, 8 and 9. Offset
                            ' 8 gives only Rot. 10 if it exists, otherwise all four slots are
                            ' empty.
                            textoHipotesis1 = If(indexApoyoEspecial + 2 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 2) _
                                                , "")
                            textoHipotesis2 = If(indexApoyoEspecial + 3 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 3) _
                                                , "")
                            textoHipotesis3 = If(indexApoyoEspecial + 4 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 4) _
                                                , "")
                            textoHipotesis4 = If(indexApoyoEspecial + 5 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 5) _
                                                , "")
                        End If

                        ' When the previous row closed a group, this header iteration writes no
                        ' row and only moves the hypothesis offset on by four, keeping the force
                        ' columns and headers in step.
                        If pasoApoyoEspecial AndAlso EsLaUltimaVuelta Then
                            'Como he pasado por un apoyo especial paso a las siguientes columnas de hipótesis
                            pasoApoyoEspecial = False
                            ' Four matches the four rupture columns that one header row names.
                            indexApoyoEspecial += 4
                        Else
                            ' Si es la última fila del apoyo o no caben más filas en el grupo
                            If j = cantidadPuntos - 1 _
                                OrElse (numeroDePuntos < 20 _
                                        AndAlso columnaPuntoAComprobar + 1 = numeroDePuntos _
                                        AndAlso numeroDePuntos + 1 > 20 - columnaPunto - 1) Then

                                ' The row closes its group when it is the support's last row. It
                                ' also closes the group when a support with fewer than 20 points
                                ' reaches its last point and another block of numeroDePuntos + 1
                                ' rows would not fit in the 20 - columnaPunto - 1 rows left. A
                                ' closing row gets a leading space in its point label, and the row
                                ' counter restarts at 0.
                                pasoApoyoEspecial = True
                                columnaPunto = 0
                            Else
                                pasoApoyoEspecial = False
                                columnaPunto += 1
                            End If

                            ' The point is read before the forces are asked for, so every force
                            ' column of this row comes from the same cable point.
                            puntoCable = .GetVectorPuntosCable(columnaPuntoAComprobar)
                            With puntoCable
                                ' The foundation type picks the soil data. The first
                                ' TIPOS_SUJECION value shows the K coefficient, and any other
                                ' value shows angle and stress. This comparison and the ones in
                                ' the row below ignore case.
                                If apoyoSeleccionado("Monol/4Patas") = TIPOS_SUJECION(0) Then
                                    contextoDeTexto = String.Format("K ( kg / cm ³ ) : {0}" _
                                                                    , Math.Round(apoyoSeleccionado("K"), 2))
                                Else
                                    contextoDeTexto = String.Format("α (º) :    {0}" & vbNewLine _
                                                                    & "σ ( kg / cm ² ) :    {1}" _
                                                                    , Math.Round(apoyoSeleccionado("AlfaF4p"), 2) _
                                                                    , Math.Round(apoyoSeleccionado("SigmaF4p"), 2))
                                End If

                                ' Values are added by position, so their order must match the
                                ' column order of the dataset table exactly. After the name,
                                ' summary, image and four headers come the point label, then five
                                ' groups of vertical, longitudinal and transversal forces for the
                                ' offsets +0 to +4 (the +4 group is at the end). Header rows leave
                                ' all forces empty. Each safety ratio is the coefficient divided
                                ' by the utilisation fraction, for example 1.5 / (75 / 100) = 2. A
                                ' zero percentage gives SIN_VALOR.
                                DSInformeApoyo.Tables(0).Rows.Add _
                                (String.Format("Apoyo {0}", " " & apoyo.GetDenominacion) _
                                 , alturaUtil _
                                 , ImagenCircunferenciaCables _
                                 , textoHipotesis1 _
                                 , textoHipotesis2 _
                                 , textoHipotesis3 _
                                 , textoHipotesis4 _
                                 , (If(pasoApoyoEspecial, " ", "") & (If(Not EsLaUltimaVuelta, columnaPuntoAComprobar + 1, SIN_VALOR))) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                     , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial, 1) _
                                     , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial, 2) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1, 2) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2, 2) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3, 2) _
                                       , "")) _
                                 , apoyo.GetDenominacionApoyoSeleccionado(-1) _
                                 , Math.Round(apoyoSeleccionado("P1H"), 2) & "%" _
                                 , Math.Round(apoyoSeleccionado("P2H"), 2) & "%" _
                                 , Math.Round(apoyoSeleccionado("P3H"), 2) & "%" _
                                 , Math.Round(apoyoSeleccionado("P4HRC"), 2) & "%" _
                                 , Math.Round(apoyoSeleccionado("P4HRHT"), 2) & "%" _
                                 , If(apoyoSeleccionado("P1H") <> 0 _
                                      , Math.Round(seguridad1 / (apoyoSeleccionado("P1H") / 100), 2) _
                                      , SIN_VALOR) _
                                 , If(apoyoSeleccionado("P2H") <> 0 _
                                      , Math.Round(seguridad2 / (apoyoSeleccionado("P2H") / 100), 2) _
                                      , SIN_VALOR) _
                                 , If(apoyoSeleccionado("P3H") <> 0 _
                                      , Math.Round(seguridad3 / (apoyoSeleccionado("P3H") / 100), 2) _
                                      , SIN_VALOR) _
                                 , If(apoyoSeleccionado("P4HRC") <> 0 _
                                      , Math.Round(seguridad4 / (apoyoSeleccionado("P4HRC") / 100), 2) _
                                      , SIN_VALOR) _
                                 , If(apoyoSeleccionado("P4HRHT") <> 0 _
                                      , Math.Round(seguridad4 / (apoyoSeleccionado("P4HRHT") / 100), 2) _
                                      , SIN_VALOR) _
                                 , String.Format("D. Fases Real (m) : {0}" & vbNewLine & "D. Masa Real (m) : {1}" _
                                                 , apoyoSeleccionado("D") _
                                                 , apoyoSeleccionado("Dm")) _
                                 , String.Format("b (m) : {0}" & vbNewLine & "a (m) : {1}" & vbNewLine & "c (m) : {2}" _
                                               & vbNewLine & "g (m) : {3} " & vbNewLine & "h (m) : {4}" & vbNewLine & "{5}" _
                                               , apoyoSeleccionado("b") _
                                               , apoyoSeleccionado("a") _
                                               , apoyoSeleccionado("c") _
                                               , apoyoSeleccionado("g") _
                                               , apoyoSeleccionado("h") _
                                               , If(General.GetDatosGenerales.GetNumPredCablesTierra = 2 _
                                                    , "j (m) : " & apoyo.GetJ _
                                                    , "" _
                                                   ) _
                                               ) _
                                 , If(apoyoSeleccionado("Monol/4Patas") = TIPOS_SUJECION(0) _
                                     , "Fundaciones" & vbNewLine & "(Monolíticas)" _
                                     , "Fundaciones" & vbNewLine & "(TetraBloque)" _
                                     ) _
                                 , If(apoyoSeleccionado("Monol/4Patas") = TIPOS_SUJECION(0) _
                                     , String.Format("a :    {0}" & vbNewLine & "h :    {1}" _
                                            , apoyoSeleccionado("aFm") _
                                            , apoyoSeleccionado("hFm") _
                                            ) _
                                     , String.Format("b :    {0}" & vbNewLine & "H :    {1}" & vbNewLine & "c :    {2}" _
                                            , apoyoSeleccionado("bF4p") _
                                            , apoyoSeleccionado("HF4p") _
                                            , apoyoSeleccionado("cF4p") _
                                            ) _
                                     ) _
                                 , "Terreno" _
                                 , contextoDeTexto _
                                 , String.Format("Excavación (m ³) : {0}" & vbNewLine _
                                                 & "Ocupación (m ²)  : {1}" & vbNewLine _
                                                 & "Peso apoyo (kg)  : {2}" _
                                                 , Math.Round(apoyoSeleccionado("Excavación"), 2) _
                                                 , Math.Round(apoyoSeleccionado("Ocupación"), 2) _
                                                 , Math.Round(apoyoSeleccionado("Peso"), 2)) _
                                 , If(EsLaUltimaVuelta, textoHipotesis1, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis2, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis3, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis4, "") _
                                 , ImagenPerfilNivel _
                                 , If(ImagenCircunferenciaCables Is Nothing, ImagenPerfilNivel, Nothing) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4, 1) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4, 2) _
                                       , "")) _
                                )
                            End With

                            ' Solo debo de hacer esto si no estoy en las vueltas extra
                            If Not EsLaUltimaVuelta Then
                                ' Only point rows move to the next point, wrapping to 0 after the
                                ' last one. That wrap makes the next iteration a header row.
                                columnaPuntoAComprobar = If(columnaPuntoAComprobar + 1 = .GetVectorPuntosCable.Count _
                                                            , 0 _
                                                            , columnaPuntoAComprobar + 1)
                            Else
                                ' After a header row is written, the force offset moves on by
                                ' four, so the following point rows show the hypotheses that
                                ' header named.
                                indexApoyoEspecial += 4
                            End If
                        End If
                    Next
                Else
                    ' Same count as in the selected-support branch, so both branches produce the
                    ' same row and header layout.
                    cantidadPuntos = numeroDePuntos + numeroLineas * (.GetVectorPuntosCable.Count + 1)

                    ' Follows the same header, grouping and offset rules as the selected-support
                    ' loop. Only the column values written per row differ.
                    For j As Integer = 0 To cantidadPuntos - 1 Step 1
                        'Si estoy en la última vuelta de un giro y estoy en el primer punto
                        If j > 0 _
                            AndAlso columnaPuntoAComprobar = 0 _
                            AndAlso Not EsLaUltimaVuelta Then

                            EsLaUltimaVuelta = True
                        Else
                            EsLaUltimaVuelta = False
                        End If

                        If EsLaUltimaVuelta Then
                            textoHipotesis1 = If(indexApoyoEspecial + 2 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 2) _
                                                , "")
                            textoHipotesis2 = If(indexApoyoEspecial + 3 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 3) _
                                                , "")
                            textoHipotesis3 = If(indexApoyoEspecial + 4 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 4) _
                                                , "")
                            textoHipotesis4 = If(indexApoyoEspecial + 5 <= numeroHipotesis _
                                                , String.Format("{0}ª Hip. Rot. {1}", "4", indexApoyoEspecial + 5) _
                                                , "")
                        End If

                        If pasoApoyoEspecial AndAlso EsLaUltimaVuelta Then
                            'Como he pasado por un apoyo especial paso a las siguientes columnas de hipótesis
                            pasoApoyoEspecial = False
                            indexApoyoEspecial += 4
                        Else
                            ' Here the point is read before the grouping test; the test does not
                            ' use it, so the rows are the same as in the other branch.
                            puntoCable = .GetVectorPuntosCable(columnaPuntoAComprobar)

                            ' Si es la última fila del apoyo o no caben más filas en el grupo
                            If j = cantidadPuntos - 1 _
                                OrElse (numeroDePuntos < 20 _
                                        AndAlso columnaPuntoAComprobar + 1 = numeroDePuntos _
                                        AndAlso numeroDePuntos + 1 > 20 - columnaPunto - 1) Then

                                pasoApoyoEspecial = True
                                columnaPunto = 0
                            Else
                                pasoApoyoEspecial = False
                                columnaPunto += 1
                            End If

                            With puntoCable
                                ' Same column order as the selected-support row. The first
                                ' catalogue column holds SIN_VALOR, the remaining catalogue,
                                ' safety and foundation columns are empty, and the profile image
                                ' column is Nothing. The alternative image column still receives
                                ' the profile image when there is no circumference picture,
                                ' because the condition above drew it in that case.
                                DSInformeApoyo.Tables(0).Rows.Add _
                                (String.Format("Apoyo {0}", " " & apoyo.GetDenominacion) _
                                 , alturaUtil _
                                 , ImagenCircunferenciaCables _
                                 , textoHipotesis1 _
                                 , textoHipotesis2 _
                                 , textoHipotesis3 _
                                 , textoHipotesis4 _
                                 , (If(pasoApoyoEspecial, " ", "") & (If(Not EsLaUltimaVuelta, columnaPuntoAComprobar + 1, SIN_VALOR))) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                     , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial, 1) _
                                     , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial, 2) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 1, 2) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 2, 2) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                      , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3, 1) _
                                      , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 3, 2) _
                                       , "")) _
                                 , SIN_VALOR _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , "" _
                                 , If(EsLaUltimaVuelta, textoHipotesis1, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis2, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis3, "") _
                                 , If(EsLaUltimaVuelta, textoHipotesis4, "") _
                                 , Nothing _
                                 , If(ImagenCircunferenciaCables Is Nothing, ImagenPerfilNivel, Nothing) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4, 1) _
                                       , "")) _
                                 , (If(Not EsLaUltimaVuelta _
                                       , Me.ObtenerEsfuerzo(puntoCable, indexApoyoEspecial + 4, 2) _
                                       , "")) _
                                )
                            End With

                            ' Solo debo de hacer esto si no estoy en las vueltas extra
                            If Not EsLaUltimaVuelta Then
                                ' Same wrap rule as in the selected-support branch: reaching the
                                ' last point sends the index back to 0, which makes the next
                                ' iteration a header.
                                columnaPuntoAComprobar = If(columnaPuntoAComprobar + 1 = .GetVectorPuntosCable.Count _
                                                            , 0 _
                                                            , columnaPuntoAComprobar + 1)
                            Else
                                ' Moves the force offset to the four hypotheses that the header
                                ' just named.
                                indexApoyoEspecial += 4
                            End If
                        End If
                    Next
                End If
            End With
        Next

        ' An empty or missing project name prints "Sin título" in the report header.
        If String.IsNullOrEmpty(General.GetNombreProyecto) Then
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(General.GetNombreProyecto)
        End If

    End Sub

    ''' <summary>
    ''' Crea una imagen del perfil de apoyo de nivel
    ''' </summary>
    ''' <returns></returns>
    Private Function crearImagenPerfilApoyo(ByRef apoyo As CApoyo) As Image
        ' Fixed size of the profile picture. The caller owns the returned bitmap and must dispose
        ' it; RellenarInformeApoyos does so with Using.
        Dim img As New Bitmap(265, 204)
        Dim g As Graphics = Graphics.FromImage(img)

        ' The drawing call takes the bitmap's own width and height, so changing the size above
        ' resizes the drawing too. The other arguments are passed as literal values and colour
        ' constants.
        MFuncionesGenericas.DibujarImagenPerfilNivel(g _
                                                     , apoyo _
                                                     , img.Width _
                                                     , img.Height _
                                                     , -1 _
                                                     , COLOR_FONDO_IMAGEN_PERFIL_INF_APOYOS _
                                                     , 1 _
                                                     , 8 _
                                                     , 5 _
                                                     , COLOR_LINEA_NOMENCLATURA_IMG_APOYOS_INF_APOYOS _
                                                     , COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL_INF_APOYOS)
        ' The Graphics is released before the bitmap is returned. Everything drawn is already in
        ' img, which stays valid.
        g.Dispose()

        'Salgo de la función
        Return img
    End Function

    ''' <summary>
    ''' Devuelve el valor de la columna posColumna, de esfuerzos, en función de si hay apoyo especial o no.
    ''' </summary>
    ''' <param name="puntoCable"></param>
    ''' <param name="posColumna">Posición dentro de un vector a mostrar en columnas en el informe</param>
    ''' <param name="tipo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ObtenerEsfuerzo(ByRef puntoCable As CPuntoCable _
                                 , ByVal posColumna As Integer _
                                 , Optional ByVal tipo As Byte = 0 _
                                 ) As Object

        'Si es un apoyo especial
        If posColumna >= 3 AndAlso puntoCable.GetCamposApoyoEspecial IsNot Nothing _
                AndAlso puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura IsNot Nothing Then

            'Si hay datos que mostrar
            If posColumna - 3 < puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura.Count Then
                ' tipo picks the force component: 0 vertical, 1 longitudinal, and any other value
                ' transversal. Values are rounded to whole numbers, and the Object return lets a
                ' number or an empty string go into the same column.
                Select Case tipo
                    Case 0
                        ' Columns from 3 upward read the rupture list from index 0. For example,
                        ' posColumna 5 reads rupture 2. If the list holds only two items, the
                        ' check above returns "" for that cell.
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoVertical, 0)
                    Case 1
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoLongitudinal, 0)
                    Case Else
                        Return Math.Round(puntoCable.GetCamposApoyoEspecial.GetEsfuerzosRotura(posColumna - 3).GetEsfuerzoTransversal, 0)
                End Select
            Else
                'No hay dato que mostrar
                Return ""
            End If
        Else
            'Si es un punto normal
            Select Case tipo
                ' Used for columns 0 to 2 and for points without special-support data. These read
                ' the ordinary force list at the same index as the column.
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
    ''' Método que escala el formulario la primera vez y lo muestra con un efecto fade
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeApoyos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Escalado e inicio de la función
        If esPrimeraVez Then
            ' Scaling runs only on the first Load; the fade-in runs on every Load.
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Every Load fades the form in.
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Imprime el informe
    ''' </summary>
    ''' <param name="configImpresion">Configuración de impresión</param>
    ''' <remarks></remarks>
    Public Sub Imprimir(ByRef configImpresion As PrinterSettings)
        ' Uses the printer name, copy count and collation from the settings. The page arguments 0
        ' and 0 make Crystal Reports print every page.
        Me.informe.PrintOptions.PrinterName = configImpresion.PrinterName()
        ' Prints with the report's current data, which comes from the last run of
        ' RellenarInformeApoyos.
        Me.informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub

    ''' <summary>
    ''' Evento que se produce al cerrar el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformePortada_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Pongo los botones de impresión a invisible 
        'pues esta función se encarga de verlos o no en función de si hay o no más vistas de impresión
        FControladorMDI.ComprobarBotonesImpresion(Me)

        'Libero recursos del informe
        Me.VisorCrystalReport.ReportSource = Nothing
        ' The viewer's source is cleared first so that the viewer stops using the report before it
        ' is closed and disposed.
        Me.informe.Close()
        Me.informe.Dispose()
    End Sub

    ''' <summary>
    ''' Metodo que oculta el informe con un efecto fade
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeApoyos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades out while the form is closing, before FormClosed releases the report.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Metodo que actualiza el origen de los datos del informe
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub ActualizarInformeManualmente(ByVal source As Object, ByVal e As CrystalDecisions.Windows.Forms.ViewerEventArgs) Handles VisorCrystalReport.ReportRefresh
        ' Rebuilds every row from the current project data, so the refreshed report shows any
        ' calculation changes made since the last fill.
        Me.RellenarInformeApoyos()
    End Sub

    ''' <summary>
    ''' Metodo que actualiza el informe y muestra la pagina indicada
    ''' </summary>
    ''' <param name="pagina"></param>
    ''' <remarks></remarks>
    Public Sub ActualizarInformeAutomaticamente(ByVal pagina As Integer)
        ' The refresh goes through the ReportRefresh handler, which refills the rows. The
        ' requested page is shown only after that.
        Me.VisorCrystalReport.RefreshReport()
        Me.VisorCrystalReport.ShowNthPage(pagina)
    End Sub

    ''' <summary>
    ''' Metodo que asigna los datos al informe al mostrarlo e inserta el titulo del informe
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeApoyos_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Binding is done under the lock shared with FControladorMDI, and InformeCargado is called
        ' inside it. The dataset has already been filled by the viewer's Load event, so the report
        ' gets populated rows.
        SyncLock FControladorMDI.objSync
            Me.informe.SetDataSource(Me.DSInformeApoyo)
            Me.VisorCrystalReport.ReportSource = Me.informe
            FControladorMDI.InformeCargado()
        End SyncLock

        ' The title is the form caption, with the project name and " - " in front when a name
        ' exists. For example, project "Línea A" gives "Línea A - " followed by the caption.
        Me.informe.SummaryInfo.ReportTitle = If(Not String.IsNullOrEmpty(General.GetNombreProyecto) _
                                                , General.GetNombreProyecto & " - " _
                                                , "") & Me.Text
    End Sub

    ''' <summary>
    ''' Evento que actualiza el informe al cargar el visor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub VisorCrystalReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load
        ' The first fill happens when the viewer loads, which is before Shown binds the dataset to
        ' the report.
        Me.RellenarInformeApoyos()
    End Sub
End Class
