' Enables or disables the main MDI window's menu and toolbar buttons, and handles their clicks by
' opening dialogs for parameters, study data, insulators, configuration, listings and
' import/export. Every decision reads shared project state from MConfiguracionEjecutable.General
' and the profile held by FPlanos. There are two parallel button sets, chosen by EsModoNL: the
' standard one and the NL one. Many handlers change that state after a modal dialog returns OK,
' sometimes mark the cantons as pending, and then call ComprobarHabilitacionBotonesMenuApp so the
' buttons match the new state. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports TALNONIX
Imports PosteWin_v4._0.FPrincipal

Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the Enabled state of every standard-mode button from the current project state.
    ''' In NL mode it only delegates to the NL variant and leaves the standard buttons untouched.
    ''' </summary>
    Public Sub ComprobarHabilitacionBotonesMenuApp()
        If MConfiguracionEjecutable.General.EsModoNL Then
            ComprobarHabilitacionBotonesMenuAppNL()
        Else
            ' Plan import is allowed only while no data entry mode has been chosen yet.
            BImportarPlanos.Enabled = (MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_NINGUNO)
            ' SIG import is also allowed when the mode is already SIG, so more SIG data can be
            ' loaded. Any other chosen mode disables it.
            BImportarSIG.Enabled = (MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_NINGUNO OrElse
                                    MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_SIG)

            ' A trace needs more than one point before save, new, crossings and printing are
            ' offered. With 0 or 1 points every branch below disables them.
            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
                BGuardar.Enabled = True
                BGuardarComo.Enabled = True
                BBarraHNuevo.Enabled = True
                BNuevo.Enabled = True
                BBarraHGuardar.Enabled = True

                BCruzamientos.Enabled = True
                ' Passing Nothing lets ComprobarBotonesImpresion decide the print buttons. In the
                ' else branch they are forced off directly.
                Me.ComprobarBotonesImpresion(Nothing)
                FPlanos.HabilitarONOBarraHerramientas(True)

            Else
                BGuardar.Enabled = False
                BGuardarComo.Enabled = False

                ' The New toolbar button can still be enabled with fewer than two trace points,
                ' but only in SIG mode with layers already present.
                If MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_SIG AndAlso MConfiguracionEjecutable.General.ExistenCapasEnSIG Then
                    BBarraHNuevo.Enabled = True
                Else
                    BBarraHNuevo.Enabled = False
                End If

                BNuevo.Enabled = False
                BBarraHImprimir.Enabled = False
                BImprimir.Enabled = False
                BBarraHGuardar.Enabled = False

                BCruzamientos.Enabled = False
                FPlanos.HabilitarONOBarraHerramientas(False)
            End If

            ' The phase/earth cables button depends only on whether any insulator is registered
            ' for the line, and not on the trace.
            BCablesFaseTierra.Enabled = (MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea.Count > 0)
            ' The listing and calculation buttons depend on whether a profile exists and whether
            ' its trace is closed.
            If FPlanos IsNot Nothing AndAlso FPlanos.GetPerfil IsNot Nothing Then
                If FPlanos.GetPerfil.GetTrazadoCerrado Then
                    BListadoVanos.Enabled = True
                    BListadoApoyos.Enabled = True
                    BListadoCantones.Enabled = True

                    ' Calculations are offered only when cantons are not pending recalculation.
                    ' Reports additionally require that calculations have been run.
                    If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
                        BCalculos.Enabled = True
                        BCalcularLinea.Enabled = True
                        BGenerarInformes.Enabled = MConfiguracionEjecutable.General.GetCalculosRealizados

                        ' When reports are disabled this button is not assigned here, so it keeps
                        ' the state it had before.
                        If BGenerarInformes.Enabled Then
                            BGenerarInfApoyosEspeciales.Enabled = MConfiguracionEjecutable.General.ExistenApoyosEspeciales
                        End If

                        ' Choosing supports and generating plans both need finished calculations
                        ' without line errors. For example, if calculations are done but errors
                        ' are flagged, both stay disabled.
                        If Not MConfiguracionEjecutable.General.GetCalculosRealizados OrElse
                                    MConfiguracionEjecutable.General.GetHayErroresEnCalculoLinea Then
                            BElegirApoyos.Enabled = False
                            BGenerarPlanos.Enabled = False
                        Else
                            BElegirApoyos.Enabled = True
                            BGenerarPlanos.Enabled = True
                        End If

                    Else
                        BCalculos.Enabled = False
                        BCalcularLinea.Enabled = False
                        BElegirApoyos.Enabled = False
                        BGenerarInformes.Enabled = False
                        BGenerarPlanos.Enabled = False
                    End If

                Else
                    ' With an open trace, the span listing is enabled only for exactly one trace
                    ' point. For example, a count of 3 on an open trace disables it.
                    BListadoVanos.Enabled = (MConfiguracionEjecutable.General.GetTrazadoPerfil.Count = 1)
                    BListadoApoyos.Enabled = False
                    BListadoCantones.Enabled = False

                    BCalculos.Enabled = False
                    BCalcularLinea.Enabled = False
                    BElegirApoyos.Enabled = False
                    BGenerarInformes.Enabled = False
                    BGenerarPlanos.Enabled = False
                End If
            Else
                ' With no plans form or no profile, the span listing stays available while
                ' everything that needs a profile is disabled.
                BListadoVanos.Enabled = True
                BListadoApoyos.Enabled = False
                BListadoCantones.Enabled = False

                BCalculos.Enabled = False
                BCalcularLinea.Enabled = False
                BElegirApoyos.Enabled = False
                BGenerarInformes.Enabled = False
                BGenerarPlanos.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Mirrors the standard rules on the NL buttons. It shares the BBarraH toolbar buttons with the
    ''' standard set and has no special-supports report button.
    ''' </summary>
    Public Sub ComprobarHabilitacionBotonesMenuAppNL()
        BImportarPlanosNL.Enabled = (MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_NINGUNO)
        BImportarSIGNL.Enabled = (MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_NINGUNO OrElse
                                    MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_SIG)

        If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
            BGuardarNL.Enabled = True
            BGuardarComoNL.Enabled = True
            BBarraHNuevo.Enabled = True
            BNuevoNL.Enabled = True
            BBarraHGuardar.Enabled = True

            BCruzamientosNL.Enabled = True
            Me.ComprobarBotonesImpresion(Nothing)
            FPlanos.HabilitarONOBarraHerramientas(True)

        Else
            BGuardarNL.Enabled = False
            BGuardarComoNL.Enabled = False

            If MConfiguracionEjecutable.General.GetModoEntradaDatos = MClases_Genericas.EModoEntradaDatos.MODO_SIG AndAlso MConfiguracionEjecutable.General.ExistenCapasEnSIG Then
                BBarraHNuevo.Enabled = True
            Else
                BBarraHNuevo.Enabled = False
            End If

            BNuevoNL.Enabled = False
            BBarraHImprimir.Enabled = False
            BImprimirNL.Enabled = False
            BBarraHGuardar.Enabled = False

            BCruzamientosNL.Enabled = False
            FPlanos.HabilitarONOBarraHerramientas(False)
        End If

        ' In NL mode the cable selection button follows the same insulator-count rule as the
        ' standard phase/earth cables button.
        BSeleccionarCablesNL.Enabled = (MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea.Count > 0)
        If FPlanos IsNot Nothing AndAlso FPlanos.GetPerfil IsNot Nothing Then
            If FPlanos.GetPerfil.GetTrazadoCerrado Then
                BListadoVanosNL.Enabled = True
                BListadoApoyosNL.Enabled = True
                BListadoCantonesNL.Enabled = True

                If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
                    BCalculosNL.Enabled = True
                    BCalcularLineaNL.Enabled = True
                    BGenerarInformesNL.Enabled = MConfiguracionEjecutable.General.GetCalculosRealizados

                    ' The same rule as standard mode: both buttons need finished calculations with
                    ' no line errors.
                    If Not MConfiguracionEjecutable.General.GetCalculosRealizados OrElse
                                MConfiguracionEjecutable.General.GetHayErroresEnCalculoLinea Then
                        BElegirApoyosNL.Enabled = False
                        BGenerarPlanosNL.Enabled = False
                    Else
                        BElegirApoyosNL.Enabled = True
                        BGenerarPlanosNL.Enabled = True
                    End If

                Else
                    BCalculosNL.Enabled = False
                    BCalcularLineaNL.Enabled = False
                    BElegirApoyosNL.Enabled = False
                    BGenerarInformesNL.Enabled = False
                    BGenerarPlanosNL.Enabled = False
                End If

            Else
                BListadoVanosNL.Enabled = (MConfiguracionEjecutable.General.GetTrazadoPerfil.Count = 1)
                BListadoApoyosNL.Enabled = False
                BListadoCantonesNL.Enabled = False

                BCalculosNL.Enabled = False
                BCalcularLineaNL.Enabled = False
                BElegirApoyosNL.Enabled = False
                BGenerarInformesNL.Enabled = False
                BGenerarPlanosNL.Enabled = False
            End If
        Else
            ' Without a profile only the span listing stays enabled, matching the standard branch.
            BListadoVanosNL.Enabled = True
            BListadoApoyosNL.Enabled = False
            BListadoCantonesNL.Enabled = False

            BCalculosNL.Enabled = False
            BCalcularLineaNL.Enabled = False
            BGenerarInformesNL.Enabled = False

            BElegirApoyosNL.Enabled = False
            BGenerarPlanosNL.Enabled = False
        End If
    End Sub

    Private Sub BConfigParametros_Click(sender As Object, e As EventArgs) Handles BConfigParametros.Click
        ' These values are captured before the dialog so that, after OK, only what actually
        ' changed is redrawn or restored.
        Dim distMinCondTerrenoPrevia As Double = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
        Dim contrapesoPrev As Double = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso.GetPeso

        ' The dialog receives the profile's minimum support height. Nothing happens if it returns
        ' anything other than OK.
        If FParametrosDeCalculo.ShowDialog(FPlanos.GetPerfil.GetAlturaMinimaApoyos) = Windows.Forms.DialogResult.OK Then
            If (distMinCondTerrenoPrevia <> MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno) Then
                FPlanos.GetPerfil.ReDibujarDisMinConTerreno()
            End If

            ' Counterweights are restored only when the counterweight weight differs from the
            ' value captured before the dialog.
            If contrapesoPrev <> MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso.GetPeso() Then
                MConfiguracionEjecutable.General.RestaurarContraPesos()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The NL parameters handler applies the dialog's follow-up requests in order. It resets
    ''' traction criteria and removes selected supports, redraws the ground clearance line, restores
    ''' counterweights, and only then readjusts support functions.
    ''' </summary>
    Private Sub BConfigParametrosNL_Click(sender As Object, e As EventArgs) Handles BConfigParametrosNL.Click
        Dim distMinCondTerrenoPrevia As Double = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
        Dim contrapesoPrev As Double = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso.GetPeso

        If FParametrosDeCalculoNL.ShowDialog(FPlanos.GetPerfil.GetAlturaMinimaApoyos) = Windows.Forms.DialogResult.OK Then
            ' The NL dialog exposes flags that say which dependent data its changes invalidate.
            ' Each flag triggers one cleanup step.
            If FParametrosDeCalculoNL.GetHayQueResetearCriteriosDeTraccion Then
                MConfiguracionEjecutable.General.ResetearCriteriosTraccion()
            End If

            If FParametrosDeCalculoNL.GetHayQueEliminarApoyosSeleccionados Then
                MConfiguracionEjecutable.General.EliminarTodosLosApoyosSeleccionados()
            End If

            If (distMinCondTerrenoPrevia <> MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno) Then
                FPlanos.GetPerfil.ReDibujarDisMinConTerreno()
            End If

            If contrapesoPrev <> MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesContraPeso.GetPeso() Then
                MConfiguracionEjecutable.General.RestaurarContraPesos()
            End If

            ' Changing support function types updates every support and recompletes the span data.
            ' On a closed trace it also recalculates cantons.
            If FParametrosDeCalculoNL.GetHayQueReajustarTiposFuncionesApoyos Then
                FPlanos.GetPerfil.ActualizarFuncionApoyosTrasCambiarTiposFuncionesNL(False, False)
                FPlanos.GetPerfil.CompletarDatosEnVanosYNEnTodosApoyos()

                If FPlanos.GetPerfil.GetTrazadoCerrado Then
                    If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
                        ' The message appears only if cantons were not already pending, so the
                        ' user is warned once.
                        MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information)

                    End If
                    MConfiguracionEjecutable.General.CalcularCantones()
                End If

                ' Cantons are marked pending whether or not the trace is closed. The button
                ' refresh then disables the calculation buttons.
                MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
                Me.ComprobarHabilitacionBotonesMenuApp()
            End If

            ' Support colours are refreshed after every accepted NL parameters dialog, whichever
            ' flags were set.
            FPlanos.GetPerfil.EstablecerColorApoyos(True)

            ' This is evaluated after the pending flag may have been set above, so when support
            ' functions were readjusted the special-support check is skipped.
            If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso FParametrosDeCalculoNL.GetHayQueReajustarPuntosCables Then
                MConfiguracionEjecutable.General.ComprobarCamposTodosApoyosEspeciales(False)
            End If

        End If
    End Sub

    Private Sub BDatosEstudio_Click(sender As Object, e As EventArgs) Handles BDatosEstudio.Click, BDatosEstudioNL.Click
        FDatosEstudio.Show()
    End Sub


    ''' <summary>
    ''' The number of phases, the predominant number of earth cables, and the predominant circuit
    ''' and crossarm indexes are captured before the dialog so a change can be detected afterwards.
    ''' </summary>
    Private Sub BDatosGeneralesEstudio_Click(sender As Object, e As EventArgs) Handles BDatosGeneralesEstudio.Click, BDatosGeneralesEstudioNL.Click
        Dim datosGeneralesPrevNumFases As Integer
        Dim datosGeneralesPrevNumPredCablesTierra As Integer
        Dim datosGeneralesPrevPredominanteCirPar As Integer
        Dim datosGeneralesPrevPredominanteCruceta As Integer

        With MConfiguracionEjecutable.General.GetDatosGenerales
            datosGeneralesPrevNumFases = .GetNumFases()
            datosGeneralesPrevNumPredCablesTierra = .GetNumPredCablesTierra()
            datosGeneralesPrevPredominanteCirPar = .GetIndexCircuitoPredominante
            datosGeneralesPrevPredominanteCruceta = .GetIndexCrucetaPredominante

            ' The empty branches are the success paths: the dialog matching the mode returned OK.
            ' Any other result leaves the handler before anything is changed.
            If Not MConfiguracionEjecutable.General.EsModoNL AndAlso FDatosGenerales.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ElseIf MConfiguracionEjecutable.General.EsModoNL AndAlso FDatosGenerales_NL.ShowDialog = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            ' The minimum phase distance is pushed to the profile on every accepted dialog, even
            ' when nothing else changed.
            FPlanos.GetPerfil.ActualizarDistanciaMinimaEntreFases(MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinFases())

            ' Support geometry is rebuilt only when supports exist and at least one of the four
            ' captured values changed.
            If MConfiguracionEjecutable.General.GetListadoApoyos().Count > 0 AndAlso ((datosGeneralesPrevNumFases <> .GetNumFases() OrElse
                        datosGeneralesPrevNumPredCablesTierra <> .GetNumPredCablesTierra()) OrElse datosGeneralesPrevPredominanteCirPar <> .GetIndexCircuitoPredominante OrElse
                        datosGeneralesPrevPredominanteCruceta <> .GetIndexCrucetaPredominante) Then

                ' Secondary catenaries are removed together with the heads unless the project is
                ' in span-data or CAD-with-supports mode with no visible catenaries. In that case
                ' only the heads go.
                If (Not MConfiguracionEjecutable.General.EsModoDatosVano AndAlso Not MConfiguracionEjecutable.General.EsModoDatosCADConApoyos) OrElse FPlanos.GetPerfil.ExistenCatenariasVisibles Then
                    FPlanos.GetPerfil.EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
                Else
                    FPlanos.GetPerfil.EliminarCabezaApoyoTodosApoyos()
                End If

                ' The order matters: supports chosen for the old configuration are cleared and the
                ' cable mounting points are rebuilt before the primary catenaries are repositioned
                ' on them.
                FPlanos.GetPerfil.ResetearApoyosElegidosTodosApoyos()

                FPlanos.GetPerfil.CrearPuntosCablesMontajeEnApoyos()

                If (Not MConfiguracionEjecutable.General.EsModoDatosVano AndAlso Not MConfiguracionEjecutable.General.EsModoDatosCADConApoyos) OrElse FPlanos.GetPerfil.ExistenCatenariasVisibles Then
                    FPlanos.GetPerfil.ReposicionarTodasCatenariasPrimarias()
                End If

                ' Only a closed trace marks the cantons pending, with a one-time message, and
                ' refreshes the buttons.
                If (FPlanos.GetPerfil.GetTrazadoCerrado) Then
                    If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                        MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information)

                    End If
                    MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
                    Me.ComprobarHabilitacionBotonesMenuApp()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' The button state is refreshed after the insulator selection because the cables buttons
    ''' depend on the insulator count.
    ''' </summary>
    Private Sub BSeleccionAislador_Click(sender As Object, e As EventArgs) Handles BSeleccionAislador.Click
        If FSeleccionarAisladores.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.ComprobarHabilitacionBotonesMenuApp()
        End If
    End Sub

    Private Sub BConfigGeneral_Click(sender As Object, e As EventArgs) Handles BConfigGeneral.Click, BConfigGeneralNL.Click
        FConfiguracionGeneral.ShowDialog()
    End Sub

    Private Sub ExportarParametrosDeCalculo_Click(sender As Object, e As EventArgs) Handles BExportarParametros.Click, BExportarParametrosNL.Click
        MRestaurarGuardarConfiguraciones.ExportarParametrosDeCalculo()
    End Sub

    Private Sub ImportarParametrosDeCalculo_Click(sender As Object, e As EventArgs) Handles BImportarParametros.Click, BImportarParametrosNL.Click
        MRestaurarGuardarConfiguraciones.ImportarParametrosDeCalculo()
    End Sub

    Private Sub ExportarConductores_Click(sender As Object, e As EventArgs) Handles BExportarConductores.Click, BExportarConductoresNL.Click
        MRestaurarGuardarConfiguraciones.ExportarConductores()
    End Sub

    Private Sub ImportarConductores_Click(sender As Object, e As EventArgs) Handles BImportarConductores.Click, BImportarConductoresNL.Click
        ' The editor is refreshed only when the import reports success and the editor for the
        ' current mode is open.
        If MRestaurarGuardarConfiguraciones.ImportarConductores Then
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                If FEditarConductores.Visible Then
                    FEditarConductores.ActualizarConductores()
                End If
            Else
                If FEditarConductores_NL.Visible Then
                    FEditarConductores_NL.ActualizarConductores()
                End If
            End If
        End If
    End Sub

    Private Sub ExportarAisladores_Click(sender As Object, e As EventArgs) Handles BExportarAisladores.Click, BExportarAisladoresNL.Click
        MRestaurarGuardarConfiguraciones.ExportarAisladores()
    End Sub

    Private Sub ImportarAisladores_Click(sender As Object, e As EventArgs) Handles BImportarAisladores.Click, BImportarAisladoresNL.Click
        If MRestaurarGuardarConfiguraciones.ImportarAisladores Then
            If Not MConfiguracionEjecutable.General.EsModoNL Then
                If FEditarAisladores.Visible Then
                    FEditarAisladores.ActualizarAisladores()
                End If
            Else
                If FEditarAisladoresNL.Visible Then
                    FEditarAisladoresNL.ActualizarAisladores()
                End If
            End If
        End If
    End Sub

    Private Sub BAyudaAcercaDe_Click(sender As Object, e As EventArgs) Handles BAyudaAcercaDe.Click
        FAcercaDe.ShowDialog()
    End Sub

    Private Sub BListadoVanos_Click(sender As Object, e As EventArgs) Handles BListadoVanos.Click, BListadoVanosNL.Click
        ' The form is maximized before it is shown modally, so it opens at full size.
        FListadoVanos.WindowState = FormWindowState.Maximized
        If FListadoVanos.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.RefrescarTitulo()

            ' Canton handling and span completion run only for a closed trace. The title is
            ' refreshed either way.
            If FPlanos.GetPerfil.GetTrazadoCerrado Then

                If FListadoVanos.GetHayQueCalcularCantones() Then
                    If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                        MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information)

                    End If
                    ' The pending flag is then set to the value the listing reports, which the
                    ' enclosing condition has just read as True.
                    MConfiguracionEjecutable.General.CalcularCantones()
                    MConfiguracionEjecutable.General.SetHayQueCalcularCantones(FListadoVanos.GetHayQueCalcularCantones())
                End If

                FPlanos.HabilitarONoBotonesModoManual(True)
                Me.ComprobarHabilitacionBotonesMenuApp()
                FPlanos.GetPerfil.CompletarDatosEnVanosYNEnTodosApoyos()
            End If
        End If
    End Sub

    Private Sub BListadoDeApoyos_Click(sender As Object, e As EventArgs) Handles BListadoApoyos.Click, BListadoApoyosNL.Click
        FListadoApoyos.WindowState = FormWindowState.Maximized
        If FListadoApoyos.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' When the support listing asks for a canton recalculation the cantons are
            ' recalculated and flagged. Otherwise, in NL mode only, the special supports are
            ' rechecked.
            If FListadoApoyos.GetHayQueCalcularCantones() Then
                If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                    MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information)

                End If
                MConfiguracionEjecutable.General.CalcularCantones()
                MConfiguracionEjecutable.General.SetHayQueCalcularCantones(FListadoApoyos.GetHayQueCalcularCantones())
                Me.ComprobarHabilitacionBotonesMenuApp()
            Else
                If MConfiguracionEjecutable.General.EsModoNL Then
                    MConfiguracionEjecutable.General.ComprobarCamposTodosApoyosEspeciales(False)
                End If
            End If

            ' Support angles and span data are refreshed after every accepted listing, whichever
            ' branch ran.
            FPlanos.GetPerfil.ActualizarAngulosGUIApoyos()
            FPlanos.GetPerfil.CompletarDatosEnVanosYNEnTodosApoyos()
        End If
    End Sub

    ''' <summary>
    ''' Windows are closed and the configuration is reset before the buttons are refreshed, so the
    ''' buttons reflect the emptied project.
    ''' </summary>
    Private Sub ProyectoNuevo()
        Me.CerrarTodasLasVentanas()
        Me.Text = Me.GetTituloBaseApp
        MConfiguracionEjecutable.General.Resetear(False)
        Me.ComprobarHabilitacionBotonesMenuApp()
    End Sub

    Private Sub CrearProyectoNuevo(sender As Object, e As EventArgs) Handles BNuevo.Click, BBarraHNuevo.Click, BNuevoNL.Click
        ' The project is reset only after the user explicitly answers Yes.
        If MsgBox("¿ Deseas crear un nuevo proyecto ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ProyectoNuevo()
        End If
    End Sub

    Private Sub CalcularResolucion()
        MConfiguracion.RESOLUCION_X_USUARIO = Screen.PrimaryScreen.Bounds.Width
        MConfiguracion.RESOLUCION_Y_USUARIO = Screen.PrimaryScreen.Bounds.Height
        ' The horizontal DPI of a Graphics object created for this form is stored, for example 96
        ' at standard scaling.
        MConfiguracion.TAMFUENTE_USUARIO = Me.CreateGraphics.DpiX
    End Sub

    Private Sub BListadoCantones_Click(sender As Object, e As EventArgs) Handles BListadoCantones.Click
        FListadoCantones.WindowState = FormWindowState.Maximized
        If FListadoCantones.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The old pending flag is read before it is cleared on the next line. If cantons were
            ' pending, calculations are marked not done. Otherwise they are marked done.
            MConfiguracionEjecutable.General.SetCalculosRealizados(Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones)
            MConfiguracionEjecutable.General.SetHayQueCalcularCantones(False)
            Me.ComprobarHabilitacionBotonesMenuApp()
            ' Cable points are recalculated and all support heads are redrawn from the accepted
            ' canton listing, after the buttons are refreshed.
            MConfiguracionEjecutable.General.CalcularPuntosCable()
            FPlanos.GetPerfil.RedibujarCabezaTodosApoyos()
        End If
    End Sub

    ''' <summary>
    ''' The NL canton listing follows exactly the same sequence as the standard one, only with the
    ''' NL form.
    ''' </summary>
    Private Sub BListadoCantonesNL_Click(sender As Object, e As EventArgs) Handles BListadoCantonesNL.Click
        FListadoCantonesNL.WindowState = FormWindowState.Maximized
        If FListadoCantonesNL.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MConfiguracionEjecutable.General.SetCalculosRealizados(Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones)
            MConfiguracionEjecutable.General.SetHayQueCalcularCantones(False)
            Me.ComprobarHabilitacionBotonesMenuApp()
            MConfiguracionEjecutable.General.CalcularPuntosCable()
            FPlanos.GetPerfil.RedibujarCabezaTodosApoyos()
        End If
    End Sub


End Class
