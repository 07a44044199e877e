Option Compare Text
Option Explicit On

Imports System.IO
Imports MapWinGIS
Imports System.Collections.Generic
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MConfiguracion
Imports MClases_Genericas

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements MapWinGIS.ICallback

    'Almacena la lista de puntos que ha ido capturando el usuario para dibujar el trazado
    'Almacena en posiciones alternas el Punto y Punto formado por X,Y+AlturaCruzamiento
    'Almacenar de manera temporal los datos de cruzamiento
    'almacena los objetos cruzamiendo que madre cruzamiento que crea ...
    'Indica si hay que cargar las coordenadas x,y de los puntos 


    'Control de Zooms entre niveles 

    'Estado de la cota 
    'Altura que por defecto tiene un punto de cruzamiento
    'Anchura que por defecto tiene un punto de cruzamiento

    Private Sub CargarSIG()
        Dim SIG_actual As CSIG = Nothing

        If MConfiguracionEjecutable.General.GetSIG() Is Nothing  Then
            cotasValidas = False
            ' Defaults used when there is no SIG: crossing height 15 and width 20.
            alturaCruzDefault = 15
            anchuraCruzDefault = 20
            hayQueObtenerCoordenadasPerfil = False
        Else
            SIG_actual = MConfiguracionEjecutable.General.GetSIG()
            cotasValidas = True

            alturaCruzDefault = SIG_actual.GetAlturaCruzDefault()
            anchuraCruzDefault = SIG_actual.GetAnchuraCruzDefault()

            'Ahora, antes de nada, tenemos que cargar las capas del SIG ya que el trazado estara dentro de uno de los grids 
            CargarCapasInnexistentes(SIG_actual.GetListadoCapas())

            'Vaciar las estructuras que almacenan de manera temporal los cambios en los shape files. Esto se hace en el CargarCapasInexistentes
            VaciarEstructurasTmpShapeFiles()

            ' Ahora hay que llamar al metodo para calcular las alturas z del perfil . Para poder hacerlo de manera correcta se pasaria como parametro
            ' capa trazado planta , lista de capas grid y listaCotas validas del SIG
            If Not MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado) Is Nothing Then
                ' Only the first entry of the route layer is used, and it is placed using the SIG
                ' origin offsets.
                ActualizarTrazado(MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado)(0).GetListaPuntos(), MConfiguracionEjecutable.General.GetSIG.GetDistanciaXAlOrigen(), MConfiguracionEjecutable.General.GetSIG.GetDistanciaYAlOrigen(), True)
            Else
                ActualizarTrazado(Nothing, MConfiguracionEjecutable.General.GetSIG.GetDistanciaXAlOrigen(), MConfiguracionEjecutable.General.GetSIG.GetDistanciaYAlOrigen(), True)
            End If
        End If

        map.ZoomToMaxExtents()

        MConfiguracionEjecutable.General.VerificarExistenciaFicherosSIG()

    End Sub
 
    Private Sub VaciarEstructurasTmpShapeFiles()

        'Vaciamos los cambios en los shape files almacenados
        For Each shapeFile As CShapeFile_SIG In shapeFiles

            shapeFile.shapesNuevosCreadosTmp.Clear()
            shapeFile.shapesEliminadosTmp.Clear()

        Next

    End Sub

    Private Sub CargarCapasInnexistentes(ByRef listadoCapas As List(Of CCapaSIG) )
        Dim primeraVez As Boolean = True

            For Each capa As CCapaSIG In listadoCapas
                ' Layers already on the map, matched by file name, are skipped, as are files
                ' missing on disk.
                If Not ExisteCapa(Path.GetFileName(capa.GetRutaAbsoluta())) Then
                    If File.Exists(capa.GetRutaAbsoluta()) Then
                        If capa.GetTipoCapa() = CCapaSIG.ETipoCapa.Grid Then

                            ' Only the first grid opens the colour window, so a colour scheme is
                            ' chosen once and reused for the later grids.
                            If (primeraVez) Then
                                CargarCapa(capa.GetRutaAbsoluta(), Nothing, ETipoAperturaVentanaColorGridSIG.AbrirSinCancelacion)
                                primeraVez = False
                            Else
                                CargarCapa(capa.GetRutaAbsoluta(), Nothing, ETipoAperturaVentanaColorGridSIG.NoAbrir)
                            End If
                        Else
                            'Cargar capa SIG
                            CargarCapa(capa)
                        End If
                    End If
                End If
            Next

    End Sub

    Public Sub VaciarTrazadoYCruzamientos()

        'Hay que eliminar el contenido de las capas tmp para dejar un SIG totalmente limpio
        ActualizarTextoBarraEstado("Insertar un shapefile, grid o imagen !!!")
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpTrazadoPuntos.idShapeFile))
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpTrazadoPolilinea.idShapeFile))
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpCruzamientoPuntos.idShapeFile))
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpCruzamientoPolilinea.idShapeFile))

        'Limpiamos la lista que almacena los puntos actuales
        listaPuntosPerfil.Clear()
        listaPuntosPlanta.Clear()
        listaDatosCruzamientosSIG.Clear()
        'Eliminamos las estructuras de cruzamiento intermedio
        listaCruzamientos.Clear()
        'Estado
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)


        'Redibujar 
        RedibujarSIG()
        ' Cleared here because an empty route has no coordinates left to fetch.
        hayQueObtenerCoordenadasPerfil = False
    End Sub

    Private Sub EliminarCapasQueNoEstanEnLista()

        If Not MConfiguracionEjecutable.General.GetSIG() Is Nothing Then
            'Si hay SIG son los shape files que se han querido editar tendrian que quedar en el. Esta sera una forma de recuperar 
            Dim listaIdsCapasAEliminar As List(Of Integer) = New List(Of Integer)
            Dim listaRutasAbsolutasGuardadas As List(Of String) = New List(Of String)

            'Recuperamos las rutas absolutas de las capas SIG que almacena el SIG
            For Each capa As CCapaSIG In MConfiguracionEjecutable.General.GetSIG().GetListadoCapas()
                listaRutasAbsolutasGuardadas.Add(capa.GetRutaAbsoluta())
            Next

            'Seleccionamos los grids que se han cargado , pero q no estaban en el proyecto original
            For Each idGRid As Integer In grids.Keys
                ' Empty file names are skipped here for the same reason as the in-memory
                ' shapefiles below.
                If (Not String.IsNullOrEmpty(grids.Item(idGRid).GetGrid().Filename)) AndAlso (Not listaRutasAbsolutasGuardadas.Contains(grids.Item(idGRid).GetGrid().Filename)) Then
                    listaIdsCapasAEliminar.Add(idGRid)
                End If
            Next
            'Hacemos lo mismo para las imagenes
            For Each idImg As Integer In images.Keys
                ' A grid and the image built from it share the same id, and deleting the grid also
                ' removes that image. Skipping ids already in grids keeps the id from being queued
                ' twice.
                If (Not grids.ContainsKey(idImg)) AndAlso (Not String.IsNullOrEmpty(images.Item(idImg).GetImagen().Filename)) AndAlso (Not listaRutasAbsolutasGuardadas.Contains(images.Item(idImg).GetImagen().Filename)) Then
                    listaIdsCapasAEliminar.Add(idImg)
                End If
            Next
            For Each capa As CShapeFile_SIG In shapeFiles
                'No se deben borrar los shape files tmp
                If (Not String.IsNullOrEmpty(capa.shapeFile.Filename)) AndAlso (Not listaRutasAbsolutasGuardadas.Contains(capa.shapeFile.Filename)) Then
                    listaIdsCapasAEliminar.Add(capa.idShapeFile)
                End If
            Next

            ' Ids are collected first and deleted afterwards because EliminarCapa removes entries
            ' from grids, images and shapeFiles, which cannot change while they are being
            ' enumerated.
            reseteandoCapas = True
            '***Eliminacion de capas**
            For Each idCapaAEliminar As Integer In listaIdsCapasAEliminar
                ' True skips both the route confirmation and the offer to delete the file from
                ' disk.
                EliminarCapa(idCapaAEliminar, True)
            Next
            reseteandoCapas = False
            'Vaciamos listaIdsCapasAEliminar
            listaIdsCapasAEliminar.Clear()

        Else
            'No hay SIG, hay que librarse de todas las capas cargadas 
            ResetearTodasLasCapas()
        End If


    End Sub

    'Metodo que determina si existe la capa con el nombre pasado por parametro.
    'Esta implementación se debe a que el método TotalPos de la clase Layer no funciona
    Friend Function ExisteCapa(ByVal nombreCapa As String) As Boolean
        Dim idGrid As Integer
        Dim idImg As Integer
        Dim gridTmp As CGrid_SIG
        Dim imgTmp As CImagen_SIG
        Dim shapeFileTmp As CShapeFile_SIG


        ' Grids and images are matched on file name with extension, trimmed and ignoring case.
        nombreCapa = Trim(nombreCapa)

        'Grids
        For Each idGrid In grids.Keys
            gridTmp = grids.Item(idGrid)
            If nombreCapa.ToLower.Equals(Trim(Path.GetFileName(gridTmp.GetGrid().Filename.ToLower))) Then
                Return True
            End If
        Next

        'Images 
        For Each idImg In images.Keys
            imgTmp = images.Item(idImg)
            If nombreCapa.ToLower.Equals(Trim(Path.GetFileName(imgTmp.GetImagen().Filename.ToLower))) Then
                Return True
            End If
        Next

        'BorrarExtensiónNombreFichero
        nombreCapa = Path.GetFileNameWithoutExtension(nombreCapa)

        'shapefiles
        For Each shapeFileTmp In shapeFiles
            If nombreCapa.ToLower.Equals(Trim(shapeFileTmp.nombreCapa.ToLower)) Then
                Return True
            End If
        Next

        Return False
    End Function


    Private Sub BZoomPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomPrev.Click
        If ZoomLevel > 0 Then
            ' Raised around the assignment so that Map_ExtentsChanged, if triggered by it, does
            ' not push this step onto the history and cut off the later entries.
            ZoomingLevels = True
            ZoomLevel -= 1
            map.Extents = ZoomExtents.Item(ZoomLevel)
            ZoomingLevels = False
        End If

    End Sub

    Private Sub BZoomNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomNext.Click
        ' Upper bound is the last stored index, so Next does nothing when already at the newest
        ' view.
        If ZoomLevel < ZoomExtents.Count - 1 Then
            ZoomingLevels = True
            ZoomLevel += 1
            map.Extents = ZoomExtents.Item(ZoomLevel)
            ZoomingLevels = False
        End If
    End Sub

    Private Sub Map_ExtentsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles map.ExtentsChanged
        Dim ext As Extents = map.Extents

        ' Changes made by the Prev/Next buttons are not recorded, and nothing is recorded until
        ' ZoomExtents exists.
        If Not ZoomingLevels AndAlso Not IsNothing(ZoomExtents) Then
            If ZoomLevel <> ZoomExtents.Count - 1 Then
                ' Drops every forward entry past the current level before appending, so a new view
                ' after going back discards the redo steps. With 5 entries and ZoomLevel = 2,
                ' indices 4 and 3 are removed, the new extents go to index 3 and ZoomLevel becomes
                ' 3.
                For i As Integer = ZoomExtents.Count - 1 To ZoomLevel + 1 Step -1
                    ZoomExtents.RemoveAt(i)
                Next
            End If
            ZoomExtents.Add(ext)
            ZoomLevel = ZoomExtents.Count - 1
            ZoomingLevels = False
        End If

        map.Refresh()
    End Sub

    Private Sub FSIG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Desvanecemos el formulario
        FormFade(Me, "out")

        'Cerramos el formulario de coordenadas si estuviera visible ..
        FCoordenadasSIG.Visible = False

        'Eliminamos la linea de cotas que hemos estado dibujando durante la carga del grid
        EliminarLineaDrawing()

        ' Order matters: pending shapefile edits are undone before the route layers are emptied
        ' and the layers not saved in the SIG are removed. The temporary structures are cleared
        ' last.
        If DialogResult = Windows.Forms.DialogResult.Cancel Then
            'Cancelamos los cambios realizados  
            CancelarCambiosShapeFiles()
            'Vaciar el trazado y cruzamientos si los hubiera
            VaciarTrazadoYCruzamientos()
            'Vaciar el contenido del SIG
            EliminarCapasQueNoEstanEnLista()
            'Vaciar estructuras tmp
            VaciarEstructurasTmpShapeFiles()
        ElseIf DialogResult = Windows.Forms.DialogResult.OK Then
            'El SIG aceptado queda guardado en el proyecto
            GuardarSIG()
        End If

    End Sub


    Private Sub BEliminarCapa_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles BEliminarCapa.Click
        'Deseleccionamos los posibles objetos seleccinados de un shape
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        'Identificamos el indice capa seleccionada .
        Dim idCapaABorrar As Integer = leyenda.SelectedLayer

        EliminarCapa(idCapaABorrar)
    End Sub

    'Ahora que existe un SIG que ha podido ser cargado con actividad en distintas sesiones , hay que controlar el borrado de shape files 
    'y reflejar estos borrados en el local SIG. Vamos a hacer que el borrado dispara el cambio en el SIG 
    Private Sub EliminarCapa(ByVal idCapaABorrar As Integer, Optional borrandoCapasAlCargar As Boolean = False)
        ' Position is read before removal so the selection can move to the layer that takes its
        ' place.
        Dim indice As Integer = leyenda.Layers.PositionInGroup(idCapaABorrar)
        Dim rutaArchivoCapaABorrar As String = Nothing
        Dim encontrado As Boolean = False

        'identificar si la capa a borrar es un shapefile o un grid
        If grids.ContainsKey(idCapaABorrar) Then
            Dim gridTmp As CGrid_SIG = grids.Item(idCapaABorrar)
            Dim borrandoGrid As Boolean = True
            'Borrar el grid
            grids.Remove(idCapaABorrar)

            'Ahora es muy posible que el Grid estuviera soportando las alturas
            'El trazado se pasa a confeccionarse en una capa shape, lo que provoca que las alturas ya no estan definidas.
            'Que el usuario tiene que saberlo porque el vuelo se desconfigura
            'Solo en el caso de que borremos el grid y ello provoque que las alturas desparezcan se le preguntara .
            'Para identificarlo , se lanza un recorrido filtrando los puntos de trazado que tienen altura que caigan sobre el grid borrado .
            'Si el recorrido da resultados positivos le preguntariamos 
            For Each punto As CPunto In listaPuntosPlanta
                'Verificamos que el punto no esta soportado por ningun grid
                If Not ExisteCotaValidaEnGrids(punto.GetX(), punto.GetY()) Then
                    ' Checking stops at the first point left without a height; a single answer
                    ' decides for the whole route.
                    If (borrandoCapasAlCargar) OrElse (MessageBox.Show("El borrar este grid implica el borrado del trazado, ¿ Deseas continuar ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        'Hay que borrar el trazado 
                        Me.VaciarTrazadoYCruzamientos()
                    Else
                        borrandoGrid = False
                    End If
                    Exit For
                End If
            Next

            ' When the grid is kept, rutaArchivoCapaABorrar stays Nothing, so the legend entry is
            ' left untouched.
            If borrandoGrid Then
                'Borrado correcto del grid, pasamos a borrar de manera definitiva el fichero
                rutaArchivoCapaABorrar = gridTmp.GetGrid().Filename
                gridTmp.GetGrid.Close()
                ' Removes the image generated from this grid, which is stored under the same id.
                images.Remove(idCapaABorrar)
                hayQueObtenerCoordenadasPerfil = True
            Else
                'No se ha podido borrar el grid, lo devolvemos a su lugar 
                grids.Add(idCapaABorrar, gridTmp)
            End If


        ElseIf images.ContainsKey(idCapaABorrar) Then
            'Borrar la imagen
            rutaArchivoCapaABorrar = images.Item(idCapaABorrar).GetImagen().Filename
            images.Item(idCapaABorrar).GetImagen().Close()
            leyenda.SelectedLayer = -1
            images.Remove(idCapaABorrar)
        Else
            For Each shapeFile As CShapeFile_SIG In shapeFiles
                If shapeFile.idShapeFile = idCapaABorrar Then

                    rutaArchivoCapaABorrar = shapeFile.shapeFile.Filename
                    shapeFile.shapeFile.Close()
                    ' Exit For right after Remove is required, since continuing to enumerate a
                    ' modified list throws.
                    shapeFiles.Remove(shapeFile)
                    encontrado = True
                    Exit For
                End If
            Next
            hayQueObtenerCoordenadasPerfil = True
        End If

        If Not rutaArchivoCapaABorrar Is Nothing Then
            'Se ha borrado la capa de memoria . Preguntamos si queremos borrarla de manera definitiva 
            If Not borrandoCapasAlCargar AndAlso Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetDirectorioProyecto()) AndAlso String.Concat(Path.GetDirectoryName(rutaArchivoCapaABorrar), Path.DirectorySeparatorChar).ToLower.Equals(MConfiguracionEjecutable.General.GetDirectorioSIG().ToLower) Then
                If MessageBox.Show("¿ Deseas eliminar físicamente el archivo asociado a la capa ? " + vbNewLine + "No podra recuperarse", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Grids and images are a single file. A shapefile has companion files, which
                    ' EliminarShapeFileFisicamente handles.
                    If Not encontrado Then
                        File.Delete(rutaArchivoCapaABorrar)
                    Else
                        'Borrar el shapeFile y todos aquelos que estuvieran asociados a el
                        If Not EliminarShapeFileFisicamente(rutaArchivoCapaABorrar) Then
                            MsgBox("Algunos de los archivos asociados al shapefile no ha podido ser borrado. El programa continuará .... ", MsgBoxStyle.Critical, "Error en borrado de fichero")
                        End If
                    End If
                End If
            End If

            leyenda.Layers.Remove(idCapaABorrar)

            SeleccionarCapaSegunPosicion(indice)

        End If


        ' Runs after every deletion attempt, including when the layer was kept or not found.
        DetectarColisiones(True)
    End Sub


    Private Function GetShapeFileTmpSegunId(idShapeFile As Integer) As CShapeFile_SIG
        Dim shapeFileTmp As CShapeFile_SIG = Nothing
        ' The loop reuses the outer variable, so Exit For leaves the match in it for the Return.
        For Each shapeFileTmp In shapeFiles
            If shapeFileTmp.idShapeFile = idShapeFile Then Exit For
        Next

        Return shapeFileTmp
    End Function


    Private Sub CrearShapesPuntosYPolilinea()
        Dim opciones As ShapeDrawingOptions
        '1-Creamos el shapefile en donde se incluiran los puntos del recorrido de la tubería SOBRE PLANTA .
        'Shapefile menor 
        Dim shpTrazadoPlantaPuntos As Shapefile = New Shapefile
        ' An empty path creates the shapefile in memory only. Its Filename stays empty, which
        ' keeps it out of the removal in EliminarCapasQueNoEstanEnLista.
        shpTrazadoPlantaPuntos.CreateNew("", ShpfileType.SHP_POINT)
        opciones = New ShapeDrawingOptions
        opciones.VerticesColor = Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG)
        opciones.LineColor = Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG)
        shpTrazadoPlantaPuntos.DefaultDrawingOptions = opciones
        ' Route, shape-in-creation and crossing-collision layers are each created as a point layer
        ' plus a polyline layer.
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpTrazadoPlantaPuntos, True), shpTrazadoPlantaPuntos, FUNCION_SHAPEFILE.TRAZADO, MapWindow.Interfaces.eLayerType.PointShapefile))

        'Shapefile mayor - Estetica de línea quebrada *capa de poligonos 
        Dim shpTrazadoPlantaPoli As Shapefile = New Shapefile
        shpTrazadoPlantaPoli.CreateNew("", ShpfileType.SHP_POLYLINE)
        opciones = New ShapeDrawingOptions
        opciones.LineColor = Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_LINEA_TRAZA_SIG)
        opciones.LineWidth = 2
        shpTrazadoPlantaPoli.DefaultDrawingOptions = opciones
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpTrazadoPlantaPoli, True), shpTrazadoPlantaPoli, FUNCION_SHAPEFILE.TRAZADO, MapWindow.Interfaces.eLayerType.LineShapefile))

        'Creamos el shapefile en el que emplazaremos el "Trazado dibujado" a la espera de ser volcado sobre la planta.
        'Shapefile menor 
        Dim shpShapeEnCreacionPuntos As Shapefile = New Shapefile
        shpShapeEnCreacionPuntos.CreateNew("", ShpfileType.SHP_POINT)
        opciones = New ShapeDrawingOptions
        opciones.LineColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
        opciones.LineWidth = 2
        shpShapeEnCreacionPuntos.DefaultDrawingOptions = opciones
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpShapeEnCreacionPuntos, True), shpShapeEnCreacionPuntos, FUNCION_SHAPEFILE.SHAPE_A_CREAR, MapWindow.Interfaces.eLayerType.PointShapefile))
        'Shapefile mayor 
        Dim shpShapeEnCreacionPoli As Shapefile = New Shapefile
        shpShapeEnCreacionPoli.CreateNew("", ShpfileType.SHP_POLYLINE)
        opciones = New ShapeDrawingOptions
        opciones.LineColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_LINEA_SHAPE_A_CREAR_SIG)
        opciones.LineWidth = 2
        shpShapeEnCreacionPoli.DefaultDrawingOptions = opciones
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpShapeEnCreacionPoli, True), shpShapeEnCreacionPoli, FUNCION_SHAPEFILE.SHAPE_A_CREAR, MapWindow.Interfaces.eLayerType.LineShapefile))

        'Necesitamos una capa para poder dibujar los segmentos que nos quedan por resolver del cruzamiento pues provocan la no existencia del mismo hasta que se solucionen los puntos en colision.
        Dim shpCruzamientoEnColisionPolilinea As Shapefile = New Shapefile
        shpCruzamientoEnColisionPolilinea.CreateNew("", ShpfileType.SHP_POLYLINE)
        opciones = New ShapeDrawingOptions
        opciones.LineColor = Convert.ToUInt32(COLOR_COLISION_CRUZ_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_COLISION_CRUZ_SIG)
        opciones.LineWidth = 2
        shpCruzamientoEnColisionPolilinea.DefaultDrawingOptions = opciones
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpCruzamientoEnColisionPolilinea, True), shpCruzamientoEnColisionPolilinea, FUNCION_SHAPEFILE.CRUZAMIENTO, MapWindow.Interfaces.eLayerType.LineShapefile))

        'Shapefile menor - Capa de conflicto y solucionar cruzamientos
        Dim shpCruzamientoEnColisionPuntos As Shapefile = New Shapefile
        shpCruzamientoEnColisionPuntos.CreateNew("", ShpfileType.SHP_POINT)
        opciones = New ShapeDrawingOptions
        opciones.LineColor = Convert.ToUInt32(COLOR_COLISION_CRUZ_SIG)
        opciones.VerticesColor = Convert.ToUInt32(COLOR_COLISION_CRUZ_SIG)
        opciones.LineWidth = 2
        shpCruzamientoEnColisionPuntos.DefaultDrawingOptions = opciones
        shapeFiles.Add(New CShapeFile_SIG(map.AddLayer(shpCruzamientoEnColisionPuntos, True), shpCruzamientoEnColisionPuntos, FUNCION_SHAPEFILE.CRUZAMIENTO, MapWindow.Interfaces.eLayerType.PointShapefile))

    End Sub

    Private Function AbrirGrid(ByRef grid As Grid, ByRef rutaFichero As String, ByVal colorEsquema As Integer) As MapWinGIS.Image
        grid.Open(rutaFichero, GridDataType.UnknownDataType, True, GridFileType.UseExtension, Me)
        ' The colour range is set from the grid's minimum and maximum before building the image,
        ' so the colour scheme spans the grid's values.
        Me.EstablecerMinMaxColoresGrid(grid.Minimum, grid.Maximum)

        ActualizarTextoBarraEstado(String.Format("Creando imagen del grid {0} . Espere ...", Path.GetFileNameWithoutExtension(grid.Filename)))

        'Crear la imagen desde el grid
        Dim util As UtilsClass = New UtilsClass()
        ' Me is passed as the ICallback that receives progress from the conversion.
        Return util.GridToImage(grid, Me.gridColorEsquema, Me)

    End Function

    Private Function CargarCapa(ByRef capa As CCapaSIG) As Integer
        ' Abrir el grid
        Dim resultado As Integer = CargarCapa(capa.GetRutaAbsoluta, Nothing, ETipoAperturaVentanaColorGridSIG.AbrirConCancelacion)
        'Si se ha cargado un shapefile es posible que se haya puesto en modo edicion. Recuperaremos el estado de la capa SIG  y dotaremos al shapefile de tipo shape 
        'que corresponda.
        If resultado <> -1 AndAlso capa.GetTipoCapa() = CCapaSIG.ETipoCapa.ShapeFile Then
            Dim shapeTmp As CShapeFile_SIG = GetShapeFileTmpSegunId(resultado)
            shapeTmp.funcionShapeFile = capa.GetFuncionShapefile()
            shapeTmp.tipoCruzamiento = capa.GetTipoCruzamiento()
        End If

        Return resultado
    End Function

    Private Function DeltasIgualesEnGrids() As Boolean
        Dim deltasIguales As Boolean = True

        ' With zero or one grid there is nothing to compare, and the result is True.
        If grids.Count > 1 Then
            Dim dX As Double
            Dim dY As Double
            Dim primero As Boolean = True

            For Each idGrid As Integer In grids.Keys
                If primero Then
                    dX = (grids.Item(idGrid).GetGrid().Header).dX
                    dY = (grids.Item(idGrid).GetGrid().Header).dY
                    primero = False
                Else
                    ' Cell sizes are compared exactly. Grids with dX 5 and 5 match; 5 and 10 make
                    ' the result False.
                    If dX <> (grids.Item(idGrid).GetGrid().Header).dX OrElse dY <> (grids.Item(idGrid).GetGrid().Header).dY Then
                        deltasIguales = False
                        Exit For
                    End If
                End If
            Next

        End If

        Return deltasIguales

    End Function


End Class
