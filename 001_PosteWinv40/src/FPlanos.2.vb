' Shows a line's profile and plan in two VECAD drawing controls, wrapped by the CPerfil and
' CPlanta objects. Load registers and configures both controls, then builds the wrappers.
' CargarPlanoAIPP fills both wrappers from one reader and aligns the views. The View handlers keep
' the two drawings horizontally aligned by copying the left/right extents of the control that
' planoSeleccionado names onto the other control. CambiarModoTrabajo switches editing modes, first
' undoing any pending catenary work from the mode being left. Option Compare Text makes the
' character checks in the linetype loader case-insensitive, so "a" matches "A".
Option Compare Text

Imports AxVECAD_OCXLib

Partial Public Class FPlanos
    Inherits System.Windows.Forms.Form

#Region "Declaracion de clases y variables"
    ''' <summary>
    ''' Set to True once a drawing has loaded. The next PerfilGUI View event then stores its scale
    ''' as MConfiguracion.ESCALAMINIMA and clears this flag, so the minimum is captured exactly once
    ''' per load.
    ''' </summary>
    Private capturaEscalaMinima As Boolean = False

    Private tipoCruzSeleccionarEntidad As Integer = 0
    Private listaNodosTmpEntidadSeleccionada As New List(Of MClases_Genericas.CPunto)
    Private distPuntoOrigenEntidadSeleccionadaTmp As Double = 0
    Private valorMinimoDistOrigen As Double = 0
    Private valorMaximoDistOrigen As Double = 0
    Private anchuraEntidadSeleccionadaTmp As Double = 0
    Private seleccionarTramoEnInsertarCatenaria As Boolean = False
    Private seleccionarSentidoEnInsertarCatenaria As Boolean = False
    ''' <summary>
    ''' Index of the support picked in the profile while a mode is running, or -1 for none.
    ''' CambiarModoTrabajo reads it to undo tangent-mode work, then resets it.
    ''' </summary>
    Private posicionApoyoPerfil As Integer = -1
    Private posicionApoyoPlanta As Integer = -1
    Private puntoInicialMoverApoyoPerfil As New MClases_Genericas.CPunto
    Private CoordenadaXEnMoverApoyoPlanta As Double = 0


    'modoTrabajo que se activa cuando se crea un planos
    ' con perfil, planta y apoyos a partir de un archivo AutoCAD en formato IPP
    Public modoTrabajo As MClases_Genericas.EModoTrabajo = MClases_Genericas.EModoTrabajo.Ninguno


    Private YCentradoViewPlanta As Double = 0
    Private ZCentradoViewPerfil As Double = 0

    ''' <summary>
    ''' Stays True until Load has scaled the form the first time. WndProc checks it, so the forced
    ''' maximize cannot undo that first scaling.
    ''' </summary>
    Private esPrimeraVez As Boolean = True


    '********************************************************************
    ' 
    '    Proceso pare para ajustar el tamaño de los formularios
    '    según la resolución del monitor 
    '
    '********************************************************************
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H83 is WM_NCCALCSIZE. Once the first load has scaled the form, every non-client size
        ' recalculation forces the window back to maximized. esPrimeraVez stays True until
        ' EscalarFormulario has run, so that first scaling is not overridden.
        ' Under Mono the MDI area makes this window Normal when another child is activated, and making it maximized
        ' again here took the front (and the activation) back from that child: there it does so only while active.
        If m.Msg = &H83 And Not esPrimeraVez AndAlso (Type.GetType("Mono.Runtime") Is Nothing OrElse If(MdiParent?.ActiveMdiChild, Me) Is Me) Then
            Me.WindowState = FormWindowState.Maximized
        End If
        MyBase.WndProc(m)
    End Sub


#End Region

#Region "Funciones de inicialización"
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Double buffering with all painting done in WM_PAINT cuts flicker when the form repaints
        ' under the two drawing controls.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        modoTrabajo = MClases_Genericas.EModoTrabajo.Ninguno


    End Sub

    Private Sub RegistrarComponentesVECAD()
        PlantaGUI.Registration(1950125322)
        PerfilGUI.Registration(1950125322)

    End Sub

    Public Sub EstablecerColoresVECAD(ByVal colorFondoPerfil As String, ByVal colorFondoPlanta As String, ByVal colorSnap As String)

        ' Each argument is an "R:G:B" string. For example, "155:155:235" splits into 155, 155 and
        ' 235. A string with fewer than three parts throws IndexOutOfRange, and nothing here
        ' catches it.
        Dim ColorV() As String = Split(colorFondoPerfil, ":")
        Dim ColorP() As String = Split(colorFondoPlanta, ":")
        Dim ColorS() As String = Split(colorSnap, ":")


        PanelImagenActivoPerfil.BackColor = Color.FromArgb(CInt(ColorV(0)), CInt(ColorV(1)), CInt(ColorV(2)))
        PanelImagenActivoPlanta.BackColor = Color.FromArgb(CInt(ColorP(0)), CInt(ColorP(1)), CInt(ColorP(2)))

        ' RGB receives the split strings directly and converts them implicitly. The profile
        ' control gets the background color at index 0, while the snap color goes to both controls
        ' at index 263.
        PerfilGUI.SetColor(0, RGB(ColorV(0), ColorV(1), ColorV(2)))
        PerfilGUI.SetColor(263, RGB(ColorS(0), ColorS(1), ColorS(2)))
        PlantaGUI.SetColor(263, RGB(ColorS(0), ColorS(1), ColorS(2)))
        PlantaGUI.LayerPutColor(PlantaGUI.GetLayerByName("0"), 248)


    End Sub

    Private Sub EstablecerScrollVecad()
        PlantaGUI.SetParam(33, 1)
        PerfilGUI.SetParam(33, 0)
    End Sub
    Private Sub CargarTipoLineasVecad()
        'ColorLinea = XX,Nombre Linea
        'LineaA
        If System.IO.File.Exists("TipoLinea.lin") Then
            Try
                Using Archivo As New System.IO.StreamReader("TipoLinea.lin")
                Dim borde() As String
                Dim ColorLinea As String = ""
                Dim DatosTipoLinea As String = ""


                ' The file is read as pairs of lines. A header such as "*Name,Second" supplies the
                ' name, with the star removed, and the third AddLinetype argument. The following
                ' data line must start with "A", and its first two characters are dropped. For
                ' example, "*Dash,X" followed by "A,.5,-.25" gives AddLinetype("Dash", ".5,-.25",
                ' "X").
                ColorLinea = Archivo.ReadLine
                ' Peek returns -1 at the end of the stream, which is when the loop stops.
                Do While Not Archivo.Peek = -1

                    If Not String.IsNullOrEmpty(ColorLinea) Then
                        borde = Split(Trim(ColorLinea), ",")
                        ' A line that is blank after Trim, or a header without a comma, throws
                        ' here or at borde(1). The Catch then silently abandons every remaining
                        ' entry, but linetypes added before the error stay loaded.
                        If borde(0)(0) = "*" Then
                            borde(0) = borde(0).Remove(0, 1)
                            DatosTipoLinea = Trim(Archivo.ReadLine)
                            If Not String.IsNullOrEmpty(DatosTipoLinea) Then
                                If DatosTipoLinea(0) = "A" Then
                                    PlantaGUI.AddLinetype(borde(0), DatosTipoLinea.Remove(0, 2), borde(1))
                                    PerfilGUI.AddLinetype(borde(0), DatosTipoLinea.Remove(0, 2), borde(1))

                                End If
                            End If
                        End If
                    End If
                    ColorLinea = Archivo.ReadLine
                Loop

                Archivo.Close()
                End Using
            Catch
                'si hay algún problema abriendo el archivo, se ignora
            End Try
        End If
    End Sub

    Private Sub EstablecerFuenteVecad()
    End Sub

    Public Sub RegenerarPlanos()

        PlantaGUI.Regen()
        PerfilGUI.Regen()
        ' Forces a full, blocking collection of every generation immediately after both controls
        ' regenerate.
        GC.Collect(GC.MaxGeneration, GCCollectionMode.Forced)

    End Sub


    '**********************************************************************
    '
    '    Métodos para Obtener las instancias de las clases Perfil, planta 
    '    y controles VecaD
    '**********************************************************************
    Friend Function GetCruzamientoSeleccionadoParaCopiar() As MClases_Genericas.CCruzMadre
        Return cruzSeleccionadoACopiar
    End Function

    Friend Function GetPlanoSeleccionado() As AxVecad

        Return planoSeleccionado

    End Function
    Friend Function GetPerfil() As MPerfil.CPerfil

        Return Perfil

    End Function
    Public Function GetPerfilGUI() As AxVecad

        Return PerfilGUI
    End Function
    Friend Function GetPlanta() As MPlanta.CPlanta

        Return Planta

    End Function
    Friend Function GetPlantaGUI() As AxVecad

        Return PlantaGUI

    End Function


    Private Sub EstablecerCursorVecaD()
    End Sub


    Private Sub FPlanos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, the panels and the profile background are reset to this
        ' fixed color. That overrides whatever EstablecerColoresVECAD last set for them.
        Dim ColorV() As String = Split("155:155:235", ":")
        Dim ColorP() As String = Split("155:155:235", ":")

        ' KeyPreview lets the form receive key events before the focused control does.
        Me.KeyPreview = True
        PanelImagenActivoPlanta.BackColor = Color.FromArgb(CInt(ColorP(0)), CInt(ColorP(1)), CInt(ColorP(2)))
        PanelImagenActivoPerfil.BackColor = Color.FromArgb(CInt(ColorV(0)), CInt(ColorV(1)), CInt(ColorV(2)))

        PerfilGUI.SetColor(0, RGB(ColorV(0), ColorV(1), ColorV(2)))

        FControladorMDI.RefrescarTitulo()

    End Sub
    Private Sub FContenidoPlanos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Under Mono an MDI child docked to fill and maximised gets two sizes (the MDI area, and the maximised
        ' bounds with their borders) that keep resetting each other, and DoEvents never returns: maximised, it fills.
        If Type.GetType("Mono.Runtime") Is Nothing Then Me.Dock = DockStyle.Fill
        ' Registration runs before any other call on the two controls. The CPerfil and CPlanta
        ' wrappers are then built around those controls and must exist before the linetype and
        ' color setup below.
        RegistrarComponentesVECAD()
        ' The tooltip delay is in milliseconds, so this is 10 seconds.
        PopUpApoyo.AutomaticDelay = 10000

        Perfil = New MPerfil.CPerfil(PerfilGUI)
        Planta = New MPlanta.CPlanta(PlantaGUI)

        EstablecerFuenteVecad()
        EstablecerScrollVecad()
        EstablecerCursorVecaD()

        CargarTipoLineasVecad()

        EstablecerColoresVECAD("155:155:235", "155:155:235", "100:100:15")
        ' The profile starts as the selected view. That choice decides which View handler drives
        ' the synchronization and which control the zoom commands act on.
        planoSeleccionado = PerfilGUI
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")

        ' The Resize handler is attached only after the scaling and fade, so resizes caused by
        ' that setup do not reach it.
        AddHandler Me.Resize, AddressOf FPlanos_Resize

    End Sub


#End Region


    Public Sub CambiarModoTrabajo(ByVal modoTrabajo As MClases_Genericas.EModoTrabajo)

        ' The parameter shadows the field here: Me.modoTrabajo is still the mode being left, and
        ' it is only overwritten on the last line.
        If Me.modoTrabajo = MClases_Genericas.EModoTrabajo.InsertarCatenariaModoManual _
        AndAlso Not modoTrabajo = MClases_Genericas.EModoTrabajo.InsertarCatenariaModoManual Then
            ' Leaving manual catenary mode discards the catenary that was still being positioned.
            Perfil.EliminarCatenariaAPosicionar(True)

        ElseIf Me.modoTrabajo = MClases_Genericas.EModoTrabajo.InsertarCatenariaModoTangente _
                    AndAlso Not modoTrabajo = MClases_Genericas.EModoTrabajo.InsertarCatenariaModoTangente AndAlso _
                        posicionApoyoPerfil <> -1 AndAlso Not Perfil.GetTrazadoCerrado Then '17-8-2010
            ' Leaving tangent mode on an open trace while a support is picked undoes the fixed
            ' catenary for that support. This must run before posicionApoyoPerfil is reset below.
            ' For example, with support 3 picked, switching to Ninguno calls DeshacerFijar...(3)
            ' and then sets the index to -1.
            Perfil.DeshacerFijarCatenariaAPosicionarModoTangente(posicionApoyoPerfil)
        End If

        posicionApoyoPerfil = -1
        posicionApoyoPlanta = -1
        seleccionarTramoEnInsertarCatenaria = False
        seleccionarSentidoEnInsertarCatenaria = False


        ' Entering any mode other than Ninguno clears the support tooltips on both controls.
        If Not modoTrabajo = MClases_Genericas.EModoTrabajo.Ninguno Then
            PopUpApoyo.SetToolTip(PerfilGUI, Nothing) 'Desactivado popup Por quite las herramientas de mover apoyos
            PopUpApoyo.SetToolTip(PlantaGUI, Nothing)
        End If

        Select Case modoTrabajo

            Case MClases_Genericas.EModoTrabajo.InsertarCatenariaModoManual, MClases_Genericas.EModoTrabajo.InsertarCatenariaModoTangente, _
            MClases_Genericas.EModoTrabajo.InsertarCatenariasConVanosConstantes, MClases_Genericas.EModoTrabajo.InsertarCatenariasConAlturaConstante, _
                 MClases_Genericas.EModoTrabajo.InsertarCatenariasConVanoYAlturaConstante
                ' With an empty trace, none of the catenary modes arms segment selection, but the
                ' mode is still recorded at the end.
                If Perfil.GetLongitudTrazado > 0 Then
                    seleccionarTramoEnInsertarCatenaria = True

                    Select Case modoTrabajo
                        Case MClases_Genericas.EModoTrabajo.InsertarCatenariaModoManual
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo manual: Seleccionar tramo")
                        Case MClases_Genericas.EModoTrabajo.InsertarCatenariaModoTangente
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo tangente: Seleccionar tramo")

                        Case MClases_Genericas.EModoTrabajo.InsertarCatenariasConVanosConstantes
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con vanos constantes: Seleccionar tramo")

                        Case MClases_Genericas.EModoTrabajo.InsertarCatenariasConAlturaConstante
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con apoyos de altura constante: Seleccionar tramo")

                        Case MClases_Genericas.EModoTrabajo.InsertarCatenariasConVanoYAlturaConstante
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con vanos constantes y alturas aprox.: Seleccionar tramo")

                    End Select

                End If

            ' Deleting the stake-out is a one-shot action. The recursive call records Ninguno, and
            ' Exit Sub stops the outer call from then overwriting the mode with BorrarReplanteo.
            Case MClases_Genericas.EModoTrabajo.BorrarReplanteo
                Perfil.BorrarReplanteo()
                CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
                Exit Sub

            Case MClases_Genericas.EModoTrabajo.BorrarCatenaria
                FControladorMDI.AsignarTextoBarraEstado("Eliminar catenaria.")

            Case MClases_Genericas.EModoTrabajo.InsertarApoyo
                FControladorMDI.AsignarTextoBarraEstado("Insertar apoyo.")

            Case MClases_Genericas.EModoTrabajo.BorrarApoyo
                FControladorMDI.AsignarTextoBarraEstado("Eliminar apoyo.")

            Case MClases_Genericas.EModoTrabajo.MoverApoyoManual
                FControladorMDI.AsignarTextoBarraEstado("Mover apoyo modo manual: Con cambio de altura.")

            Case MClases_Genericas.EModoTrabajo.MoverApoyoSinAltura
                FControladorMDI.AsignarTextoBarraEstado("Mover apoyo modo manual: Sin cambio de altura.")

            Case MClases_Genericas.EModoTrabajo.MoverApoyoTangente
                FControladorMDI.AsignarTextoBarraEstado("Mover apoyo modo tangente.")

            Case MClases_Genericas.EModoTrabajo.MoverApoyoSeleccionar
                FControladorMDI.AsignarTextoBarraEstado("Seleccionar apoyo para moverlo manualmente")


            Case MClases_Genericas.EModoTrabajo.Ninguno
                FControladorMDI.AsignarTextoBarraEstado("")
                ' Returning to no mode also sends command code 911 to whichever control is
                ' currently selected.
                planoSeleccionado.Execute(911)

        End Select
        Me.modoTrabajo = modoTrabajo
    End Sub


    Public Function CargarPlanoAIPP(ByRef archivo As System.IO.StreamReader) As Boolean

        Dim Cargado As Boolean = False
        Me.Refresh()

        'primero cargamos el perfil
        FControladorMDI.AsignarProgresoBarraProgreso("Cargando perfil ...", 10)
        ' The same reader is passed to the profile loader, the plan loader and the support loader
        ' in that order. A failure in either of the first two clears the trace, empties the plan,
        ' rebuilds the basic profile structure and returns False.
        If Perfil.CargarPerfilAIPP(archivo) Then
            FControladorMDI.AsignarProgresoBarraProgreso("Cargando planta ...", 25)
            'Luego cargamos la planta
            If Planta.CargarPlantaAIPP(archivo) Then
                'y por último obtenemos los apoyos de ángulo y de medio
                'para ello le pasamos el último trazado que se ha cargado en la planta
                FControladorMDI.AsignarProgresoBarraProgreso("Obteniendo apoyos de ángulo ", 50)

                ' The angle supports are derived from the plan trace that was just loaded, so this
                ' step needs the plan load to have succeeded.
                Perfil.ObtenerAngulosYApoyosCorrespondientes(Planta.GetTrazadoPlanta)
                If Perfil.ObteneryCrearApoyosAutocad(archivo) Then
                    MConfiguracionEjecutable.General.SetModoEntradaDatos(MClases_Genericas.EModoEntradaDatos.MODO_CAD_CON_APOYOS)

                Else
                    MConfiguracionEjecutable.General.SetModoEntradaDatos(MClases_Genericas.EModoEntradaDatos.MODO_CAD_SIN_APOYOS)
                End If

                ' CalcularCantones and CompletarDatos run only when the support load found
                ' supports, which is when the configuration is in MODO_CAD_CON_APOYOS mode.
                If MConfiguracionEjecutable.General.GetModoEntradaDatos() = MClases_Genericas.EModoEntradaDatos.MODO_CAD_CON_APOYOS Then
                    MConfiguracionEjecutable.General.CalcularCantones()
                    GetPerfil.CompletarDatosEnVanosYNEnTodosApoyos()

                End If

                FControladorMDI.AsignarProgresoBarraProgreso("Sincronizando y representando planos ", 75)
                Planta.Redibujar()
                Perfil.ReDibujar(True)

                SincronizarPlanos(0, True)
                ' Arming this after the sync means the profile's next View event records its scale
                ' as the minimum.
                capturaEscalaMinima = True

                HabilitarONOBarraHerramientas(True)
                CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)
                Cargado = True
                FControladorMDI.AsignarProgresoBarraProgreso("", 100)
            Else 'en caso de no encontrar el trazado de la planta se eliminan los trazados
                Perfil.EliminarTrazado()
                Planta.VaciarPlanta()
                Perfil.CrearEstructuraBasica()
                ZoomTodo(PerfilGUI)
            End If

        Else

            Perfil.EliminarTrazado()
            Planta.VaciarPlanta()
            Perfil.CrearEstructuraBasica()
            ZoomTodo(PerfilGUI)

        End If
        Return Cargado

    End Function

    '##############################################################################################################################
    '
    '                                      Funciones relacionadas con la sincronización
    '                                            entre planta y perfil
    '
    '###############################################################################################################################
    Private Sub PlantaGraf_View(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_ViewEvent) Handles PlantaGUI.View

        If planoSeleccionado Is PlantaGUI Then

            ' The profile is updated only when the plan's horizontal extent actually changed. The
            ' profile's own View event then does nothing, because the profile is not the selected
            ' control, so the update cannot echo back.
            If leftViewPlanta <> e.dwgLeft Or rightViewPlanta <> e.dwgRight Then
                leftViewPlanta = e.dwgLeft
                rightViewPlanta = e.dwgRight


                escalaPlanos = e.scale
                ' The profile takes the plan's left and right edges and keeps the same coordinate,
                ' ZCentradoViewPerfil, as both top and bottom of the rectangle.
                PerfilGUI.ViewRect(leftViewPlanta, ZCentradoViewPerfil, rightViewPlanta, ZCentradoViewPerfil)

                VerificaBotonesZoom()

            End If

        End If
        PopUpApoyo.SetToolTip(PlantaGUI, Nothing) 'Desactivado popup Por quite las herramientas de mover apoyos
    End Sub
    Private Sub PerfilGraf_View(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_ViewEvent) Handles PerfilGUI.View
        ' Static, so it keeps its value across events. It starts at 0, so the first event with a
        ' nonzero scale always rescales the markers.
        Static escalaAnterior As Double = 0

        If capturaEscalaMinima Then
            MConfiguracion.ESCALAMINIMA = e.scale
            capturaEscalaMinima = False
        End If


        If planoSeleccionado Is PerfilGUI Then

            If leftViewPerfil <> e.dwgLeft Or rightViewPerfil <> e.dwgRight Then
                leftViewPerfil = e.dwgLeft
                rightViewPerfil = e.dwgRight

                escalaPlanos = e.scale
                ' This mirrors the plan handler: the plan receives the profile's horizontal extent
                ' at YCentradoViewPlanta.
                PlantaGUI.ViewRect(leftViewPerfil, YCentradoViewPlanta, rightViewPerfil, YCentradoViewPlanta)
                VerificaBotonesZoom()

            End If
        End If


        'si la escala ha variado se establece el nuevo factor de escala
        If Not escalaAnterior = e.scale And Perfil IsNot Nothing And Planta IsNot Nothing Then

            Perfil.CambiarEscalaBolaPerfil(e.scale)

            Planta.CambiarEscalaBolaPlanta(e.scale)


            escalaAnterior = e.scale
        End If
        PopUpApoyo.SetToolTip(PerfilGUI, Nothing) 'Desactivado popup Por quite las herramientas de mover apoyos

    End Sub



    Public Function CalcularDistanciaPuntoOrigenYAnchuraEdificio(ByRef listaNodos As List(Of MClases_Genericas.CPunto), _
                                                                 ByRef xMin As Double, ByRef anchura As Double) As Boolean

        ' The list and both outputs are passed by reference, so xMin and anchura come back to the
        ' caller exactly as Planta sets them.
        Return Planta.CalcularDistanciaPuntoOrigenYAnchuraEdificio(listaNodos, xMin, anchura)
    End Function
    Public Function CalcularAnguloListaNodosConTrazadoPlanta(ByRef listaNodos As List(Of MClases_Genericas.CPunto)) As Double


        Return Planta.CalcularAnguloListaNodosConTrazado(listaNodos)
    End Function

    Private Sub VerificaBotonesZoom()

        ' The usable scale range runs from 0.03 up to ESCALAMINIMA. Zoom out is disabled above the
        ' upper bound, and zoom in is disabled below 0.03. For example, with ESCALAMINIMA = 2, a
        ' scale of 2.5 leaves only zoom in enabled.
        If escalaPlanos > MConfiguracion.ESCALAMINIMA Then
            BDisminuirZoom.Enabled = False

        Else
            BDisminuirZoom.Enabled = True

        End If

        If escalaPlanos < 0.03 Then
            BAumentarZoom.Enabled = False

        Else
            BAumentarZoom.Enabled = True
        End If


    End Sub


#Region "Funciones relacionadas con el uso de la Rueda del ratón"

    Private Sub Planos_MouseWheelEvent(ByVal sender As System.Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseWheelEvent) Handles PlantaGUI.MouseWheelEvent, PerfilGUI.MouseWheelEvent

        If Not controlEncimaRaton Is planoSeleccionado Or escalaPlanos > MConfiguracion.ESCALAMINIMA And e.delta < 0 Or escalaPlanos < 0.03 And e.delta > 0 Then

        End If


    End Sub

#End Region

#Region "Funciones y manejadores de eventos que hacen el Zoom en los planos"
    Private Sub BAumentarZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAumentarZoom.Click

        ' The click repeats the button's limit check with a strict comparison. At exactly 0.03 the
        ' button is still enabled, but the click sends no command.
        If escalaPlanos > 0.03 Then planoSeleccionado.Execute(103)

    End Sub


    Private Sub BDisminuirZoom_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDisminuirZoom.Click
        If escalaPlanos < MConfiguracion.ESCALAMINIMA Then planoSeleccionado.Execute(104)
    End Sub

    Sub ZoomTodo(Optional ByRef plano As AxVECAD_OCXLib.AxVecad = Nothing)

        ' When no control is passed, the command goes to the selected control. Load-failure paths
        ' pass PerfilGUI explicitly, because they run regardless of which control is selected.
        If plano IsNot Nothing Then
            plano.Execute(102)
        Else
            planoSeleccionado.Execute(102)
        End If
    End Sub

    Private Sub BZoomCompleto_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomCompleto.Click
        ' The catenary being positioned, if there is one, stays hidden while command 102 runs and
        ' is shown again right after.
        If Perfil.GetCatenariaAPosicionar() IsNot Nothing Then Perfil.VisibilidadCatenariaAPosicionar(False)

        ZoomTodo()
        If Perfil.GetCatenariaAPosicionar() IsNot Nothing Then Perfil.VisibilidadCatenariaAPosicionar(True)

    End Sub

#End Region

End Class
