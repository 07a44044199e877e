' Builds a Crystal Reports listing with one row per support of the project, showing its function,
' angle, selected model and foundation figures, plus excavation and weight totals.
' RellenarInformeApoyosSeleccionados runs when the viewer control loads: it clears the dataset
' table, fills the header formula fields and adds the rows. The form's Shown handler binds that
' dataset to the report under a lock shared with FControladorMDI and attaches the report to the
' viewer. Imprimir sends the same report object to a printer. Closing the form detaches the report
' from the viewer and then disposes it.
Option Compare Text
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Math

Public Class FVisorInformeApoyosSeleccionados

    ''' <summary>
    ''' One dataset and one report per form instance; the report is disposed in FormClosed, so a
    ''' closed form cannot show or print again.
    ''' </summary>
    Private DSInformeApoyosSel As DSInformeApoyosSeleccionados = New DSInformeApoyosSeleccionados
    Private informe As CRInformeApoyosSeleccionados = New CRInformeApoyosSeleccionados

    ''' <summary>
    ''' Guards EscalarFormulario so scaling is applied only once, even if Load is raised again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        InitializeComponent()
        ' UserPaint is set together with AllPaintingInWmPaint because WinForms double buffering
        ' only takes effect when all three styles are on.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

    End Sub

    Public Overloads Sub Show()
        MyBase.Show()
    End Sub

    Private Sub RellenarInformeApoyosSeleccionados()

        Dim totalExcavacion As Double = 0
        Dim totalPeso As Double = 0
        Dim txtComentario As String
        Dim auxstr As String = ""

        Dim filaApoyoSeleccionado As DataRow = Nothing

        ' Clearing first keeps a second fill of the same form from appending duplicate rows.
        DSInformeApoyosSel.Tables(0).Rows.Clear()

        informe.DataDefinition.FormulaFields("datos").Text = PasarATextoMultilineaCrystalReport(String.Format("Tensión : " & vbTab & vbTab & vbTab & "{0} KV" & vbCrLf & "Nº Conductores : " & vbTab & "{1}" & vbCrLf & "Nº Hilos Tierra : " & vbTab & "{2}", MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal, MConfiguracionEjecutable.General.GetDatosGenerales.GetNumFases, MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra))

        ' The angle column header states whether angles are shown as deviation or complement, and
        ' in sexagesimal or centesimal units, so it matches the values written below it.
        CType(informe.ReportDefinition.ReportObjects("angulo"), TextObject).Text = String.Format(" Ángulo" & vbCrLf & "  {0}" & vbCrLf & "  {1}", If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio, "Desv.", "Comp."), If(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal, " ºSex.", " ºCen."))

        For Each apoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos()

            ' The zone label comes from the catenaries on either side (index -2). If both sides
            ' have the same zone index, that zone is shown once. If the sides differ, it reads
            ' "Zona A-B". If only one side exists, that side's zone is used. If neither exists, it
            ' stays "Zona ".
            auxstr = "Zona "

            If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                auxstr = auxstr & apoyo.GetCatenariaIZQ(-2).GetTextZona
            End If

            If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    If apoyo.GetCatenariaIZQ(-2).GetIndexZona <> apoyo.GetCatenariaDER(-2).GetIndexZona Then
                        auxstr = auxstr & "-" & apoyo.GetCatenariaDER(-2).GetTextZona
                    End If
                Else
                    auxstr = auxstr & apoyo.GetCatenariaDER(-2).GetTextZona
                End If
            End If


            ' Every branch adds exactly 14 cells so rows line up with the table columns. Most
            ' cells start with two line breaks to sit lower in the cell, matching the stacked text
            ' of the first two columns. Angles are printed only for angle supports that are not
            ' the first or last; otherwise a single space is written.
            If apoyo.GetHayApoyoSeleccionado Then

                filaApoyoSeleccionado = apoyo.GetApoyoSeleccionado()

                ' A fixing type equal to TIPOS_SUJECION(0) fills the Fm columns (HFm, aFm, k). Any
                ' other value fills the four-leg F4p columns instead.
                If filaApoyoSeleccionado("MONOL/4PATAS") = MConfiguracion.TIPOS_SUJECION(0) Then
                    DSInformeApoyosSel.Tables(0).Rows.Add( _
                        apoyo.GetDenominacion & vbCrLf & vbCrLf & vbCrLf & Math.Round(apoyo.GetAlturaUtil, 2), _
                        MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion) & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, "-ANG", "") & vbCrLf & vbCrLf & MConfiguracion.SEGURIDAD_APOYOS(apoyo.GetIndexSeguridad) & vbCrLf & vbCrLf & auxstr, _
                        vbCrLf & vbCrLf & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, Math.Round(AnguloFormatoSegunConfigUsuario(apoyo.GetAnguloSexDesvio), 2), " "c), _
                        vbCrLf & vbCrLf & apoyo.GetDenominacionApoyoSeleccionado(-1), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("HFm"), 2), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("aFm"), 2), _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("Excavación"), 2), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("k"), 2), _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & Math.Truncate(filaApoyoSeleccionado("Peso")))
                Else 'ES APOYO DE MADERA
                    ' In the four-leg row, HF4p, aF4p, hmF4p and bF4p are left blank when zero,
                    ' while cF4p, AlfaF4p and SigmaF4p are always printed. Weight is truncated,
                    ' not rounded: 1234.9 shows as 1234.
                    DSInformeApoyosSel.Tables(0).Rows.Add( _
                        apoyo.GetDenominacion & vbCrLf & vbCrLf & vbCrLf & Math.Round(apoyo.GetAlturaUtil, 2), _
                        MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion) & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, "-ANG", "") & vbCrLf & vbCrLf & MConfiguracion.SEGURIDAD_APOYOS(apoyo.GetIndexSeguridad) & vbCrLf & vbCrLf & auxstr, _
                        vbCrLf & vbCrLf & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, Math.Round(AnguloFormatoSegunConfigUsuario(apoyo.GetAnguloSexDesvio), 2), " "c), _
                        vbCrLf & vbCrLf & apoyo.GetDenominacionApoyoSeleccionado(-1), _
                        vbCrLf & vbCrLf & If(filaApoyoSeleccionado("HF4p") <> 0, Math.Round(filaApoyoSeleccionado("HF4p"), 2), " "c), _
                        vbCrLf & vbCrLf & If(filaApoyoSeleccionado("aF4p") <> 0, Math.Round(filaApoyoSeleccionado("aF4p"), 2), " "c), _
                        vbCrLf & vbCrLf & If(filaApoyoSeleccionado("hmF4p") <> 0, Math.Round(filaApoyoSeleccionado("hmF4p"), 2), " "c), _
                        vbCrLf & vbCrLf & If(filaApoyoSeleccionado("bF4p") <> 0, Math.Round(filaApoyoSeleccionado("bF4p"), 2), " "c), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("cF4p"), 2), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("Excavación"), 2), _
                        vbCrLf & vbCrLf & " ", _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("AlfaF4p"), 2), _
                        vbCrLf & vbCrLf & Math.Round(filaApoyoSeleccionado("SigmaF4p"), 2), _
                        vbCrLf & vbCrLf & Math.Truncate(filaApoyoSeleccionado("Peso")))
                End If

                ' Totals add the unrounded values and only count supports that have a selection.
                ' Two weights of 10.6 display as 10 and 10, but the total shows 21.2.
                totalExcavacion += filaApoyoSeleccionado("Excavación")
                totalPeso += filaApoyoSeleccionado("Peso")
            Else

                ' Without a selected model, the model column shows the support's comment, or "- -
                ' -" if the comment is empty, and all figure columns are blank.
                If apoyo.GetComentario <> "" Then
                    txtComentario = apoyo.GetComentario
                Else
                    txtComentario = "- - -"
                End If

                DSInformeApoyosSel.Tables(0).Rows.Add( _
                    apoyo.GetDenominacion & vbCrLf & vbCrLf & vbCrLf & Math.Round(apoyo.GetAlturaUtil, 2), _
                    MConfiguracion.ABREVIACIONES_FUNCIONES(apoyo.GetIndexFuncion) & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, "-ANG", "") & vbCrLf & vbCrLf & MConfiguracion.SEGURIDAD_APOYOS(apoyo.GetIndexSeguridad) & vbCrLf & vbCrLf & auxstr, _
                    vbCrLf & vbCrLf & If(apoyo.EsDeAngulo AndAlso Not apoyo.EsPrimerOUltimoApoyo, Math.Round(AnguloFormatoSegunConfigUsuario(apoyo.GetAnguloSexDesvio), 2), " "c), _
                    vbCrLf & vbCrLf & txtComentario, _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ", _
                    vbCrLf & vbCrLf & " ")

            End If

        Next

        ' Totals are rounded to two decimals before being converted for the formula field.
        informe.DataDefinition.FormulaFields("totalExcavacion").Text = PasarATextoMultilineaCrystalReport(Round(totalExcavacion, 2))
        informe.DataDefinition.FormulaFields("totalPeso").Text = PasarATextoMultilineaCrystalReport(Round(totalPeso, 2))

        ' A null or empty project name falls back to "Sin título" in the report header.
        If String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto) Then
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport(MConfiguracionEjecutable.General.GetNombreProyecto)
        End If

    End Sub

    Private Sub FVisorInformeApoyosSeleccionados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

    End Sub

    ''' <summary>
    ''' The printer name, copy count and collation come from the caller's settings. Start and end
    ''' page 0 ask Crystal to print all pages.
    ''' </summary>
    Public Sub Imprimir(ByRef configImpresion As PrinterSettings)

        informe.PrintOptions.PrinterName = configImpresion.PrinterName
        informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)

    End Sub

    ''' <summary>
    ''' FControladorMDI is told first so it can update its print buttons. The viewer's ReportSource
    ''' is cleared before the report is closed and disposed, so the viewer does not keep a disposed
    ''' document.
    ''' </summary>
    Private Sub FVisorInformeEsfuerzos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.ComprobarBotonesImpresion(Me)
        Me.VisorCrystalReport.ReportSource = Nothing
        informe.Close()
        informe.Dispose()
    End Sub
    Private Sub FVisorInformeApoyosSeleccionados_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub
    ''' <summary>
    ''' Only asks the viewer to refresh the report it already holds. It does not call
    ''' RellenarInformeApoyosSeleccionados.
    ''' </summary>
    Public Sub ActualizarInformeAutomaticamente()
        Me.VisorCrystalReport.RefreshReport()
    End Sub

    ''' <summary>
    ''' The lock on FControladorMDI.objSync makes binding and the InformeCargado notification happen
    ''' as one step relative to other code using the same lock. Binding here relies on the dataset
    ''' already filled in VisorCrystalReport_Load. The summary title then becomes, for example, "P1
    ''' - " followed by the form caption, or just the caption when there is no project name.
    ''' </summary>
    Private Sub FVisorInformeApoyosSeleccionados_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SyncLock FControladorMDI.objSync
            informe.SetDataSource(DSInformeApoyosSel)
            Me.VisorCrystalReport.ReportSource = informe
            FControladorMDI.InformeCargado()
        End SyncLock

        'Añadimos el nombre del proyecto a los metadatos del pdf
        informe.SummaryInfo.ReportTitle = If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), MConfiguracionEjecutable.General.GetNombreProyecto & " - ", "") & Me.Text
    End Sub

    ''' <summary>
    ''' Filling is tied to the viewer's Load, so the dataset and formula fields are ready before
    ''' Shown binds the report.
    ''' </summary>
    Private Sub VisorCrystalReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load

        RellenarInformeApoyosSeleccionados()

    End Sub
End Class
