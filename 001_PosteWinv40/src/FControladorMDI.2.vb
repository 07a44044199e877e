' Main MDI window: it builds the menus and title, loads the SGBD data on first load, hosts
' FPlanos, and coordinates opening a project and the selection steps that FEditarCruzamiento
' starts on the drawings. Opening a project runs in a fixed order: it resets state, loads the
' configuration, checks the loaded insulators against the database, redraws and then re-enables
' the tools. If any step fails, it falls back to an empty project. Each selection step is a pair:
' a Preparar call locks the UI down to FPlanos, and the matching Restaura call unlocks it and
' reopens the editor with the result.
Option Compare Text

Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

    Private esPrimeraVez As Boolean = True
    Private pathProyectoAbrir As String = ""
    ''' <summary>
    ''' Public object that callers can lock on; it holds no data.
    ''' </summary>
    Public objSync As Object = New Object()

    ''' <summary>
    ''' COnstructor. Contruye la ventana MDI
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        ' Mono never enables the native window of the main form once it is made disabled, and then hands it every
        ' click: it is made enabled, and the login in Shown still decides (through Enabled) whether its controls work.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Me.Enabled = True

        ' Double buffering with all painting done in WM_PAINT reduces flicker when the MDI area is
        ' repainted.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Only one of the two menus is shown, and it becomes MainMenuStrip, so later code that
        ' enables or disables MainMenuStrip acts on whichever menu the user actually sees.
        If MConfiguracionEjecutable.General.EsModoNL() Then
            Me.MenuApp_NL.Visible = True
            Me.MenuApp.Visible = False
            Me.MainMenuStrip = Me.MenuApp_NL
        Else
            Me.MenuApp_NL.Visible = False
            Me.MenuApp.Visible = True
            Me.MainMenuStrip = Me.MenuApp
        End If

        Me.Text = Me.GetTituloBaseApp()
        Me.CalcularResolucion()
    End Sub


    Private Function GetTituloBaseApp() As String
        Return "Postewin v5.2" + If(MConfiguracionEjecutable.General.EsModoNL(), " UNIVERSAL", "")
    End Function


    Private Sub EstablecerRutaBaseDatos()
        ' Sets the folder that the |DataDirectory| token in ADO.NET connection strings resolves
        ' to, which is the config folder under the executable.
        AppDomain.CurrentDomain.SetData("DataDirectory", System.Windows.Forms.Application.StartupPath + "\config")
    End Sub


    ''' <summary>
    ''' Se ejecuta cuando la ventana está cargada. La primera vez carga la SGBD en memoria y escala el formulario; después muestra la ventana de planos
    ''' </summary>
    Private Sub FControladorMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The flag limits loading the SGBD into memory and scaling the form to the first time this
        ' handler runs; showing FPlanos maximized happens every time.
        If esPrimeraVez Then
            MSGBDElegirApoyos.CargarSGBDEnMemoria()
            MFuncionesGenericas.EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
        FPlanos.MdiParent = Me
        FPlanos.Show()
        FPlanos.WindowState = FormWindowState.Maximized

        'Obtener el path de la aplicación a cargar
        If Environment.GetCommandLineArgs.Length > 1 Then
            ' Only the folder of the first command-line argument is kept, for example a project
            ' file path becomes its containing directory.
            pathProyectoAbrir = System.IO.Path.GetDirectoryName(Environment.GetCommandLineArgs(1))
        End If

    End Sub

    '************************************************************************************************************************************
    '************************************************************************************************************************************
    '************************************************************************************************************************************


    ''' <summary>
    ''' Comprueba que la primera línea del ini sea la cabecera [AIPP]
    ''' </summary>
    ''' <param name="archivo">Strem con el .ini</param>
    ''' <returns>Retornará true si el ini tiene la cabecera [AIPP], falso en caso contrario</returns>
    Private Function EsFicheroCorrectoAIPP(ByRef archivo As System.IO.StreamReader) As Boolean

        ' StrComp returns 0 on a match, which is falsy, so the function returns True only when the
        ' first line equals [AIPP] ignoring case; any other line returns False.
        If StrComp(archivo.ReadLine, "[AIPP]", CompareMethod.Text) Then
            Return False
        Else
            Return True
        End If
    End Function

    '************************************************************************************************************************************
    '************************************************************************************************************************************
    '************************************************************************************************************************************



    Private Sub SalirApp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ' GESTION DE STATUS BAR

    Private Sub PreCondicionesInteraccionPlanosConEditCruzamientos()
        ' Disabling the menu and toolbar and hiding every other MDI child, including the editor,
        ' leaves FPlanos as the only window that can take input during the selection.
        Me.MainMenuStrip.Enabled = False
        Me.BarraHerramientasApp.Enabled = False
        For Each ventana As System.Windows.Forms.Form In Me.MdiChildren
            If ventana IsNot FPlanos Then
                ventana.Hide()
            End If
        Next
        FEditarCruzamiento.Hide()
        FPlanos.Enabled = True
        FPlanos.HabilitarONoBotonesModoCruzamiento(False)

    End Sub

    Public Sub AsignarTextoBarraEstado(ByVal texto As String)
        Me.TextoBarraEstado.Text = texto
        ' Refresh repaints the status bar at once, so the text shows even while the UI thread is
        ' busy with long work.
        Me.BarraEstado.Refresh()
    End Sub

    Public Sub AsignarTextoProgresoBarraEstado(ByVal texto As String)
        Me.TextoProgresoBarraEstado.Text = texto
    End Sub


    Private Sub PostCondicionesInteraccionPlanosConEditCruzamientos()
        Me.MainMenuStrip.Enabled = True
        Me.BarraHerramientasApp.Enabled = True
        For Each ventana As System.Windows.Forms.Form In Me.MdiChildren
            ' Every MDI child is made visible again, undoing the hiding done by
            ' PreCondicionesInteraccionPlanosConEditCruzamientos.
            ventana.Visible = True
        Next
        FPlanos.HabilitarONoBotonesModoCruzamiento(True)
        Me.AsignarTextoBarraEstado("")
        FPlanos.Enabled = False

    End Sub

    ''' <summary>
    ''' Pone la aplicación en el estado requerido para que el usuario sleccione una entidad en planta (viene de FEditarCruzamientos)
    ''' </summary>
    Friend Sub PrepararCondicionesSeleccionarEntidadEnPlanta(ByVal tipoCruz As Integer, ByVal valorMinimoDistOrigen As Double, ByVal valorMaximoDistOrigen As Double)

        ' Each Preparar method first sets the status prompt, then locks the UI, and then hands the
        ' selection limits to FPlanos, which later calls the matching Restaura method.
        Me.AsignarTextoBarraEstado("Seleccionar línea en planta. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación.")
        Me.PreCondicionesInteraccionPlanosConEditCruzamientos()
        FPlanos.PrepararCondicionesSeleccionarEntidadEnPlanta(tipoCruz, valorMinimoDistOrigen, valorMaximoDistOrigen)
    End Sub

    Friend Sub RestauraCondicionesSeleccionarEntidadEnPlanta(ByRef listaNodosEntidadSeleccionada As List(Of MClases_Genericas.CPunto), ByVal distPuntoOrigen As Double, ByVal anchura As Double)
        Me.AsignarTextoBarraEstado("")
        Me.PostCondicionesInteraccionPlanosConEditCruzamientos()
        ' The editor is reopened with the nodes, distance and width that FPlanos collected from
        ' the picked entity.
        FEditarCruzamiento.Show(listaNodosEntidadSeleccionada, distPuntoOrigen, anchura)
    End Sub

    Friend Sub PrepararCondicionesSeleccionarPuntoEnPerfil(ByVal valorMinimoDistOrigen As Double, ByVal valorMaximoDistOrigen As Double)
        Me.AsignarTextoBarraEstado("Seleccionar distancia en perfil" + "" + ". Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación.")
        Me.PreCondicionesInteraccionPlanosConEditCruzamientos()
        FPlanos.PrepararCondicionesSeleccionarPuntoEnPerfil(valorMinimoDistOrigen, valorMaximoDistOrigen)
    End Sub

    Friend Sub PrepararCondicionesSeleccionarCruzamientoACopiar(ByVal tipoCruzamiento As Integer)
        ' The name shown drops as many trailing characters as the suffix "__ptw_" has (six). For
        ' example, a 20-character entry shows its first 14 characters. An entry shorter than six
        ' characters makes Substring throw.
        Me.AsignarTextoBarraEstado("Seleccionar cruzamiento '" & MConfiguracion.TIPOS_CRUZAMIENTOS(tipoCruzamiento).Substring(0, MConfiguracion.TIPOS_CRUZAMIENTOS(tipoCruzamiento).Length - "__ptw_".Length) & "'. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación.")
        Me.PreCondicionesInteraccionPlanosConEditCruzamientos()
        FPlanos.PrepararCondicionesSeleccionarCruzamiento(tipoCruzamiento)
    End Sub

    Friend Sub RestauraCondicionesSeleccionarPuntoEnPerfil(ByVal distPuntoOrigen As Double)
        Me.AsignarTextoBarraEstado("")
        Me.PostCondicionesInteraccionPlanosConEditCruzamientos()
        FEditarCruzamiento.Show(distPuntoOrigen)
    End Sub

    Friend Sub RestauraCondicionesSeleccionarCruzamientoACopiar(ByRef cruzSeleccionado As MClases_Genericas.CCruzMadre)
        Me.AsignarTextoBarraEstado("")
        Me.PostCondicionesInteraccionPlanosConEditCruzamientos()
        ' The editor receives the crossing that FPlanos holds as selected for copying.
        FEditarCruzamiento.Show(FPlanos.GetCruzamientoSeleccionadoParaCopiar)

    End Sub

    Friend Sub RefrescarTitulo()
        Me.Text = ""
        ' The title is the base title, then " - " and the project name only when a name is set,
        ' then the message indexed by the current data-entry mode.
        Me.Text = Me.GetTituloBaseApp + If(String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreProyecto), "", " - " + MConfiguracionEjecutable.General.GetNombreProyecto) + MMensajes.APP_MSG_ENTRADA_DATOS(MConfiguracionEjecutable.General.GetModoEntradaDatos())
    End Sub

    ''' <summary>
    ''' Abre un nuevo proyecto
    ''' </summary>
    Private Sub BAbrir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAbrir.Click, BBarraHAbrir.Click, BAbrirNL.Click
        ' An empty or null directory from the chooser is treated as a cancel, and nothing is
        ' opened.
        Dim dirProyecto As String = MRestaurarGuardarConfiguraciones.DirectorioProyectoACargar()
        If Not String.IsNullOrEmpty(dirProyecto) Then
            Me.AbrirProyecto(dirProyecto)
        End If
    End Sub

    Private Sub AbrirProyecto(ByVal nombreDirectorio As String)

        Try

            ' The toolbars stay disabled for the whole load and are re-enabled in Finally, so a
            ' failure never leaves them locked.
            Me.HabilitarBarraHerramientas(False)
            FPlanos.HabilitarONOBarraHerramientas(False)
            Me.VisibilidadProgresoBarraEstado(True)
            FPlanos.DeseleccionarTodo()
            FPlanos.CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)

            'inicialización de objetos y configuraciones
            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(0), 10)
            ' Windows are closed and the configuration is reset before loading, so nothing from
            ' the previous project remains in the new one.
            Me.CerrarTodasLasVentanas()
            MConfiguracionEjecutable.General.Resetear(False)

            'cargado de la configuración
            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(1), 25)
            MRestaurarGuardarConfiguraciones.CargarProyecto(nombreDirectorio)

            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(2), 50)
            ' The database checks run after CargarProyecto because they read the insulator and
            ' conductor lists that the project just loaded.
            Me.ComprobarAisladoresEnLineaConSGBD()

            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(3), 60)
            Me.ComprobarConductoresEnLineaConSGBD()
            Me.RefrescarTitulo()

            'cargado de la cartografía (imagenes de fondo y shapes)
            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(4), 70)
            FPlanos.GetPlanta.Redibujar()
            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(4), 80)
            FPlanos.GetPerfil.ReDibujar(True)
            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(4), 90)
            ' The drawings are redrawn after the configuration is loaded. The plan is synchronized
            ' at distance 0, and the supports and catenaries are brought to the front of the
            ' profile.
            FPlanos.SincronizarPlanos(0.0, False)
            FPlanos.GetPerfil.ApoyosYCatenariasEnPrimerPlano()

            Me.ComprobarHabilitacionBotonesMenuApp()
            FPlanos.HabilitarONoBotonesModoManual(True)

            Me.AsignarProgresoBarraProgreso(MMensajes.PASOS_ABRIENDO_PROYECTO(5), 100)
            ' The notice appears only when the route is closed and the configuration flags that
            ' the cantones must be recalculated.
            If FPlanos.GetPerfil.GetTrazadoCerrado AndAlso MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
            End If

        Catch ex As Exception

            'si hay un parámetro significa que se ha hecho un click en un proyecto desde WINDOWS 
            'en ese caso, si hay parámetro se notifica que ha habido un error en la carga y se va a crear un nuevo proyecto
            'en caso contrario, simplemente se crea un nuevo proyecto obviando el mensaje
            If Environment.GetCommandLineArgs.Length > 1 Then
                ' A command-line argument means the project was opened from the shell, so the
                ' message names that path; otherwise the name is left blank.
                MsgBox(String.Format("Se ha producido un error en la carga del proyecto '{0}', se creará un nuevo proyecto vacío.", Environment.GetCommandLineArgs(1)), MsgBoxStyle.Critical, "Error en cargado ")
            Else
                MsgBox(String.Format("Se ha producido un error en la carga del proyecto {0}, se creará un nuevo proyecto vacío.", ""), MsgBoxStyle.Critical, "Error en cargar ")
            End If

            ' crea un proyecto vacio, inicializando todos los objetos y elementos de la aplicación
            Me.ProyectoNuevo()

        Finally
            Me.VisibilidadProgresoBarraEstado(False)
            Me.HabilitarBarraHerramientas(True)
            FPlanos.HabilitarONOBarraHerramientas(True)
        End Try
    End Sub

    Private Sub ComprobarAisladoresEnLineaConSGBD()
        Dim aislLineaCarg() As MClases_Genericas.CAislador = Nothing
        Dim mensaje As String = ""

        ' All insulator rows are read once, and each insulator in the project is looked up in that
        ' table in memory.
        Dim DBMoPP As DBMS_Evravel_DataSet.AisladoresDataTable = Me.AisladoresTableAdapter.GetData()
        Try
            For Each aislConfig As MClases_Genericas.CAislador In MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea()
                ' Single quotes are doubled because the Select filter puts the name inside a
                ' quoted literal; a name A'B becomes 'A''B'.
                If DBMoPP.Select("Denominación='" & aislConfig.GetDenominacion.Replace("'", "''") & "'").Length = 0 Then
                    If aislLineaCarg Is Nothing Then
                        ' The array grows by one slot for each missing insulator, and the new slot
                        ' is filled with that insulator.
                        ReDim Preserve aislLineaCarg(0)
                    Else
                        ReDim Preserve aislLineaCarg(aislLineaCarg.Count)
                    End If
                    aislLineaCarg(aislLineaCarg.Count - 1) = aislConfig
                    ' The list is built as " A, B,"; the next step removes the last comma and adds
                    ' a space, giving " A, B " inside the brackets.
                    mensaje = mensaje + " " & aislConfig.GetDenominacion & ","
                End If
            Next

            If aislLineaCarg IsNot Nothing AndAlso aislLineaCarg.Count > 0 Then
                mensaje = mensaje.Remove(mensaje.Count - 1, 1) & " "
                If MsgBox(String.Format("Los aisladores [{0}] no estan en la base de datos, ¿ Deseas añadirlos ?", mensaje), vbYesNo + vbQuestion, "") = vbYes Then
                    For Each aisladorAdd As MClases_Genericas.CAislador In aislLineaCarg
                        ' Each missing insulator is inserted with its name, length, exposed
                        ' surface and weight, and only if the user answers Yes.
                        Me.AisladoresTableAdapter.Insert(aisladorAdd.GetDenominacion, aisladorAdd.GetLongitud, aisladorAdd.GetSuperficieExpuesta, aisladorAdd.GetPeso)
                    Next
                End If
            End If
        Catch ex As Exception
            ' Errors are reported here and not rethrown, so a failed check lets AbrirProyecto
            ' continue loading instead of falling back to an empty project.
            MsgBox("Se ha producido un error en la comprobación de los aisladores. Pulse aceptar para continuar con el cargado del proyecto !", vbCritical, "Error ...")
        End Try
    End Sub


End Class
