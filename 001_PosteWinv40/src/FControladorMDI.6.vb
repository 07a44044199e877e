' Handles the menu buttons of the main MDI window, which open configuration dialogs, open report
' viewers as MDI child windows and generate whole report sets in one run. A batch run resets the
' shared counters in datosGeneracionTodosInformes, shows FProgreso and the status-bar progress,
' and then opens every report minimized. Each call to InformeCargado then advances those counters
' by one report, and once the count reaches totalInformes it restores the cursor, the buttons and
' the progress displays. For that reason, the total set before a batch must equal the number of
' reports the batch actually opens. Option Compare Text makes = and Like comparisons in this file
' case-insensitive, but String.Equals calls are not affected.
Option Compare Text

Imports System.Environment
Imports PosteWin_v4._0.FControladorMDI

Partial Public Class FControladorMDI
    Inherits Form

    Private Sub BSeleccionarAisladores_NL_Click(sender As Object, e As EventArgs) Handles BSeleccionarAisladoresNL.Click
        ' The menu's button states are recomputed only when the insulator dialog is accepted;
        ' after a cancel they stay as they were.
        If (FSeleccionarAisladores.ShowDialog() = DialogResult.OK) Then
            ComprobarHabilitacionBotonesMenuApp()
        End If
    End Sub

    Private Sub BConfigCablesNL_Click(sender As Object, e As EventArgs) Handles BConfigCablesNL.Click
        ' FPlanos stays disabled while the conductor editor is open. The editor is shown in Normal
        ' state first and is maximized only once it is a visible MDI child.
        FPlanos.Enabled = False
        FEditarConductores_NL.MdiParent = Me
        FEditarConductores_NL.WindowState = FormWindowState.Normal
        FEditarConductores_NL.Show()
        FEditarConductores_NL.WindowState = FormWindowState.Maximized
        ' Activating Nothing first changes the active child, so the next call reapplies activation
        ' even if the editor was already the active child.
        ActivateMdiChild(Nothing)
        ActivateMdiChild(FEditarConductores_NL)
    End Sub

    Private Sub BCriteriosDeTracciónNL_Click(sender As Object, e As EventArgs) Handles BCriteriosDeTraccionNL.Click
        ' Every step below runs only when the traction criteria dialog returns OK; a cancel
        ' changes nothing.
        If (FCriteriosTraccion_NL.ShowDialog() = DialogResult.OK) Then
            If (Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones()) Then
                MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
            End If
            ' Changing the criteria invalidates the existing support heads, secondary catenaries
            ' and chosen supports on every support. They are removed before the conductor
            ' conditions in the cantons are recomputed.
            FPlanos.GetPerfil().EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
            FPlanos.GetPerfil.ResetearApoyosElegidosTodosApoyos()
            MConfiguracionEjecutable.General.ObtenerCondicionesConductoresEnLineaEnCantonesNL()
            MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
            ComprobarHabilitacionBotonesMenuApp()
            FPlanos.HabilitarONoBotonesModoManual(True)
        End If
    End Sub

    Private Sub BVisualizaciónFlechasCatenarias_Click(sender As Object, e As EventArgs) Handles BVisualizaconFlechasCatenarias.Click
        ' AndAlso skips the flag check when the dialog is cancelled. Even after OK, K is
        ' recalculated and the profile redrawn only when no canton recalculation is pending.
        If (FVisualizarFlechasCatenarias.ShowDialog() = DialogResult.OK) AndAlso (Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones()) Then
            MConfiguracionEjecutable.General.CalcularKCatenarias()
            FPlanos.GetPerfil().RedibujarTrasCalcularKCatenarias()
        End If
    End Sub

    ''' <summary>
    ''' Reuses a single viewer instance: it sets the title, attaches the viewer to this MDI parent,
    ''' applies the requested state and shows it. Print buttons are checked here only for a visible
    ''' window; a minimized window belongs to a batch run, where InformeCargado checks them once at
    ''' the end.
    ''' </summary>
    Private Sub GenerarInformePortada(tipoPantalla As FormWindowState)
        FVisorInformePortada.Text = "Portada"
        FVisorInformePortada.MdiParent = Me
        FVisorInformePortada.WindowState = tipoPantalla
        FVisorInformePortada.Show()
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub

    Private Sub BGenerarInfPortada_Click(sender As Object, e As EventArgs) Handles BGenerarInfPortada.Click
        GenerarInformePortada(FormWindowState.Maximized)
    End Sub

    Private Sub GenerarInformeCondCalculo(ByVal tipoPantalla As FormWindowState)
        FVisorInformeCondicionesDeCalculo.Text = "Condiciones de cálculo"
        FVisorInformeCondicionesDeCalculo.MdiParent = Me
        FVisorInformeCondicionesDeCalculo.WindowState = tipoPantalla
        FVisorInformeCondicionesDeCalculo.Show()
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub

    Private Sub BGenerarInfCondCalculo_Click(sender As Object, e As EventArgs) Handles BGenerarInfCondCalculo.Click
        GenerarInformeCondCalculo(FormWindowState.Maximized)
    End Sub

    ''' <summary>
    ''' Unlike the single-instance viewers, this creates one new window per conductor in the line.
    ''' In NL mode it uses FVisorInformeTendidos_NL and passes MdiChildren.Count - 1 together with
    ''' the conductor index; otherwise it uses FVisorInformeFlechasYTensiones and passes only the
    ''' index.
    ''' </summary>
    Private Sub GenerarInformeTablaTendidosTodosConductores(tipoPantalla As FormWindowState)
        Dim visorInfoTablaTendidos As FVisorInformeTendidos_NL
        Dim visorInfoTablaTendidosUnicaIncertidumbre As FVisorInformeFlechasYTensiones
        Dim indice As Integer = 0

        ' With an empty conductor list the loop runs zero times (0 To -1), and only the
        ' print-button check below is reached.
        For indice = 0 To MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count - 1
            If (CBool(MConfiguracionEjecutable.General.EsModoNL())) Then
                visorInfoTablaTendidos = New FVisorInformeTendidos_NL()
                ' The "T.T. " prefix plus the conductor name is also the key
                ' CerrarInformesTablaTendidos uses to find these windows. Both places must build
                ' the title the same way.
                visorInfoTablaTendidos.Text = "T.T. " & MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(indice).GetNombreConReferencia()
                visorInfoTablaTendidos.MdiParent = Me
                visorInfoTablaTendidos.WindowState = tipoPantalla
                visorInfoTablaTendidos.Show(MdiChildren.Count - 1, indice)
            Else
                visorInfoTablaTendidosUnicaIncertidumbre = New FVisorInformeFlechasYTensiones()
                visorInfoTablaTendidosUnicaIncertidumbre.Text = "T.T. " & MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(indice).GetNombreConReferencia()
                visorInfoTablaTendidosUnicaIncertidumbre.MdiParent = Me
                visorInfoTablaTendidosUnicaIncertidumbre.WindowState = tipoPantalla
                visorInfoTablaTendidosUnicaIncertidumbre.Show(indice)
            End If
        Next
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub

    Private Sub CerrarInformesTablaTendidos()
        ' MdiChildren returns an array, so closing children inside the loop does not disturb the
        ' iteration. Only windows whose title exactly matches a conductor currently in the line
        ' are closed.
        For Each child As Form In Me.MdiChildren
            ' conflin is typed Object, so GetNombreConReferencia is resolved at run time.
            For Each conflin As Object In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()
                If (child.Text.Equals("T.T. " & conflin.GetNombreConReferencia())) Then
                    child.WindowState = FormWindowState.Minimized
                    child.Close()
                End If
            Next
        Next
        Me.Refresh()
    End Sub

    Private Sub BGenerarInfTablaTendidos_Click(sender As Object, e As EventArgs) Handles BGenerarInfTablaTendidos.Click, BGenerarInfTablaTendidosNL.Click
        ' Earlier table windows are closed first, so a new run does not leave a duplicate window
        ' for each conductor.
        CerrarInformesTablaTendidos()
        ' A single conductor opens maximized with no progress display. With more conductors the
        ' windows open minimized and InformeCargado tracks them one by one.
        If (MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count = 1) Then
            GenerarInformeTablaTendidosTodosConductores(FormWindowState.Maximized)
        Else
            Me.HabilitarBotonesEnOperacionCalculos(False)
            ' The counters must be reset before any window opens, because InformeCargado reads
            ' them as each report loads.
            datosGeneracionTodosInformes.progresoGenerarTodosInformes = 0
            datosGeneracionTodosInformes.totalInformes = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count
            ' The progress bar is scaled to 0..100, so each report adds 100 / total. For example,
            ' 4 conductors gives 25 per report and 100 after the fourth.
            datosGeneracionTodosInformes.incrementoGenerarTodosInformes = 100 / datosGeneracionTodosInformes.totalInformes
            datosGeneracionTodosInformes.numInformesTerminados = 0
            FProgreso.StartPosition = FormStartPosition.CenterScreen
            FProgreso.Show()
            FProgreso.BringToFront()
            FProgreso.Text = "INFORMES"
            FProgreso.LProgreso.Text = String.Format("INFORMES GENERADOS ({0} de {1})", 0, datosGeneracionTodosInformes.totalInformes)
            FProgreso.PBProgreso.Value = 0
            FProgreso.PBProgreso.Maximum = 100
            FProgreso.Refresh()
            Me.VisibilidadProgresoBarraEstado(True)
            Me.AsignarProgresoBarraProgreso(String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes), datosGeneracionTodosInformes.progresoGenerarTodosInformes)
            Cursor.Current = Cursors.WaitCursor
            GenerarInformeTablaTendidosTodosConductores(FormWindowState.Minimized)
            FPlanos.SendToBack()
        End If
        ' Runs on both paths, including the multi-conductor one, where the windows are still
        ' minimized at this point.
        ComprobarBotonesImpresion()
    End Sub

    Private Sub GenerarInformeApoyos(tipoPantalla As FormWindowState)
        FVisorInformeApoyos.Text = "Informe apoyos"
        FVisorInformeApoyos.MdiParent = Me
        FVisorInformeApoyos.WindowState = tipoPantalla
        FVisorInformeApoyos.Show()
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub

    Private Sub BGenerarInfApoyos_Click(sender As Object, e As EventArgs) Handles BGenerarInfApoyos.Click
        GenerarInformeApoyos(FormWindowState.Maximized)
    End Sub

    Private Sub GenerarInformeApoyosEspeciales(tipoPantalla As FormWindowState)
        FVisorInformeApoyosEspeciales.Text = "Informe apoyos especiales"
        FVisorInformeApoyosEspeciales.MdiParent = Me
        FVisorInformeApoyosEspeciales.WindowState = tipoPantalla
        FVisorInformeApoyosEspeciales.Show()
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub

    Private Sub BGenerarInfApoyosEspeciales_Click(sender As Object, e As EventArgs) Handles BGenerarInfApoyosEspeciales.Click
        GenerarInformeApoyosEspeciales(FormWindowState.Maximized)
    End Sub

    Private Sub GenerarInformeEsfuerzos(tipoPantalla As FormWindowState)
        FVisorInformeEsfuerzos.Text = "Esfuerzos sobre los apoyos"
        FVisorInformeEsfuerzos.MdiParent = Me
        FVisorInformeEsfuerzos.WindowState = tipoPantalla
        FVisorInformeEsfuerzos.Show()
        If (Not (tipoPantalla = FormWindowState.Minimized)) Then
            ComprobarBotonesImpresion()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the non-NL viewers, the NL viewers are shown with MdiChildren.Count - 1 as an
    ''' argument and always check print buttons, even when opened minimized within a batch.
    ''' </summary>
    Private Sub GenerarInformeEsfuerzosNL(tipoPantalla As FormWindowState)
        FVisorInformeEsfuerzos_NL.Text = "Esfuerzos sobre los apoyos"
        FVisorInformeEsfuerzos_NL.MdiParent = Me
        FVisorInformeEsfuerzos_NL.WindowState = tipoPantalla
        FVisorInformeEsfuerzos_NL.Show(MdiChildren.Count - 1)
        ComprobarBotonesImpresion()
    End Sub
    ''' <summary>
    ''' No window title is set here, so the title comes from the viewer itself.
    ''' </summary>
    Private Sub GenerarInformeTablaLN(tipoPantalla As FormWindowState)
        FVisorInformeTablaLN_NL.MdiParent = Me
        FVisorInformeTablaLN_NL.WindowState = tipoPantalla
        FVisorInformeTablaLN_NL.Show(MdiChildren.Count - 1)
        ComprobarBotonesImpresion()
    End Sub
    Private Sub GenerarInformeApoyosSeleccionadosLN(tipoPantalla As FormWindowState)
        FVisorInformeApoyosSeleccionados_NL.MdiParent = Me
        FVisorInformeApoyosSeleccionados_NL.WindowState = tipoPantalla
        FVisorInformeApoyosSeleccionados_NL.Show(MdiChildren.Count - 1)
        ComprobarBotonesImpresion()
    End Sub

    Private Sub GenerarInformeCondCalculoLN(tipoPantalla As FormWindowState)
        FVisorInformeCondCalculo_NL.MdiParent = Me
        FVisorInformeCondCalculo_NL.WindowState = tipoPantalla
        FVisorInformeCondCalculo_NL.Show(MdiChildren.Count - 1)
        ComprobarBotonesImpresion()
    End Sub

    Private Sub GenerarInformeDistanciasLN(tipoPantalla As FormWindowState)
        FVisorInformeDistancias_NL.MdiParent = Me
        FVisorInformeDistancias_NL.WindowState = tipoPantalla
        FVisorInformeDistancias_NL.Show(MdiChildren.Count - 1)
        ComprobarBotonesImpresion()
    End Sub

    Private Sub BGenerarInfEsfuerzos_Click(sender As Object, e As EventArgs) Handles BGenerarInfEsfuerzos.Click
        GenerarInformeEsfuerzos(FormWindowState.Maximized)
    End Sub
    Private Sub BGenerarInfEsfuerzosNL_Click(sender As Object, e As EventArgs) Handles BGenerarInfEsfuerzosNL.Click
        GenerarInformeEsfuerzosNL(FormWindowState.Maximized)
    End Sub
    Private Sub BGeneraInfTablaLN_Click(sender As Object, e As EventArgs) Handles BGenerarInfTablaLN.Click
        GenerarInformeTablaLN(FormWindowState.Maximized)
    End Sub
    Private Sub BGeneraInfCondCalculoLN_Click(sender As Object, e As EventArgs) Handles BGenerarInfCondCalculoLN.Click
        GenerarInformeCondCalculoLN(FormWindowState.Maximized)
    End Sub
    Private Sub BDistanciasLN_Click(sender As Object, e As EventArgs) Handles BDistancias.Click
        GenerarInformeDistanciasLN(FormWindowState.Maximized)
    End Sub
    Private Sub BApoyosSeleccionadosLN_Click(sender As Object, e As EventArgs) Handles BApoyosSeleccionadosLN.Click
        GenerarInformeApoyosSeleccionadosLN(FormWindowState.Maximized)
    End Sub

    Private Sub GenerarInformeApoyosSeleccionados(tipoPantalla As FormWindowState)
        ' An already visible viewer is refreshed in place and brought forward instead of being
        ' shown again. That branch always maximizes it, whatever tipoPantalla was passed, and it
        ' skips the print-button check.
        If (FVisorInformeApoyosSeleccionados.Visible) Then
            FVisorInformeApoyosSeleccionados.ActualizarInformeAutomaticamente()
            FVisorInformeApoyosSeleccionados.WindowState = FormWindowState.Maximized
            FVisorInformeApoyosSeleccionados.BringToFront()
        Else
            FVisorInformeApoyosSeleccionados.Text = "Informe apoyos seleccionados"
            FVisorInformeApoyosSeleccionados.MdiParent = Me
            FVisorInformeApoyosSeleccionados.WindowState = tipoPantalla
            FVisorInformeApoyosSeleccionados.Show()
            If (Not (tipoPantalla = FormWindowState.Minimized)) Then
                ComprobarBotonesImpresion()
            End If
        End If
    End Sub

    Private Sub BGenerarInfApoyosSel_Click(sender As Object, e As EventArgs) Handles BGenerarInfApoyosSel.Click
        GenerarInformeApoyosSeleccionados(FormWindowState.Maximized)
    End Sub

    Private Sub BGenerarInfTodos_Click(sender As Object, e As EventArgs) Handles BGenerarInfTodos.Click
        ' Buttons are disabled and all windows closed before the counters are set, so the batch
        ' starts from an empty MDI area.
        HabilitarBotonesEnOperacionCalculos(False)
        CerrarTodasLasVentanas()
        datosGeneracionTodosInformes.progresoGenerarTodosInformes = 0
        ' The total must match the windows opened below: Portada, conditions, esfuerzos, apoyos
        ' and apoyos seleccionados make 5, plus one per conductor table, plus special supports
        ' when that button is enabled. For example, 2 conductors with special supports gives 8
        ' reports at 12.5 each.
        datosGeneracionTodosInformes.totalInformes = 5 + (If(BGenerarInfApoyosEspeciales.Enabled, 1, 0)) + (MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count)
        datosGeneracionTodosInformes.incrementoGenerarTodosInformes = 100 / datosGeneracionTodosInformes.totalInformes
        datosGeneracionTodosInformes.numInformesTerminados = 0
        FProgreso.StartPosition = FormStartPosition.CenterScreen
        FProgreso.Show()
        FProgreso.BringToFront()
        FProgreso.Text = ""
        FProgreso.Text = "INFORMES"
        FProgreso.LProgreso.Text = String.Format("INFORMES GENERADOS ({0} de {1})", 0, datosGeneracionTodosInformes.totalInformes)
        FProgreso.PBProgreso.Value = 0
        FProgreso.PBProgreso.Maximum = 100
        FProgreso.Refresh()
        Me.VisibilidadProgresoBarraEstado(True)
        Me.AsignarProgresoBarraProgreso(String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes), datosGeneracionTodosInformes.progresoGenerarTodosInformes)
        Me.Cursor = Cursors.WaitCursor
        ' Every report opens minimized so that completion handling is left to InformeCargado.
        GenerarInformePortada(FormWindowState.Minimized)
        GenerarInformeCondCalculo(FormWindowState.Minimized)
        GenerarInformeTablaTendidosTodosConductores(FormWindowState.Minimized)
        GenerarInformeEsfuerzos(FormWindowState.Minimized)
        GenerarInformeApoyos(FormWindowState.Minimized)
        ' This uses the same Enabled check as the total above; otherwise the count would never
        ' reach totalInformes.
        If (BGenerarInfApoyosEspeciales.Enabled) Then
            GenerarInformeApoyosEspeciales(FormWindowState.Minimized)
        End If
        GenerarInformeApoyosSeleccionados(FormWindowState.Minimized)
    End Sub
    Private Sub BGenerarInfTodosNL_Click(sender As Object, e As EventArgs) Handles BGenerarInfTodosNL.Click
        HabilitarBotonesEnOperacionCalculos(False)
        CerrarTodasLasVentanas()
        datosGeneracionTodosInformes.progresoGenerarTodosInformes = 0
        ' NL total: one table per conductor plus the five NL reports opened below. For example, 3
        ' conductors gives 8 reports and 12.5 per report.
        datosGeneracionTodosInformes.totalInformes = 5 + (MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count)
        datosGeneracionTodosInformes.incrementoGenerarTodosInformes = 100 / datosGeneracionTodosInformes.totalInformes
        datosGeneracionTodosInformes.numInformesTerminados = 0
        FProgreso.StartPosition = FormStartPosition.CenterScreen
        FProgreso.Show()
        FProgreso.BringToFront()
        FProgreso.Text = ""
        FProgreso.Text = "INFORMES"
        FProgreso.LProgreso.Text = String.Format("INFORMES GENERADOS ({0} de {1})", 0, datosGeneracionTodosInformes.totalInformes)
        FProgreso.PBProgreso.Value = 0
        FProgreso.PBProgreso.Maximum = 100
        FProgreso.Refresh()
        Me.VisibilidadProgresoBarraEstado(True)
        Me.AsignarProgresoBarraProgreso(String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes), datosGeneracionTodosInformes.progresoGenerarTodosInformes)
        Me.Cursor = Cursors.WaitCursor
        GenerarInformeTablaTendidosTodosConductores(FormWindowState.Minimized)
        GenerarInformeEsfuerzosNL(FormWindowState.Minimized)
        GenerarInformeTablaLN(FormWindowState.Minimized)
        GenerarInformeCondCalculoLN(FormWindowState.Minimized)
        GenerarInformeDistanciasLN(FormWindowState.Minimized)
        GenerarInformeApoyosSeleccionadosLN(FormWindowState.Minimized)
    End Sub

    ''' <summary>
    ''' Does nothing unless the status-bar progress is visible, so a report opened on its own from
    ''' its button leaves the batch counters untouched.
    ''' </summary>
    Public Sub InformeCargado()
        If (BarraProgreso.Visible) Then
            ' Each call adds one report's share of the bar and one to the finished count.
            datosGeneracionTodosInformes.progresoGenerarTodosInformes += datosGeneracionTodosInformes.incrementoGenerarTodosInformes
            datosGeneracionTodosInformes.numInformesTerminados += 1
            FProgreso.LProgreso.Text = String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes)
            FProgreso.PBProgreso.Value = datosGeneracionTodosInformes.progresoGenerarTodosInformes
            FProgreso.Refresh()
            ' Completion is detected only on an exact match between finished and total; extra
            ' calls after that do not trigger it again.
            If (datosGeneracionTodosInformes.numInformesTerminados = datosGeneracionTodosInformes.totalInformes) Then
                Me.VisibilidadProgresoBarraEstado(False)
                FProgreso.Close()
                Me.Cursor = Cursors.Default
                FPlanos.SendToBack()
                Me.ComprobarBotonesImpresion()
                Me.HabilitarBotonesEnOperacionCalculos(True)
                ' The final status value is passed as 100 rather than the accumulated sum, which
                ' may not land exactly on 100 when the total does not divide 100, as with 3
                ' reports.
                Me.AsignarProgresoBarraProgreso(String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes), 100)
            Else
                ' Keeps the wait cursor showing between report loads while the batch is still
                ' running.
                Cursor.Current = Cursors.WaitCursor
                Me.AsignarProgresoBarraProgreso(String.Format("INFORMES GENERADOS ({0} de {1})", datosGeneracionTodosInformes.numInformesTerminados, datosGeneracionTodosInformes.totalInformes), datosGeneracionTodosInformes.progresoGenerarTodosInformes)
            End If
        End If
    End Sub

    Private Sub BSincronizarPlanos_Click(sender As Object, e As EventArgs) Handles BPlanosSincronizados.Click, BPlanosSincronizadosNL.Click
        ' Whichever button was clicked, the one toggled is chosen by the current mode, and
        ' GetPlanosSincronizados reads that same mode-dependent button.
        If (MConfiguracionEjecutable.General.EsModoNL()) Then
            BPlanosSincronizadosNL.Checked = Not BPlanosSincronizadosNL.Checked
        Else
            BPlanosSincronizados.Checked = Not BPlanosSincronizados.Checked
        End If
    End Sub

    Public Function GetPlanosSincronizados() As Boolean
        If (CBool(MConfiguracionEjecutable.General.EsModoNL())) Then
            Return BPlanosSincronizadosNL.Checked
        Else
            Return BPlanosSincronizados.Checked
        End If
    End Function

    Private Sub BCoordenadasApoyos_Click(sender As Object, e As EventArgs) Handles BCoordenadasApoyos.Click, BCoordenadasApoyosNL.Click
        ' Both mode variants open the same modal dialog, and its result is not used.
        FCoordenadasApoyos.ShowDialog()
    End Sub

    Private Sub FControladorMDI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Repainting first lets the window appear before the login runs.
        Me.Refresh()
        ' The main window is enabled only when Login returns True.
        Me.Enabled = MConnect.Login()
        ' The database path and the saved configuration are set before any pending project is
        ' opened, so the opened project keeps its own calculation parameters.
        Me.EstablecerRutaBaseDatos()
        MRestaurarGuardarConfiguraciones.ComprobarYEstablecerConfiguracion()
        If (Not String.IsNullOrEmpty(pathProyectoAbrir)) Then
            Me.AbrirProyecto(pathProyectoAbrir)
            ' Clearing the path means any later check of pathProyectoAbrir finds no pending
            ' project.
            pathProyectoAbrir = ""
        End If
        ' The button states are applied after any project load, so they reflect the opened project.
        ComprobarHabilitacionBotonesMenuApp()

    End Sub

    Private Sub BVisualizarCondFlechasCatenariasNL_Click(sender As Object, e As EventArgs) Handles BVisualizarCondFlechasCatenariasNL.Click
        ' NL counterpart of the catenary sag viewer: K is recalculated and the profile redrawn
        ' only after OK and only when no canton recalculation is pending.
        If (FVisualizarFlechasCatenarias_NL.ShowDialog() = DialogResult.OK) AndAlso (Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones()) Then
            MConfiguracionEjecutable.General.CalcularKCatenarias()
            FPlanos.GetPerfil.RedibujarTrasCalcularKCatenarias()
        End If
    End Sub

End Class
