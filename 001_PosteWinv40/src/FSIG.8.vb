' Builds the crossings and drives the route workflow on the GIS form, and sets text comparison as
' case-insensitive. Lookup helpers pick layers out of shapeFiles by function and geometry. Each
' button handler first hides the coordinate window and resets the work mode, then opens a dialog
' or edits layers. Route edits and new crossing defaults set hayQueObtenerCoordenadasPerfil.
' BAceptar_Click reads that flag to recompute the profile and rebuild listaCruzamientos through
' CrearCruzamientos before showing the crossings dialog. CancelarCambiosShapeFiles reverts the
' pending shape additions and deletions recorded on each layer.
Option Compare Text

Imports MClases_Genericas
Imports MapWinGIS
Imports PosteWin_v4._0.StaticFunctions
Imports MapWinUtility
Imports MapWindow.Interfaces

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form
    Implements ICallback

#Region "Métodos auxiliares"

    ''' <summary>
    ''' Returns the first polyline among the temporary shape-to-create layers. With no match, the
    ''' loop leaves dest on the last item visited, or Nothing when the collection is empty.
    ''' </summary>
    Private Function GetShapeFileTmpPolilineaShapeACrear() As CShapeFile_SIG
        Dim source = GetShapesFilesTmpShapeACrear()

        Dim dest As CShapeFile_SIG = Nothing
        For Each dest In source
            If EsUnaPolilinea(dest.shapeFile) Then
                Exit For
            End If
        Next

        Return dest
    End Function

    ''' <summary>
    ''' Finds the first CRUZAMIENTO layer whose geometry is not a polyline; as above, dest keeps the
    ''' last layer visited when nothing matches.
    ''' </summary>
    Private Function GetShapeFileTmpCruzamientoPuntos() As CShapeFile_SIG
        Dim dest As CShapeFile_SIG = Nothing

        For Each dest In shapeFiles
            If dest.funcionShapeFile = FUNCION_SHAPEFILE.CRUZAMIENTO AndAlso Not EsUnaPolilinea(dest.shapeFile) Then
                Exit For
            End If
        Next

        Return dest
    End Function

    ''' <summary>
    ''' Same search as the previous function, but it requires the CRUZAMIENTO layer to be a
    ''' polyline.
    ''' </summary>
    Private Function GetShapeFileTmpCruzamientoPolilinea() As CShapeFile_SIG
        Dim dest As CShapeFile_SIG = Nothing

        For Each dest In shapeFiles
            If dest.funcionShapeFile = FUNCION_SHAPEFILE.CRUZAMIENTO AndAlso EsUnaPolilinea(dest.shapeFile) Then
                Exit For
            End If
        Next

        Return dest
    End Function


#End Region

#Region "Métodos SIG"

    Private Sub CrearCruzamientos()
        ' Cleared first, so the list ends up empty rather than stale when the heights are invalid
        ' or there is no crossing data.
        listaCruzamientos.Clear()
        If cotasValidas AndAlso listaDatosCruzamientosSIG.Count > 0 Then
            Dim cruz As Object = Nothing
            Dim contador As Integer = 0
            ' contador gives each crossing a zero-based id and a one-based label; the third item
            ' gets id 2 and the name "Cruzamiento 3".
            For Each itemCruz As DatosCruzamientoSIGTmp In listaDatosCruzamientosSIG
                ' Values 0 to 8 select a specific crossing class; any other value, including 9,
                ' builds the generic class.
                Select Case itemCruz.tipoCruzamiento
                    Case 0 'eshpLineaElectrica
                        cruz = New CLineaElectrica(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 1 'eshpLineaTelecomunicacion
                        cruz = New CLineaTelecomunicacion(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 2 'eshpCarretera
                        cruz = New CCarretera(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 3 'eshpCanada
                        cruz = New CCanada(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 4 'eshpFerrocarrillNOElectrificado
                        cruz = New CFerrocarrilNOElectrificado(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 5 'eshpFerrocarrillElectrificado
                        cruz = New CFerrocarrilElectrificado(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 6 'eshpTeleferico
                        cruz = New CTeleferico(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 7 'eshpEdificio
                        cruz = New CEdificio(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case 8 'eshpRio
                        cruz = New CRio(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                    Case Else 'eshpGenerico
                        cruz = New CCruzGenerico(contador, itemCruz.tipoCruzamiento, "Cruzamiento " + CStr(contador + 1), itemCruz.distanciaAlOrigen)
                End Select

                ' cruz is typed Object, so these setters are bound late, at run time, on whichever
                ' class was created.
                cruz.SetDistMinVert(alturaCruzDefault)

                Select Case itemCruz.tipoCruzamiento
                    ' From a polygon layer these types take their real width measured on the
                    ' route, so the nominal width is -1 and width checking is off. From other
                    ' layers the default width is used and checked.
                    Case 2, 3, 4, 5, 7, 8 'Carretera, Canada, Ferrocarril No Elec., Ferrocarril Elec., Edificio, Río
                        If itemCruz.tipoShapeFile = eLayerType.PolygonShapefile Then
                            cruz.SetAnchuraCruz(-1)
                            cruz.SetAnchuraCruzEnTrazado(itemCruz.anchuraCruz)
                            cruz.SetChequeoAnchura(False)
                        Else
                            cruz.SetAnchuraCruz(anchuraCruzDefault)
                            cruz.SetChequeoAnchura(True)
                        End If
                    ' Type 9 only takes the route width from a polygon. Types 0, 1, 6 and values
                    ' above 9 get no width settings.
                    Case 9
                        If itemCruz.tipoShapeFile = eLayerType.PolygonShapefile Then
                            cruz.SetAnchuraCruzEnTrazado(itemCruz.anchuraCruz)
                        End If

                End Select

                listaCruzamientos.Add(cruz)

                contador += 1
            Next

            ' Called once, after the whole list exists, so every crossing is present before plan
            ' position and width are assigned.
            AsignarPlantaYAnchuraALosCruzamientos()
        End If
    End Sub

#End Region

    Private Sub B3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3D.Click
        FCoordenadasSIG.Visible = False
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)

        If grids.Count > 0 Then
            ' Only the first shape of the route polyline layer is read. Its vertices are copied
            ' into puntosTrazado, which stays Nothing if that shape is missing.
            Dim shp As MapWinGIS.Shape = CType(map.GetObject(GetShapeFileTmpTrazadoPolilinea.idShapeFile), MapWinGIS.Shapefile).Shape(0)
            Dim puntosTrazado As Object() = Nothing

            If Not (shp Is Nothing) Then
                ReDim puntosTrazado(shp.numPoints - 1)
                For i As Integer = 0 To shp.numPoints - 1
                    puntosTrazado(i) = shp.Point(i)
                Next
            End If

            ' The grids go to the dialog in the order the dictionary enumerates its keys.
            Dim grid(grids.Count - 1) As MapWinGIS.Grid
            Dim cont As Integer = 0
            For Each itemGrid As Integer In grids.Keys
                grid(cont) = grids(itemGrid).GetGrid
                cont += 1
            Next

            FTinOpcionesConfiguracionSIG.ShowDialog(grid, puntosTrazado)
        End If
    End Sub

    Public Function GetCantidadCapas(Optional ByVal incluirCapasBasicas As Boolean = True) As Integer

        If incluirCapasBasicas Then
            Return images.Count + shapeFiles.Count
        Else
            ' Excluding the basic layers subtracts a fixed six; for example, 2 images and 10
            ' shapefiles count 12, or 6 without them.
            Return images.Count + shapeFiles.Count - 6
        End If

    End Function

    Private Sub BContorno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BContorno.Click
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)

        If grids.Count > 0 Then
            FCoordenadasSIG.Visible = False

            If FGenerarContorno.ShowDialog(GetListadoGrids) = Windows.Forms.DialogResult.OK Then
                Dim shapeFile As MapWinGIS.Shapefile = New MapWinGIS.Shapefile()
                shapeFile.Open(FGenerarContorno.GetRutaSHPFileContorno())

                ' The layer handle returned by the legend is stored in CShapeFile_SIG, so later
                ' lookups reach this layer through the map.
                Dim iLayer As Integer = leyenda.Layers.Add(shapeFile, True)

                'Poner nombre
                leyenda.Map.LayerName(iLayer) = System.IO.Path.GetFileName(shapeFile.Filename)

                shapeFiles.Add(New CShapeFile_SIG(iLayer, shapeFile, FUNCION_SHAPEFILE.CONTORNO, eLayerType.PolygonShapefile))
            End If

        End If
    End Sub

    Private Sub BCruzamientos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCruzamientos.Click
        FCoordenadasSIG.Visible = False
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)

        ' The dialog starts from the current default width and height. On OK they become the
        ' defaults that CrearCruzamientos applies, and collisions are detected again.
        If FShapeFileCruzamientosSIG.ShowDialog(shapeFiles, anchuraCruzDefault, alturaCruzDefault) = Windows.Forms.DialogResult.OK Then
            anchuraCruzDefault = FShapeFileCruzamientosSIG.GetAnchuraCruz
            alturaCruzDefault = FShapeFileCruzamientosSIG.GetAltura

            DetectarColisiones(True)
            hayQueObtenerCoordenadasPerfil = True
        End If
    End Sub

    Private Sub BEliminarUltimoNodoTrazado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BEliminarUltimoNodoTrazado.Click
        ' The points layer, listaPuntosPlanta and the polyline vertices stay index-aligned, so
        ' deleting the last point shape also drops the last plan point and the last vertex.
        Dim shapeFile As MapWinGIS.Shapefile = GetShapeFileTmpTrazadoPuntos.shapeFile

        If shapeFile.NumShapes > 0 Then
            If shapeFile.EditDeleteShape(shapeFile.NumShapes - 1) Then
                listaPuntosPlanta.RemoveAt(listaPuntosPlanta.Count - 1)

                Dim shp As MapWinGIS.Shape = GetShapeFileTmpTrazadoPolilinea.shapeFile.Shape(0)

                ' While the polyline still has vertices, its last one is removed and collisions
                ' are recomputed; otherwise the map is only redrawn.
                If Not (shp Is Nothing) AndAlso shp.numPoints > 0 Then
                    Dim shapeAux = GetShapeFileTmpTrazadoPolilinea.shapeFile.Shape(0)

                    shp.DeletePoint(shp.numPoints - 1)
                    'AÑADIDO--------------
                    DetectarColisiones(True)
                    '---------------------
                Else
                    RedibujarSIG()
                End If

            End If

            ' Set whenever the points layer had shapes, even when the deletion returned False.
            hayQueObtenerCoordenadasPerfil = True
        End If

        ' Re-entering the current mode keeps node insertion active after a deletion; any other
        ' mode is reset.
        If modotrabajo = SIG_ModoTrabajo.INSERTAR_NODO_TRAZADO Then
            CambiarModoTrabajo(SIG_ModoTrabajo.INSERTAR_NODO_TRAZADO)
        Else
            CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)
        End If

    End Sub

#Region "Aceptar"

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        FCoordenadasSIG.Visible = False
        CambiarModoTrabajo(SIG_ModoTrabajo.NINGUNO)

        ' The profile and crossings are rebuilt only when the route or the crossing settings
        ' changed since the last computation.
        If hayQueObtenerCoordenadasPerfil Then
            ObtenerCoordenadasPerfil()

            If ComprobarCotasValidas() Then 'Hay cotas
                CrearCruzamientos()
            Else
                MsgBox("No se han encontrado cotas válidas, se recomienda reiniciar el trazado.", MsgBoxStyle.Critical, "")

            End If

        End If

        ' The form accepts when there is no route or its heights are valid; if crossings exist,
        ' the crossings dialog must also return OK.
        If listaPuntosPlanta.Count = 0 OrElse cotasValidas Then
            If listaCruzamientos.Count <> 0 Then
                If FCruzDetectadosSIG.ShowDialog(listaCruzamientos, listaDatosCruzamientosSIG, listaPuntosPlanta) = Windows.Forms.DialogResult.OK Then
                    listaCruzamientos = FCruzDetectadosSIG.GetListaCuzamientos

                    ' Setting DialogResult on a form shown modally closes it with that result.
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            Else
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If

    End Sub

#End Region


#Region "Interceptar elementos abandonados"

    ''' <summary>
    ''' Reverts uncommitted edits on every layer: shapes deleted during the session are added back,
    ''' and newly drawn ones are removed.
    ''' </summary>
    Private Sub CancelarCambiosShapeFiles()
        For Each itemShape As CShapeFile_SIG In shapeFiles
            'Elementos eliminados
            For Each itemShapeAux As MapWinGIS.Shape In itemShape.shapesEliminadosTmp
                itemShape.shapeFile.EditAddShape(itemShapeAux)
            Next
            'Elementos dibujados que se han abandonado
            For Each itemShapeAux As MapWinGIS.Shape In itemShape.shapesNuevosCreadosTmp
                ' Depends on GetIndexShape matching the shape by reference.
                itemShape.shapeFile.EditDeleteShape(GetIndexShape(itemShape.shapeFile, itemShapeAux))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Linear search by object identity (Is), not by geometry. Returns the first matching index, or
    ''' -1 when no shape matches.
    ''' </summary>
    Public Function GetIndexShape(ByRef shapeFileTmp As Shapefile, ByRef shape As Shape) As Integer

        For i As Integer = 0 To shapeFileTmp.NumShapes - 1

            If shape Is shapeFileTmp.Shape(i) Then
                Return i
            End If

        Next

        Return -1

    End Function

#End Region


End Class
