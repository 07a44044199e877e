' Option Compare Text makes every string comparison with = in this file case-insensitive,
' including the form-name checks. This part of the main MDI form does four jobs. It offers to add
' project conductors that are missing from the conductor table, and it saves or imports projects
' and plans. It arranges and closes child windows around the plan window FPlanos, and it drives
' the status-bar progress display. The conductor, aislador, topographic point and crossing editors
' disable FPlanos when they open, and VerificarNumVentanasAbiertas turns it back on only after
' none of the listed editors is still open. Most handlers are wired to both a standard button and
' its NL twin, and MConfiguracionEjecutable.General.EsModoNL picks which control or table applies.
Option Compare Text

Imports MapWinGIS
Imports MClases_Genericas
Imports MClases_Genericas_NL
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

#Region " MÉTODOS PRIVADOS "

#Region " COMPROBACIÓN ENTRE CONDUCTORES DEL PROYECTO CON BASE DE CONDUCTORES "

    ''' <summary>
    ''' Compara la lista de conductores del proyecto de trabajo con los que estan en la base de conductores,
    ''' si una de ellos no se encuentra a nivel de base de datos se le agrega.
    ''' </summary>

    Private Sub ComprobarConductoresEnLineaConSGBD()
        ' Any exception in the lookup or the inserts lands in the Catch, which only informs the
        ' user so project loading can go on; rows inserted before the failure are not undone here.
        Try
            'Obtengo los conductores del proyecto
            If MConfiguracionEjecutable.General.EsModoNL() Then
                'Obtengo del proyecto de trabajo los conductores que no estan a nivel de base de datos
                Dim conductores_anyadir As CConductorNL() = Nothing
                ' Collects the missing names for the prompt, each preceded by a space and followed
                ' by a comma, for example " A, B,".
                Dim consulta As String = ""
                'Obtengo el listado actual de materiales
                Dim tabla_conductores As DataTable = Conductores_NLTableAdapter.GetData()
                ' Each project conductor is looked up by name in the table returned by GetData;
                ' the quote doubling turns a name such as X'1 into the filter value 'X''1', so the
                ' quote is matched instead of ending the literal.
                For Each conductor As CConductorNL In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
                    'Comprobación si esta en la tabla de tipos
                    Dim filasConductor As DataRow() =
                        tabla_conductores.Select(MConfiguracion_NL.TABLA_CONDUCTORES_CAMPOS_NL(1) + "='" + conductor.GetNombre.Replace("'", "''") + "'")
                    ' Only conductors with no matching row are collected; duplicates already in
                    ' the table are skipped.
                    If filasConductor.Length = 0 Then 'No se ha encontrado ninguna fila con ese nombre
                        ' The array starts as Nothing, so the first missing conductor creates it
                        ' with one slot (upper bound 0).
                        If conductores_anyadir Is Nothing Then
                            ReDim Preserve conductores_anyadir(0)
                        Else
                            ' Count equals the current length, so using it as the new upper bound
                            ' grows the array by exactly one; with 2 elements it becomes 3 and the
                            ' new slot is index 2.
                            ReDim Preserve conductores_anyadir(conductores_anyadir.Count)
                        End If
                        ' Writes the conductor into the slot just added, which is always the last
                        ' one.
                        conductores_anyadir(conductores_anyadir.Count - 1) = conductor
                        ' Names are joined as typed, without quote doubling, because this text is
                        ' only shown in the message.
                        consulta += " " + conductor.GetNombre + ","
                    End If
                Next
                'Se han encontrado varios conductores que no se se encuentran a nivel de base de datos
                If Not conductores_anyadir Is Nothing AndAlso conductores_anyadir.Count > 0 Then
                    ' Drops the trailing comma and adds a space, so " A, B," becomes " A, B "
                    ' inside the brackets.
                    consulta = consulta.Remove(consulta.Count - 1, 1) + " "
                    ' Nothing is inserted unless the user answers Yes; answering No leaves the
                    ' table unchanged and loading continues.
                    If MsgBox(String.Format("Los conductores [{0}] no estan en la base de datos, ¿ Deseas añadirlos ?",
                                            consulta), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                        'Inserto los conductores del proyecto en la base de materiales
                        For Each conductor In conductores_anyadir
                            ' The loop variable reuses the name declared by the earlier For Each,
                            ' so the cast gives it a typed local for the long Insert call.
                            Dim c As CConductorNL = CType(conductor, CConductorNL)
                            ' Dividing the thermal expansion coefficients by 10^-6 multiplies them
                            ' by 1,000,000, so 1.9e-5 is stored as 19. Each stress-strain and
                            ' creep array is read at indices 0 to 4, so it must hold at least five
                            ' values or the Catch is reached.
                            Conductores_NLTableAdapter.Insert(c.GetNombre(), c.GetTipo(),
                                                              c.GetSeccion(),
                                                              c.GetDiametroExterior(),
                                                              c.GetPesoUnitario(), c.GetCargaDeRotura(),
                                                              c.GetTemperaturaReferencia(),
                                                              c.GetHilosExt_ModuloElast(),
                                                              c.GetHilosExt_CoefDilTerm() / (10 ^ -6),
                                                              c.GetHilosExt_EsfDef_A()(0), c.GetHilosExt_EsfDef_A()(1),
                                                              c.GetHilosExt_EsfDef_A()(2), c.GetHilosExt_EsfDef_A()(3),
                                                              c.GetHilosExt_EsfDef_A()(4), c.GetHilosExt_Fluencia_C()(0),
                                                              c.GetHilosExt_Fluencia_C()(1),
                                                              c.GetHilosExt_Fluencia_C()(2), c.GetHilosExt_Fluencia_C()(3),
                                                              c.GetHilosExt_Fluencia_C()(4),
                                                              c.GetHilos_Int_Ext_Diferentes(),
                                                              c.GetHilosInt_ModuloElast(),
                                                              c.GetHilosInt_CoefDilTerm() / (10 ^ -6),
                                                              c.GetHilosInt_EsfDef_B()(0), c.GetHilosInt_EsfDef_B()(1),
                                                              c.GetHilosInt_EsfDef_B()(2), c.GetHilosInt_EsfDef_B()(3),
                                                              c.GetHilosInt_EsfDef_B()(4), c.GetHilosInt_Fluencia_D()(0),
                                                              c.GetHilosInt_Fluencia_D()(1),
                                                              c.GetHilosInt_Fluencia_D()(2), c.GetHilosInt_Fluencia_D()(3),
                                                              c.GetHilosInt_Fluencia_D()(4))
                            ' Clears the local reference before the next iteration; the table has
                            ' already received the row.
                            c = Nothing
                        Next
                    End If
                End If
            Else
                'Obtengo del proyecto de trabajo los conductores que no estan a nivel de base de datos
                Dim conductores_anyadir As CConductorEnLinea() = Nothing
                ' Same collection and prompt as the NL branch, but against the standard conductor
                ' table and its own name column.
                Dim consulta As String = ""
                'Obtengo el listado actual de materiales
                Dim tabla_conductores As DataTable = ConductoresTableAdapter.GetData()
                ' In standard mode the same configuration list is iterated as CConductorEnLinea
                ' instead of CConductorNL.
                For Each conductor As CConductorEnLinea In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
                    'Comprobación si esta en la tabla de tipos
                    Dim filasConductor As DataRow() =
                        tabla_conductores.Select(MConfiguracion.TABLA_CONDUCTORES_CAMPOS(1) + "='" + conductor.GetNombre.Replace("'", "''") + "'")
                    If filasConductor.Length = 0 Then 'No se ha encontrado ninguna fila con ese nombre
                        If conductores_anyadir Is Nothing Then
                            ReDim Preserve conductores_anyadir(0)
                        Else
                            ReDim Preserve conductores_anyadir(conductores_anyadir.Count)
                        End If
                        conductores_anyadir(conductores_anyadir.Count - 1) = conductor
                        consulta += " " + conductor.GetNombre + ","
                    End If
                Next
                'Se han encontrado varios conductores que no se se encuentran a nivel de base de datos
                If Not conductores_anyadir Is Nothing AndAlso conductores_anyadir.Count > 0 Then
                    ' Same trimming of the trailing comma as in the NL branch.
                    consulta = consulta.Remove(consulta.Count - 1, 1) + " "
                    If MsgBox(String.Format("Los conductores [{0}] no estan en la base de datos, ¿ Deseas añadirlos ?",
                                            consulta), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                        'Inserto los conductores del proyecto en la base de materiales
                        For Each conductor In conductores_anyadir
                            ' Same typed local as in the NL branch, for the standard conductor
                            ' type.
                            Dim c As CConductorEnLinea = CType(conductor, CConductorEnLinea)
                            ' An empty or Nothing UNE name is passed as String.Empty. The
                            ' expansion coefficient is scaled by 1,000,000 as in the NL branch.
                            ' Zone A supplies two condition values and zones B and C supply four
                            ' each, read at fixed indices.
                            ConductoresTableAdapter.Insert(c.GetNombre(),
                            If(Not String.IsNullOrEmpty(c.GetNombreUNE()), c.GetNombreUNE(), String.Empty),
                            c.GetTextTipo(), c.GetSeccion(), c.GetModuloElasticidad(),
                            c.GetPeso(), c.GetDiametroAparente(), c.GetCargaRotura(),
                            c.GetCoeficienteDilatacion() / (10 ^ -6), c.GetResistencia(),
                            c.GetValoresCondiciones().GetCondicionesZonaA()(0),
                            c.GetValoresCondiciones().GetCondicionesZonaA()(1),
                            c.GetValoresCondiciones().GetCondicionesZonaB()(0),
                            c.GetValoresCondiciones().GetCondicionesZonaB()(1),
                            c.GetValoresCondiciones().GetCondicionesZonaB()(2),
                            c.GetValoresCondiciones().GetCondicionesZonaB()(3),
                            c.GetValoresCondiciones().GetCondicionesZonaC()(0),
                            c.GetValoresCondiciones().GetCondicionesZonaC()(1),
                            c.GetValoresCondiciones().GetCondicionesZonaC()(2),
                            c.GetValoresCondiciones().GetCondicionesZonaC()(3))
                            c = Nothing
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' The message tells the user to accept and keep loading, so a failed check does not
            ' stop the project load.
            MsgBox("Se ha producido un error en la comprobación de los conductores. Pulse aceptar para continuar con el cargado del proyecto !",
                   MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ...")
        End Try
    End Sub

#End Region

#Region " METODOS DE APERTURA Y GUARDADO DE PROYECTOS "

    ''' <summary>
    ''' Both the standard and NL "save as" buttons share this handler.
    ''' </summary>
    Private Sub BGuardarComo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGuardarComo.Click, BGuardarComoNL.Click
        GuardarProyectoComo()
    End Sub

    Private Sub GuardarProyectoComo()
        ' The target directory is requested before the Try, so an exception while choosing it is
        ' not caught by this method.
        Dim directorio As String = MRestaurarGuardarConfiguraciones.DirectorioProyectoAGuardar()
        Try
            ' An empty or Nothing directory means no target was chosen, and nothing is saved.
            If Not String.IsNullOrEmpty(directorio) Then
                ' Selection is cleared and the plan's work mode is reset before saving, so no
                ' pending edit state remains when the project is written.
                FPlanos.DeseleccionarTodo()
                FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
                ' After a successful save the title is refreshed and the status bar shows the
                ' first saving-step message; any exception skips these and shows the permissions
                ' message.
                MRestaurarGuardarConfiguraciones.GuardarProyecto(directorio, True)
                RefrescarTitulo()
                AsignarTextoBarraEstado(MMensajes.PASOS_GUARDANDO_PROYECTO(0))
            End If
        Catch ex As Exception
            MsgBox("Se ha producido un error de I/O a la hora de guardar el proyecto. ¿ Permisos ?",
                   MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error en guardado")
        End Try
    End Sub

#End Region

#Region " MÉTODOS DE CERRAR APLICACIÖN "

    ''' <summary>
    ''' Closing the main MDI form ends the application from either exit button.
    ''' </summary>
    Private Sub CerrarPostewin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSalir.Click, BSalirNL.Click
        Me.Close()
    End Sub

#End Region

#Region " VISIBILIDAD DE ELEMENTOS "

    ''' <summary>
    ''' Each "view" handler copies the Checked state of the menu item for the current mode onto the
    ''' matching bar, so the menu check and the bar's visibility stay the same.
    ''' </summary>
    Private Sub BVerBarraHerramientaApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVerHerramientasApp.Click, BVerHerramientasAppNL.Click
        If MConfiguracionEjecutable.General.EsModoNL Then
            Me.BarraHerramientasApp.Visible = BVerHerramientasAppNL.Checked
        Else
            Me.BarraHerramientasApp.Visible = BVerHerramientasApp.Checked
        End If
    End Sub

    ''' <summary>
    ''' The plan toolbar belongs to FPlanos, so its visibility is set through FPlanos rather than
    ''' directly.
    ''' </summary>
    Private Sub BVerHerramientasPlanos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVerHerramientasPlanos.Click, BVerHerramientasPlanosNL.Click
        If MConfiguracionEjecutable.General.EsModoNL Then
            FPlanos.SetVisibleBarraHerramientasPlanos(BVerHerramientasPlanosNL.Checked)
        Else
            FPlanos.SetVisibleBarraHerramientasPlanos(BVerHerramientasPlanos.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the status bar to match the Checked state of the current mode's menu item.
    ''' </summary>
    Private Sub BVerBarraEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVerBarraEstado.Click, BVerBarraEstadoNL.Click
        If MConfiguracionEjecutable.General.EsModoNL Then
            Me.BarraEstado.Visible = BVerBarraEstadoNL.Checked
        Else
            Me.BarraEstado.Visible = BVerBarraEstado.Checked
        End If
    End Sub

#End Region

#Region " VENTANAS EN MOSAICO / CASCADA / CERRAR TODO .. "

    ''' <summary>
    ''' After each layout FPlanos is sent to the back, so the other child windows end up in front of
    ''' the plan.
    ''' </summary>
    Private Sub BVentanasEnCascada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCascada.Click, BCascadaNL.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
        FPlanos.SendToBack()
    End Sub

    ''' <summary>
    ''' Vertical tiling, followed by the same send-to-back of FPlanos.
    ''' </summary>
    Private Sub BVentanaEnMosaicoVerical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMosaicoVertical.Click, BMosaicoVerticalNL.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
        FPlanos.SendToBack()
    End Sub

    ''' <summary>
    ''' Horizontal tiling, followed by the same send-to-back of FPlanos.
    ''' </summary>
    Private Sub BVentanaEnMosaicoHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMosaicoHorizontal.Click, BMosaicoHorizontalNL.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
        FPlanos.SendToBack()
    End Sub

    ''' <summary>
    ''' Shared by the standard and NL "close all" buttons.
    ''' </summary>
    Private Sub BCerrarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrarTodo.Click, BCerrarTodoNL.Click
        CerrarTodasLasVentanas()
    End Sub

    ''' <summary>
    ''' FPlanos is never closed here; it only has its work mode reset to Ninguno, while every other
    ''' MDI child is closed.
    ''' </summary>
    Friend Sub CerrarTodasLasVentanas()
        For Each child In Me.MdiChildren
            If child IsNot FPlanos Then
                child.Close()
            Else
                FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
            End If
        Next
        ' Repaints the MDI form after the children are closed.
        Me.Refresh()
    End Sub

    Public Sub VerificarNumVentanasAbiertas()
        'Aqui verificamos el nº de ventanas abiertas , si hay ventanas abiertas que no permiten planos
        'ponemos el Fplanos disable = true hasta que estas ventanas se cierren y nos libere y nos permita pasar al planos
        Dim Vaux As Object
        ' Becomes True as soon as one of the listed editor forms is found among the open forms.
        Dim variable As Boolean = False
        ' Vaux is an Object, so .name is resolved at run time, and Option Compare Text makes the
        ' name match case-insensitive.
        For Each Vaux In My.Application.OpenForms
            If Vaux.name = FEditarAisladores.Name OrElse Vaux.name = FEditarConductores.Name OrElse
                Vaux.name = FEditarCruzamientos.Name OrElse Vaux.name = FEditarPuntosTopograficos.Name OrElse
                Vaux.name = FEditarConductores_NL.Name Then
                variable = True
                ' One open editor is enough to keep FPlanos as it is, so the search stops at the
                ' first match.
                Exit For
            End If
        Next
        'Hay ventanas abiertas que no permiten ponerse encima de FPLanos , por lo tanto no se puede cambiar 
        'de ventana
        'Hacemos que se desactive la ventana FPLanos pasea no poder pulsar sobre ella hasta que se hayan cerrado estas ventanas 
        If variable = False Then
            ' Only enables FPlanos; when an editor is still open, the current Enabled state is
            ' left unchanged.
            FPlanos.Enabled = True
        End If
    End Sub

#End Region

#Region " BOTONES MODULO CÁLCULO MECÁNICO DE CONDUCTORES "

    Private Sub BCablesFaseTierra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCablesFaseTierra.Click
        ' Counts the conductors currently on the line.
        Dim NumConductores As Integer = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.Count
        ' Recalculation happens only when the dialog returns OK and asks for it, the project has
        ' at least one apoyo and the profile trace is closed.
        If FSeleccionarConductores.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If FSeleccionarConductores.GetHayQueCalcularCantones AndAlso MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 AndAlso _
                FPlanos.GetPerfil.GetTrazadoCerrado Then
                ' The message is shown only when the cantones flag was still False before this
                ' recalculation.
                If MConfiguracionEjecutable.General.GetHayQueCalcularCantones = False Then
                    MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
                End If
                ' Head and secondary catenary data and the chosen apoyos are cleared before
                ' CalcularCantones runs, so the new cantones are computed from a reset profile.
                FPlanos.GetPerfil.EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(True)
                FPlanos.GetPerfil.ResetearApoyosElegidosTodosApoyos()
                MConfiguracionEjecutable.General.CalcularCantones()
                ' The flag is set after calculating, and then the menu and manual-mode buttons are
                ' refreshed for the new state.
                MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
                ComprobarHabilitacionBotonesMenuApp()
                FPlanos.HabilitarONoBotonesModoManual(True)
            End If
        End If
    End Sub

#End Region

#Region " MÉTODOS MODULO CONFIGURACIÓN DE CONDUCTORES / AISLADORES "

    Private Sub BConfigConductores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConfigConductores.Click

        ' FPlanos stays disabled until VerificarNumVentanasAbiertas finds none of the listed
        ' editors open.
        FPlanos.Enabled = False
        ' The window state is set to Normal before Show and to Maximized after it, so the editor
        ' always opens maximized inside the MDI form.
        FEditarConductores.WindowState = FormWindowState.Normal
        FEditarConductores.MdiParent = Me
        FEditarConductores.Show()
        FEditarConductores.WindowState = FormWindowState.Maximized
        ' Activation is cleared and then set again, so the editor ends up as the active MDI child.
        Me.ActivateMdiChild(Nothing)
        Me.ActivateMdiChild(FEditarConductores)

    End Sub

    ''' <summary>
    ''' Aislador editor: FPlanos is disabled and the editor opens as a maximized, active MDI child,
    ''' as with the conductor editor.
    ''' </summary>
    Private Sub BConfigAisladores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConfigAisladores.Click

        '-- Desactivamos planos
        FPlanos.Enabled = False
        FEditarAisladores.MdiParent = Me
        FEditarAisladores.WindowState = FormWindowState.Normal
        FEditarAisladores.Show()
        FEditarAisladores.WindowState = FormWindowState.Maximized
        Me.ActivateMdiChild(Nothing)
        Me.ActivateMdiChild(FEditarAisladores)
    End Sub
    ''' <summary>
    ''' NL counterpart of the aislador editor, opened the same way.
    ''' </summary>
    Private Sub BConfigAisladoresnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConfigAisladoresNL.Click

        '-- Desactivamos planos
        FPlanos.Enabled = False
        FEditarAisladoresNL.MdiParent = Me
        FEditarAisladoresNL.WindowState = FormWindowState.Normal
        FEditarAisladoresNL.Show()
        FEditarAisladoresNL.WindowState = FormWindowState.Maximized
        Me.ActivateMdiChild(Nothing)
        Me.ActivateMdiChild(FEditarAisladoresNL)
    End Sub

    ''' <summary>
    ''' Other children are closed and the plan's work mode is reset before the topographic editor
    ''' opens, so it is the only open editor.
    ''' </summary>
    Private Sub BPuntosTopograficos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPuntosTopograficos.Click, BPuntosTopograficosNL.Click
        CerrarTodasLasVentanas()
        FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
        '-- Desactivamos planos
        FPlanos.Enabled = False
        FEditarPuntosTopograficos.MdiParent = Me
        FEditarPuntosTopograficos.Show()
    End Sub

    ''' <summary>
    ''' Crossings need a plan trace: without one, only an error is shown and FPlanos stays enabled.
    ''' </summary>
    Private Sub BCruzamientos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCruzamientos.Click, BCruzamientosNL.Click
        If FPlanos.GetPlanta.ExistePlanta() Then
            CerrarTodasLasVentanas()
            FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
            '-- Desactivamos planos
            FPlanos.Enabled = False
            FEditarCruzamientos.MdiParent = Me
            ' The editor receives the trace length of the plan view when it opens.
            FEditarCruzamientos.Show(FPlanos.GetPlanta.GetLongitudTrazadoPlanta())
        Else
            MsgBox("NO se ha creado ningun trazado en el plano planta.", MsgBoxStyle.Critical, "Error trazado planta")
        End If
    End Sub

#End Region

#End Region

#Region " METODOS PUBLICOS "

#Region " TITULO Y BARRA DE ESTADO DE LA APLICACIÓN "

    ''' <summary>
    ''' The progress bar and its text are shown or hidden together, and the status bar is repainted
    ''' at once.
    ''' </summary>
    Public Sub VisibilidadProgresoBarraEstado(ByVal visible As Boolean)
        BarraProgreso.Visible = visible
        TextoProgresoBarraEstado.Visible = visible
        BarraEstado.Refresh()
    End Sub

    ''' <summary>
    ''' The percentage is appended to the text, so "Cargando" with 40 shows "Cargando ( 40% )". The
    ''' value must lie within the bar's Minimum to Maximum range, or ProgressBar throws.
    ''' </summary>
    Public Sub AsignarProgresoBarraProgreso(ByVal texto As String, ByVal porcentaje As Integer)
        AsignarTextoProgresoBarraEstado(texto)
        BarraProgreso.Value = porcentaje
        TextoProgresoBarraEstado.Text += " ( " & porcentaje & "% )"
        BarraEstado.Refresh()
        Me.Refresh()
        ' Pending window messages are processed, so the bar repaints during long work on the UI
        ' thread.
        Application.DoEvents()
    End Sub

#End Region

#Region " IMPORTAR PLANOS "

    ''' <summary>
    ''' Only .aipp files can be chosen, and nothing happens if the dialog is cancelled.
    ''' </summary>
    Private Sub BImportarPlanos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BImportarPlanos.Click, BImportarPlanosNL.Click
        Dim dialog As New OpenFileDialog
        dialog.Title = "Seleccione Archivo Importación de Planos Postewin v5.2"
        dialog.Filter = "Archivo Importación Planos Postewin v5.2(*.aipp)|*.aipp"
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The same reader is passed to the format check and then to the loader.
            Dim reader As StreamReader = New StreamReader(dialog.FileName)
            Try
            ' The current project is only discarded if the file passes the check; otherwise only
            ' an error message is shown.
            If EsFicheroCorrectoAIPP(reader) Then
                CerrarTodasLasVentanas()
                VisibilidadProgresoBarraEstado(True)
                ' Resets the current configuration before the new plan is loaded.
                MConfiguracionEjecutable.General.Resetear(False)
                ' Manual-mode buttons are enabled only if loading succeeds, but the progress bar
                ' is hidden and the menu buttons refreshed either way.
                If FPlanos.CargarPlanoAIPP(reader) Then
                    ComprobarHabilitacionBotonesMenuApp()
                    FPlanos.HabilitarONoBotonesModoManual(True)
                End If
                VisibilidadProgresoBarraEstado(False)
                ComprobarHabilitacionBotonesMenuApp()
                RefrescarTitulo()
            Else
                MsgBox("NO se trata de un archivo importación de planos.", MsgBoxStyle.Critical, "Error apertura archivo")
            End If
            Finally
            ' The file is closed in Finally, whether the check, the load or neither throws.
            reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The work mode is reset before the dialog opens, and the SIG plan is loaded only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub BImportarSIG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BImportarSIG.Click, BImportarSIGNL.Click
        FPlanos.CambiarModoTrabajo(EModoTrabajo.Ninguno)
        If FSIG.ShowDialog = Windows.Forms.DialogResult.OK Then
            CerrarTodasLasVentanas()
            FPlanos.CargarPlanoSIG()
            RefrescarTitulo()
            ComprobarHabilitacionBotonesMenuApp()
            FPlanos.HabilitarONoBotonesModoManual(True)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The optional form is passed on to ExistenInformesAImprimir. All three print controls are
    ''' always enabled or disabled together, so the toolbar and both menus stay consistent.
    ''' </summary>
    Public Sub ComprobarBotonesImpresion(Optional ByRef excepcionChid As Form = Nothing)
        If ExistenInformesAImprimir(excepcionChid) Then
            BBarraHImprimir.Enabled = True
            BImprimir.Enabled = True
            BImprimirNL.Enabled = True
        Else
            BBarraHImprimir.Enabled = False
            BImprimir.Enabled = False
            BImprimirNL.Enabled = False
        End If
    End Sub

#End Region

End Class
