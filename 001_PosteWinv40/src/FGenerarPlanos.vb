' Builds a drawing in the PlanoGUI CAD control from the line model held in General. It holds a
' profile in X-Z (terrain, clearance line, supports, catenaries, crossings), a plan in X-Y shifted
' above it, and a data table below it with optional sag-tension blocks. Show prepares the control
' and calls ReDibujarTodo, which purges and reruns DibujarTodo in a fixed order, because later
' steps read fields that earlier ones set. Plan entity ids and colours are kept for the colour
' toggle. Option Compare Text makes string comparisons with = case-insensitive, while .Equals
' calls stay exact.
Option Compare Text

Public Class FGenerarPlanos
    ''' <summary>
    ''' Set to False after the first Load, so EscalarFormulario runs only once per form instance.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Last scale reported by the control's View event; the wheel handler and the zoom buttons
    ''' compare it against 0.03 and ESCALAMINIMA.
    ''' </summary>
    Private escalaPlanos As Double = 0
    ''' <summary>
    ''' Extremes of plan-entity X and the minimum Y, gathered by ObtenerCoordenadasMaxMinEnPunto.
    ''' They start at opposite infinities so the first point visited sets them, and they feed the
    ''' shifts computed in ObtenerCoordenadasDesplazamientoEnPlanta.
    ''' </summary>
    Private maxXPlanta As Double = Double.MinValue
    Private minXPlanta As Double = Double.MaxValue
    Private minYPlanta As Double = Double.MaxValue
    ''' <summary>
    ''' Offsets added to every plan X and Y before scaling. EliminarTodo zeroes them, so blocks
    ''' built by CrearBloques are drawn unshifted; DibujarPlanta sets them before any plan layer is
    ''' drawn.
    ''' </summary>
    Private desplazamientoXEnPlanta As Double = 0
    Private desplazamientoYEnPlanta As Double = 0
    ''' <summary>
    ''' Set in DibujarApoyosPerfil and read by ObtenerCoordenadasDesplazamientoEnPlanta, so the
    ''' profile must be drawn before the plan.
    ''' </summary>
    Private alturaMaximaDenomApoyoPerfil As Double = 0 'Todos los textos del perfil tendran esta cota, sin contar la cota de los apoyos
    ''' <summary>
    ''' Lowest terrain Z of the profile, found in DibujarTrazaPerfil; DibujarGuitarra hangs the
    ''' table from cotaMinimaPerfil - 20.
    ''' </summary>
    Private cotaMinimaPerfil As Double = Double.MaxValue
    ''' <summary>
    ''' Offset from the first profile point's Z to the elevation passed to Show, added only to the
    ''' terrain elevations written in the table. Example: cotaInicial 500 and a first Z of 120 give
    ''' 380, so a support at Z 135 is labelled 515.
    ''' </summary>
    Private incrementoCota As Double
    ''' <summary>
    ''' One record per plan entity drawn by CrearBloques and DibujarPlanta: its control id and the
    ''' colour it had right after drawing. CambiarColorPlanta uses these records to switch between
    ''' that colour and 7.
    ''' </summary>
    Private listaIDEntidadesColoresOriginales As List(Of EntidadColorOriginal) = New List(Of EntidadColorOriginal)
    ''' <summary>
    ''' True while plan entities show their own colours; DibujarTodo sets it to True and each toggle
    ''' click flips it.
    ''' </summary>
    Private colorOriginalEntidades As Boolean
    ''' <summary>
    ''' Copied from Show. It gates the tendido-table layer, the extra 100 units in the plan's
    ''' vertical shift, and the sag-tension blocks.
    ''' </summary>
    Private dibujarTablasTendidos As Boolean
    ''' <summary>
    ''' Pairs a control entity id with the colour read back from the control right after the entity
    ''' was drawn.
    ''' </summary>
    Public Structure EntidadColorOriginal
        Dim id As Integer
        Dim colorOriginal As Integer
    End Structure

    Public Sub New()
        InitializeComponent()
        ' Turns on double-buffered user painting for the form to reduce flicker while it repaints.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Prepares the control and draws everything before the form appears. Linetypes from
    ''' TipoLinea.lin are registered before ReDibujarTodo because drawing selects linetypes by name,
    ''' and incrementoCota is set first because the table reads it. First() needs at least one
    ''' profile point; drawing itself is skipped unless there are two or more.
    ''' </summary>
    Public Overloads Sub Show(ByVal dibujarTablasTendidos As Boolean, ByVal cotaInicial As Double)
        RegistrarComponentesVECAD()
        EstablecerFuenteVecad()
        EstablecerScrollVecad()
        CargarTipoLineasVecad()
        Me.dibujarTablasTendidos = dibujarTablasTendidos
        incrementoCota = cotaInicial - General.GetTrazadoPerfil().First().GetCoordenadas().GetZ()
        ReDibujarTodo()
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' The background is set only once the form is shown, using the colon-separated R:G:B form that
    ''' EstablecerColorFondoVECAD expects.
    ''' </summary>
    Private Sub FGenerarPlanos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        EstablecerColorFondoVECAD("0:0:0")
    End Sub


#Region "GESTION DE PROGRESO"
    '******************************************************************************************************************
    '                                         MÉTODOS DE GESTIÓN DEL PROGRESO
    '******************************************************************************************************************  
    Private Sub CrearFProgreso()
        'Crear el formulario para así poder utilizarlo en el código( Hay que hacerlo tal como está porque es un formulario que esta oculto )
        FProgreso.StartPosition = FormStartPosition.CenterScreen ' centre child form
        ' FProgreso is used through its default instance. The bar is reset to 0 of 100 and the
        ' status-bar progress is made visible; QuitarProgreso undoes both.
        FProgreso.Show()
        FProgreso.BringToFront()
        FProgreso.Text = PASOS_GENERANDO_PLANOS_CONTINUO(0)
        FProgreso.LProgreso.Text = "" 'Quitar etiqueta de porcentaje
        FProgreso.PBProgreso.Value = 0 'Inicializar a cero el porcentaje 
        FProgreso.PBProgreso.Maximum = 100 'Establecer el maximo
        FControladorMDI.VisibilidadProgresoBarraEstado(True)
    End Sub 'CrearFProgreso
    ''' <summary>
    ''' Shows the same text and percentage on FProgreso and on the MDI status bar. DoEvents lets
    ''' both repaint between the long synchronous drawing steps, which otherwise hold the message
    ''' loop.
    ''' </summary>
    Private Sub ActualizarProgreso(ByVal texto As String, ByVal porcentaje As Integer)
        FProgreso.LProgreso.Text = texto
        FProgreso.PBProgreso.Value = porcentaje
        FProgreso.Refresh()
        FControladorMDI.AsignarProgresoBarraProgreso(texto, porcentaje)
        Application.DoEvents()
    End Sub 'ActualizarProgreso
    ''' <summary>
    ''' Shows the final step, index 7 of PASOS_GENERANDO_PLANOS_CONTINUO, at 100% before hiding the
    ''' status bar and closing FProgreso; DibujarTodo calls it only after CrearFProgreso.
    ''' </summary>
    Private Sub QuitarProgreso()
        ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(7), 100)
        FControladorMDI.VisibilidadProgresoBarraEstado(False)
        FProgreso.Close()
    End Sub 'QuitarProgreso
#End Region


#Region "AUXILIARES"


    ''' <summary>
    ''' Disables the form while purging and redrawing, so no button handler runs against a
    ''' half-built drawing. The Finally re-enables the form even if drawing throws.
    ''' </summary>
    Private Sub ReDibujarTodo()
        'Borrar todo lo que hay en el plano y volver a dibujarlo
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Enabled = False
        Try
            EliminarTodo()
            DibujarTodo()
        Finally
            Me.Enabled = True
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Resets the per-drawing state. The colour records are cleared because their ids belong to
    ''' entities about to be purged, and the plan shifts return to zero so CrearBloques draws block
    ''' contents at their raw coordinates.
    ''' </summary>
    Private Sub EliminarTodo()
        listaIDEntidadesColoresOriginales.Clear()
        PlanoGUI.Purge(0)
        desplazamientoXEnPlanta = 0.0 : desplazamientoYEnPlanta = 0.0
    End Sub


#End Region

#Region "ESTABLECER FORMA DEL FORMULARIO"


    Private Sub FComprobaciones_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        BSalir.Select() 'Para que cuando se entre por el control deje seleccionado el boton salir
        ' Form scaling is applied only on the first Load of this instance; the fade-in runs on
        ' every Load.
        If (esPrimeraVez) Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

#End Region

#Region "VECAD"
    Private Sub EstablecerFuenteVecad()
    End Sub

    Private Sub RegistrarComponentesVECAD()
        PlanoGUI.Registration(0) 'Placeholder: clave de registro de VECAD
    End Sub

    Private Sub EstablecerScrollVecad()
        PlanoGUI.SetParam(33, 1)
    End Sub

    ''' <summary>
    ''' Expects three decimal components separated by colons, such as 0:0:0. The string parts are
    ''' converted implicitly when passed to RGB and Color.FromArgb, so a value with fewer than three
    ''' parts throws. The same colour goes to the control background and to PanelImagenActivo.
    ''' </summary>
    Private Sub EstablecerColorFondoVECAD(colorFondoPlano As String)
        'El color es de la forma 000:000:000 hay que pasarlo a 0,0,0
        Dim RGB_color() As String
        RGB_color = Split(colorFondoPlano, ":")
        PlanoGUI.SetColor(0, RGB(RGB_color(0), RGB_color(1), RGB_color(2)))
        PanelImagenActivo.BackColor = System.Drawing.Color.FromArgb(RGB_color(0), RGB_color(1), RGB_color(2))
    End Sub

    ''' <summary>
    ''' Reads TipoLinea.lin from the current working directory when it exists. A header line has a
    ''' first field starting with *, holding a name and a description separated by a comma; the line
    ''' after it, when it starts with A, gives the pattern after its first two characters. Any
    ''' exception while reading is caught and ignored, leaving earlier definitions registered.
    ''' </summary>
    Private Sub CargarTipoLineasVecad()
        ' Cargar el tipo de linea
        If (System.IO.File.Exists("TipoLinea.lin")) Then
            Try
                Using Archivo As New System.IO.StreamReader("TipoLinea.lin")
                Dim Dato1, Dato2 As String
                Dim Datos() As String
                Dato2 = ""
                Dato1 = ""
                Dato2 = Archivo.ReadLine
                While Not Archivo.Peek = -1   ' IMPORTANTE !!!! Para trozos de archivo que estan rellenados a cero
                    If (Not String.IsNullOrEmpty(Dato2)) Then
                        Datos = Split(Trim(Dato2), ",")
                        ' Lines whose first field does not start with * are passed over; for a
                        ' header, only the line right after it is read as its pattern.
                        If (Datos(0)(0) = "*") Then ' Te lo recorres hasta que en las primeras columnas haya un *
                            Datos(0) = Datos(0).Remove(0, 1)
                            Dato1 = Trim(Archivo.ReadLine)
                            If (Not String.IsNullOrEmpty(Dato1)) Then
                                If (Dato1(0) = "A") Then
                                    ' Example: a header *TRAZOS,Trazos followed by A,12.7,-6.35
                                    ' registers TRAZOS with the pattern 12.7,-6.35 and the
                                    ' description Trazos. A header without a comma makes Datos(1)
                                    ' throw, and the Catch absorbs it.
                                    PlanoGUI.AddLinetype(Datos(0), Dato1.Remove(0, 2), Datos(1))
                                End If
                            End If
                        End If
                    End If
                    Dato2 = Archivo.ReadLine
                End While
                Archivo.Close()
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region "EVENTOS DEL CONTROL"

#Region "ZOOM"
    Private Sub ZoomTodo()
        PlanoGUI.Execute(102) 'Zoom completo
    End Sub
#End Region

#End Region

#Region "DIBUJO THINGS"

    ''' <summary>
    ''' Does nothing for a profile of fewer than two points. The order matters: layers must exist
    ''' before any SetCurLayerByName, blocks before plan inserts look them up, the profile before
    ''' the plan (which reads alturaMaximaDenomApoyoPerfil) and before the table (which reads
    ''' cotaMinimaPerfil). Progress values are random within rising ranges that do not overlap, so
    ''' the bar only moves forward.
    ''' </summary>
    Private Sub DibujarTodo()
        If (General.GetTrazadoPerfil().Count > 1) Then
            colorOriginalEntidades = True
            CrearFProgreso()
            Dim numRandom As Integer
            Dim Rnd1 As New Random

            numRandom = Rnd1.Next(5, 15) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(1), numRandom) 'Creando capas
            CrearCapas()

            numRandom = Rnd1.Next(20, 30) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(2), numRandom) 'Generando bloques
            CrearBloques()

            numRandom = Rnd1.Next(35, 45) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(3), numRandom) 'Generando perfil
            DibujarPerfil()

            numRandom = Rnd1.Next(55, 75) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(4), numRandom) 'Generando planta
            DibujarPlanta()

            numRandom = Rnd1.Next(80, 85) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(5), numRandom)
            DibujarGuitarra()
            ' Zooming to the full extent comes after the table is drawn, so the view frames
            ' profile, plan and table together.
            ZoomTodo()

            numRandom = Rnd1.Next(90, 95) : ActualizarProgreso(PASOS_GENERANDO_PLANOS_CONTINUO(6), numRandom)
            PlanoGUI.Regen()

            QuitarProgreso()
        End If
    End Sub

    ''' <summary>
    ''' Terrain first, then the clearance line, the supports with their catenaries, and the
    ''' crossings; each sub-step selects its own layer.
    ''' </summary>
    Private Sub DibujarPerfil()
        DibujarTrazaPerfil()
        DibujarDistMinCondTerreno()
        DibujarApoyosPerfil()
        DibujarCruzamientosPerfil()
    End Sub

    ''' <summary>
    ''' Each support's profile entity and head polylines are drawn with colour 7 set on the model
    ''' object, and the original colour is then restored. Catenaries with colour 2 keep it and the
    ''' others are drawn with 247. The denomination, banner and comment go last on their own layer,
    ''' and the highest banner-text Z, or denomination Z when there is no banner, raises
    ''' alturaMaximaDenomApoyoPerfil.
    ''' </summary>
    Private Sub DibujarApoyosPerfil()
        For Each apoyo As MClases_Genericas.CApoyo In General.GetListadoApoyos
            Dim colorInicial As Integer
            Dim cosa As MClases_Genericas.CEntidadBase
            colorInicial = apoyo.GetEntidadApoyo.GetColor
            apoyo.GetEntidadApoyo.SetColor(7)
            PlanoGUI.SetCurLayerByName("Apoyos__ptw_")
            DibujarEntidadPerfil(apoyo.GetEntidadApoyo)
            apoyo.GetEntidadApoyo.SetColor(colorInicial)
            If (Not apoyo.GetCabezaApoyo Is Nothing) Then
                For Each linea As MClases_Genericas.CPolilinea In apoyo.GetCabezaApoyo
                    Dim colorInicialLinea As Integer = linea.GetColor
                    linea.SetColor(7)
                    ' The line passes through the CEntidadBase variable cosa for the ByRef call
                    ' and is copied back afterwards.
                    cosa = linea
                    DibujarEntidadPerfil(cosa)
                    linea = cosa
                    linea.SetColor(colorInicialLinea)
                Next
            End If

            Dim colorInicialCatenaria As Integer
            For Each catenaria As MClases_Genericas.CCatenaria In apoyo.GetCatenariasIZQ()
                If (Not catenaria Is Nothing) Then
                    colorInicialCatenaria = catenaria.GetColor
                    If (Not colorInicialCatenaria = 2) Then
                        catenaria.SetColor(247)
                    End If
                    DibujarCatenariaPerfil(catenaria)
                    catenaria.SetColor(colorInicialCatenaria)
                End If
            Next
            For Each catenaria As MClases_Genericas.CCatenaria In apoyo.GetCatenariasDER()
                If (Not catenaria Is Nothing) Then
                    colorInicialCatenaria = catenaria.GetColor
                    If (Not colorInicialCatenaria = 2) Then
                        catenaria.SetColor(247)
                    End If
                    DibujarCatenariaPerfil(catenaria)
                    catenaria.SetColor(colorInicialCatenaria)
                End If
            Next

            ' Denominación siempre tiene que estar por encima del resto de entidades
            PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
            If (Not apoyo.GetDenominacionGUI Is Nothing) Then
                cosa = apoyo.GetDenominacionGUI
                DibujarEntidadPerfil(cosa)
                ' When a banner text exists, all five banner pieces are drawn, and the banner
                ' text's Z, not the denomination's, counts toward the maximum height.
                If (Not apoyo.GetBanderaTextoGUI Is Nothing) Then
                    cosa = apoyo.GetBanderaTextoGUI : DibujarEntidadPerfil(cosa)
                    cosa = apoyo.GetBandera1PerfilGUI : DibujarEntidadPerfil(cosa)
                    cosa = apoyo.GetBandera1RellenoGUI : DibujarEntidadPerfil(cosa)
                    cosa = apoyo.GetBandera2PerfilGUI : DibujarEntidadPerfil(cosa)
                    cosa = apoyo.GetBandera2RellenoGUI : DibujarEntidadPerfil(cosa)
                    If (apoyo.GetBanderaTextoGUI.GetPosicion.GetZ > alturaMaximaDenomApoyoPerfil) Then
                        alturaMaximaDenomApoyoPerfil = apoyo.GetBanderaTextoGUI.GetPosicion.GetZ
                    End If
                Else
                    If (apoyo.GetDenominacionGUI.GetPosicion.GetZ > alturaMaximaDenomApoyoPerfil) Then
                        alturaMaximaDenomApoyoPerfil = apoyo.GetDenominacionGUI.GetPosicion.GetZ
                    End If
                End If
            End If
            If (Not apoyo.GetComentarioGUI Is Nothing) Then
                cosa = apoyo.GetComentarioGUI : DibujarEntidadPerfil(cosa)
            End If
        Next
    End Sub

    'Dibuja simplemente el arco a la altura de la cota de la catenaria
    Private Sub DibujarCatenariaPerfil(ByRef catenaria As MClases_Genericas.CCatenaria)
        If (Not catenaria Is Nothing) Then
            Dim idEntidad, colorInicial As Integer
            Dim x, z, k, deltaX As Double
            Dim cosa As MClases_Genericas.CEntidadBase

            'Hay catenaria practicamente en la mayoria de los apoyos
            If (Not catenaria.GetKMinima = 0.0) Then
                x = catenaria.GetXMinIZQ.GetX
                z = catenaria.GetXMinIZQ.GetZ
                k = If(catenaria.GetEsKMinima, catenaria.GetKMinima, catenaria.GetKMaxima)
                deltaX = catenaria.GetVano / 101
                PlanoGUI.SetCurLayerByName("Catenarias perfil__ptw_")
                PlanoGUI.ClearVertices()
                For i As Integer = 0 To 101
                    z = k * Math.Cosh((x - catenaria.GetPuntoOrigen.GetX) / k) + catenaria.GetPuntoOrigen.GetZ - k
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(x), CoordenadaZSegunEscala(z), 0.0)
                    x = x + deltaX
                Next
                ' The polyline is built from the vertices added above; the vertex list is cleared
                ' afterwards so the next entity starts empty.
                idEntidad = PlanoGUI.AddPolylineW(0, 0, 0)
                PlanoGUI.EntityPutColor(idEntidad, catenaria.GetColor)
                PlanoGUI.ClearVertices()

                'Linea de cota minima
                PlanoGUI.SetCurLayerByName("Altura minima__ptw_")
                ' The minimum-height line and text are drawn only when the text exists, both set
                ' to colour 252 and then restored. The K label keeps colour 2 and otherwise uses
                ' 7.
                If (Not catenaria.GetTextoAlturaMinima Is Nothing) Then
                    colorInicial = catenaria.GetLineaAlturaMinima.GetColor()
                    catenaria.GetLineaAlturaMinima.SetColor(252)
                    cosa = catenaria.GetLineaAlturaMinima : DibujarEntidadPerfil(cosa)
                    catenaria.GetLineaAlturaMinima.SetColor(colorInicial)
                    colorInicial = catenaria.GetTextoAlturaMinima.GetColor()
                    catenaria.GetTextoAlturaMinima.SetColor(252)
                    cosa = catenaria.GetTextoAlturaMinima : DibujarEntidadPerfil(cosa)
                    catenaria.GetTextoAlturaMinima.SetColor(colorInicial)
                End If


                PlanoGUI.SetCurLayerByName("K catenarias__ptw_")
                If (Not catenaria.GetTextoKCatenaria Is Nothing) Then
                    colorInicial = catenaria.GetTextoKCatenaria.GetColor()
                    If (Not colorInicial = 2) Then
                        catenaria.GetTextoKCatenaria.SetColor(7)
                    End If
                    cosa = catenaria.GetTextoKCatenaria : DibujarEntidadPerfil(cosa)
                    catenaria.GetTextoKCatenaria.SetColor(colorInicial)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Crossings are read late-bound through Object. Each crossing polyline goes on the layer named
    ''' by its type in TIPOS_CRUZAMIENTOS and is hatched when its minimum vertical distance is
    ''' positive. Its label is drawn in colour 7, which is then restored, and only types 0, 1 and 5
    ''' add their circles.
    ''' </summary>
    Private Sub DibujarCruzamientosPerfil()
        For Each cruzamiento As Object In General.GetListadoCruzamientos
            PlanoGUI.SetCurLayerByName(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento()))
            DibujarEntidadPerfil(cruzamiento.GetEntidadPolilineaPerfil, cruzamiento.GetDistMinVert > 0)

            Dim textoCruzamiento As MClases_Genericas.CMTexto = cruzamiento.GetDenominacionGUI()
            Dim colorInicial As Integer = textoCruzamiento.GetColor()
            textoCruzamiento.SetColor(7)
            Dim cosa As MClases_Genericas.CEntidadBase = textoCruzamiento
            DibujarEntidadPerfil(cosa)
            textoCruzamiento = cosa
            textoCruzamiento.SetColor(colorInicial)

            '<<<-----------------------------------------------CIRCULOS CRUCES----------------------------------->>>
            Select Case cruzamiento.GetTipoCruzamiento()
                Case 0, 1, 5
                    For Each circulo As MClases_Genericas.CCirculo In cruzamiento.GetListadoEntidadesCirculosPerfil()
                        cosa = circulo : DibujarEntidadPerfil(cosa)
                        circulo = cosa
                    Next
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Maps a model entity onto the profile plane: model X goes through CoordenadaXSegunEscala and
    ''' model Z through CoordenadaZSegunEscala, and model Y is ignored. Types not listed leave
    ''' idEntidad at -1, and the final colour call still runs with that id. The colour always comes
    ''' from the entity, so callers that want another colour change it on the entity before the call
    ''' and restore it after.
    ''' </summary>
    Private Sub DibujarEntidadPerfil(ByRef entityPerfil As MClases_Genericas.CEntidadBase, Optional ByVal llevaHatch As Boolean = False)
        Dim idEntidad As Integer = -1

        'Borrar la lista de vertices usada por las entidades tipo
        'polilinea a cada momento
        PlanoGUI.ClearVertices()
        '1º instrucción que se debe ejecutar siempre.

        'EL COLOR SE ESTABLECE EN CADA FUNCION (SE ASIGNA EL COLOR DE LA ENTIDAD)

        Select Case entityPerfil.GetTipo()
            Case "[PUNTO]"
                Dim punto As MClases_Genericas.CPuntoGUI = entityPerfil
                idEntidad = PlanoGUI.AddPoint(CoordenadaXSegunEscala(punto.GetCoordenadas().GetX()), _
                                              CoordenadaZSegunEscala(punto.GetCoordenadas().GetZ()), 0.0)
            Case "[LWPOLYLINE]", "[POLYLINE]"
                Dim poli As MClases_Genericas.CPolilinea = entityPerfil
                For Each punto As MClases_Genericas.CPunto In DirectCast(entityPerfil, MClases_Genericas.CPolilinea).GetListaPuntos
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(punto.GetX()), CoordenadaZSegunEscala(punto.GetZ()), 0.0)
                Next
                ' CInt of the Boolean closed and filled flags gives -1 for True and 0 for False.
                idEntidad = PlanoGUI.AddPolyline(0, CInt(poli.GetCerrado))
                PlanoGUI.PlinePutWidth(idEntidad, poli.GetGrosorLinea())
                PlanoGUI.EntityPutFilled(idEntidad, CInt(poli.GetConRelleno))
            Case "[LINE]"
                Dim linea As MClases_Genericas.CLinea = entityPerfil
                idEntidad = PlanoGUI.AddLine(CoordenadaXSegunEscala(linea.GetPuntoInicial().GetX()), _
                                             CoordenadaZSegunEscala(linea.GetPuntoInicial().GetZ()), -1, _
                                             CoordenadaXSegunEscala(linea.GetPuntoFinal().GetX()), _
                                             CoordenadaZSegunEscala(linea.GetPuntoFinal().GetZ()), 0)
            Case "[ARC]"
                Dim arco As MClases_Genericas.CArco = entityPerfil
                idEntidad = PlanoGUI.AddArcCSE(CoordenadaXSegunEscala(arco.GetCentro().GetX()),
                                               CoordenadaZSegunEscala(arco.GetCentro().GetZ()), 0,
                                               CoordenadaXSegunEscala(arco.GetPuntoInicio().GetX()),
                                               CoordenadaZSegunEscala(arco.GetPuntoInicio().GetZ()),
                                               CoordenadaXSegunEscala(arco.GetPuntoFinal().GetX()),
                                               CoordenadaZSegunEscala(arco.GetPuntoFinal().GetZ()),
                                               -1) 'propiedad anticlockwise, esta en en contrario (negativo)
            Case "[ELLIPSE]"
                Dim elipse As MClases_Genericas.CElipse = entityPerfil
                idEntidad = PlanoGUI.AddEllipse(CoordenadaXSegunEscala(elipse.GetCentro().GetX()), _
                                                CoordenadaZSegunEscala(elipse.GetCentro().GetZ()), 0, _
                                                CoordenadaXSegunEscala(elipse.GetRadioHorizontal()), CoordenadaZSegunEscala(elipse.GetRadioVertical), _
                                                elipse.GetAnguloRotacion())
            Case "[CIRCLE]"
                Dim circulo As MClases_Genericas.CCirculo = entityPerfil
                idEntidad = PlanoGUI.AddCircle(CoordenadaXSegunEscala(circulo.GetCentro().GetX()), CoordenadaZSegunEscala(circulo.GetCentro().GetZ()), 0, circulo.GetRadio())
                PlanoGUI.EntityPutFilled(idEntidad, CInt(circulo.GetRelleno()))
            Case "[TEXT]"
                Dim texto As MClases_Genericas.CTexto = entityPerfil
                'Las coordenadas de posición y el ancho y alto del texto se deben pasar escaladas
                idEntidad = PlanoGUI.AddText2(texto.GetTexto(), CoordenadaXSegunEscala(texto.GetPosicion().GetX()), _
                                              CoordenadaZSegunEscala(texto.GetPosicion().GetZ()), 0, _
                                              0, CoordenadaZSegunEscala(texto.GetAltoTexto()), _
                                              CoordenadaXSegunEscala(texto.GetAnchoTexto()), _
                                              texto.GetAnguloRotacion, texto.GetAnguloObliquo)
                PlanoGUI.TextPutAlign(idEntidad, texto.GetAlineacion)
            Case "[MTEXT]"
                Dim textoMultiLinea As MClases_Genericas.CMTexto = entityPerfil
                idEntidad = PlanoGUI.AddMText(textoMultiLinea.GetTexto(), CoordenadaXSegunEscala(textoMultiLinea.GetAnchoRectangulo()), _
                                              CoordenadaXSegunEscala(textoMultiLinea.GetPosicion().GetX()), CoordenadaZSegunEscala(textoMultiLinea.GetPosicion().GetZ()), 0, _
                                              textoMultiLinea.GetAlineacion(), textoMultiLinea.GetAnguloRotacion)
        End Select
        ' Hatching applies only to polylines. The last point is added once more as a vertex, and
        ' an ANSI31 pattern from Hatches.pat is added with colour 1 current.
        If (llevaHatch AndAlso (entityPerfil.GetTipo() = "[LWPOLYLINE]" OrElse entityPerfil.GetTipo() = "[POLYLINE]")) Then
            PlanoGUI.SetCurColor(1)
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(DirectCast(entityPerfil, MClases_Genericas.CPolilinea).GetListaPuntos.Last.GetX()), CoordenadaZSegunEscala(DirectCast(entityPerfil, MClases_Genericas.CPolilinea).GetListaPuntos.Last.GetZ), 0.0)
            PlanoGUI.AddHatch("Hatches.pat", "ANSI31", 50.0, 0.0)
        End If
        PlanoGUI.EntityPutColor(idEntidad, entityPerfil.GetColor)
    End Sub

    ''' <summary>
    ''' Builds the terrain as one closed polygon: every profile point in order, then two points
    ''' straight below the last and first points at cotaSubSuelo. It records cotaMinimaPerfil along
    ''' the way.
    ''' </summary>
    Private Sub DibujarTrazaPerfil()
        Dim idEntidad As Integer = -1
        PlanoGUI.SetCurLayerByName("Perfil__ptw_")

        Dim puntoInicial As MClases_Genericas.CPunto = General.GetTrazadoPerfil().First().GetCoordenadas
        Dim puntoAnterior As MClases_Genericas.CPunto = puntoInicial

        cotaMinimaPerfil = puntoInicial.GetZ()
        For Each trazado As MClases_Genericas.CPuntoTopografico In General.GetTrazadoPerfil()
            puntoAnterior = trazado.GetCoordenadas
            If (puntoAnterior.GetZ() < cotaMinimaPerfil) Then cotaMinimaPerfil = puntoAnterior.GetZ()
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(puntoAnterior.GetX()), CoordenadaZSegunEscala(puntoAnterior.GetZ()), puntoAnterior.GetY())
        Next
        ' The two Z terms cancel, leaving cotaMinimaPerfil - 20. Example: a last Z of 140 and a
        ' minimum of 95 give 140 - 45 - 20 = 75, twenty units under the lowest terrain point.
        Dim cotaSubSuelo As Double = puntoAnterior.GetZ() - (puntoAnterior.GetZ() - cotaMinimaPerfil) - 20

        PlanoGUI.AddVertex(CoordenadaXSegunEscala(puntoAnterior.GetX()), CoordenadaZSegunEscala(cotaSubSuelo), puntoAnterior.GetY())
        PlanoGUI.AddVertex(CoordenadaXSegunEscala(puntoInicial.GetX()), CoordenadaZSegunEscala(cotaSubSuelo), puntoInicial.GetY())
        idEntidad = PlanoGUI.AddPolygon(32, -1)
        PlanoGUI.EntityPutBordColor(idEntidad, 7)
        PlanoGUI.PlinePutWidth(idEntidad, 0.6)

        ' Only the interior verticals are drawn separately; the polygon's closing edges already
        ' form the verticals at both ends.
        DibujarLineasVerticales(cotaSubSuelo)
    End Sub

    Private Function CantidadPuntosTopograficos() As Integer
        Return General.GetTrazadoPerfil().Count
    End Function

    ''' <summary>
    ''' Drops a line from each interior terrain point down to cotaSubSuelo; the range 1 to Count - 2
    ''' leaves out the first and last points. Example: 5 points give lines at indices 1, 2 and 3.
    ''' </summary>
    Private Sub DibujarLineasVerticales(ByVal cotaSubSuelo As Double)
        Dim idEntidad As Integer
        Dim punto As MClases_Genericas.CPunto

        For i As Integer = 1 To CantidadPuntosTopograficos() - 2 Step 1
            PlanoGUI.ClearVertices()
            punto = General.GetTrazadoPerfil()(i).GetCoordenadas
            idEntidad = PlanoGUI.AddLine(CoordenadaXSegunEscala(punto.GetX()), CoordenadaZSegunEscala(punto.GetZ()), punto.GetY(),
                                         CoordenadaXSegunEscala(punto.GetX()), CoordenadaZSegunEscala(cotaSubSuelo), punto.GetY())
            PlanoGUI.EntityPutColor(idEntidad, 7)
        Next
    End Sub

    ''' <summary>
    ''' Draws a polyline in linetype TRAZOSX2 that follows the terrain raised by the minimum
    ''' conductor-to-ground distance, then makes Continuous current again so later entities do not
    ''' inherit the linetype. Example: a terrain Z of 100 with a distance of 7 puts the vertex at Z
    ''' 107.
    ''' </summary>
    Private Sub DibujarDistMinCondTerreno()
        'Color Rojo 1
        Dim puntoAnterior As MClases_Genericas.CPuntoTopografico
        Dim distanciaMinima = General.GetParametrosDeCalculo().GetDistMinCondTerreno()
        PlanoGUI.SetCurLayerByName("Linea mínima distancia__ptw_")

        PlanoGUI.ClearVertices()
        PlanoGUI.SetCurLinetypeByName("TRAZOSX2")
        For Each puntoAnterior In General.GetTrazadoPerfil()
            PlanoGUI.AddVertex(CoordenadaXSegunEscala(puntoAnterior.GetCoordenadas().GetX()),
                               CoordenadaZSegunEscala(puntoAnterior.GetCoordenadas().GetZ() + distanciaMinima), 0.0)
        Next
        PlanoGUI.EntityPutColor(PlanoGUI.AddPolyline(0, 0), 1)
        PlanoGUI.SetCurLinetypeByName("Continuous")
    End Sub

    'Comprobar que los nombres de las capas no tienen caracteres unicode especiales, por que hay veces que la combinacion
    'de numeros da un caracter unico y el comando me fastidia
    Private Sub CrearCapas()
        ' Every fixed layer uses colour 7 and Continuous. The tendido-table layer exists only when
        ' dibujarTablasTendidos is set, and RellenarGuitarraYDatosConductores selects that layer
        ' only under the same flag.
        PlanoGUI.AddLayer("Perfil__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Guitarra__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        If (dibujarTablasTendidos) Then
            PlanoGUI.AddLayer("Tablas tendidos__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        End If
        PlanoGUI.AddLayer("Catenarias perfil__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Catenarias planta__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("K catenarias__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Altura minima__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Apoyos__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Denominación apoyos__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Linea mínima distancia__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        PlanoGUI.AddLayer("Traza Planta__ptw_", 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
        Dim indexColor As Integer
        ' A plan layer is created only when its entity list is not empty. A key found in
        ' TIPOS_CRUZAMIENTOS takes the colour at the same index in COLORES_CRUZAMIENTOS, so those
        ' two arrays must stay aligned; other keys get 7.
        For Each clave As String In General.GetListadoCapasPlanta.Keys()
            If (General.GetListadoCapasPlanta(clave).Count > 0) Then
                indexColor = Array.IndexOf(TIPOS_CRUZAMIENTOS, clave)
                If (indexColor >= 0) Then
                    PlanoGUI.AddLayer(clave, COLORES_CRUZAMIENTOS(indexColor), PlanoGUI.GetLinetypeByName("Continuous"), 0)
                Else
                    PlanoGUI.AddLayer(clave, 7, PlanoGUI.GetLinetypeByName("Continuous"), 0)
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Caches the scale the control reports whenever the view changes; every zoom limit tests this
    ''' cached value.
    ''' </summary>
    Private Sub Planos_View(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_ViewEvent) Handles PlanoGUI.View
        escalaPlanos = e.scale
    End Sub

    ''' <summary>
    ''' Returns 1 to the control when the wheel would pass a limit: a negative delta while the scale
    ''' already exceeds ESCALAMINIMA, or a positive delta while it is below 0.03. These are the same
    ''' bounds the zoom buttons use.
    ''' </summary>
    Private Sub Planos_MouseWheelEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseWheelEvent) Handles PlanoGUI.MouseWheelEvent
        If (escalaPlanos > ESCALAMINIMA And e.delta < 0) Or (escalaPlanos < 0.03 And e.delta > 0) Then
            sender.SetReturnInt(1)
        End If
    End Sub

#Region "ZOOM"
    Private Sub BAumentarZoom_Click_1(sender As System.Object, e As System.EventArgs) Handles BAumentarZoom.Click
        '**************************************************************************************************
        'No se permitirá que se haga zoom si se ha alcanzado la frontera impuesta.
        '**************************************************************************************************
        If (escalaPlanos > 0.03) Then PlanoGUI.Execute(103)
    End Sub
    ''' <summary>
    ''' Zoom-out counterpart of the button above, allowed only while the scale is below
    ''' ESCALAMINIMA.
    ''' </summary>
    Private Sub BDisminuirZoom_Click_1(sender As System.Object, e As System.EventArgs) Handles BDisminuirZoom.Click
        If (escalaPlanos < ESCALAMINIMA) Then PlanoGUI.Execute(104)
    End Sub
    Private Sub BSeleccionarArea_Click(sender As System.Object, e As System.EventArgs) Handles BSeleccionarArea.Click
        PlanoGUI.Execute(106)
    End Sub
    Private Sub BZoomCompleto_Click_1(sender As System.Object, e As System.EventArgs) Handles BZoomCompleto.Click
        ZoomTodo()
    End Sub
    Private Sub BZoomMouse_Click(sender As System.Object, e As System.EventArgs) Handles BZoomMouse.Click
        PlanoGUI.Execute(107)
    End Sub
#End Region




    ''' <summary>
    ''' Coloca dentor del bloque correspondiente a los apoyos y la bandera, el resto de entidades en su inicio
    ''' debido a que estas entidades apareceran mas tarde cuando se muevan los apoyos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CrearBloques()
        ' Builds each block definition from its entities through DibujarEntidadPlanta, which runs
        ' while the plan shifts are still zero, so block contents keep their own coordinates. Only
        ' ids above zero are added to the block and recorded with their colour for
        ' CambiarColorPlanta. The purge runs once, after all blocks are defined.
        If (Not General.GetListadoBloques Is Nothing) Then
            Dim entidadColor As EntidadColorOriginal
            Dim idBloque, idEntidadBloque As Integer
            For Each bloque As MClases_Genericas.CBloque In General.GetListadoBloques
                'Creando bloque
                idBloque = PlanoGUI.AddBlock(bloque.GetNombre(), bloque.GetOrigen.GetX, bloque.GetOrigen.GetY, bloque.GetOrigen.GetZ)

                'Añadiendo entidades al bloque
                For Each Entidad As MClases_Genericas.CEntidadBase In bloque.GetListadoEntidadesBloque()
                    idEntidadBloque = DibujarEntidadPlanta(Entidad)
                    If (idEntidadBloque > 0) Then
                        PlanoGUI.BlockAddEntity(idBloque, idEntidadBloque)
                        entidadColor.id = idEntidadBloque
                        entidadColor.colorOriginal = PlanoGUI.EntityGetColor(entidadColor.id)
                        listaIDEntidadesColoresOriginales.Add(entidadColor)
                    End If
                Next
            Next
            PlanoGUI.Purge(1) 'purga los bloques
        End If
    End Sub

    ''' <summary>
    ''' An exact, case-sensitive match against TIPOS_CRUZAMIENTOS, because String.Equals is not
    ''' affected by Option Compare Text.
    ''' </summary>
    Private Function EsCapaCruzamiento(ByVal nombreCapa As String) As Boolean
        For Each cruzamiento As String In TIPOS_CRUZAMIENTOS
            If (nombreCapa.Equals(cruzamiento)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The shifts are computed first because every plan draw adds them. Support symbols and their
    ''' denominations are skipped in the layer loop and drawn by CrearApoyosEnPlanta, which rotates
    ''' them. Ids and colours from the loop are recorded for the colour toggle.
    ''' </summary>
    Private Sub DibujarPlanta()
        Dim entidadColor As EntidadColorOriginal
        ObtenerCoordenadasDesplazamientoEnPlanta()
        For Each capa As String In General.GetListadoCapasPlanta.Keys() 'Recorremos las capas del diccionario
            If (Not (capa.Equals("Apoyos__ptw_") OrElse capa.Equals("Denominación apoyos__ptw_"))) Then
                PlanoGUI.SetCurLayerByName(capa)
                For Each Entidad As MClases_Genericas.CEntidadBase In General.GetListadoCapasPlanta(capa)
                    entidadColor.id = DibujarEntidadPlanta(Entidad)
                    entidadColor.colorOriginal = PlanoGUI.EntityGetColor(entidadColor.id)
                    listaIDEntidadesColoresOriginales.Add(entidadColor)
                Next
            End If
        Next
        CrearApoyosEnPlanta()
        DibujarCatenariasDerechasDelApoyoEnPlanta()
    End Sub

    ''' <summary>
    ''' Support i uses entity i of the Apoyos__ptw_ and Denominación apoyos__ptw_ plan lists, so
    ''' those lists must match GetListadoApoyos in order and length. Each symbol is drawn, coloured
    ''' 2, selected on its own and rotated about the support's shifted plan point.
    ''' </summary>
    Private Sub CrearApoyosEnPlanta()
        Dim angulo As Double
        Dim apoyo As MClases_Genericas.CApoyo = Nothing
        Dim coordenada As MClases_Genericas.CPunto = Nothing
        Dim angSexDesvio, angSex As Double
        Dim idApoyo As Integer = 0
        Dim entidadApoyo As MClases_Genericas.CEntidadBase = Nothing
        Dim idDenom As Integer = 0
        Dim denominacion As MClases_Genericas.CEntidadBase = Nothing
        For i As Integer = 0 To General.GetListadoApoyos().Count - 1

            apoyo = General.GetListadoApoyos()(i)
            FPlanos.GetPlanta().CalcularAnguloSexDesvioSegunDistancia(apoyo.GetPrimerNodo().GetX(), angSexDesvio, angSex)
            entidadApoyo = General.GetListadoCapasPlanta("Apoyos__ptw_")(i)
            PlanoGUI.SetCurLayerByName("Apoyos__ptw_")
            idApoyo = DibujarEntidadPlanta(entidadApoyo)
            PlanoGUI.EntityPutColor(idApoyo, 2)

            PlanoGUI.SetCurLayerByName("Denominación apoyos__ptw_")
            denominacion = General.GetListadoCapasPlanta("Denominación apoyos__ptw_")(i)
            idDenom = DibujarEntidadPlanta(denominacion)
            ' The rotation centre is the plan point at the support's distance along the route,
            ' shifted like every other plan entity. The denomination is drawn but never selected,
            ' so it is not rotated.
            coordenada = FPlanos.GetPlanta().CalcularPuntoDistanciaOrigen(apoyo.GetPrimerNodo().GetX, apoyo.GetCoordenadasPlanta)
            coordenada.SetX(coordenada.GetX() + desplazamientoXEnPlanta)
            coordenada.SetY(coordenada.GetY() + desplazamientoYEnPlanta)

            PlanoGUI.SelClear()
            PlanoGUI.SelectEntity(idApoyo, -1)
            ' Equals (P - A)/2 degrees converted to radians, where A and P are the first cable
            ' point's previous and next angles. Example: A = 10 and P = 30 give -(10 - 20) = 10°,
            ' about 0.1745 rad. Angle supports other than the profile's last rotate by
            ' angSexDesvio minus this value; all others use angSex minus it.
            angulo = -(apoyo.GetVectorPuntosCable()(0).GetAnguloAnterior - ((apoyo.GetVectorPuntosCable()(0).GetAnguloAnterior + apoyo.GetVectorPuntosCable()(0).GetAnguloPosterior()) / 2)) * Math.PI / 180
            If (apoyo.EsDeAngulo()) Then
                If Not (apoyo.GetPuntoTopograficoTrazado Is General.GetTrazadoPerfil.Last) Then
                    PlanoGUI.SelRotate(coordenada.GetX, coordenada.GetY, coordenada.GetZ, angSexDesvio - angulo) 'Sentido antihorario con angulos positivos
                Else
                    PlanoGUI.SelRotate(coordenada.GetX, coordenada.GetY, coordenada.GetZ, angSex - angulo) 'Sentido antihorario con angulos positivos
                End If
            Else
                PlanoGUI.SelRotate(coordenada.GetX, coordenada.GetY, coordenada.GetZ, angSex - angulo) 'Sentido antihorario con angulos positivos
            End If
        Next
        PlanoGUI.SelClear()
    End Sub

    ''' <summary>
    ''' Draws the lower and upper plan entities of both left and right catenaries, but only for
    ''' supports at odd indices. Example: 6 supports give indices 1, 3 and 5. Their ids are not
    ''' recorded, so the colour toggle never changes them.
    ''' </summary>
    Private Sub DibujarCatenariasDerechasDelApoyoEnPlanta()
        Dim apoyo As MClases_Genericas.CApoyo = Nothing
        PlanoGUI.SetCurLayerByName("Catenarias planta__ptw_")
        For i As Integer = 1 To General.GetListadoApoyos().Count - 1 Step 2
            apoyo = General.GetListadoApoyos()(i)
            For Each catenaria As MClases_Genericas.CCatenaria In apoyo.GetCatenariasIZQ()
                If (Not catenaria Is Nothing) Then
                    If (Not catenaria.GetEntidadCatInferiorEnPlanta Is Nothing) Then
                        Me.DibujarEntidadPlanta(catenaria.GetEntidadCatInferiorEnPlanta())
                    End If
                    If (Not catenaria.GetEntidadCatSuperiorEnPlanta Is Nothing) Then
                        Me.DibujarEntidadPlanta(catenaria.GetEntidadCatSuperiorEnPlanta())
                    End If
                End If
            Next
            For Each catenaria As MClases_Genericas.CCatenaria In apoyo.GetCatenariasDER()
                If (Not catenaria Is Nothing) Then
                    If (Not catenaria.GetEntidadCatInferiorEnPlanta Is Nothing) Then
                        Me.DibujarEntidadPlanta(catenaria.GetEntidadCatInferiorEnPlanta())
                    End If
                    If (Not catenaria.GetEntidadCatSuperiorEnPlanta Is Nothing) Then
                        Me.DibujarEntidadPlanta(catenaria.GetEntidadCatSuperiorEnPlanta())
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Maps a model entity onto the plan: X and Y plus the plan shifts go through
    ''' CoordenadaXSegunEscala and CoordenadaYSegunEscala. It returns the new id, or -1 for unlisted
    ''' types and for inserts of unknown blocks. Colours 248 and 249 are drawn as 7, and a polyline
    ''' width is set only when an id was obtained.
    ''' </summary>
    Private Function DibujarEntidadPlanta(ByRef entityPlanta As MClases_Genericas.CEntidadBase) As Integer
        Dim idEntidad As Integer = -1
        ' The entity's linetype becomes current while it is drawn; Continuous is current again
        ' after return.
        PlanoGUI.SetCurLinetypeByName(entityPlanta.GetTipoLinea)
        '1º instrucción que se debe ejecutar siempre. 
        'EL COLOR SE ESTABLECE EN CADA FUNCION (SE ASIGNA EL COLOR DE LA ENTIDAD)
        Select Case entityPlanta.GetTipo()
            Case "[LWPOLYLINE]", "[POLYLINE]"
                Dim poli As MClases_Genericas.CPolilinea = entityPlanta
                For Each punto As MClases_Genericas.CPunto In DirectCast(entityPlanta, MClases_Genericas.CPolilinea).GetListaPuntos
                    PlanoGUI.AddVertex(CoordenadaXSegunEscala(punto.GetX() + desplazamientoXEnPlanta), CoordenadaYSegunEscala(punto.GetY() + desplazamientoYEnPlanta), 0.0)
                Next
                idEntidad = PlanoGUI.AddPolyline(0, CInt(poli.GetCerrado))
                ' The vertices are cleared right after the polyline, so the next entity does not
                ' inherit them.
                PlanoGUI.ClearVertices()
            Case "[LINE]" 'LINEA SE ESTABLECE DIFERENTE
                Dim linea As MClases_Genericas.CLinea = entityPlanta
                idEntidad = PlanoGUI.AddLine(CoordenadaXSegunEscala(linea.GetPuntoInicial().GetX() + desplazamientoXEnPlanta),
                                             CoordenadaYSegunEscala(linea.GetPuntoInicial().GetY() + desplazamientoYEnPlanta), 0, CoordenadaXSegunEscala(linea.GetPuntoFinal().GetX() + desplazamientoXEnPlanta),
                                             CoordenadaYSegunEscala(linea.GetPuntoFinal().GetY() + desplazamientoYEnPlanta), 0)
            Case "[ARC]"
                Dim arco As MClases_Genericas.CArco = entityPlanta
                idEntidad = PlanoGUI.AddArcCSE(CoordenadaXSegunEscala(arco.GetCentro().GetX() + desplazamientoXEnPlanta), CoordenadaYSegunEscala(arco.GetCentro().GetY() + desplazamientoYEnPlanta), 0,
                                               CoordenadaXSegunEscala(arco.GetPuntoInicio().GetX() + desplazamientoXEnPlanta), CoordenadaYSegunEscala(arco.GetPuntoInicio().GetY() + desplazamientoYEnPlanta),
                                               CoordenadaXSegunEscala(arco.GetPuntoFinal.GetX() + desplazamientoXEnPlanta), CoordenadaYSegunEscala(arco.GetPuntoFinal.GetY() + desplazamientoYEnPlanta),
                                               -1)
            Case "[CIRCLE]"
                Dim circulo As MClases_Genericas.CCirculo = entityPlanta
                idEntidad = PlanoGUI.AddCircle(CoordenadaXSegunEscala(circulo.GetCentro().GetX() + desplazamientoXEnPlanta),
                                               CoordenadaYSegunEscala(circulo.GetCentro().GetY() + desplazamientoYEnPlanta), 0, circulo.GetRadio())
                PlanoGUI.EntityPutFilled(idEntidad, CInt(circulo.GetRelleno()))
            Case "[TEXT]"
                Dim texto As MClases_Genericas.CTexto = entityPlanta
                'Las coordenadas de posición y el ancho y alto del texto se deben pasar escaladas
                idEntidad = PlanoGUI.AddText2(texto.GetTexto(), CoordenadaXSegunEscala(texto.GetPosicion().GetX() + desplazamientoXEnPlanta),
                                              CoordenadaYSegunEscala(texto.GetPosicion().GetY() + desplazamientoYEnPlanta), 0,
                                              0, CoordenadaXSegunEscala(texto.GetAltoTexto()),
                                              CoordenadaYSegunEscala(texto.GetAnchoTexto()),
                                              texto.GetAnguloRotacion, texto.GetAnguloObliquo)
                PlanoGUI.TextPutAlign(idEntidad, texto.GetAlineacion)
            Case "[MTEXT]"
                Dim textoMultiLinea As MClases_Genericas.CMTexto = entityPlanta
                idEntidad = PlanoGUI.AddMText(textoMultiLinea.GetTexto(), CoordenadaXSegunEscala(textoMultiLinea.GetAnchoRectangulo()),
                                              CoordenadaXSegunEscala(textoMultiLinea.GetPosicion().GetX() + desplazamientoXEnPlanta), CoordenadaYSegunEscala(textoMultiLinea.GetPosicion().GetY() + desplazamientoYEnPlanta), 0,
                                              textoMultiLinea.GetAlineacion(), textoMultiLinea.GetAnguloRotacion)
            Case "[INSERT]"
                Dim insert As MClases_Genericas.CReferenciaBloque = entityPlanta
                ' The block is looked up in GetListadoBloques under its exact name; an insert of
                ' an unknown block is not drawn. The insert is made at scale 1 and then given its
                ' per-axis scale.
                Dim bloque As Object = ObtenerBloqueSegunNombre(insert.GetNombreBloque())
                If bloque IsNot Nothing Then
                    idEntidad = PlanoGUI.AddInsBlock(PlanoGUI.BlockGetID(bloque.getId), CoordenadaXSegunEscala(insert.GetPuntoInserccion().GetX() + desplazamientoXEnPlanta),
                                                  CoordenadaYSegunEscala(insert.GetPuntoInserccion().GetY() + desplazamientoYEnPlanta), 0, 1, insert.GetAnguloRotacion)
                    PlanoGUI.InsBlockPutScaleX(idEntidad, insert.GetEscala.GetX())
                    PlanoGUI.InsBlockPutScaleY(idEntidad, insert.GetEscala.GetY())
                    PlanoGUI.InsBlockPutScaleZ(idEntidad, insert.GetEscala.GetZ())
                End If
        End Select

        If (entityPlanta.GetColor() = 248 OrElse entityPlanta.GetColor() = 249) Then
            PlanoGUI.EntityPutColor(idEntidad, 7)
        Else
            PlanoGUI.EntityPutColor(idEntidad, entityPlanta.GetColor())
        End If

        If (entityPlanta.GetTipo = "[LWPOLYLINE]" OrElse entityPlanta.GetTipo = "[POLYLINE]") Then
            If (idEntidad > 0) Then
                PlanoGUI.PlinePutWidth(idEntidad, entityPlanta.GetGrosorLinea)
            End If
        End If

        PlanoGUI.SetCurLinetypeByName("Continuous")
        Return idEntidad
    End Function

    ''' <summary>
    ''' A linear search that returns the first matching block or Nothing; GetNombre is converted
    ''' with ToString before the String.Equals test.
    ''' </summary>
    Private Function ObtenerBloqueSegunNombre(ByVal nombreBloque As String) As Object
        For Each bloque As MClases_Genericas.CBloque In General.GetListadoBloques()
            If (bloque.GetNombre().ToString.Equals(nombreBloque)) Then
                Return bloque
            End If

        Next
        Return Nothing
    End Function


    Private Sub PlanoGUI_MouseDownEvent(sender As Object, e As AxVECAD_OCXLib._DVecadEvents_MouseDownEvent) Handles PlanoGUI.MouseDownEvent
        ' For every mouse button other than code 4, the handler returns 1 to the control.
        If (e.button <> 4) Then PlanoGUI.SetReturnInt(1)
    End Sub


    Private Sub PlanoGUI_EntSelect(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_EntSelectEvent) Handles PlanoGUI.EntSelect
        ' Any selection is cleared at once, so no entity stays selected after a click.
        PlanoGUI.SelClear()
    End Sub


    ''' <summary>
    ''' Only minimum X, maximum X and minimum Y are tracked: the plan is centred horizontally, and
    ''' only its bottom edge matters for the vertical shift.
    ''' </summary>
    Private Sub ObtenerCoordenadasMaxMinEnPunto(ByRef punto As MClases_Genericas.CPunto)
        If (punto.GetX() < minXPlanta) Then minXPlanta = punto.GetX()
        If (punto.GetX() > maxXPlanta) Then maxXPlanta = punto.GetX()
        If (punto.GetY() < minYPlanta) Then minYPlanta = punto.GetY()
    End Sub

    ''' <summary>
    ''' Collects extremes from polyline vertices, line ends, arc start, centre and end, circle
    ''' centres and text positions. Circle radii and block inserts are not counted.
    ''' </summary>
    Private Sub ObtenerCoordenadasDesplazamientoEnPlanta()
        For Each capa As String In General.GetListadoCapasPlanta.Keys() 'Recorremos las capas del diccionario
            For Each Entidad As MClases_Genericas.CEntidadBase In General.GetListadoCapasPlanta(capa)
                Select Case Entidad.GetTipo()
                    Case "[LWPOLYLINE]", "[POLYLINE]"
                        Dim poli As MClases_Genericas.CPolilinea = Entidad
                        For Each punto As MClases_Genericas.CPunto In DirectCast(Entidad, MClases_Genericas.CPolilinea).GetListaPuntos
                            ObtenerCoordenadasMaxMinEnPunto(punto)
                        Next
                    Case "[LINE]" 'LINEA SE ESTABLECE DIFERENTE
                        Dim linea As MClases_Genericas.CLinea = Entidad
                        ObtenerCoordenadasMaxMinEnPunto(linea.GetPuntoInicial)
                        ObtenerCoordenadasMaxMinEnPunto(linea.GetPuntoFinal())
                    Case "[ARC]"
                        Dim arco As MClases_Genericas.CArco = Entidad
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetPuntoInicio)
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetCentro)
                        ObtenerCoordenadasMaxMinEnPunto(arco.GetPuntoFinal)
                    Case "[CIRCLE]"
                        Dim circulo As MClases_Genericas.CCirculo = Entidad
                        ObtenerCoordenadasMaxMinEnPunto(circulo.GetCentro)
                    Case "[TEXT]"
                        Dim texto As MClases_Genericas.CTexto = Entidad
                        ObtenerCoordenadasMaxMinEnPunto(texto.GetPosicion)
                    Case "[MTEXT]"
                        Dim textoMultiLinea As MClases_Genericas.CMTexto = Entidad
                        ObtenerCoordenadasMaxMinEnPunto(textoMultiLinea.GetPosicion())
                End Select
            Next
        Next
        ' Centres the plan's X extent on the midpoint of the profile route. Example: minX 1000,
        ' maxX 3000 and a midpoint of 2500 give 2500 - 1000 - 1000 = 500, so the plan spans 1500
        ' to 3500 around 2500.
        desplazamientoXEnPlanta = FPlanos.GetPerfil().ObtenerPuntoMedioDelTrazado().GetX() - ((maxXPlanta - minXPlanta) / 2) - minXPlanta
        ' Subtracting minYPlanta moves the lowest plan Y to the scaled height of the tallest
        ' profile label plus 200, or plus 300 when tendido tables fill that gap. The result then
        ' passes through CoordenadaYSegunEscala like every plan Y.
        desplazamientoYEnPlanta = CoordenadaZSegunEscala(alturaMaximaDenomApoyoPerfil) + (If(dibujarTablasTendidos, 100, 0)) - minYPlanta + 200
    End Sub

#End Region

#Region "DIBUJAR GUITARRA"
    ''' <summary>
    ''' Draws the data table under the profile. Its top edge is the scaled cotaMinimaPerfil - 20,
    ''' the bottom of the terrain polygon. It spans X from -125 to alturaPlano + 75, with a 75-wide
    ''' label column at each end and 5-unit rows over 165 units.
    ''' </summary>
    Private Sub DibujarGuitarra()
        ' alturaPlano is an X coordinate, the left edge of the right label column: the route
        ' length plus 50. Example: a 2000-long route gives 2050, so the table runs from -125 to
        ' 2125.
        Dim alturaPlano As Double = FPlanos.GetPerfil().GetLongitudTrazado() + 125 - 75 '75 es la altura de recorte del primer plano de toda la linea
        Dim puntoBase As MClases_Genericas.CPunto
        Dim tipoAngulo As String = ""

        puntoBase = New MClases_Genericas.CPunto(-125, CoordenadaZSegunEscala(cotaMinimaPerfil - 20) - 0, 0)
        PlanoGUI.SetCurLayerByName("Guitarra__ptw_")
        PlanoGUI.SetCurColor(7)

        'pintando lineas estaticas----------------------------------------------------------------------->>>>>
        For i As Integer = 0 To 33
            Select Case i
                Case 3
                    'Estaciones apoyos
                    PlanoGUI.AddLine(puntoBase.GetX() + 40, puntoBase.GetY() - i * 5, 0, _
                                    alturaPlano + 75 - 40, puntoBase.GetY() - i * 5, 0)
                Case 0, 9, 19, 26, 29, 33
                    PlanoGUI.AddLine(puntoBase.GetX(), puntoBase.GetY() - i * 5, 0, _
                                    alturaPlano + 75, puntoBase.GetY() - i * 5, 0)
                Case 2, 4, 6
                Case Else
                    PlanoGUI.AddLine(puntoBase.GetX() + 10, puntoBase.GetY() - i * 5, 0, _
                            alturaPlano + 75 - 10, puntoBase.GetY() - i * 5, 0)
            End Select
        Next

        'pintando lineas dinamicas----------------------------------------------------------------------->>


        PlanoGUI.AddLine(puntoBase.GetX(), puntoBase.GetY(), 0, _
                         puntoBase.GetX(), puntoBase.GetY() - 165, 0)
        ' The verticals form the outer edges at 0 and 75 of each label column, the title strip at
        ' 10, and short dividers at 40 beside the two station sub-rows.
        PlanoGUI.AddLine(puntoBase.GetX() + 10, puntoBase.GetY(), 0, _
                         puntoBase.GetX() + 10, puntoBase.GetY() - 165, 0)

        'Estaciones apoyos
        PlanoGUI.AddLine(puntoBase.GetX() + 40, puntoBase.GetY() - 5, 0, _
                        puntoBase.GetX() + 40, puntoBase.GetY() - 25, 0)
        'Estaciones apoyos
        PlanoGUI.AddLine(puntoBase.GetX() + 75, puntoBase.GetY(), 0, _
                         puntoBase.GetX() + 75, puntoBase.GetY() - 165, 0)
        'TRAMOS

        PlanoGUI.AddLine(alturaPlano, puntoBase.GetY(), 0, _
                       alturaPlano, puntoBase.GetY() - 165, 0)

        'Estaciones apoyos
        PlanoGUI.AddLine(alturaPlano + 75 - 40, puntoBase.GetY() - 5, 0, _
                        alturaPlano + 75 - 40, puntoBase.GetY() - 25, 0)
        'FINAL TRAMOS
        PlanoGUI.AddLine(alturaPlano + 75 - 10, puntoBase.GetY(), 0, _
                     alturaPlano + 75 - 10, puntoBase.GetY() - 165, 0)

        PlanoGUI.AddLine(alturaPlano + 75, puntoBase.GetY(), 0, _
        alturaPlano + 75, puntoBase.GetY() - 165, 0)

        'ESCRIBIENDO TEXTOS----------------------------------------------------------------------->>
        'Columna 1
        PlanoGUI.AddMText("Estaciones", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 1.3, 0, 6, 0)
        ' Each label sits 1.3 below its row top. Both label columns repeat the same texts, so the
        ' table reads from either end.
        PlanoGUI.AddMText("Distancias", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 12.5 - 1.3, 0, 6, 0)
        'ACLARACION ESTACIONES
        PlanoGUI.AddMText("Parciales (m)", 0, puntoBase.GetX() + 40 + 5, puntoBase.GetY() - 7.5 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Al Origen (m)", 0, puntoBase.GetX() + 40 + 5, puntoBase.GetY() - 17.5 - 1.3, 0, 6, 0)
        'FIN ACLARACION ESTACIONES
        PlanoGUI.AddMText("Cotas del terreno (m)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 27.5 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud de la línea en Km.", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 35 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Num y long. de las parcelas", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 40 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Número", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 45 - 1.3, 0, 6, 0)
        'ACLARACION ANGULOS
        If (General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal()) Then
            tipoAngulo = "Ángulo (Sex. , "
        Else
            tipoAngulo = "Ángulo (Cent. , "
        End If
        If (General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio()) Then
            tipoAngulo = tipoAngulo & "Desvio)"
        Else
            tipoAngulo = tipoAngulo & "Comprendido)"
        End If
        PlanoGUI.AddMText(tipoAngulo, 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 50 - 1.3, 0, 6, 0)
        'FIN ACLARACION ANGULOS
        PlanoGUI.AddMText("Tipo", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 55 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Función", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 60 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Montaje", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 65 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación de fases", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 70 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud de crucetas", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 75 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación crucetas", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 80 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Altura útil cruceta inferior", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 85 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Tipo de cadena - elementos", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 90 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Tipo", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 95 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Lado/diámetro (a/d)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 100 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Profundidad (H)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 105 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Altura zapata (h)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 110 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Lado/diámetro zapata (b/D)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 115 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación entre patas (c)", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 120 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Excavación", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 125 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Número", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 130 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 135 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Desnivel", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 140 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Número", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 145 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Const. catenaria", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 150 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Apoyo inicial y final", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 155 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Conductor utilizado", 0, puntoBase.GetX() + 10 + 5, puntoBase.GetY() - 160 - 1.3, 0, 6, 0)

        ' The section titles are turned a quarter turn and placed in the 10-wide strip on the
        ' outer side of each label column.
        PlanoGUI.AddMText("Datos topográficos", 0, puntoBase.GetX() + 3.5, puntoBase.GetY() - 42.5 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Apoyos", 0, puntoBase.GetX() + 3.5, puntoBase.GetY() - 80 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Cimentación", 0, puntoBase.GetX() + 3.5, puntoBase.GetY() - 125 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Vanos", 0, puntoBase.GetX() + 3.5, puntoBase.GetY() - 145 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Vano de", 0, puntoBase.GetX() + 10 / 6, puntoBase.GetY() - 165 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("regulac.", 0, puntoBase.GetX() + 5.25, puntoBase.GetY() - 165 + 2, 0, 6, Math.PI / 2)

        'ESCRIBIENDO TEXTOS----------------------------------------------------------------------->>
        'Columna 2
        PlanoGUI.AddMText("Estaciones", 0, alturaPlano + 5, puntoBase.GetY() - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Distancias", 0, alturaPlano + 40, puntoBase.GetY() - 12.5 - 1.3, 0, 6, 0)
        'ACLARACION ESTACIONES
        PlanoGUI.AddMText("Parciales (m)", 0, alturaPlano + 5, puntoBase.GetY() - 7.5 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Al Origen (m)", 0, alturaPlano + 5, puntoBase.GetY() - 17.5 - 1.3, 0, 6, 0)
        'FIN ACLARACION ESTACIONES
        PlanoGUI.AddMText("Cotas del terreno (m)", 0, alturaPlano + 5, puntoBase.GetY() - 27.5 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud de la línea en Km.", 0, alturaPlano + 5, puntoBase.GetY() - 35 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Num y long. de las parcelas", 0, alturaPlano + 5, puntoBase.GetY() - 40 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Número", 0, alturaPlano + 5, puntoBase.GetY() - 45 - 1.3, 0, 6, 0)
        'ACLARACION ANGULOS
        If (General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal()) Then
            tipoAngulo = "Ángulo (Sex. , "
        Else
            tipoAngulo = "Ángulo (Cent. , "
        End If
        If (General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio()) Then
            tipoAngulo = tipoAngulo & "Desvio)"
        Else
            tipoAngulo = tipoAngulo & "Comprendido)"
        End If
        PlanoGUI.AddMText(tipoAngulo, 0, alturaPlano + 5, puntoBase.GetY() - 50 - 1.3, 0, 6, 0)
        'FIN ACLARACION ANGULOS
        PlanoGUI.AddMText("Tipo", 0, alturaPlano + 5, puntoBase.GetY() - 55 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Función", 0, alturaPlano + 5, puntoBase.GetY() - 60 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Montaje", 0, alturaPlano + 5, puntoBase.GetY() - 65 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación de fases", 0, alturaPlano + 5, puntoBase.GetY() - 70 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud de crucetas", 0, alturaPlano + 5, puntoBase.GetY() - 75 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación crucetas", 0, alturaPlano + 5, puntoBase.GetY() - 80 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Altura útil cruceta inferior", 0, alturaPlano + 5, puntoBase.GetY() - 85 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Tipo de cadena - elementos", 0, alturaPlano + 5, puntoBase.GetY() - 90 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Tipo", 0, alturaPlano + 5, puntoBase.GetY() - 95 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Lado/diámetro (a/d)", 0, alturaPlano + 5, puntoBase.GetY() - 100 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Profundidad (H)", 0, alturaPlano + 5, puntoBase.GetY() - 105 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Altura zapata (h)", 0, alturaPlano + 5, puntoBase.GetY() - 110 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Lado/diámetro zapata (b/D)", 0, alturaPlano + 5, puntoBase.GetY() - 115 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Separación entre patas (c)", 0, alturaPlano + 5, puntoBase.GetY() - 120 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Excavación", 0, alturaPlano + 5, puntoBase.GetY() - 125 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Número", 0, alturaPlano + 5, puntoBase.GetY() - 130 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Longitud", 0, alturaPlano + 5, puntoBase.GetY() - 135 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Desnivel", 0, alturaPlano + 5, puntoBase.GetY() - 140 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Número", 0, alturaPlano + 5, puntoBase.GetY() - 145 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Const. catenaria", 0, alturaPlano + 5, puntoBase.GetY() - 150 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Apoyo inicial y final", 0, alturaPlano + 5, puntoBase.GetY() - 155 - 1.3, 0, 6, 0)
        PlanoGUI.AddMText("Conductor utilizado", 0, alturaPlano + 5, puntoBase.GetY() - 160 - 1.3, 0, 6, 0)

        PlanoGUI.AddMText("Datos topográficos", 0, alturaPlano + 75 - 10 + 3.5, puntoBase.GetY() - 42.5 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Apoyos", 0, alturaPlano + 75 - 10 + 3.5, puntoBase.GetY() - 80 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Cimentación", 0, alturaPlano + 75 - 10 + 3.5, puntoBase.GetY() - 125 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Vanos", 0, alturaPlano + 75 - 10 + 3.5, puntoBase.GetY() - 145 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("Vano de", 0, alturaPlano + 75 - 10 + 10 / 6, puntoBase.GetY() - 165 + 2, 0, 6, Math.PI / 2)
        PlanoGUI.AddMText("regulac.", 0, alturaPlano + 75 - 10 + 5.25, puntoBase.GetY() - 165 + 2, 0, 6, Math.PI / 2)

        ' Support, span and section values are written at the supports' own X, so they line up
        ' with the profile above.
        RellenarGuitarraYDatosConductores(puntoBase)

        PlanoGUI.Update()
    End Sub

    ''' <summary>
    ''' Fills the table section by section, taking the NL or classic section list according to
    ''' General.EsModoNL. For each section it gathers the distinct conductors at the final support,
    ''' then writes each support's column, each span's cells and, at the section's last support, the
    ''' section summary. With dibujarTablasTendidos it also builds one sag-tension block per span
    ''' above the profile. Kilometre marks follow.
    ''' </summary>
    Private Sub RellenarGuitarraYDatosConductores(ByRef puntoBase As MClases_Genericas.CPunto)
        Dim angulo As Double
        Dim apoyo As MClases_Genericas.CApoyo = Nothing
        Dim cotaNA As Double
        Dim baseTablasTendidos As System.Data.DataRow = Nothing
        Dim condicion As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
        Dim condicionMasDesfavorable As MClases_Genericas_NL.CondicionMasDesfavorable
        Dim tensionCable, cmp As Double
        Dim condicionFlecha As MClases_Genericas_NL.CCondicionFlechaNL = Nothing
        Dim conductor As Object = Nothing
        Dim acumuladoConductos As String = ""
        Dim coordenadasRotuloGuitarra As MClases_Genericas.CPunto = New MClases_Genericas.CPunto()
        Dim idListaVanoReg As Integer
        Dim cantidadCeldasEnHorizontal As Integer
        Dim centroCatenaria As Double
        Dim cantidadKms As Double
        Dim [eND]() As MClases_Genericas.CPuntoCable = Nothing
        Dim idVanoR As Integer
        Dim cambia_cmp As Double
        Dim angSex As Double


        Dim canton As MClases_Genericas.CCatenaria = Nothing
        If (General.GetListadoApoyos.Count > 0) Then
            ' Left edge of the section cells, at the first support's X; each section's last
            ' support adds the matching right edge.
            PlanoGUI.AddLine(General.GetListadoApoyos()(0).GetPrimerNodo().GetX(), puntoBase.GetY() - 145, 0.0, General.GetListadoApoyos()(0).GetPrimerNodo().GetX(), puntoBase.GetY() - 165, 0.0)

            For Each cantonOId In If(General.EsModoNL(), General.GetListadoCantonesNL(), General.GetListadoCantones())
                [eND] = General.GetListadoApoyos()(cantonOId.GetIndexApoyoFinal()).GetVectorPuntosCable
                ' Lists the distinct conductors, in first-seen order, across the cable points of
                ' the section's final support, looked up by GetPosConductorAnterior; the array
                ' grows by one for each new object. Example: positions giving conductors A, A, B
                ' yield {A, B}.
                Dim conductoresCanton() As Object = {General.GetListadoConductoresEnLinea()([eND](0).GetPosConductorAnterior())}
                For index As Integer = 1 To [eND].Count - 1
                    conductor = General.GetListadoConductoresEnLinea()([eND](index).GetPosConductorAnterior())
                    If (Array.IndexOf(conductoresCanton, conductor) < 0) Then
                        ReDim Preserve conductoresCanton(conductoresCanton.Length())
                        conductoresCanton(conductoresCanton.Length() - 1) = conductor
                    End If
                Next
                ' After the first section apoyo is no longer Nothing, so the start index moves up
                ' by one and a support shared by adjacent sections is written once. Example:
                ' sections 0-3 and 3-7 write supports 0-3, then 4-7.
                For i As Integer = (cantonOId.GetIndexApoyoInicial() + If(apoyo Is Nothing, 0, 1)) To cantonOId.GetIndexApoyoFinal()
                    apoyo = General.GetListadoApoyos()(i)
                    PlanoGUI.SetCurLayerByName("Guitarra__ptw_")

                    'Escribe denominacion
                    Dim apo As MClases_Genericas.CApoyo = apoyo
                    PlanoGUI.AddMText(apo.GetDenominacion(), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 1.3, 0, 7, 0)
                    ' The first support shows its own distance from origin; the rest show the gap
                    ' to the previous support, rounded to 2 decimals. Example: 310.25 after 120.5
                    ' shows 189.75. That gap, cambia_cmp, is also passed to the tension and sag
                    ' calculations below.
                    If (i = 0) Then
                        PlanoGUI.AddMText(CStr(apo.GetDistanciaOrigen()), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 7.5 - 1.3, 0, 7, 0)
                    Else
                        cambia_cmp = apo.GetDistanciaOrigen() - General.GetListadoApoyos()(i - 1).GetDistanciaOrigen()
                        PlanoGUI.AddMText(CStr(Math.Round(cambia_cmp, 2)), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 7.5 - 1.3, 0, 7, 0)
                    End If
                    PlanoGUI.AddMText(CStr(Math.Round(apo.GetDistanciaOrigen(), 2)), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 17.5 - 1.3, 0, 7, 0)
                    PlanoGUI.AddMText(CStr(Math.Round(apo.GetPrimerNodo().GetZ() + incrementoCota, 2)), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 27.5 - 1.3, 0, 7, 0)
                    PlanoGUI.AddMText($"Nº {apo.GetDenominacion()}", 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 45 - 1.3, 0, 7, 0)

                    ' Only angle supports that are neither first nor last get a value; the others
                    ' show ---. The stored sexagesimal deviation is converted to centesimal and to
                    ' an included angle as configured.
                    If (apo.EsDeAngulo() AndAlso Not (apo.EsPrimerOUltimoApoyo())) Then
                        If (General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal()) Then
                            angulo = apo.GetAnguloSexDesvio()
                        Else
                            angulo = SexagACent(apo.GetAnguloSexDesvio())
                        End If
                        If Not General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio() Then
                            angulo = DesvioAComprendido(General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal(), angulo)
                        End If
                        PlanoGUI.AddMText(CStr(Math.Round(angulo, 2)), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 50 - 1.3, 0, 7, 0)
                    Else : PlanoGUI.AddMText("---", 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 50 - 1.3, 0, 7, 0)
                    End If
                    ' The chosen support's data comes from its DataRow columns. The foundation
                    ' branch compares MONOL/4PATAS with TIPOS_SUJECION(0) using =, which is
                    ' case-insensitive under Option Compare Text. The first type fills two
                    ' foundation rows and the other fills five.
                    If (apo.GetHayApoyoSeleccionado()) Then
                        PlanoGUI.AddMText(apo.GetDenominacionApoyoSeleccionado(-1), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 55 - 1.3, 0, 7, 0)
                        baseTablasTendidos = apo.GetApoyoSeleccionado()
                        PlanoGUI.AddMText(CStr(Math.Round(baseTablasTendidos("D"), 2)), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 70 - 1.3, 0, 7, 0)
                        PlanoGUI.AddMText($"a={ Math.Round(baseTablasTendidos("a"), 2)} c={ Math.Round(baseTablasTendidos("c"), 2)} g={ Math.Round(baseTablasTendidos("g"), 2)}", 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 75 - 1.3, 0, 7, 0)
                        PlanoGUI.AddMText(CStr(Math.Round(baseTablasTendidos("b"), 2)), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 80 - 1.3, 0, 7, 0)
                        PlanoGUI.AddMText(CStr(Math.Round(baseTablasTendidos("Altura suelo_cruceta"), 2)), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 85 - 1.3, 0, 7, 0)


                        If (baseTablasTendidos("MONOL/4PATAS") = TIPOS_SUJECION(0)) Then
                            PlanoGUI.AddMText(TIPOS_SUJECION(0), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 95 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("aFm")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 100 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("hFm")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 105 - 1.3, 0, 7, 0)
                        Else
                            PlanoGUI.AddMText(TIPOS_SUJECION(1), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 95 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("aF4p")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 100 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("HF4p")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 105 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("hmF4p")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 110 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("bF4p")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 115 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText(CStr(baseTablasTendidos("cF4p")), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 120 - 1.3, 0, 7, 0)
                        End If

                        PlanoGUI.AddMText(CStr(Math.Round(baseTablasTendidos("Excavación"), 2)), 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 125 - 1.3, 0, 7, 0)
                        baseTablasTendidos = Nothing
                    End If

                    ' In NL mode the type-and-function row comes from the NL type table. Otherwise
                    ' it joins the function text with S.N. when GetIndexSeguridad is 0, and S.R.
                    ' otherwise.
                    PlanoGUI.AddMText(If(General.EsModoNL(), General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(apo.GetIndexTipoYFuncionApoyoNL).GetDenominacion(), apo.GetTextFuncion() & " - " & If(apo.GetIndexSeguridad() = 0, "S.N.", "S.R.")), 0, apo.GetPrimerNodo().GetX, puntoBase.GetY() - 60 - 1.3, 0, 7, 0)
                    PlanoGUI.AddMText(apo.GetTextArmado(), 0, apo.GetPrimerNodo().GetX, puntoBase.GetY() - 65 - 1.3, 0, 7, 0)
                    PlanoGUI.AddMText(If(apo.GetIndexFuncion() = 0, FUNCIONES_APOYOS(0), FUNCIONES_APOYOS(1)), 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 90 - 1.3, 0, 7, 0)

                    PlanoGUI.AddLine(apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 130, 0, apo.GetPrimerNodo().GetX(), puntoBase.GetY() - 145, 0)
                    ' Span cells are written only for supports that have a left catenary from
                    ' GetCatenariaIZQ(-2), centred halfway between that catenary's minimum and
                    ' maximum X. The (i - 1) lookups below rely on such a support never being at
                    ' index 0.
                    If (Not apo.GetCatenariaIZQ(-2) Is Nothing) Then
                        canton = apo.GetCatenariaIZQ(-2)
                        centroCatenaria = (canton.GetXMaxDER().GetX + canton.GetXMinIZQ().GetX()) / 2
                        PlanoGUI.AddMText($"Nº {i}" & If(General.EsModoNL(), " (" & General.GetParametrosDeCalculo().GetZonasNL(canton.GetIndexZona()).GetDenominacion() & ")", ""), 0, centroCatenaria, puntoBase.GetY() - 130 - 1.3, 0, 7, 0)

                        PlanoGUI.AddMText(CStr(Math.Round(canton.GetVano(), 2)), 0, centroCatenaria, puntoBase.GetY() - 135 - 1.3, 0, 7, 0)
                        PlanoGUI.AddMText(CStr(Math.Round(canton.GetDesnivel(), 2)), 0, centroCatenaria, puntoBase.GetY() - 140 - 1.3, 0, 7, 0)

                        ' The section summary is written at the section's last support, centred
                        ' between the section's first and last support X. It holds the section
                        ' number (GetPosicionCanton + 1), K rounded to a whole number, the end
                        ' supports and the conductor list joined with " - ".
                        If (i = cantonOId.GetIndexApoyoFinal()) Then
                            cantidadKms = (General.GetListadoApoyos()(cantonOId.GetIndexApoyoInicial()).GetPrimerNodo.GetX() + General.GetListadoApoyos()(cantonOId.GetIndexApoyoFinal()).GetPrimerNodo.GetX) / 2
                            PlanoGUI.AddMText($"Nº {canton.GetPosicionCanton() + 1}", 0, cantidadKms, puntoBase.GetY() - 145 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText($"K= {Math.Round(canton.GetKMinima(), 0)}", 0, cantidadKms, puntoBase.GetY() - 150 - 1.3, 0, 7, 0)
                            PlanoGUI.AddMText($"Nº { General.GetListadoApoyos()(cantonOId.GetIndexApoyoInicial()).GetDenominacion() } - Nº {General.GetListadoApoyos()(cantonOId.GetIndexApoyoFinal).GetDenominacion()}", 0, cantidadKms, puntoBase.GetY() - 155 - 1.3, 0, 7, 0)
                            acumuladoConductos = conductoresCanton(0).GetNombre & " (" & conductoresCanton(0).GetNumeroReferencia & ")"
                            For cantConduc As Integer = 1 To conductoresCanton.Count() - 1
                                conductor = conductoresCanton(cantConduc)
                                acumuladoConductos &= " - " & conductor.GetNombre & " (" & conductor.GetNumeroReferencia & ")"
                            Next
                            PlanoGUI.AddMText(acumuladoConductos, 0, cantidadKms, puntoBase.GetY() - 160 - 1.3, 0, 7, 0)
                            PlanoGUI.AddLine(apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 145, 0, apoyo.GetPrimerNodo().GetX(), puntoBase.GetY() - 165, 0)
                        End If

                        ' Sag-tension block geometry: 1 + 2n cells, each 23 wide, for n
                        ' conductors. Example: 2 conductors give 5 cells, 115 wide, starting 57.5
                        ' left of the span centre. The top sits 100 above the higher scaled label
                        ' of the two supports, using the banner text when present and the
                        ' denomination otherwise.
                        cantidadCeldasEnHorizontal = 1 + (2 * conductoresCanton.Length)
                        coordenadasRotuloGuitarra.SetX(centroCatenaria - ((cantidadCeldasEnHorizontal * 23) / 2))
                        If ((Not General.GetListadoApoyos()(i - 1).GetBanderaTextoGUI() Is Nothing)) Then
                            cotaNA = General.GetListadoApoyos()(i - 1).GetBanderaTextoGUI.GetPosicion().GetZ()
                        Else
                            cotaNA = General.GetListadoApoyos()(i - 1).GetDenominacionGUI().GetPosicion().GetZ()
                        End If
                        If ((Not apoyo.GetBanderaTextoGUI() Is Nothing)) Then
                            cotaNA = MaxDouble(cotaNA, apoyo.GetBanderaTextoGUI.GetPosicion().GetZ())
                        Else
                            cotaNA = MaxDouble(cotaNA, apoyo.GetDenominacionGUI().GetPosicion().GetZ())
                        End If
                        coordenadasRotuloGuitarra.SetY(CoordenadaZSegunEscala(cotaNA) + 10 + (10 * 9))

                        If (dibujarTablasTendidos) Then
                            PlanoGUI.SetCurLayerByName("Tablas tendidos__ptw_")
                            ' One block per span, named after both supports and inserted at the
                            ' origin with scale 1. When AddBlock returns 0, the block with that
                            ' name is fetched instead.
                            idVanoR = PlanoGUI.AddBlock($"Tabla de tendidos ({General.GetListadoApoyos()(i - 1).GetDenominacion}-{apoyo.GetDenominacion})", 0.0, 0.0, 0.0)
                            If (idVanoR = 0) Then
                                idVanoR = PlanoGUI.GetBlockByName($"Tabla de tendidos ({General.GetListadoApoyos()(i - 1).GetDenominacion}-{apoyo.GetDenominacion})")
                            End If
                            PlanoGUI.AddInsBlock(PlanoGUI.BlockGetID(idVanoR), 0.0, 0.0, 0.0, 1.0, 0.0)
                            ' Draws nineteen positions 5 apart over 90 units, leaving out 1, 3 and
                            ' 5, so the title, span and conductor lines each get a double-height
                            ' row.
                            For index0 As Integer = 0 To 18 'lineas horizontales del bloque
                                If (Not index0 = 1 And Not index0 = 3 And Not index0 = 5) Then
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddLine(coordenadasRotuloGuitarra.GetX(), coordenadasRotuloGuitarra.GetY() - (index0 * 5), 0.0,
                                                                      coordenadasRotuloGuitarra.GetX() + (cantidadCeldasEnHorizontal * 23), coordenadasRotuloGuitarra.GetY() - (index0 * 5), 0.0))
                                End If
                            Next
                            idListaVanoReg = 0
                            ' Draws verticals for index 0 up to the cell count. Index 0 is the
                            ' left border and starts conductor 0, index 3 is a full divider, odd
                            ' indices above 3 start the next conductor with a full line, and the
                            ' rest are short lines from 20 down. Example with 2 conductors: full
                            ' lines at 0, 69 and 115, short ones at 23, 46 and 92.
                            For index As Integer = 0 To cantidadCeldasEnHorizontal
                                If (index = 0) Then
                                    'Hacemos conductor inicial
                                    conductor = conductoresCanton(idListaVanoReg)
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddLine(coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY(), 0.0,
                                                                    coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY() - 90, 0.0))
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("Tabla tensiones-flechas", 0,
                                                        coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - 1.3, 0, 7, 0))
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText($"Tramo {General.GetListadoApoyos()(i - 1).GetDenominacion}-{General.GetListadoApoyos()(i).GetDenominacion}", 0,
                                                         coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - 5 - 1.3, 0, 7, 0))
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText($"Conductor/es : {conductor.GetNombre} ({conductor.GetNumeroReferencia})", 0,
                                                                                       coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - 12.5 - 1.3, 0, 7, 0))

                                    ' The first conductor's columns are centred on cells 0, 1 and
                                    ' 2: 11.5, 34.5 and 57.5.
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("Condición", 0, coordenadasRotuloGuitarra.GetX() + 11.5, coordenadasRotuloGuitarra.GetY() - 22.5 - 1.3, 0, 7, 0))
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("Ten. (daN)", 0, coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - 22.5 - 1.3, 0, 7, 0))
                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("F (m)", 0, coordenadasRotuloGuitarra.GetX() + 57.5, coordenadasRotuloGuitarra.GetY() - 22.5 - 1.3, 0, 7, 0))
                                    ' Twelve condition rows occupy table rows 6 to 17, at Y
                                    ' offsets 30 to 85 below the top.
                                    For j As Integer = 0 To 11

                                        ' NL mode takes its conditions from the zone's sag set and
                                        ' skips rows that have no climate. The overload cmp from
                                        ' CalcularSobreCarga for that climate feeds both the
                                        ' tension and the sag.
                                        If (General.EsModoNL()) Then
                                            condicionFlecha = General.GetParametrosDeCalculo().GetCondicionesTablaTendidosPlanosNL(canton.GetIndexZona()).GetCondicionesFlecha(j)
                                            If (Not condicionFlecha.GetCondicionDeClima() Is Nothing) Then
                                                PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(condicionFlecha.GetCondicionDeClima.GetDescripcion(), 0, coordenadasRotuloGuitarra.GetX() + 11.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                cmp = conductor.CalcularSobreCarga(General.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable(), condicionFlecha.GetCondicionDeClima())

                                                tensionCable = General.CalcularTense(condicionFlecha.GetCondicionDeClima.GetTemperatura(), condicionFlecha.GetCondicionCable, canton.GetIndexZona(), canton.GetVano(), cantonOId.GetVanoRegulacion(), canton.GetDesnivel(), cmp, conductor, condicionMasDesfavorable, cantonOId, 0, 0, 0)
                                                PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(tensionCable, 0)), 0, coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(General.CalcularFlecha(tensionCable, cmp, cambia_cmp, canton.GetDesnivel()), 2)), 0, coordenadasRotuloGuitarra.GetX() + 57.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                            End If
                                        Else
                                            ' Classic mode labels each row with RellenarCondicion
                                            ' and passes cambia_cmp, the distance to the previous
                                            ' support, into CalcularTense and CalcularFlecha.
                                            condicion = General.GetParametrosDeCalculo().GetCondicionesTendidosPlanos(j)
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(RellenarCondicion(condicion), 0, coordenadasRotuloGuitarra.GetX() + 11.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                            tensionCable = General.CalcularTense(condicion.GetTemperatura(), condicion.GetViento(), condicion.GetHielo(), canton.GetIndexZona(), cambia_cmp, cantonOId.GetVanoRegulacion(), canton.GetDesnivel(), conductor, angSex, cantonOId)
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(tensionCable, 0)), 0, coordenadasRotuloGuitarra.GetX() + 34.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(General.CalcularFlecha(tensionCable, conductor.CalcularSobreCarga(condicion.GetViento, condicion.GetHielo(), canton.GetIndexZona()), cambia_cmp, canton.GetDesnivel()), 2)), 0, coordenadasRotuloGuitarra.GetX() + 57.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                        End If
                                    Next
                                Else
                                    If (index = 3) Then
                                        PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddLine(coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY(), 0.0,
                                                                    coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY() - 90, 0.0))
                                    Else
                                        If ((index > 3) AndAlso (index Mod 2) = 1) Then
                                            ' idListaVanoReg advances once per extra conductor,
                                            ' reaching conductoresCanton.Length - 1 at the last
                                            ' odd index. Example: 2 conductors give index 5 and
                                            ' conductor 1, whose tension and sag are centred at
                                            ' 80.5 and 103.5.
                                            idListaVanoReg += 1
                                            'Hacemos conductor
                                            conductor = conductoresCanton(idListaVanoReg)
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddLine(coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY(), 0.0,
                                                                 coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY() - 90, 0.0))
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("Tabla tensiones-flechas", 0,
                             coordenadasRotuloGuitarra.GetX() + ((index - 1) * 23), coordenadasRotuloGuitarra.GetY() - 1.3, 0, 7, 0))
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText($"Tramo {General.GetListadoApoyos()(i - 1).GetDenominacion}-{General.GetListadoApoyos()(i).GetDenominacion}", 0,
                                                             coordenadasRotuloGuitarra.GetX() + ((index - 1) * 23), coordenadasRotuloGuitarra.GetY() - 5 - 1.3, 0, 7, 0))
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(conductor.GetNombre & " (" & conductor.GetNumeroReferencia & ")", 0,
                                                                                          coordenadasRotuloGuitarra.GetX() + ((index - 1) * 23), coordenadasRotuloGuitarra.GetY() - 12.5 - 1.3, 0, 7, 0))

                                            'Ten. (daN)
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("Ten. (daN)", 0, coordenadasRotuloGuitarra.GetX() + ((index - 1.5) * 23), coordenadasRotuloGuitarra.GetY() - 22.5 - 1.3, 0, 7, 0))
                                            ' F (m)
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText("F (m)", 0, coordenadasRotuloGuitarra.GetX() + ((index - 0.5) * 23), coordenadasRotuloGuitarra.GetY() - 22.5 - 1.3, 0, 7, 0))
                                            For j As Integer = 0 To 11
                                                If (General.EsModoNL()) Then
                                                    condicionFlecha = General.GetParametrosDeCalculo().GetCondicionesTablaTendidosPlanosNL(canton.GetIndexZona()).GetCondicionesFlecha(j)
                                                    If (Not condicionFlecha.GetCondicionDeClima() Is Nothing) Then
                                                        PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(condicionFlecha.GetCondicionDeClima().GetDescripcion(), 0, coordenadasRotuloGuitarra.GetX() + 11.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                        cmp = conductor.CalcularSobreCarga(General.GetParametrosDeCalculo().GetCondicionesClimasNL().GetValorCorteDiametroCable(), condicionFlecha.GetCondicionDeClima())

                                                        tensionCable = General.CalcularTense(condicionFlecha.GetCondicionDeClima.GetTemperatura(), condicionFlecha.GetCondicionCable, canton.GetIndexZona(), canton.GetVano(), cantonOId.GetVanoRegulacion(), canton.GetDesnivel(), cmp, conductor, condicionMasDesfavorable, cantonOId, 0, 0, 0)
                                                        PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(tensionCable, 0)), 0, coordenadasRotuloGuitarra.GetX() + ((index - 1.5) * 23), coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                        PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(General.CalcularFlecha(tensionCable, cmp, cambia_cmp, canton.GetDesnivel()), 2)), 0, coordenadasRotuloGuitarra.GetX() + ((index - 0.5) * 23), coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))

                                                    End If

                                                Else
                                                    condicion = General.GetParametrosDeCalculo().GetCondicionesTendidosPlanos(j)

                                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(RellenarCondicion(condicion), 0, coordenadasRotuloGuitarra.GetX() + 11.5, coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                    tensionCable = General.CalcularTense(condicion.GetTemperatura(), condicion.GetViento(), condicion.GetHielo(), canton.GetIndexZona(), cambia_cmp, cantonOId.GetVanoRegulacion(), canton.GetDesnivel(), conductor, angSex, cantonOId)
                                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(tensionCable, 0)), 0, coordenadasRotuloGuitarra.GetX() + ((index - 1.5) * 23), coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                    PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddMText(CStr(Math.Round(General.CalcularFlecha(tensionCable, conductor.CalcularSobreCarga(condicion.GetViento, condicion.GetHielo(), canton.GetIndexZona()), cambia_cmp, canton.GetDesnivel()), 2)), 0, coordenadasRotuloGuitarra.GetX() + ((index - 0.5) * 23), coordenadasRotuloGuitarra.GetY() - ((j + 6) * 5) - 1.3, 0, 7, 0))
                                                End If
                                            Next
                                        Else
                                            PlanoGUI.BlockAddEntity(idVanoR, PlanoGUI.AddLine(coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY() - 20, 0.0,
                                                                    coordenadasRotuloGuitarra.GetX() + (index * 23), coordenadasRotuloGuitarra.GetY() - 90, 0.0))
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' canton is cleared so the next support cannot reuse this span's catenary.
                        canton = Nothing
                    End If
                    apo = Nothing
                Next
            Next
        End If

        PlanoGUI.SetCurLayerByName("Guitarra__ptw_")
        ' One kilometre mark for each whole 1000 units up to the last support's X. Example: a last
        ' X of 3450 gives 3 marks at 1000, 2000 and 3000, each made of a tick, a cross stroke, a
        ' label and a filled circle of radius 1 in the length row.
        Dim cnv As Integer = If(General.GetListadoApoyos().Count > 0, Math.Truncate(General.GetListadoApoyos().Last().GetPrimerNodo().GetX() / 1000), 0)
        For i As Integer = 1 To cnv
            PlanoGUI.AddLine(i * 1000, puntoBase.GetY() - 35, 0.0, i * 1000, puntoBase.GetY() - 40, 0.0)
            PlanoGUI.AddLine((i * 1000) - 2, puntoBase.GetY() - 37.5, 0.0, (i * 1000) + 2, puntoBase.GetY() - 37.5, 0.0)
            PlanoGUI.AddMText($"Km. {i}", 0, (i * 1000) + 2, puntoBase.GetY() - 35 - 1.3, 0, 6, 0)
            PlanoGUI.EntityPutFilled(PlanoGUI.AddCircle(i * 1000, puntoBase.GetY() - 37.5, 0.0, 1), -1)
        Next
    End Sub

    ''' <summary>
    ''' Formats a condition as the temperature to one decimal plus º, then ice and wind. A factor of
    ''' 1 prints +H or +V, 0.25, 0.5 and 0.75 print fraction signs, any other non-zero factor prints
    ''' its value to one decimal, and zero prints nothing. Commas become dots so the separator does
    ''' not depend on culture. Example: 15, ice 0.5, wind 0.3 give 15º+½H+0.3V; Nothing gives an
    ''' empty string.
    ''' </summary>
    Friend Shared Function RellenarCondicion(ByRef condicion As MClases_Genericas.CCondicionTraccionOFlechasOTendidoOAngDesvCad) As String
        If (Not condicion Is Nothing) Then
            'DECIMALES EN .
            Dim strCondicion As String = CStr(Math.Round(condicion.GetTemperatura(), 1)) & "º"
            If (Not condicion.GetHielo = 0) Then
                If (condicion.GetHielo = 1) Then
                    strCondicion &= "+H"
                ElseIf (condicion.GetHielo = 0.25) Then
                    strCondicion &= "+¼H"
                ElseIf (condicion.GetHielo = 0.5) Then
                    strCondicion &= "+½H"
                ElseIf (condicion.GetHielo = 0.75) Then
                    strCondicion &= "+¾H"
                Else : strCondicion = strCondicion & "+" & Math.Round(condicion.GetHielo, 1) & "H"
                End If
            End If
            If (Not condicion.GetViento = 0) Then
                If (condicion.GetViento = 1) Then
                    strCondicion &= "+V"
                ElseIf (condicion.GetViento = 0.25) Then
                    strCondicion &= "+¼V"
                ElseIf (condicion.GetViento = 0.5) Then
                    strCondicion &= "+½V"
                ElseIf (condicion.GetViento = 0.75) Then
                    strCondicion &= "+¾V"
                Else : strCondicion = strCondicion & "+" & Math.Round(condicion.GetViento, 1) & "V"
                End If
            End If
            Return strCondicion.Replace(",", ".")
        Else : Return ""
        End If
    End Function

#End Region


    'Evento que produce que cuando se cierre la ventana inmediatamente se establezcan unos valores que 
    'indican que hay que volver a establece ciertas configuraciones del plano
    Private Sub FGenerarPlanos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Purges the drawing and the colour records before fading out, then re-enables the MDI
        ' calculation buttons.
        EliminarTodo()
        FormFade(Me, "out")
        FControladorMDI.HabilitarBotonesEnOperacionCalculos(True)
    End Sub


    Private Sub BGuardarPlano_Click(sender As System.Object, e As System.EventArgs) Handles BGuardarPlano.Click
        GuardarPlanoComo(PlanoGUI)
    End Sub

    Private Sub BSalir_Click(sender As System.Object, e As System.EventArgs) Handles BSalir.Click
        Me.Close()
    End Sub

#Region "VISUALIZACION DE DATOS POR DEFECTO"
    Private Sub BRegenerarPlano_Click(sender As System.Object, e As System.EventArgs) Handles BRegenerar.Click
        ' A full rebuild from the current model; DibujarTodo sets colorOriginalEntidades back to
        ' True, so plan colours show as drawn again.
        ReDibujarTodo()
    End Sub

#End Region

    ''' <summary>
    ''' Walks every layer and every entity with the control's first/next calls, where 0 ends each
    ''' list. Text in the allowed layers is turned by π and given the opposite alignment through
    ''' ObtenerAlineacionInversa. For multiline text the original alignment is read first, set to 4
    ''' while the angle changes, and then replaced by its inverse. Only entity types 5 and 19 are
    ''' changed.
    ''' </summary>
    Private Sub InvertirTexto(sender As Object, e As EventArgs) Handles BInvertirTexto.Click
        Dim angulo As Double
        Dim alineacionTexto As VECAD_OCXLib.CADTEXTALIGN
        Dim idCapa As Integer = PlanoGUI.GetFirstLayer()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        While (Not idCapa = 0)
            If (PermitirInvertirTextoEnCapa(idCapa)) Then
                Dim idEntidad As Integer = PlanoGUI.LayerGetFirstEntity(idCapa)
                While (Not idEntidad = 0)
                    Select Case PlanoGUI.EntityGetType(idEntidad)
                        Case 5  'Tipo texto
                            angulo = PlanoGUI.TextGetAngle(idEntidad)
                            PlanoGUI.TextPutAngle(idEntidad, angulo + Math.PI)
                            PlanoGUI.TextPutAlign(idEntidad, ObtenerAlineacionInversa(PlanoGUI.TextGetAlign(idEntidad)))
                        Case 19 'Tipo mtexto
                            angulo = PlanoGUI.MTextGetAngle(idEntidad)
                            alineacionTexto = PlanoGUI.MTextGetAlign(idEntidad)
                            PlanoGUI.MTextPutAlign(idEntidad, 4)
                            PlanoGUI.MTextPutAngle(idEntidad, angulo + Math.PI)
                            PlanoGUI.MTextPutAlign(idEntidad, ObtenerAlineacionInversa(alineacionTexto))
                    End Select
                    idEntidad = PlanoGUI.LayerGetNextEntity(idCapa, idEntidad)
                End While
            End If
            idCapa = PlanoGUI.GetNextLayer(idCapa)
        End While
        PlanoGUI.Update()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' The table, tendido-table, denomination, minimum-height and K layers are never inverted, so
    ''' their text keeps the direction it was drawn in.
    ''' </summary>
    Private Function PermitirInvertirTextoEnCapa(ByVal idCapa As Integer) As Boolean
        If (idCapa = PlanoGUI.GetLayerByName("Denominación apoyos__ptw_") OrElse idCapa = PlanoGUI.GetLayerByName("Altura minima__ptw_") OrElse idCapa = PlanoGUI.GetLayerByName("K catenarias__ptw_") OrElse idCapa = PlanoGUI.GetLayerByName("Guitarra__ptw_") OrElse idCapa = PlanoGUI.GetLayerByName("Tablas tendidos__ptw_")) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Flips colorOriginalEntidades and applies it to every recorded plan entity, setting it back
    ''' to its recorded colour or to 7. Entities on the plan-catenary, support, denomination, trace
    ''' and crossing layers are left as they are. Each entity's layer name is looked up from its id,
    ''' and Regen redraws once after the loop.
    ''' </summary>
    Private Sub CambiarColorPlanta(sender As Object, e As EventArgs) Handles BCambiarColorPlanta.Click
        colorOriginalEntidades = Not colorOriginalEntidades
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim nombreCapa As String
        For Each entidadColor As EntidadColorOriginal In listaIDEntidadesColoresOriginales
            nombreCapa = PlanoGUI.LayerGetName(PlanoGUI.GetLayerByID(PlanoGUI.EntityGetLayerID(entidadColor.id)))
            If (Not (nombreCapa.Equals("Catenarias planta__ptw_") OrElse nombreCapa.Equals("Apoyos__ptw_") OrElse nombreCapa.Equals("Denominación apoyos__ptw_") OrElse nombreCapa.Equals(General.GetNombreCapaTrazado()) OrElse EsCapaCruzamiento(nombreCapa))) Then
                If (colorOriginalEntidades) Then
                    PlanoGUI.EntityPutColor(entidadColor.id, entidadColor.colorOriginal)
                Else
                    PlanoGUI.EntityPutColor(entidadColor.id, 7)
                End If
            End If
        Next
        PlanoGUI.Regen()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
