Option Compare Text

Imports MClases_Genericas
Imports MapWindow.Interfaces
Imports MapWinGIS

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements MapWinGIS.ICallback 'Necesario implementarlo para que podamos capturar errores, etc... de la ocx

    'Obtenemos la planta de cada uno de los cruzamientos cuando han detectado la colisión con 1 a n capas. También obtenemos la anchura, que será la distancia en planta, entre ambos puntos desplazados.
    'La anchura será siempre positiva.
    Private Sub AsignarPlantaYAnchuraALosCruzamientos()
        Dim primeraVez As Boolean
        Dim b As Object = Nothing
        Dim p0Planta As Double
        Dim p1Planta As Double
        Dim perfil0Planta As CPolilinea = Nothing
        Dim perfil1Planta As CPolilinea = Nothing
        Dim desplazamiento As Double
        Dim anchura As Double = 0.0

        primeraVez = True
        desplazamiento = ObtenerLongitudTotalTrazado()

        For i As Integer = 0 To listaDatosCruzamientosSIG.Count - 1
            ' listaCruzamientos is read with the same index as listaDatosCruzamientosSIG, so both
            ' lists must have the same length and order. b is declared as Object, so every call on
            ' it is late-bound.
            b = Me.listaCruzamientos(i)

            If listaDatosCruzamientosSIG(i).tipoShapeFile = eLayerType.LineShapefile Then
                Select Case b.GetTipoCruzamiento()
                    ' These types get a single border that follows the layer's nodes exactly. Each
                    ' node is cloned rather than shared. Types not listed in this Select Case are
                    ' left unchanged.
                    Case 0, 1, 6
                        perfil0Planta = New CPolilinea("[LWPOLYLINE]")
                        perfil0Planta.SetTipoLinea("Continuous")
                        perfil0Planta.SetCerrado(False)
                        perfil0Planta.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(b.GetTipoCruzamiento()))
                        perfil0Planta.SetGrosorLinea(2.0)
                        Dim pointTmp As New List(Of CPunto)
                        For Each punto As CPunto In listaDatosCruzamientosSIG(i).listaNodos
                            pointTmp.Add(punto.Clonar())
                        Next
                        perfil0Planta.SetListaPuntos(pointTmp)
                        b.SetEntidadBorder1(perfil0Planta)
                    Case 2, 3, 4, 5, 8
                        ' Half the crossing width is offset to each side of the axis. With a width
                        ' of 10, the borders lie at -5 and +5, which puts them 10 apart.
                        anchura = b.GetAnchuraCruz() / 2
                        perfil0Planta = New CPolilinea("[LWPOLYLINE]")
                        perfil0Planta.SetTipoLinea("Continuous")
                        perfil0Planta.SetCerrado(False)
                        perfil0Planta.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(b.GetTipoCruzamiento()))
                        perfil0Planta.SetGrosorLinea(2.0)
                        perfil0Planta.SetListaPuntos(FPlanos.GetPlanta().CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(i).listaNodos, -anchura))
                        p0Planta = FPlanos.GetPlanta().CalcularDistPuntoOrigen(perfil0Planta.GetListaPuntos(), listaPuntosPlanta)
                        b.SetEntidadBorder1(perfil0Planta)
                        perfil1Planta = New CPolilinea("[LWPOLYLINE]")
                        perfil1Planta.SetTipoLinea("Continuous")
                        perfil1Planta.SetCerrado(False)
                        perfil1Planta.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(b.GetTipoCruzamiento()))
                        perfil1Planta.SetGrosorLinea(2.0)
                        perfil1Planta.SetListaPuntos(FPlanos.GetPlanta().CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(i).listaNodos, +anchura))
                        p1Planta = FPlanos.GetPlanta().CalcularDistPuntoOrigen(perfil1Planta.GetListaPuntos(), listaPuntosPlanta)
                        b.SetEntidadBorder2(perfil1Planta)
                        'Ahora hay que decidir que perfil será el Border1 y cual el Border2. Consideraremos que el perfil 0 es el primer perfil que nos ha indicado el usuario.
                        If (p1Planta < p0Planta) Then
                            'Intercambiamos
                            Dim tmp As CPolilinea = b.GetEntidadBorder1()
                            b.SetEntidadBorder1(b.GetEntidadBorder2())
                            b.SetEntidadBorder2(tmp)
                        End If
                        ' This sets the stored origin distance to the near border, the nearer of
                        ' the two offset borders along the route.
                        b.SetDistanciaPuntoOrigen(MFuncionesGenericas.MinDouble(p0Planta, p1Planta))
                        ' This is the span the crossing takes along the route, not the crossing
                        ' width. When the crossing is oblique it is larger: borders at 115 and 127
                        ' give 12, even for a width of 10.
                        b.SetAnchuraCruzEnTrazado(Math.Abs(p1Planta - p0Planta))
                    ' This type uses the default width, not the crossing's own width. The origin
                    ' distance is set to the nearer of the two offsets, and no border polyline is
                    ' kept.
                    Case 9 'Hay que dejar el objeto sin perfil, ya que éste debe calcularse a través de la sección por completo.
                        p0Planta = FPlanos.GetPlanta().CalcularDistPuntoOrigen(FPlanos.GetPlanta().CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(i).listaNodos, -anchuraCruzDefault / 2), listaPuntosPlanta)
                        p1Planta = FPlanos.GetPlanta().CalcularDistPuntoOrigen(FPlanos.GetPlanta().CalcularNodosLineaParalelaCruz(listaDatosCruzamientosSIG(i).listaNodos, +anchuraCruzDefault / 2), listaPuntosPlanta)
                        b.SetDistanciaPuntoOrigen(MFuncionesGenericas.MinDouble(p0Planta, p1Planta))
                        b.SetAnchuraCruzEnTrazado(Math.Abs(p1Planta - p0Planta))
                        b.SetEntidadBorder1(Nothing)
                End Select
            Else 'Eje-lineal
                ' For layers that are not line shapefiles, the borders get their own copies of
                ' the same nodes (the second only for crossings with two borders). The origin
                ' distance and the width along the route are not touched here.
                If (b.GetTipoCruzamiento() <> 9) Then
                    perfil0Planta = New CPolilinea("[LWPOLYLINE]")
                    perfil0Planta.SetTipoLinea("Continuous")
                    perfil0Planta.SetCerrado(False)
                    perfil0Planta.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(b.GetTipoCruzamiento()))
                    perfil0Planta.SetGrosorLinea(2.0)
                    For Each punto0 As CPunto In listaDatosCruzamientosSIG(i).listaNodos
                        perfil0Planta.InsertarPunto(New CPunto(punto0.GetX, punto0.GetY, punto0.GetZ))
                    Next
                    b.SetEntidadBorder1(perfil0Planta)
                    perfil1Planta = New CPolilinea("[LWPOLYLINE]")
                    perfil1Planta.SetTipoLinea("Continuous")
                    perfil1Planta.SetCerrado(False)
                    perfil1Planta.SetColor(MConfiguracion.COLORES_CRUZAMIENTOS(b.GetTipoCruzamiento()))
                    perfil1Planta.SetGrosorLinea(2.0)
                    For Each punto1 As CPunto In listaDatosCruzamientosSIG(i).listaNodos
                        perfil1Planta.InsertarPunto(New CPunto(punto1.GetX, punto1.GetY, punto1.GetZ))
                    Next
                    If TypeOf b Is CCarretera Then b.SetEntidadBorder2(perfil1Planta)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' This returns False both when the file does not exist and when the delete throws, so callers
    ''' cannot tell the two cases apart.
    ''' </summary>
    Private Function EliminarFicheroFisicamente(ruta As String) As Boolean
        Try
            If (IO.File.Exists(ruta)) Then
                IO.File.Delete(ruta)
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Borramos fisicamente el shapefile. Al borrar el shape borramos tambien el dbf, shp etc.
    Private Function EliminarShapeFileFisicamente(ruta As String) As Boolean
        Dim eliminado As Boolean = False
        Try
            eliminado = EliminarFicheroFisicamente(ruta)
            ' And is used instead of AndAlso so that every delete is still attempted after one
            ' fails. The result is True only if the three main files existed and were deleted,
            ' and the .prj, when present, was deleted too.
            eliminado = eliminado And EliminarFicheroFisicamente(IO.Path.ChangeExtension(ruta, MConfiguracion.EXTENSIONES_FICH_SHP_SIG(1)))
            eliminado = eliminado And EliminarFicheroFisicamente(IO.Path.ChangeExtension(ruta, MConfiguracion.EXTENSIONES_FICH_SHP_SIG(2)))
            eliminado = eliminado And (Not IO.File.Exists(IO.Path.ChangeExtension(ruta, "prj")) OrElse EliminarFicheroFisicamente(IO.Path.ChangeExtension(ruta, "prj")))
        Catch ex As Exception
            'Do nothing. No se han podido borrar los ficheros, pero continuaremos....
        End Try
        Return eliminado
    End Function

    'SIG
    Private Sub BCrearShapeFile_Click(sender As System.Object, e As System.EventArgs) Handles BCrearShapeFile.Click
        Dim shp As Shapefile
        Dim nombreShapeFileCompleto As String
        Dim newIndex As Integer

        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        If (FCrearShapeFileSIG.ShowDialog = Windows.Forms.DialogResult.OK) Then
            newIndex = -1
            shp = New Shapefile
            nombreShapeFileCompleto = ""
            ' With no project directory, the file goes to the temp folder. Otherwise the SIG
            ' directory is joined to the name directly, so it must end with a separator.
            If (String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetDirectorioProyecto())) Then
                nombreShapeFileCompleto = IO.Path.GetTempPath() & FCrearShapeFileSIG.GetNombre & ".shp"
            Else
                nombreShapeFileCompleto = MConfiguracionEjecutable.General.GetDirectorioSIG() & FCrearShapeFileSIG.GetNombre & ".shp"
            End If
            If (IO.File.Exists(nombreShapeFileCompleto)) Then
                If (MessageBox.Show("Ya existe un archivo con dicha denominación en el directorio SIG del proyecto. El archivo será reemplazado ¿ Deseas continuar ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                    ' The result is ignored. If the old files remain, the creation below fails and
                    ' reports the error instead.
                    EliminarShapeFileFisicamente(nombreShapeFileCompleto)
                Else
                    Exit Sub
                End If
            End If
            'Siempre primero intentamos crear el shapefile. Luego ya nos ocuparemos de cargarlo...
            If (shp.CreateNewWithShapeID(nombreShapeFileCompleto, FCrearShapeFileSIG.GetTipo)) Then
                newIndex = InsertarCapa(shp, Nothing, Nothing, True, Nothing)
            Else
                MsgBox("El shapefile no ha sido creado. ShapeFile ya existente ! ", MsgBoxStyle.Critical, "Error en creación shapefile")
            End If
            ' newIndex stays -1 when creation or insertion fails, so the legend and the zoom are
            ' left unchanged.
            If (newIndex <> -1) Then
                Me.ActualizarTextoBarraEstado("Insertar un shapefile, grid o imagen !!!")

                leyenda.SelectedLayer = newIndex
                map.ZoomToMaxExtents()
            End If
        End If
    End Sub

    Private Function ObtenerShapeFileSeleccionado() As CShapeFile_SIG
        Dim shp As CShapeFile_SIG = Nothing
        Dim encontrado As Boolean = False
        ' The flag is needed because the loop variable still holds the last shapefile after the
        ' loop ends. It returns Nothing when the selected layer is a grid or an image.
        For Each shp In shapeFiles
            If (shp.idShapeFile = leyenda.SelectedLayer) Then
                encontrado = True
                Exit For
            End If
        Next
        If (encontrado) Then
            Return shp
        End If
        Return Nothing
    End Function

    'SIG
    Private Sub BEliminarShapeFile_Click(sender As System.Object, e As System.EventArgs) Handles BEliminarShapeFile.Click
        Dim shp As CShapeFile_SIG
        Dim resultado As Windows.Forms.DialogResult
        Dim nombreShapeFile As String

        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        shp = ObtenerShapeFileSeleccionado()
        If (shp IsNot Nothing AndAlso Not String.IsNullOrEmpty(shp.shapeFile.Filename)) Then
            ' resultado starts as No, so a shapefile outside the project's SIG directory is only
            ' removed from the map and never deleted from disk.
            resultado = DialogResult.No
            ' This is a case-insensitive comparison that expects GetDirectorioSIG to end with a
            ' separator, matching the one appended here.
            If ((IO.Path.GetDirectoryName(shp.shapeFile.Filename) & IO.Path.DirectorySeparatorChar).ToLower().Equals(MConfiguracionEjecutable.General.GetDirectorioSIG().ToLower())) Then
                resultado = MsgBox(String.Format("¿ Deseas eliminar el shapefile {0} de forma permanente ? NO podrá recuperarse posteriormente.", IO.Path.GetFileNameWithoutExtension(shp.shapeFile.Filename)), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore, "")
            End If
            Select Case resultado
                Case DialogResult.Cancel
                    'Do nothing
                Case DialogResult.Yes, DialogResult.No
                    'Quitamos la capa. Sólo con Yes se borran además los ficheros
                    nombreShapeFile = shp.shapeFile.Filename
                    If (leyenda.Layers.Remove(leyenda.SelectedLayer)) Then
                        shapeFiles.Remove(shp)
                        If (resultado = Windows.Forms.DialogResult.Yes AndAlso Not EliminarShapeFileFisicamente(nombreShapeFile)) Then
                            'Tenemos la opción de indicar a la capa existente un shapfile ya creado. NO se elimina el shape.
                            MsgBox("Algunos de los archivos asociados al shapefile no ha podido ser borrado. El programa continuará .... ", MsgBoxStyle.Critical, "Error en borrado de fichero")
                        End If
                        leyenda.Refresh()
                        ' A tipoCruzamiento of -1 marks a layer that is not linked to a crossing.
                        ' Only linked layers force collisions and profile coordinates to be
                        ' recomputed.
                        If (shp.tipoCruzamiento <> -1) Then
                            DetectarColisiones(True)
                            hayQueObtenerCoordenadasPerfil = True
                        End If
                    Else
                        'No ha podido ser eliminado el shapefile de la capa
                        MsgBox("El shapefile no ha podido ser eliminado ! ", MsgBoxStyle.Critical, "Error en eliminación del shapefile")
                    End If
            End Select
        Else
            MsgBox("La capa seleccionada ha de ser un shapefile !", MsgBoxStyle.Critical, "")
        End If
    End Sub

    'SIG
    Private Sub BBorrarShape_Click(sender As System.Object, e As System.EventArgs) Handles BBorrarShape.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.ELIMINAR_SHAPE)
    End Sub

    'SIG
    Private Sub BCrearShape_Click(sender As System.Object, e As System.EventArgs) Handles BCrearShape.Click
        Dim shp As CShapeFile_SIG

        shp = ObtenerShapeFileSeleccionado()
        If (shp IsNot Nothing) Then
            ' Switching to CREAR_SHAPE never clears the pending data, so it is fine to store the
            ' target shapefile after this call.
            CambiarModoTrabajo(SIG_ModoTrabajo.CREAR_SHAPE)
            shapeFileTmpACrearShape = shp
            FCoordenadasSIG.Show()
        Else
            CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
            MsgBox("La capa seleccionada ha de ser un shapefile !", MsgBoxStyle.Critical, "")
        End If
    End Sub

    'SIG
    Private Sub CambiarModoTrabajo(nuevoModoTrabajo As SIG_ModoTrabajo)
        EliminarLineaDrawing()
        ' The old mode must be checked before it is overwritten. Pending shape data is discarded
        ' only when leaving CREAR_SHAPE.
        If (modotrabajo = SIG_ModoTrabajo.CREAR_SHAPE AndAlso nuevoModoTrabajo <> SIG_ModoTrabajo.CREAR_SHAPE) Then
            VaciarEstructurasShapeACrear(True)
        End If
        modotrabajo = nuevoModoTrabajo
        ' CREAR_SHAPE has no case here, so the map keeps whatever cursor mode it had before.
        Select Case modotrabajo
            Case SIG_ModoTrabajo.NINGUNO, SIG_ModoTrabajo.ELIMINAR_SHAPE, SIG_ModoTrabajo.QUERY_MODE, SIG_ModoTrabajo.FINALIZANDO_AGREGAR_SUPERFICIE
                Me.map.CursorMode = tkCursorMode.cmNone
            Case SIG_ModoTrabajo.ZOOM_IN
                Me.map.CursorMode = tkCursorMode.cmZoomIn
                EliminarLineaDrawing()
            Case SIG_ModoTrabajo.ZOOM_OUT
                Me.map.CursorMode = tkCursorMode.cmZoomOut
            Case SIG_ModoTrabajo.MOVE_PAN
                Me.map.CursorMode = tkCursorMode.cmPan
        End Select
    End Sub

    'Devolvemos el listado de grids que hay en la configuración del proyecto. 
    Public Function GetListadoGrids() As List(Of MapWinGIS.Grid)
        Dim listado As New List(Of MapWinGIS.Grid)
        For Each idLayer As Integer In grids.Keys
            listado.Add(grids(idLayer).GetGrid())
        Next
        Return listado
    End Function

    Public Function GetImages() As List(Of MapWinGIS.Image)
        Dim listado As New List(Of MapWinGIS.Image)
        For Each idLayer As Integer In images.Keys
            'Compruebo que no es una imagen de un Grid ya cargado
            If Not (grids.ContainsKey(idLayer)) Then
                listado.Add(images(idLayer).GetImagen())
            End If
        Next
        Return listado
    End Function

    ''' <summary>
    ''' With no filter, every shapefile is returned. The list is new, but the CShapeFile_SIG objects
    ''' in it are the same ones held by the form.
    ''' </summary>
    Public Function GetShapesFilesTmp(Optional filtrofuncion() As FUNCION_SHAPEFILE = Nothing) As List(Of CShapeFile_SIG)
        Dim listado As CShapeFile_SIG
        Dim tmp As New List(Of CShapeFile_SIG)
        For Each listado In shapeFiles
            If (filtrofuncion Is Nothing OrElse filtrofuncion.Contains(listado.funcionShapeFile)) Then
                tmp.Add(listado)
            End If
        Next
        Return tmp
    End Function

    ''' <summary>
    ''' Guarda en el SIG del proyecto las capas abiertas (los shapefiles con su función y tipo de cruzamiento) y la
    ''' anchura y altura de cruzamiento por defecto, que son las que CargarSIG vuelve a cargar.
    ''' </summary>
    Private Sub GuardarSIG()
        If MConfiguracionEjecutable.General.GetSIG() Is Nothing Then MConfiguracionEjecutable.General.CrearSIG()
        Dim sigProyecto As CSIG = MConfiguracionEjecutable.General.GetSIG()
        sigProyecto.SetAnchuraCruzDefault(anchuraCruzDefault)
        sigProyecto.SetAlturaCruzDefault(alturaCruzDefault)
        sigProyecto.GetListadoCapas().Clear()
        For Each grid As MapWinGIS.Grid In GetListadoGrids()
            sigProyecto.GetListadoCapas().Add(New CCapaSIG(grid.Filename, CCapaSIG.ETipoCapa.Grid))
        Next
        For Each imagen As MapWinGIS.Image In GetImages()
            sigProyecto.GetListadoCapas().Add(New CCapaSIG(imagen.Filename, CCapaSIG.ETipoCapa.Image))
        Next
        For Each shp As CShapeFile_SIG In GetShapesFilesTmp({FUNCION_SHAPEFILE.USUARIO, FUNCION_SHAPEFILE.CONTORNO})
            Dim capa As New CCapaSIG(shp.shapeFile.Filename, CCapaSIG.ETipoCapa.ShapeFile)
            capa.SetFuncionShapefile(shp.funcionShapeFile)
            capa.SetTipoCruzamiento(shp.tipoCruzamiento)
            sigProyecto.GetListadoCapas().Add(capa)
        Next
    End Sub

    Public Function GetAnchuraCruzDefault() As Double
        Return Me.anchuraCruzDefault
    End Function

    Public Function GetAlturaCruzDefault() As Double
        Return Me.alturaCruzDefault
    End Function

    Public Function GetEsPrimeraVez() As Boolean
        Return Me.esPrimeraVez
    End Function


End Class
