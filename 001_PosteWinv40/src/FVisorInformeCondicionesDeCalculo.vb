Imports System.Drawing.Printing

''' <summary>
''' Clase Formulario que muestra el informe de las condiciones de cálculo de la LAAT.
''' </summary>
''' <remarks></remarks>
Public Class FVisorInformeCondicionesDeCalculo

#Region "Atributos"

    ''' <summary>
    ''' Datset donde se almacena toda la información que se mostrará en el formulario.
    ''' </summary>
    ''' <remarks></remarks>
    Private DSInformeCondicionesDeCalculo As New DSInformeCondicionesDeCalculo

    ''' <summary>
    ''' Objeto que define la forma del informe.
    ''' </summary>
    ''' <remarks></remarks>
    Private informe As New CRInformeCondicionesDeCalculo

    ''' <summary>
    ''' Booleano que nos indica si es la primera vez que se va a mostrar el formulario.
    ''' </summary>
    ''' <remarks></remarks>
    Private esPrimeraVez As Boolean = True

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Constructor de la clase.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)   'Activamos el flag DoubleBuffer
        ' DoubleBuffer only takes effect together with UserPaint and AllPaintingInWmPaint, so all
        ' three styles are set.
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Sobrecargamos el método Show del formulario.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shadows Sub Show()
        'Mostramos el formulario
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Método que rellena el informe con los diferentes datos.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RellenarInformeCondicionesDeCalculo()
        'Obtenemos si existe alguna catenaria en cada una de las diferentes zonas
        Dim condicionLimTenseZonaA, condicionLimTenseZonaB, condicionLimTenseZonaC, condicionLimTenseZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        ' These locals are set only for zones found in use. A zone that is not in use stays
        ' Nothing for the whole method, and its report column comes out empty.
        Dim condicionHipoCalcZonaA, condicionHipoCalcZonaB, condicionHipoCalcZonaC, condicionHipoCalcZonaU As CCondicionHipotesis
        Dim condicionTraccionMaximaZonaA, condicionTraccionMaximaZonaB, condicionTraccionMaximaZonaC, condicionTraccionMaximaZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim condicionFlechaMaximaZonaA, condicionFlechaMaximaZonaB, condicionFlechaMaximaZonaC, condicionFlechaMaximaZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim condicionFlechaMinimaZonaA, condicionFlechaMinimaZonaB, condicionFlechaMinimaZonaC, condicionFlechaMinimaZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim condicionTendidoAngDesvZonaA, condicionTendidoAngDesvZonaB, condicionTendidoAngDesvZonaC, condicionTendidoAngDesvZonaU As CCondicionTraccionOFlechasOTendidoOAngDesvCad
        Dim indiceTipoApoyo As String = ""
        ' Zone indices 0, 1, 2 and 3 feed the A, B, C and U columns. Each index is stored at most
        ' once.
        Dim listaZonasGen As New List(Of Integer)

        'Limpiamos el dataset donde se van a meter los cálculos
        Me.DSInformeCondicionesDeCalculo.Clear()

        'Comprobamos si existe alguna catenaria en cada zona
        For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            'Comprobamos si existe catenaria derecha
            If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                ' A support without a right catenary adds no zone. The IndexOf check keeps a zone
                ' shared by many supports from being added more than once.
                If listaZonasGen.IndexOf(apoyo.GetCatenariaDER(-2).GetIndexZona) < 0 Then
                    listaZonasGen.Add(apoyo.GetCatenariaDER(-2).GetIndexZona)
                End If
            End If
        Next

        'Establecemos la velocidad del viento en el informe
        informe.DataDefinition.FormulaFields("velocidadViento").Text = PasarATextoMultilineaCrystalReport(String.Format("La velocidad del viento para el cálculo es de {0} Km/h.", MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetVelocidadViento()))

        'Rellenamos las condiciones límite de tense
        For i As Integer = 0 To 4
            ' When a zone is in use, each limit list must hold at least five entries (indices 0 to
            ' 4), or the indexer fails.
            If listaZonasGen.IndexOf(0) >= 0 Then
                condicionLimTenseZonaA = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesLimitanteTense().GetListaCondTenseZonaA()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(1) >= 0 Then
                condicionLimTenseZonaB = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesLimitanteTense().GetListaCondTenseZonaB()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(2) >= 0 Then
                condicionLimTenseZonaC = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesLimitanteTense().GetListaCondTenseZonaC()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(3) >= 0 Then
                condicionLimTenseZonaU = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesLimitanteTense().GetListaCondTenseZonaU()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If

            ' The values go in positionally as label, A, B, C, U, so this order must match the
            ' table's columns. The label runs "Límite 1" to "Límite 5".
            Me.DSInformeCondicionesDeCalculo.Tables("Cond. Lim. Tense").Rows.Add("Límite " & i + 1, RellenarCondicionLimTense(condicionLimTenseZonaA), RellenarCondicionLimTense(condicionLimTenseZonaB), RellenarCondicionLimTense(condicionLimTenseZonaC), RellenarCondicionLimTense(condicionLimTenseZonaU))
        Next

        'Rellenamos las condiciones de calculo de tracción máxima
        For i As Integer = 0 To 4
            ' The same five-entry rule applies to the maximum tension lists of every zone in use.
            If listaZonasGen.IndexOf(0) >= 0 Then
                condicionTraccionMaximaZonaA = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(1) >= 0 Then
                condicionTraccionMaximaZonaB = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(2) >= 0 Then
                condicionTraccionMaximaZonaC = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(3) >= 0 Then
                condicionTraccionMaximaZonaU = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If

            ' The row label runs "Cond. 1" to "Cond. 5", followed by the A, B, C and U columns in
            ' that order.
            Me.DSInformeCondicionesDeCalculo.Tables("Cond. Traccion Maxima").Rows.Add("Cond. " & i + 1, RellenarCondicion(condicionTraccionMaximaZonaA), RellenarCondicion(condicionTraccionMaximaZonaB), RellenarCondicion(condicionTraccionMaximaZonaC), RellenarCondicion(condicionTraccionMaximaZonaU))
        Next

        'Rellenamos las condiciones de calculo de flecha máxima
        For i As Integer = 0 To 4
            ' The maximum sag lists of every zone in use also need five entries.
            If listaZonasGen.IndexOf(0) >= 0 Then
                condicionFlechaMaximaZonaA = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(1) >= 0 Then
                condicionFlechaMaximaZonaB = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(2) >= 0 Then
                condicionFlechaMaximaZonaC = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If
            If listaZonasGen.IndexOf(3) >= 0 Then
                condicionFlechaMaximaZonaU = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(i), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
            End If

            Me.DSInformeCondicionesDeCalculo.Tables("Cond. Flecha Maxima").Rows.Add("Cond. " & i + 1, RellenarCondicion(condicionFlechaMaximaZonaA), RellenarCondicion(condicionFlechaMaximaZonaB), RellenarCondicion(condicionFlechaMaximaZonaC), RellenarCondicion(condicionFlechaMaximaZonaU))
        Next

        'Rellenamos las condiciones de calculo de flecha mínima
        If listaZonasGen.IndexOf(0) >= 0 Then
            ' Only the first entry of each minimum sag list is shown, so this table always gets
            ' exactly one row.
            condicionFlechaMinimaZonaA = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMinima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(1) >= 0 Then
            condicionFlechaMinimaZonaB = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMinima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(2) >= 0 Then
            condicionFlechaMinimaZonaC = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMinima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(0), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(3) >= 0 Then
            condicionFlechaMinimaZonaU = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesFlechaMinima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(0), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If

        ' This row has no label column, just the four zone cells in A, B, C, U order.
        Me.DSInformeCondicionesDeCalculo.Tables("Cond. Flecha Minima").Rows.Add(RellenarCondicion(condicionFlechaMinimaZonaA), RellenarCondicion(condicionFlechaMinimaZonaB), RellenarCondicion(condicionFlechaMinimaZonaC), RellenarCondicion(condicionFlechaMinimaZonaU))

        'Rellenamos las condiciones de calculo de tendidos y ang. desv.
        If listaZonasGen.IndexOf(0) >= 0 Then
            ' This getter returns a single condition, not a list, so it is cast directly with no
            ' index.
            condicionTendidoAngDesvZonaA = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesAngDesvioCadena().GetListaCondTenseAngDesvZonaA(), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(1) >= 0 Then
            condicionTendidoAngDesvZonaB = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesAngDesvioCadena().GetListaCondTenseAngDesvZonaB(), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(2) >= 0 Then
            condicionTendidoAngDesvZonaC = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesAngDesvioCadena().GetListaCondTenseAngDesvZonaC(), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If
        If listaZonasGen.IndexOf(3) >= 0 Then
            condicionTendidoAngDesvZonaU = DirectCast(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesAngDesvioCadena().GetListaCondTenseAngDesvZonaU(), CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        End If

        ' There is one row for the insulator swing, again with four zone cells and no label.
        Me.DSInformeCondicionesDeCalculo.Tables("Cond. Ang. Desvio Cadena").Rows.Add(RellenarCondicion(condicionTendidoAngDesvZonaA), RellenarCondicion(condicionTendidoAngDesvZonaB), RellenarCondicion(condicionTendidoAngDesvZonaC), RellenarCondicion(condicionTendidoAngDesvZonaU))

        'Rellenamos las condiciones de cálculo de las hipotesis
        For i As Integer = 0 To 3
            ' i indexes each zone's hypothesis list in the order Suspensión, Amarre, Anclaje, Fin
            ' de línea. Every list for a zone in use needs at least four entries. The labels go
            ' into the report exactly as written, leading spaces included.
            Select Case i
                Case 0
                    indiceTipoApoyo = "Suspensión"
                Case 1
                    indiceTipoApoyo = " Amarre"
                Case 2
                    indiceTipoApoyo = " Anclaje"
                Case Else
                    indiceTipoApoyo = " Fin de línea"
            End Select

            ' x picks the 1st to 4th hypothesis of the current support type. With four support
            ' types this gives 16 rows in total.
            For x As Integer = 0 To 3
                Select Case x
                    Case 0
                        'Cogemos la primera hipotesis de cada zona
                        If listaZonasGen.IndexOf(0) >= 0 Then
                            ' Each case overwrites only the zones in use. A zone not in use
                            ' therefore keeps Nothing for every row.
                            condicionHipoCalcZonaA = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaA()(i).GetCondicion1H
                        End If
                        If listaZonasGen.IndexOf(1) >= 0 Then
                            condicionHipoCalcZonaB = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaB()(i).GetCondicion1H
                        End If
                        If listaZonasGen.IndexOf(2) >= 0 Then
                            condicionHipoCalcZonaC = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaC()(i).GetCondicion1H
                        End If
                        If listaZonasGen.IndexOf(3) >= 0 Then
                            condicionHipoCalcZonaU = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaU()(i).GetCondicion1H
                        End If
                    Case 1
                        'Cogemos la segunda hipotesis de cada zona
                        If listaZonasGen.IndexOf(0) >= 0 Then
                            condicionHipoCalcZonaA = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaA()(i).GetCondicion2H
                        End If
                        If listaZonasGen.IndexOf(1) >= 0 Then
                            condicionHipoCalcZonaB = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaB()(i).GetCondicion2H
                        End If
                        If listaZonasGen.IndexOf(2) >= 0 Then
                            condicionHipoCalcZonaC = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaC()(i).GetCondicion2H
                        End If
                        If listaZonasGen.IndexOf(3) >= 0 Then
                            condicionHipoCalcZonaU = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaU()(i).GetCondicion2H
                        End If
                    Case 2
                        'Cogemos la tercera hipotesis de cada zona
                        If listaZonasGen.IndexOf(0) >= 0 Then
                            condicionHipoCalcZonaA = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaA()(i).GetCondicion3H
                        End If
                        If listaZonasGen.IndexOf(1) >= 0 Then
                            condicionHipoCalcZonaB = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaB()(i).GetCondicion3H
                        End If
                        If listaZonasGen.IndexOf(2) >= 0 Then
                            condicionHipoCalcZonaC = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaC()(i).GetCondicion3H
                        End If
                        If listaZonasGen.IndexOf(3) >= 0 Then
                            condicionHipoCalcZonaU = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaU()(i).GetCondicion3H
                        End If
                    Case Else
                        'Cogemos la cuarta hipotesis de cada zona
                        If listaZonasGen.IndexOf(0) >= 0 Then
                            condicionHipoCalcZonaA = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaA()(i).GetCondicion4H
                        End If
                        If listaZonasGen.IndexOf(1) >= 0 Then
                            condicionHipoCalcZonaB = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaB()(i).GetCondicion4H
                        End If
                        If listaZonasGen.IndexOf(2) >= 0 Then
                            condicionHipoCalcZonaC = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaC()(i).GetCondicion4H
                        End If
                        If listaZonasGen.IndexOf(3) >= 0 Then
                            condicionHipoCalcZonaU = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis().GetListaHipotesisZonaU()(i).GetCondicion4H
                        End If
                End Select
                'Las columnas del conductor usan su porcentaje y las del hilo de tierra el suyo
                Me.DSInformeCondicionesDeCalculo.Tables("Cond. Hip. Calculo").Rows.Add(indiceTipoApoyo, vbNewLine & x + 1 & "ª Hip.", "Conductor", RellenarCondicionHipotesis(condicionHipoCalcZonaA, x, True), RellenarCondicionHipotesis(condicionHipoCalcZonaB, x, True), RellenarCondicionHipotesis(condicionHipoCalcZonaC, x, True), RellenarCondicionHipotesis(condicionHipoCalcZonaU, x, True), "H.Tierra", RellenarCondicionHipotesis(condicionHipoCalcZonaA, x, False), RellenarCondicionHipotesis(condicionHipoCalcZonaB, x, False), RellenarCondicionHipotesis(condicionHipoCalcZonaC, x, False), RellenarCondicionHipotesis(condicionHipoCalcZonaU, x, False))
            Next
        Next

        'Rellenamos el apartado del informe en el cual se especifica donde se han aplicado los esfuerzos de 3º hipótesis
        If MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetcondicionesHipotesis.GetAplicar3HEnEjeApoyo Then
            ' The sentence goes into the subreport's own formula field. The main report's fields
            ' do not reach it.
            informe.OpenSubreport("SubInformeCondHipotesis").DataDefinition.FormulaFields("cond3H").Text = PasarATextoMultilineaCrystalReport("Esfuerzos de 3º hipótesis aplicados en el eje del apoyo.")
        Else
            informe.OpenSubreport("SubInformeCondHipotesis").DataDefinition.FormulaFields("cond3H").Text = PasarATextoMultilineaCrystalReport("Esfuerzos de 3º hipótesis aplicados en puntas de crucetas.")
        End If

        'Comprobamos si ha metido algun nombre para el proyecto
        If String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto()) Then
            ' Nothing and an empty name both show "Sin título".
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport(MConfiguracionEjecutable.General.GetNombreProyecto())
        End If
    End Sub

    ''' <summary>
    ''' Método que nos rellena un String con las diferentes condiciones de calculo iniciales.
    ''' </summary>
    ''' <param name="condLimTense">Objeto CCondicionLimTense que contiene todas sus propiedades.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RellenarCondicionLimTense(ByRef condLimTense As CCondicionLimTense) As String
        ' RellenarCondicion returns "" for Nothing. That way the unit suffix is added only when a
        ' condition exists.
        Dim textoAMostrar As String = RellenarCondicion(condLimTense)

        If Not String.IsNullOrEmpty(textoAMostrar) Then
            ' A percentage tension gets " %". Otherwise " v.a." is appended.
            If condLimTense.GetTenseEnPorcentaje Then
                textoAMostrar &= " %"
            Else
                textoAMostrar &= " v.a."
            End If
        End If

        RellenarCondicionLimTense = textoAMostrar
    End Function

    ''' <summary>
    ''' Método que nos rellena un String con las diferentes condiciones de calculo de la hipotesis.
    ''' </summary>
    ''' <param name="condHipotesis">Objeto CCondicionHipotesis que contiene todas sus propiedades.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RellenarCondicionHipotesis(ByRef condHipotesis As CCondicionHipotesis, ByVal posHipotesis As Integer, ByVal parteConductor As Boolean) As String
        ' Nothing means the zone is not in use and gives an empty cell. An inactive hypothesis
        ' shows MConfiguracion.SIN_VALOR instead, so the two cases stay distinguishable in the
        ' report.
        If condHipotesis IsNot Nothing Then
            If condHipotesis.GetActivo Then
                ' The 1st and 2nd hypotheses show only the condition. The 3rd and 4th add a
                ' percentage prefix: the conductor columns use GetCond and the ground wire columns
                ' use GetHT. For example, GetCond 50 with condition "-5º+½H" gives "50 %T a
                ' -5º+½H".
                If posHipotesis = 0 Or posHipotesis = 1 Then
                    Return RellenarCondicion(condHipotesis)
                Else
                    If parteConductor Then
                        Return condHipotesis.GetCond & " %T a " & RellenarCondicion(condHipotesis)
                    Else
                        Return condHipotesis.GetHT & " %T a " & RellenarCondicion(condHipotesis)
                    End If
                End If
            Else
                Return MConfiguracion.SIN_VALOR
            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Método que nos rellena un String con las diferentes condiciones de calculo.
    ''' </summary>
    ''' <param name="condicion">Objeto CCondicionTraccionOFlechasOTendidoOAngDesvCad que contiene todas sus propiedades.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RellenarCondicion(ByRef condicion As CCondicionTraccionOFlechasOTendidoOAngDesvCad) As String
        ' The output is the temperature rounded to one decimal, then the ice and wind terms. A
        ' zero factor is left out. For example, temperature -15, ice 0 and wind 0.5 give
        ' "-15º+½V".
        If condicion IsNot Nothing Then
            'Rellenamos la temperatura
            Dim cadenaCond As String = Math.Round(condicion.GetTemperatura, 1) & "º"

            'Si existe, rellenamos el hielo
            If condicion.GetHielo <> 0.0 Then
                ' Only exact factors of 1, 0.25, 0.5 and 0.75 get the symbol form. Any other
                ' nonzero factor is rounded to one decimal, so a factor of 2 shows as "+2H".
                If condicion.GetHielo = 1.0 Then
                    cadenaCond &= "+H"
                ElseIf condicion.GetHielo = 0.25 Then
                    cadenaCond &= "+¼H"
                ElseIf condicion.GetHielo = 0.5 Then
                    cadenaCond &= "+½H"
                ElseIf condicion.GetHielo = 0.75 Then
                    cadenaCond &= "+¾H"
                Else
                    cadenaCond &= "+" & Math.Round(condicion.GetHielo, 1) & "H"
                End If
            End If

            'Si existe, rellenamos el viento
            If condicion.GetViento() <> 0.0 Then
                ' Wind factors follow the same rules as ice, with V in place of H.
                If condicion.GetViento = 1.0 Then
                    cadenaCond &= "+V"
                ElseIf condicion.GetViento = 0.25 Then
                    cadenaCond &= "+¼V"
                ElseIf condicion.GetViento = 0.5 Then
                    cadenaCond &= "+½V"
                ElseIf condicion.GetViento = 0.75 Then
                    cadenaCond &= "+¾V"
                Else
                    cadenaCond &= "+" & Math.Round(condicion.GetViento, 1) & "V"
                End If
            End If

            Return cadenaCond.Replace(",", ".")
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Método que cuando el formulario cargue, lo muestra con un efecto de Fade.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeCondicionesDeCalculo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Escalamos el formulario por si usa una resolución distinta a 1366 x 768
        If esPrimeraVez Then
            ' The flag keeps the scaling from being applied a second time on top of already scaled
            ' sizes.
            EscalarFormulario(Me)

            esPrimeraVez = False
        End If

        'Realizamos el efecto de Fade al mostrarse
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Método que imprime el informe con las condiciones de cálculo
    ''' </summary>
    ''' <param name="configImpresion">Objeto PrinterSettings para configurar la impresora.</param>
    ''' <remarks></remarks>
    Public Sub Imprimir(ByRef configImpresion As PrinterSettings)
        ' The printer name, copies and collation come from the caller's settings. Start and end
        ' page of 0 print every page.
        informe.PrintOptions.PrinterName = configImpresion.PrinterName
        informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub

    ''' <summary>
    ''' Método que nos comprueba los botones que se van a quedar activados al cerrar el fomulario.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeCondicionesDeCalculo_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Activamos o desactivamos las diferentes opciones de impresión según si quedan formularios con informes abiertos
        FControladorMDI.ComprobarBotonesImpresion(Me)

        'Liberamos los recursos del visor
        Me.VisorCrystalReport.ReportSource = Nothing
        ' The viewer is detached first so that it no longer points at the report while the report
        ' is closed and disposed.
        informe.Close()
        informe.Dispose()
    End Sub

    ''' <summary>
    ''' Método que al cerrar el informe lo oculta con un efecto de fade.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeCondicionesDeCalculo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Realizamos el efecto de Fade al ocultarse
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Método que al mostrarse el informe asigna su orígen de datos y activa los botones de imprimir en el menú
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeCondicionesDeCalculo_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Binding the report and calling InformeCargado happen together under the shared objSync
        ' lock. Other code that locks objSync never sees one step without the other.
        SyncLock FControladorMDI.objSync
            'Asignamos el origen de datos del informe y del visor
            informe.SetDataSource(DSInformeCondicionesDeCalculo)
            ' This runs in Shown, after the viewer's Load has already filled the dataset. The
            ' report is therefore bound to complete data, and moving either step can bind it
            ' before it is filled.
            VisorCrystalReport.ReportSource = informe

            'Avisamos de que el informe se ha cargado
            FControladorMDI.InformeCargado()
        End SyncLock
        'Ponemos un título al documento
        Me.informe.SummaryInfo.ReportTitle = If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", MConfiguracionEjecutable.General.GetNombreProyecto & " - ") & Me.Text
    End Sub

    ''' <summary>
    ''' Método que al cargar el visor rellenamos el informe
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub VisorCrystalReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load
        'Rellenamos el informe
        Me.RellenarInformeCondicionesDeCalculo()
    End Sub
#End Region
End Class
