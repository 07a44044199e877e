' Handles saving, line calculation, support selection, plan generation and closing for the main
' MDI window. CalcularLinea and CalcularLineaNL first run VerificarAntesDeCalcular, then close the
' child windows, disable the UI and start a thread running MuestraProgresoCalculoLinea. Both
' methods share the field paso with that thread: they advance it step by step, and the thread
' polls it to update the progress window. The calculation ends with FComprobacionesCalculoLinea,
' whose error flag gates BElegirApoyos_Click. HabilitarBotonesEnOperacionCalculos disables the UI
' around these operations and enables it again afterwards.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Threading
Imports PosteWin_v4._0.MMensajes
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MEnums
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Auxiliares
Imports PosteWin_v4._0.MRestaurarGuardarConfiguraciones
Imports PosteWin_v4._0.MFuncionesGenericas

Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the three save buttons, including the NL one. An empty project directory means the
    ''' project has never been saved, so the user is sent to Save As to pick a location.
    ''' </summary>
    Private Sub BGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BGuardar.Click, BBarraHGuardar.Click, BGuardarNL.Click
        'Paso 0 verificar si estamos guardando por primera vez el proyecto.
        If String.IsNullOrEmpty(General.GetDirectorioProyecto()) Then
            GuardarProyectoComo()
        Else
            ' Selection is cleared and the work mode reset before writing, so the project is saved
            ' with no edit operation in progress.
            FPlanos.DeseleccionarTodo()
            FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
            Try
                GuardarProyecto(General.GetDirectorioProyecto(), False)
                ' The status text is only set when GuardarProyecto returns normally. Any exception
                ' it throws, of any kind, ends in the I/O message below.
                AsignarTextoBarraEstado(PASOS_GUARDANDO_PROYECTO(0))
            Catch
                MsgBox("Se ha producido un error de I/O a la hora de guardar el proyecto. ¿ Permisos ?", MsgBoxStyle.Critical, "Error en guardado")
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Enables or disables the main menu, the toolbar and the whole FPlanos form together. Callers
    ''' pass False before a long operation and True when it ends.
    ''' </summary>
    Friend Sub HabilitarBotonesEnOperacionCalculos(ByVal habil As Boolean)
        'Simplemente habilito o no los botones que se activan cuando hay operaciones de calculo devanandose
        'ej: cada vez que se calcula la línea...
        Me.MainMenuStrip.Enabled = habil
        Me.BarraHerramientasApp.Enabled = habil
        FPlanos.HabilitarONOBarraHerramientas(habil)

        If habil Then
            ' Enabling also turns the manual-mode buttons back on. Disabling leaves them as they
            ' are, because setting FPlanos.Enabled to False already blocks them.
            Call FPlanos.EstablecerColoresVECAD("155:155:235", "155:155:235", "100:100:15")
            Call FPlanos.HabilitarONoBotonesModoManual(True)
        Else
            Call FPlanos.EstablecerColoresVECAD("119:136:153", "119:136:153", "100:100:15")
        End If

        Call FPlanos.ColorFondoPanelesImagenesActivo(habil)
        FPlanos.Enabled = habil
        FPlanos.Refresh()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure returns False. Cantons waiting to be
    ''' verified block everything else, and so does an empty list of conductors. Two of the checks
    ''' show no message here.
    ''' </summary>
    Private Function VerificarAntesDeCalcular() As Boolean
        Dim hayQueVerificarCantones As Boolean = General.GetHayQueCalcularCantones()


        If hayQueVerificarCantones Then
            MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
            VerificarAntesDeCalcular = False
            Exit Function
        End If

        If General.GetListadoConductoresEnLinea.Count = 0 Then
            MsgBox("Ha de haber al menos un conductor en línea.", MsgBoxStyle.Information, "")
            VerificarAntesDeCalcular = False
            Exit Function
        End If

        If Not General.VerificarPosicionYNumeroDeCablesFaseTierra() Then
            VerificarAntesDeCalcular = False
            Exit Function
        End If

        If Not General.VerificarZonasCanton() Then
            VerificarAntesDeCalcular = False
            Exit Function
        End If

        ' The RLAT checks apply only outside NL mode and only when the calculation parameters ask
        ' for them. In every other case the NL check of maximum and minimum sag conditions runs
        ' instead.
        Dim aplicarRLAT As Boolean = Not General.EsModoNL AndAlso General.GetParametrosDeCalculo.GetAplicarRLAT
        If aplicarRLAT Then
            If Not General.VerificarCargaRoturaRLAT() Then
                MsgBox(String.Format("Al aplicar el aptdo. 3.5.3 del RLAT. todos los cables que haya en la línea han de tener una carga de rotura inferior a {0} daN.", 6600.0), MsgBoxStyle.Information, "")
                VerificarAntesDeCalcular = False
                Exit Function
            End If

            ' The limit is inclusive: a nominal voltage of 66.0 passes, while 66.1 fails and stops
            ' the calculation.
            If General.GetDatosGenerales.GetTensionNominal > 66.0 Then
                MsgBox(String.Format("Al aplicar el aptdo. 3.5.3 del RLAT. la tensión nominal de la línea ha de ser menor o igual a {0} Kv.", 66.0), MsgBoxStyle.Information, "")
                VerificarAntesDeCalcular = False
                Exit Function
            End If

            If Not General.VerificarDistanciasApoyosAnclajeRLAT() Then
                MsgBox(String.Format("Al aplicar el aptdo. 3.5.3 del RLAT. ha de haber apoyos de anclaje como máximo cada {0} Km.", 3.0), MsgBoxStyle.Information, "")
                VerificarAntesDeCalcular = False
                Exit Function
            End If

        ElseIf Not General.VerificarCasosParticularesNLAntesDeCalcularLinea() Then
            MsgBox("Ha de haber una condición de flecha máxima y mínima en cada una las distintas zonas de la línea !!", MsgBoxStyle.Exclamation, "")
            VerificarAntesDeCalcular = False
            Exit Function
        End If


        VerificarAntesDeCalcular = True
    End Function

    ''' <summary>
    ''' Scans the MDI children until it finds the first report viewer of one of the listed types.
    ''' The comparison is by exact type, so subclasses do not count. The excepcionChild form is
    ''' skipped, and the default Nothing means every child is considered.
    ''' </summary>
    Private Function ExistenInformesAImprimir(Optional ByRef excepcionChild As Form = Nothing) As Boolean
        Dim ret As Boolean = False
        Dim child As Form = Nothing
        Dim i As Integer = 0

        Do While Not ret And i < Me.MdiChildren.Count
            child = Me.MdiChildren(i)
            If Not child Is excepcionChild Then
                If child.GetType() Is GetType(FVisorInformePortada) OrElse _
                child.GetType() Is GetType(FVisorInformeCondicionesDeCalculo) OrElse _
                child.GetType() Is GetType(FVisorInformeEsfuerzos) OrElse _
                child.GetType() Is GetType(FVisorInformeFlechasYTensiones) OrElse _
                child.GetType() Is GetType(FVisorInformeApoyos) OrElse _
                child.GetType() Is GetType(FVisorInformeApoyosSeleccionados) OrElse _
                child.GetType() Is GetType(FVisorInformeApoyosEspeciales) OrElse _
                child.GetType() Is GetType(FVisorInformeCondCalculo_NL) OrElse _
                child.GetType() Is GetType(FVisorInformeEsfuerzos_NL) OrElse _
                child.GetType() Is GetType(FVisorInformeTendidos_NL) OrElse _
                child.GetType() Is GetType(FVisorInformeTablaLN_NL) OrElse _
                child.GetType() Is GetType(FVisorInformeDistancias_NL) OrElse _
                child.GetType() Is GetType(FVisorInformeApoyosSeleccionados_NL) Then

                    ret = True
                End If
            End If

            i += 1
        Loop

        ExistenInformesAImprimir = ret
    End Function






    ''' <summary>
    ''' Runs on its own thread and polls the shared field paso every 150 ms, showing that step's
    ''' text and progress value. It exits only when paso reaches the last index of
    ''' PASOS_CALCULO_LINEA. The Finally block in the calculation methods forces that value.
    ''' </summary>
    Public Sub MuestraProgresoCalculoLinea()
        Dim salir As Boolean = False

        FProgreso.StartPosition = FormStartPosition.CenterScreen
        FProgreso.Show()
        FProgreso.Text = "CALCULANDO LÍNEA"
        FProgreso.LProgreso.Text = PASOS_CALCULO_LINEA(0)
        FProgreso.PBProgreso.Value = 0
        ' The maximum is the step count, but values only reach count minus one, so the bar never
        ' quite fills before the window closes.
        FProgreso.PBProgreso.Maximum = PASOS_CALCULO_LINEA.Count


        Do
            ' The exit flag is computed before the last step is displayed, so the final step is
            ' still drawn once before the loop ends.
            salir = (paso = PASOS_CALCULO_LINEA.Count - 1)

            FProgreso.LProgreso.Text = PASOS_CALCULO_LINEA(paso)
            FProgreso.PBProgreso.Value = paso
            FProgreso.Refresh()
            Application.DoEvents()
            Call Thread.Sleep(150)

        Loop While Not (salir)

        FProgreso.Close()
    End Sub

    ''' <summary>
    ''' habilBotones is False when BElegirApoyos_Click calls this method. That caller manages the UI
    ''' state itself, so the buttons are not re-enabled in the middle of its flow.
    ''' </summary>
    Private Sub CalcularLinea(Optional ByVal habilBotones As Boolean = True)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' paso must start at 0 before the progress thread starts. A leftover value equal to the
        ' last index would make the thread exit at once.
        Me.paso = 0

        VisibilidadProgresoBarraEstado(True)
        AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 2)

        ' If validation fails, no thread is started. Execution falls through to the status-bar
        ' cleanup, the zoom and the refresh of the existing checks window.
        If VerificarAntesDeCalcular() Then
            Dim handThreadPaso As Threading.Thread

            ' Closing every child window first means no report or other view stays on screen
            ' showing data that is about to be recalculated.
            CerrarTodasLasVentanas()

            If habilBotones Then Call HabilitarBotonesEnOperacionCalculos(False)

            handThreadPaso = New Threading.Thread(AddressOf MuestraProgresoCalculoLinea)
            ' Under Mono, GDI+ (libgdiplus) drawing from two UI threads at once corrupts its font memory and the
            ' program dies: there this progress window is not shown and the status bar gives the steps.
            If Type.GetType("Mono.Runtime") Is Nothing Then handThreadPaso.Start()

            ' This block advances paso thirteen times, so PASOS_CALCULO_LINEA needs at least
            ' fourteen entries. The second number on each step is the status-bar percentage.
            Try
            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 5)
            FPlanos.GetPerfil.ActualizarAbaniqueoTodosApoyos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 10)
            Call General.RecalcularVanosDeRegulacion()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 20)
            General.OrdenarTablaTendidos()


            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 25)
            General.CalcularDistanciasEntreFases()


            ' Support heads and secondary catenaries are removed before CalcularKCatenarias, so
            ' the drawing is rebuilt from the new constants by RedibujarTrasCalcularKCatenarias
            ' two steps later.
            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 30)
            FPlanos.GetPerfil.EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 35)
            General.CalcularKCatenarias()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 40)
            ' Records whether this calculation ran with data entered in CAD-with-supports mode.
            General.SetCalculosRealizadosEnCadConApoyos(General.GetModoEntradaDatos = EModoEntradaDatos.MODO_CAD_CON_APOYOS)
            FPlanos.GetPerfil.RedibujarTrasCalcularKCatenarias()
            FPlanos.GetPerfilGUI.Refresh()


            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 50)
            ' The plan view is redrawn after the profile, from the same newly calculated
            ' catenaries.
            FPlanos.GetPlanta.RedibujarTodosLosApoyoGUI()
            FPlanos.GetPlanta.ReDibujarTodasLasCatenarias(True)
            FPlanos.GetPlantaGUI.Refresh()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 60)
            General.CalcularEsfuerzos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 70)
            General.CalcularAngulosDesvioCadenaLinea()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 80)
            MConfiguracionEjecutable.General.CalcularDistanciaMinimaMasaLineaTodosApoyos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 85)
            FPlanos.RegenerarPlanos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 90)
            ' The window is set to Normal before Show and to Maximized after it, so it opens
            ' maximised inside the MDI parent. Activating Nothing first makes sure the activation
            ' actually changes, even if this child was already the active one.
            FComprobacionesCalculoLinea.MdiParent = Me
            FComprobacionesCalculoLinea.WindowState = FormWindowState.Normal
            FComprobacionesCalculoLinea.Show()
            FComprobacionesCalculoLinea.WindowState = FormWindowState.Maximized

            ActivateMdiChild(Nothing)
            ActivateMdiChild(FComprobacionesCalculoLinea)

            ' The error flag is read from the checks window. BElegirApoyos_Click uses it to decide
            ' whether support selection may go ahead.
            General.SetHayErroresEnCalculoLinea(FComprobacionesCalculoLinea.GetExistenErrores)


            General.SetCalculosRealizados(True)
            If habilBotones Then Call HabilitarBotonesEnOperacionCalculos(True)

            Call ComprobarHabilitacionBotonesMenuApp()


            Me.Activate()
            Finally
                ' ASEGURO EL FIN DEL HILO DE PROGRESO AUNQUE EL CALCULO SE INTERRUMPA
                paso = PASOS_CALCULO_LINEA.Count - 1
            End Try
        End If

        AsignarProgresoBarraProgreso("", 100)
        VisibilidadProgresoBarraEstado(False)
        Call FPlanos.ZoomTodo()

        FComprobacionesCalculoLinea.Update()
        FComprobacionesCalculoLinea.BringToFront()
    End Sub

    ''' <summary>
    ''' Same sequence as CalcularLinea, with one difference: the third step advances paso and the
    ''' progress bar but does not sort the stringing table. Keeping that step keeps the indices
    ''' lined up with the entries of PASOS_CALCULO_LINEA.
    ''' </summary>
    Private Sub CalcularLineaNL(Optional ByVal habilBotones As Boolean = True)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Me.paso = 0

        VisibilidadProgresoBarraEstado(True)
        AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 2)

        If VerificarAntesDeCalcular() Then
            Dim handThreadPaso As Threading.Thread

            CerrarTodasLasVentanas()

            If habilBotones Then Call HabilitarBotonesEnOperacionCalculos(False)

            handThreadPaso = New Threading.Thread(AddressOf MuestraProgresoCalculoLinea)
            ' Under Mono, GDI+ (libgdiplus) drawing from two UI threads at once corrupts its font memory and the
            ' program dies: there this progress window is not shown and the status bar gives the steps.
            If Type.GetType("Mono.Runtime") Is Nothing Then handThreadPaso.Start()

            Try
            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 5)
            FPlanos.GetPerfil.ActualizarAbaniqueoTodosApoyos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 10)
            Call General.RecalcularVanosDeRegulacion()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 20)

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 25)
            General.CalcularDistanciasEntreFases()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 30)
            FPlanos.GetPerfil.EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 35)
            General.CalcularKCatenarias()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 40)
            General.SetCalculosRealizadosEnCadConApoyos(General.GetModoEntradaDatos = EModoEntradaDatos.MODO_CAD_CON_APOYOS)
            FPlanos.GetPerfil.RedibujarTrasCalcularKCatenarias()
            FPlanos.GetPerfilGUI.Refresh()


            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 50)
            FPlanos.GetPlanta.RedibujarTodosLosApoyoGUI()
            FPlanos.GetPlanta.ReDibujarTodasLasCatenarias(True)
            FPlanos.GetPlantaGUI.Refresh()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 60)
            General.CalcularEsfuerzos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 70)
            General.CalcularAngulosDesvioCadenaLinea()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 80)
            MConfiguracionEjecutable.General.CalcularDistanciaMinimaMasaLineaTodosApoyos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 85)
            FPlanos.RegenerarPlanos()

            paso += 1
            AsignarProgresoBarraProgreso(PASOS_CALCULO_LINEA(paso), 90)
            FComprobacionesCalculoLinea.MdiParent = Me
            FComprobacionesCalculoLinea.WindowState = FormWindowState.Normal
            FComprobacionesCalculoLinea.Show()
            FComprobacionesCalculoLinea.WindowState = FormWindowState.Maximized

            ActivateMdiChild(Nothing)
            ActivateMdiChild(FComprobacionesCalculoLinea)

            General.SetHayErroresEnCalculoLinea(FComprobacionesCalculoLinea.GetExistenErrores)

            General.SetCalculosRealizados(True)
            If habilBotones Then Call HabilitarBotonesEnOperacionCalculos(True)

            Call ComprobarHabilitacionBotonesMenuApp()


            Me.Activate()
            Finally
                ' ASEGURO EL FIN DEL HILO DE PROGRESO AUNQUE EL CALCULO SE INTERRUMPA
                paso = PASOS_CALCULO_LINEA.Count - 1
            End Try
        End If

        AsignarProgresoBarraProgreso("", 100)
        VisibilidadProgresoBarraEstado(False)
        Call FPlanos.ZoomTodo()

        FComprobacionesCalculoLinea.Update()
        FComprobacionesCalculoLinea.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs the non-NL calculation and lets it disable and re-enable the buttons itself.
    ''' </summary>
    Private Sub BCalcularLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCalcularLinea.Click
        CalcularLinea(True)
    End Sub

    Private Sub BCalcularLineaNL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCalcularLineaNL.Click
        CalcularLineaNL(True)
    End Sub

    ''' <summary>
    ''' While FConnecting is visible the application closes without asking. Otherwise answering No
    ''' cancels the close. On any other path the child windows are closed and the work mode reset
    ''' before the fade-out.
    ''' </summary>
    Private Sub FControladorMDI_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not FConnecting.Visible AndAlso MessageBox.Show(String.Format("¿ Deseas salir de {0} ?", "Postewin v5.2"), "Cerrar aplicación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        Else
            Me.CerrarTodasLasVentanas()
            FPlanos.CambiarModoTrabajo(EModoTrabajo.Ninguno)
            MFuncionesGenericas.FormFade(Me, "out")
        End If
    End Sub

    ''' <summary>
    ''' Shared by both modes. The buttons are disabled here and only re-enabled at the very end,
    ''' which is why the nested calculations receive False.
    ''' </summary>
    Private Sub BElegirApoyos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BElegirApoyos.Click, BElegirApoyosNL.Click


        Me.HabilitarBotonesEnOperacionCalculos(False)

        If General.EsModoNL() Then
            CalcularLineaNL(False)
        Else
            CalcularLinea(False)
        End If


        ' The checks window is locked while the selection dialogs are open and unlocked again
        ' before returning.
        FComprobacionesCalculoLinea.Enabled = False

        If Not General.GetHayErroresEnCalculoLinea Then
            Dim hipoActualMasComodaSitiosArray() As Integer = Nothing
            Dim dadoUTM() As Double = Nothing
            Dim alphaArrayTemporal() As Double = Nothing
            Dim apoyosArrayTemporal() As Double = Nothing
            Dim ApoyosElegidosTemporal() As CDatosTemporalesApoyoElegido = Nothing
            Dim tablaTendido() As DataTable = Nothing

            ' Takes a snapshot of the stringing tables, hypotheses, chosen supports, UTM data and
            ' angle arrays before the dialog. A later cancel can then restore exactly this state.
            General.ObtenerDatosTemporalesAntesDeElegirApoyo(tablaTendido, hipoActualMasComodaSitiosArray, ApoyosElegidosTemporal, dadoUTM, alphaArrayTemporal, apoyosArrayTemporal)

            If FElegirApoyos.ShowDialog() = DialogResult.OK Then
                'Confirmo que no se ha equivocado.
                FConfirmarApoyosElegidos.WindowState = FormWindowState.Normal

                ' A second confirmation dialog shows the summary. After confirmation the line is
                ' recalculated only when at least one support was actually available to choose.
                If FConfirmarApoyosElegidos.ShowDialog(FElegirApoyos.GetResumen, FElegirApoyos.GetHayAlgunApoyoParaElegir) = DialogResult.OK Then 'Perfecto, continuo con los calculos.
                    General.GuardarDatosTrasApoyosSeleccionados()
                    If FElegirApoyos.GetHayAlgunApoyoParaElegir() Then
                        If General.EsModoNL() Then
                            CalcularLineaNL(False)
                        Else
                            CalcularLinea(False)
                        End If
                    End If
                    ' Runs after the optional recalculation, so the data stored is the data
                    ' resulting from it.
                    General.GuardarDatosTemporalesTodosApoyosTrasElegirSeleccionados()
                Else : General.RestaurarDatosTemporalesTrasCancelarApoyoSeleccionados(tablaTendido, hipoActualMasComodaSitiosArray, ApoyosElegidosTemporal, dadoUTM, alphaArrayTemporal, apoyosArrayTemporal)
                End If
            End If
        End If

        Activate()
        FComprobacionesCalculoLinea.Enabled = True

        Me.HabilitarBotonesEnOperacionCalculos(True)
    End Sub


    ''' <summary>
    ''' Shared by the three print buttons.
    ''' </summary>
    Private Sub BBarraHImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BImprimir.Click, BBarraHImprimir.Click, BImprimirNL.Click
        FImprimir.ShowDialog()

    End Sub


    ''' <summary>
    ''' Toggles only the main menu and the toolbar. Unlike HabilitarBotonesEnOperacionCalculos, it
    ''' leaves FPlanos untouched.
    ''' </summary>
    Sub HabilitarBarraHerramientas(ByVal check As Boolean)
        Me.MainMenuStrip.Enabled = check
        Me.BarraHerramientasApp.Enabled = check
    End Sub

    ''' <summary>
    ''' Nothing happens if the dialog is cancelled. After OK the buttons are disabled and are not
    ''' re-enabled in this method.
    ''' </summary>
    Private Sub BGenerarPlanos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BGenerarPlanos.Click, BGenerarPlanosNL.Click
        If FElegirTipoPlanoAGenerar.ShowDialog() = DialogResult.OK Then

            CerrarTodasLasVentanas()

            Call HabilitarBotonesEnOperacionCalculos(False)

            ' Chooses between one continuous plan and a plan split into sections. The sectioned
            ' form also receives the option to keep the original plan view.
            If FElegirTipoPlanoAGenerar.GetRespuestaPlanoContinuo Then
                FGenerarPlanos.MdiParent = Me
                FGenerarPlanos.Dock = DockStyle.Fill
                FGenerarPlanos.Show(FElegirTipoPlanoAGenerar.GetRespuestaDibujarTablaTendidos, FElegirTipoPlanoAGenerar.GetCotaInicial)
                ActivateMdiChild(Nothing)
                ActivateMdiChild(FGenerarPlanos)
                FGenerarPlanos.WindowState = FormWindowState.Normal
            Else
                FGenerarPlanosEnTramos.MdiParent = Me
                FGenerarPlanosEnTramos.Dock = DockStyle.Fill
                FGenerarPlanosEnTramos.Show(FElegirTipoPlanoAGenerar.GetRespuestaConservarPlantaOriginalEnTramos,
                                            FElegirTipoPlanoAGenerar.GetRespuestaDibujarTablaTendidos,
                                            FElegirTipoPlanoAGenerar.GetCotaInicial)

                ActivateMdiChild(Nothing)
                ActivateMdiChild(FGenerarPlanosEnTramos)
                FGenerarPlanosEnTramos.WindowState = FormWindowState.Normal


            End If

        End If

    End Sub

    ''' <summary>
    ''' Only acts when the cable dialog says cantons must be recalculated, supports exist and the
    ''' profile trace is closed.
    ''' </summary>
    Private Sub BSeleccionarCablesNL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BSeleccionarCablesNL.Click
        Dim nNumCondActual As Integer = General.GetListadoConductoresEnLinea.Count

        If FSeleccionarCables_NL.ShowDialog = DialogResult.OK Then
            If FSeleccionarCables_NL.GetHayQueCalcularCantones AndAlso General.GetListadoApoyos.Count > 0 AndAlso FPlanos.GetPerfil.GetTrazadoCerrado Then
                ' The message appears only the first time. Once the flag below is True, later
                ' cable changes recompute silently.
                If Not General.GetHayQueCalcularCantones Then
                    MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
                End If
                FPlanos.GetPerfil.EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
                Call FPlanos.GetPerfil.ResetearApoyosElegidosTodosApoyos()
                General.CalcularCantones()
                ' The flag is set after CalcularCantones. While it stays True,
                ' VerificarAntesDeCalcular refuses to calculate until the cantons are verified.
                General.SetHayQueCalcularCantones(True)
                ComprobarHabilitacionBotonesMenuApp()
                FPlanos.HabilitarONoBotonesModoManual(True)
            End If
        End If
    End Sub

End Class
