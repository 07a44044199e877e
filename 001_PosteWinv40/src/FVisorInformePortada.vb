' Shows a cover-page report in a Crystal Reports viewer form and can send it to a printer. The
' report object is created with the form. When the viewer control loads, RellenarInformePortada
' fills the report's formula fields from the project configuration. When the form is shown, the
' report is bound to the viewer under a shared lock and the controller is told. Closing the form
' detaches, closes and disposes that same report, so Imprimir relies on being called while the
' form is still open.
Imports System.Drawing.Printing

Public Class FVisorInformePortada

    Private informe As New CRInformePortada
    ''' <summary>
    ''' Guards the scaling in Load so it runs only the first time for this form instance.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Public Sub New()
        InitializeComponent()
        'Activando el DoubleBuffer
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overloads Sub Show()
        MyBase.Show()
    End Sub

    Private Sub FVisorInformePortada_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Binding the report and notifying the controller happen together under the lock shared
        ' through FControladorMDI.objSync.
        SyncLock FControladorMDI.objSync
            VisorCrystalReport.ReportSource = informe
            FControladorMDI.InformeCargado()
        End SyncLock
        ' Title is "<project> - <form text>", for example "Linea A - Portada"; with an empty
        ' project name it is just the form text.
        informe.SummaryInfo.ReportTitle = _
            If(Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto),
               MConfiguracionEjecutable.General.GetNombreProyecto & " - ", "") & _
            Me.Text
    End Sub

    Private Sub FVisorInformePortada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono lays the viewer docked to fill a form that sizes itself out at the viewer's own size (102x1 once the
        ' window is no longer maximized), so the report did not fill the window or vanished: there the form does not.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Me.AutoSize = False
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub FVisorInformePortada_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FControladorMDI.ComprobarBotonesImpresion(Me)
        ' The viewer is detached first so it no longer points at the report that is closed and
        ' disposed next.
        VisorCrystalReport.ReportSource = Nothing
        informe.Close()
        informe.Dispose()
    End Sub

    Private Sub FVisorInformePortada_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    Private Sub VisorCrystalReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load
        ' Formula fields are filled here, from the viewer's own Load event.
        RellenarInformePortada()
    End Sub

    Private Sub RellenarInformePortada()
        'Calculando el número de zonas
        Dim listaZonas As New List(Of Integer)
        ' Gathers the distinct zone indices of each support's right catenary obtained with
        ' argument -2; supports where that returns Nothing add no zone.
        For Each apoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                If (listaZonas.IndexOf(apoyo.GetCatenariaDER(-2).GetIndexZona) < 0) Then
                    listaZonas.Add(apoyo.GetCatenariaDER(-2).GetIndexZona)
                End If
            End If
        Next
        ' Sorting fixes the output order; for example, indices {2, 0} become {0, 2} and give
        ' ZONAS_COTA(0) & " , " & ZONAS_COTA(2).
        listaZonas.Sort()
        Dim zonas As String = MConfiguracion.ZONAS_COTA(listaZonas(0))
        For zonasCounter As Integer = 1 To listaZonas.Count - 1 Step 1
            zonas = zonas & " , " & MConfiguracion.ZONAS_COTA(listaZonas(zonasCounter))
        Next
        listaZonas.Clear()

        'Rellenando las fórmulas del informe
        Dim datosEstudio As MClases_Genericas.CDatosEstudio = MConfiguracionEjecutable.General.GetDatosEstudio
        informe.DataDefinition.FormulaFields.Item("NombreProyecto").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(datosEstudio.GetNombreProyecto)
        informe.DataDefinition.FormulaFields.Item("Referencia").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(datosEstudio.GetReferencia)
        informe.DataDefinition.FormulaFields.Item("Empresa").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(datosEstudio.GetEmpresa)
        informe.DataDefinition.FormulaFields.Item("SRD").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(datosEstudio.GetPersonasContacto)
        informe.DataDefinition.FormulaFields.Item("NumeroDeEstudio").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(datosEstudio.GetNumeroEstudio)
        datosEstudio = Nothing
        informe.DataDefinition.FormulaFields.Item("Tension").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(MConfiguracionEjecutable.General.GetDatosGenerales.GetTensionNominal & " kV")
        informe.DataDefinition.FormulaFields.Item("Zona").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(zonas)
        informe.DataDefinition.FormulaFields.Item("NumeroApoyos").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(CStr(MConfiguracionEjecutable.General.GetListadoApoyos.Count))
        ' Line length is the X coordinate of the last profile point, rounded to two decimals,
        ' followed by " m".
        informe.DataDefinition.FormulaFields.Item("LongitudLinea").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(Math.Round(MConfiguracionEjecutable.General.GetTrazadoPerfil.Last.GetCoordenadas.GetX, 2) & " m")
        Dim cables As String = ""
        For Each conductor As MClases_Genericas.CConductorEnLinea In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
            ' Each conductor adds one CRLF-terminated line: name, then the UNE name in parentheses
            ' only when it is not empty, then the reference number in braces, for example "C1
            ' (U1)  { 5 }".
            cables = cables & conductor.GetNombre & _
                     If(String.IsNullOrEmpty(conductor.GetNombreUNE), "", "  (" & conductor.GetNombreUNE & ")") & _
                     "  { " & conductor.GetNumeroReferencia & " }" & Chr(13) & Chr(10)
        Next
        informe.DataDefinition.FormulaFields.Item("Cables").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(cables)
        ' The "U" format writes the full date and time converted to universal time.
        informe.DataDefinition.FormulaFields.Item("FechaYHora").Text = MFuncionesGenericas.PasarATextoMultilineaCrystalReport(DateTime.Now.ToString("U"))
    End Sub

    Public Sub Imprimir(ByRef configImpresion As PrinterSettings)
        informe.PrintOptions.PrinterName = configImpresion.PrinterName
        ' A start page and end page of 0 print every page of the report.
        informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub

End Class
