' Draws the line's profile and plan into the PlanoGUI CAD control, with a progress window kept in
' step. Show prepares the control first (registration, scroll, line types), then computes an
' elevation offset and calls ReDibujarTodo, which purges the control and runs DibujarTodo.
' DibujarTodo creates layers and blocks, then draws profile, plan and guitar, zooms to fit and
' closes the progress window. Profile drawing briefly recolours shared support and catenary
' objects and restores their colours afterwards. Angle supports found by ObtenerPuntosAngulos are
' drawn a second time, and every one after them is shifted further right.
Option Compare Text

Imports MapWinGIS
Imports MClases_Genericas

Partial Public Class FGenerarPlanosEnTramos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes form scaling in the Load handler run only the first time the form loads.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    Private escalaPlanos As Double = 0


    ''' <summary>
    ''' Seeded with Double.MaxValue so that any real coordinate compared against it becomes the new
    ''' minimum.
    ''' </summary>
    Private minYPlanta As Double = Double.MaxValue
    ''' <summary>
    ''' The two plan offsets are set back to zero in EliminarTodo before each redraw.
    ''' </summary>
    Private desplazamientoYEnPlanta As Double = 0
    Private desplazamientoYEnTramosPlanta As Double = 0
    ''' <summary>
    ''' Only ever raised, in DibujarApoyosPerfil, to the highest Z reached by a support's label or
    ''' flag text; EliminarTodo does not reset it.
    ''' </summary>
    Private alturaMaximaDenomApoyoPerfil As Double = 0
    Private cotaMinimaPerfil As Double = Double.MaxValue

    ''' <summary>
    ''' Scratch lists for one drawing pass, emptied by EliminarTodo; ObtenerPuntosAngulos fills the
    ''' angle list that DibujarApoyosPerfil checks.
    ''' </summary>
    Private listasTmp As New ListasDatosTramoTmp

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Double buffering with user painting stops the form from flickering while the CAD control
        ' is redrawn.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub
    ''' <summary>
    ''' The control is registered and set up before ReDibujarTodo so that the loaded line types are
    ''' available while drawing, and the form is only shown once drawing has finished.
    ''' </summary>
    Public Overloads Sub Show(ByVal conservarPlantaOriginal As Boolean, ByVal dibujarTablasTendidos As Boolean, ByVal cotaInicial As Double) 'conservarPlantaOriginal se usa para actualizar los planos en tiempo real y que no se pierda el clicado de los apoyos
        Me.conservarPlantaOriginal = conservarPlantaOriginal
        RegistrarComponentesVECAD()
        EstablecerFuenteVecad()
        EstablecerScrollVecad()
        CargarTipoLineasVecad()
        Me.dibujarTablasTendidos = dibujarTablasTendidos

        ' Offset between the requested start elevation and the first profile point, e.g.
        ' cotaInicial 120 and a first point at Z 100 give 20.
        incrementoCota = cotaInicial - MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas.GetZ

        ReDibujarTodo()
        MyBase.Show()
    End Sub
    'Dentro del show del form
    Private Sub FGenerarPlanosEnTramos_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Sets the background to black ("0:0:0") once the form is on screen.
        EstablecerColorFondoVECAD("0:0:0")
    End Sub
    ''' <summary>
    ''' Resets the progress window to a 0–100 range before any step reports.
    ''' </summary>
    Private Sub CrearFProgreso()
        FProgreso.StartPosition = FormStartPosition.CenterScreen
        FProgreso.Show()
        FProgreso.BringToFront()
        FProgreso.Text = PASOS_GENERANDO_PLANOS_EN_TRAMOS(0)
        FProgreso.LProgreso.Text = ""
        FProgreso.PBProgreso.Value = 0
        FProgreso.PBProgreso.Maximum = 100
        FControladorMDI.VisibilidadProgresoBarraEstado(True)
    End Sub
    ''' <summary>
    ''' porcentaje must stay within 0..100, because the ProgressBar throws
    ''' ArgumentOutOfRangeException outside its Minimum..Maximum.
    ''' </summary>
    Private Sub ActualizarProgreso(ByVal texto As String, ByVal porcentaje As Integer)
        FProgreso.LProgreso.Text = texto
        FProgreso.PBProgreso.Value = porcentaje
        FProgreso.Refresh()
        FControladorMDI.AsignarProgresoBarraProgreso(texto, porcentaje)
    End Sub
    Private Sub QuitarProgreso()
        ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(12), 100)
        FControladorMDI.VisibilidadProgresoBarraEstado(False)
        FProgreso.Close()
    End Sub
    ''' <summary>
    ''' Disables the form during the redraw; Finally turns it back on even if a draw step throws.
    ''' </summary>
    Private Sub ReDibujarTodo()
        Cursor = Cursors.WaitCursor
        Me.Enabled = False
        Try
            EliminarTodo()
            DibujarTodo()
        Finally
            Me.Enabled = True
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub EliminarTodo()
        ' Clears every entity from the control so the new drawing does not pile on top of the old
        ' one.
        PlanoGUI.Purge(0)        'Elimina todo
        listasTmp.VaciarListas()
        desplazamientoYEnPlanta = 0
        desplazamientoYEnTramosPlanta = 0
    End Sub
    Private Sub FComprobaciones_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        BSalir.Select()

        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")
    End Sub
    Private Sub EstablecerFuenteVecad()
    End Sub
    Private Sub RegistrarComponentesVECAD()
        PlanoGUI.Registration(0)
    End Sub
    Private Sub EstablecerScrollVecad()
        PlanoGUI.SetParam(33, 1)     '<--- HABILITAR SCROLLS 
    End Sub
    Private Sub EstablecerColorFondoVECAD(ByVal colorFondoPlano As String)
        ' Expects "R:G:B" text; the parts are turned into numbers implicitly by RGB and
        ' Color.FromArgb, and fewer than three parts throws IndexOutOfRangeException.
        Dim componentesColor As String() = Split(colorFondoPlano, ":")

        ' The CAD background and the surrounding panel are given the same colour so that no border
        ' shows.
        PlanoGUI.SetColor(0, RGB(componentesColor(0), componentesColor(1), componentesColor(2)))        'CAMBIA el color del plano  <--- Color de Fondo del Plano
        PanelImagenActivo.BackColor = Color.FromArgb(componentesColor(0), componentesColor(1), componentesColor(2))

    End Sub

    ''' <summary>
    ''' Reads line-type pairs: a header such as "*NAME,Text" followed by a line starting "A," whose
    ''' remainder becomes the pattern, e.g. "*DASH,Dash" and "A,.5,-.25" give AddLinetype("DASH",
    ''' ".5,-.25", "Dash"). The file is looked for by a relative name, so the current directory
    ''' decides which file is read.
    ''' </summary>
    Private Sub CargarTipoLineasVecad()
        If System.IO.File.Exists("TipoLinea.lin") Then
            Try
                Using lector As New IO.StreamReader("TipoLinea.lin")
                Dim linea, descripcion As String
                Dim lineaListado As String()

                linea = ""
                descripcion = ""

                linea = lector.ReadLine
                ' The loop ends once nothing follows the line just read, so the file's last line
                ' is never looked at; only a header sitting there would be lost.
                While lector.Peek <> -1
                    If Not String.IsNullOrEmpty(linea) Then
                        lineaListado = Split(Trim(linea), ",")

                        ' A line made only of spaces trims to empty, so Chars(0) throws and the
                        ' empty Catch below stops loading the remaining types.
                        If lineaListado(0).Chars(0) = "*" Then
                            lineaListado(0) = lineaListado(0).Remove(0, 1)
                            ' The definition line is read here, so the ReadLine at the end of the
                            ' loop moves on to the next header.
                            descripcion = Trim(lector.ReadLine)

                            If Not String.IsNullOrEmpty(descripcion) Then
                                If descripcion.Chars(0) = "A" Then
                                    PlanoGUI.AddLinetype(lineaListado(0), descripcion.Remove(0, 2), lineaListado(1))
                                End If
                            End If
                        End If
                    End If

                    linea = lector.ReadLine 'AVANZAMOS DE LA LINEA_DESCRIPCION A LA LINEA_LINE_OPCIONES
                End While
                lector.Close()
                End Using
            Catch
            End Try
        End If
    End Sub

    Private Sub ZoomTodo()
        PlanoGUI.Execute(102) 'Zoom Todo
    End Sub
    '''<summary>Funcion que llama a todas las funciones del tipo dibujarXXXPerfil y dibujarXXXPlanta
    '''Hace un zoom total despues de llamar todas las funciones</summary>
    Private Sub DibujarTodo()
        ' A profile needs at least two points; with fewer, nothing is drawn and no progress window
        ' opens.
        If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
            colorOriginalEntidades = True
            CrearFProgreso()
            CrearCapas()
            CrearBloques()
            DibujarPerfil()
            DibujarPlanta()
            DibujarGuitarra()
            ZoomTodo()
            QuitarProgreso()
        End If
    End Sub
    ''' <summary>
    ''' Collects the coordinates of angle supports other than the first; DibujarApoyosPerfil
    ''' compares them with Contains to decide which supports to duplicate.
    ''' </summary>
    Private Sub ObtenerPuntosAngulos()
        For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If apoyo.EsDeAngulo AndAlso (apoyo IsNot MConfiguracionEjecutable.General.GetListadoApoyos.First) Then
                listasTmp.listaPuntosAngulosYUltimoPerfil.Add(apoyo.GetPuntoTopograficoTrazado.GetCoordenadas)
            End If
        Next
    End Sub

    Private Sub DibujarPerfil()
        ObtenerPuntosAngulos()

        ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(3), 10)
        DibujarTrazaPerfil()
        DibujarDistMinCondTerreno()
        DibujarApoyosPerfil()

        ActualizarProgreso(PASOS_GENERANDO_PLANOS_EN_TRAMOS(4), 15)
        DibujarCruzamientosPerfil()
    End Sub
    ''' <summary>
    ''' Draws each support with its head lines, labels, flags, comment and left catenaries, passing
    ''' a running X offset so that later supports move right past duplicated angle supports.
    ''' </summary>
    Private Sub DibujarApoyosPerfil()
        Dim desplazamientoX As Double = 0
        Dim colorActualApoyo As Integer
        Dim colorActualCatenaria As Integer

        For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            colorActualApoyo = apoyo.GetEntidadApoyo.GetColor()
            ' The support entity is drawn in colour 7 and its own colour is put back at the end of
            ' the iteration.
            apoyo.GetEntidadApoyo.SetColor(7)

            PlanoGUI.SetCurLayerByName("Apoyos__ptw_")
            DibujarEntidadPerfil(apoyo.GetEntidadApoyo, False, desplazamientoX)

            If apoyo.GetCabezaApoyo IsNot Nothing Then
                For Each linea In apoyo.GetCabezaApoyo
                    Dim colorActualLinea As Integer = linea.GetColor()
                    linea.SetColor(7)
                    DibujarEntidadPerfil(linea, False, desplazamientoX)  '#DC#
                    linea.SetColor(colorActualLinea)
                Next
            End If

            PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
            If apoyo.GetDenominacionGUI IsNot Nothing Then
                DibujarEntidadPerfil(apoyo.GetDenominacionGUI, False, desplazamientoX)

                If apoyo.GetBanderaTextoGUI IsNot Nothing Then
                    DibujarEntidadPerfil(apoyo.GetBanderaTextoGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera1PerfilGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera1RellenoGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera2PerfilGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera2RellenoGUI, False, desplazamientoX)

                    ' Flag text counts 40 units above its position, e.g. text at Z 300 raises the
                    ' maximum to 340; labels without a flag count at their own Z.
                    If apoyo.GetBanderaTextoGUI.GetPosicion().GetZ + 40 > alturaMaximaDenomApoyoPerfil Then alturaMaximaDenomApoyoPerfil = apoyo.GetBanderaTextoGUI.GetPosicion().GetZ + 40
                Else
                    If apoyo.GetDenominacionGUI.GetPosicion().GetZ > alturaMaximaDenomApoyoPerfil Then alturaMaximaDenomApoyoPerfil = apoyo.GetDenominacionGUI.GetPosicion().GetZ
                End If
            End If
            If apoyo.GetComentarioGUI IsNot Nothing Then DibujarEntidadPerfil(apoyo.GetComentarioGUI, False, desplazamientoX)

            For Each catenaria As CCatenaria In apoyo.GetCatenariasIZQ 'Dibujamos catenarias
                If catenaria IsNot Nothing Then
                    colorActualCatenaria = catenaria.GetColor

                    ' Catenaries already in colour 2 keep it, all others are drawn in 247, and the
                    ' original colour is restored after drawing.
                    If (colorActualCatenaria <> 2) Then catenaria.SetColor(247)

                    DibujarCatenariaPerfil(catenaria, desplazamientoX)
                    catenaria.SetColor(colorActualCatenaria)
                End If
            Next

            ' An angle support that is not the last one is drawn again one step further right. The
            ' shift accumulates, so after two angle supports every later support is offset by
            ' twice DESP_X_APOYO_ANG_PLANO_GEN.
            If apoyo.GetPuntoTopograficoTrazado IsNot Nothing AndAlso
               listasTmp.listaPuntosAngulosYUltimoPerfil.Contains(apoyo.GetPuntoTopograficoTrazado.GetCoordenadas) AndAlso
               apoyo IsNot MConfiguracionEjecutable.General.GetListadoApoyos.Last Then 'SI ES ANGULO DUPLICAMOS EL APOYO
                desplazamientoX += DESP_X_APOYO_ANG_PLANO_GEN
                PlanoGUI.SetCurLayerByName("Apoyos__ptw_")
                DibujarEntidadPerfil(apoyo.GetEntidadApoyo, False, desplazamientoX)
                ' Restored only after the duplicate is drawn, so both copies use colour 7.
                apoyo.GetEntidadApoyo.SetColor(colorActualApoyo)

                If apoyo.GetCabezaApoyo IsNot Nothing Then
                    For Each linea In apoyo.GetCabezaApoyo
                        Dim colorActualLinea As Integer = linea.GetColor()
                        linea.SetColor(7)
                        DibujarEntidadPerfil(linea, False, desplazamientoX) '#DC#
                        linea.SetColor(colorActualLinea)
                    Next
                End If

                PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
                If apoyo.GetDenominacionGUI IsNot Nothing Then
                    DibujarEntidadPerfil(apoyo.GetDenominacionGUI, False, desplazamientoX)
                    If apoyo.GetDenominacionGUI.GetPosicion().GetZ > alturaMaximaDenomApoyoPerfil Then alturaMaximaDenomApoyoPerfil = apoyo.GetDenominacionGUI.GetPosicion().GetZ
                End If

                If apoyo.GetBanderaTextoGUI IsNot Nothing Then
                    DibujarEntidadPerfil(apoyo.GetBanderaTextoGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera1PerfilGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera1RellenoGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera2PerfilGUI, False, desplazamientoX)
                    DibujarEntidadPerfil(apoyo.GetBandera2RellenoGUI, False, desplazamientoX)

                    ' Unlike the first copy, the duplicate's flag text counts at its own Z,
                    ' without the extra 40.
                    If apoyo.GetBanderaTextoGUI.GetPosicion().GetZ > alturaMaximaDenomApoyoPerfil Then alturaMaximaDenomApoyoPerfil = apoyo.GetBanderaTextoGUI.GetPosicion().GetZ
                End If

                If apoyo.GetComentarioGUI IsNot Nothing Then DibujarEntidadPerfil(apoyo.GetComentarioGUI, False, desplazamientoX)
            End If
            apoyo.GetEntidadApoyo.SetColor(colorActualApoyo)
        Next

    End Sub
    ''' <summary>
    ''' Samples z = k·cosh((x − x0)/k) + z0 − k at 102 points with step vano/101, so the points run
    ''' from the left span end across exactly one span (101 steps), and joins them into a single
    ''' polyline.
    ''' </summary>
    Private Sub DibujarCatenariaPerfil(ByRef catenaria As CCatenaria, Optional ByVal desplazamientoX As Double = 0)
        If catenaria IsNot Nothing Then
            Dim colorActual As Integer
            Dim kCatenaria, xCatenaria, zCatenaria, aumentoX As Double
            Dim i As Integer

            ' k is a divisor in the cosh argument, so a zero minimum k skips the whole catenary,
            ' including its height and k texts.
            If catenaria.GetKMinima <> 0 Then

                xCatenaria = catenaria.GetXMinIZQ.GetX  'Si es de la izquierda cogemos el punto extremo del vano y la cota de la MISMA necesitamos la x del punto extremo del vano izquierdo
                zCatenaria = catenaria.GetXMinIZQ.GetZ

                kCatenaria = If(catenaria.GetEsKMinima, catenaria.GetKMinima, catenaria.GetKMaxima)

                aumentoX = catenaria.GetVano / 101

                PlanoGUI.SetCurLayerByName("Catenarias perfil__ptw_")         'Capa para catenarias
                PlanoGUI.ClearVertices()                                                    'Borramos los vertices

                For i = 0 To 101                                 'Para cada punto de la catenaria
                    ' Worked example: k 1000 and x − x0 = 100 give cosh(0.1) ≈ 1.005004, so z ≈ z0
                    ' + 5.004; at x = x0 the curve sits exactly at z0.
                    zCatenaria = kCatenaria * Math.Cosh((xCatenaria - catenaria.GetPuntoOrigen.GetX) / kCatenaria) + catenaria.GetPuntoOrigen.GetZ - kCatenaria

                    '#DC#
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(xCatenaria + desplazamientoX), CoordenadaZSegunEscala(zCatenaria), 0)
                    xCatenaria += aumentoX  'Movemos la X para que a la siguiente iteración tengamos otro punto de la catenaria alejado aumentoX de este
                Next
                ' The polyline takes the catenary's current colour, which the caller set to 247 or
                ' left at 2.
                PlanoGUI.EntityPutColor(PlanoGUI.AddPolylineW(0, 0, 0), catenaria.GetColor)             'Hacemos una polilinea con los puntos que hemos ido poniendo antes y le ponemos el color de la catenaria. Tiene que tener el color que le hemos asignado para cambiarlo si se clica
                PlanoGUI.ClearVertices()                                                    'Borramos los vertices

                PlanoGUI.SetCurLayerByName("Altura minima__ptw_")                'Capa para catenarias a altura min
                If catenaria.GetTextoAlturaMinima IsNot Nothing Then
                    colorActual = catenaria.GetLineaAlturaMinima.GetColor
                    ' The minimum-height line and its text are both drawn in colour 252, and their
                    ' own colours are restored right after each one.
                    catenaria.GetLineaAlturaMinima.SetColor(252)
                    DibujarEntidadPerfil(catenaria.GetLineaAlturaMinima, False, desplazamientoX)
                    catenaria.GetLineaAlturaMinima.SetColor(colorActual)

                    colorActual = catenaria.GetTextoAlturaMinima.GetColor
                    catenaria.GetTextoAlturaMinima.SetColor(252)
                    DibujarEntidadPerfil(catenaria.GetTextoAlturaMinima, False, desplazamientoX)
                    catenaria.GetTextoAlturaMinima.SetColor(colorActual)
                End If

                PlanoGUI.SetCurLayerByName("K catenarias__ptw_")                 'Capa para k de catenarias
                If catenaria.GetTextoKCatenaria IsNot Nothing Then
                    colorActual = catenaria.GetTextoKCatenaria.GetColor
                    ' As with the curve, a k text in colour 2 keeps it and any other is drawn in 7
                    ' before its colour is restored.
                    If (colorActual <> 2) Then catenaria.GetTextoKCatenaria.SetColor(7)
                    DibujarEntidadPerfil(catenaria.GetTextoKCatenaria, False, desplazamientoX)
                    catenaria.GetTextoKCatenaria.SetColor(colorActual)
                End If
            End If
        End If
    End Sub

End Class
