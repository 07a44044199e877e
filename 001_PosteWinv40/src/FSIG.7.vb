' Finds where the planned route polyline crosses user line and polygon layers, turns each crossing
' into a DatosCruzamientoSIGTmp record in listaDatosCruzamientosSIG, and draws the crossings on
' temporary layers. DetectarColisiones drives the flow. It empties the temporary crossing layers
' and the list, then scans every eligible layer. It sorts the records by distance along the route
' with OrdenarColisionesCruzamientos and only then calls CrearCruzamientosEnGUI, so the drawn
' shapes follow that order. Polygon crossings come from pairs of intersection points sorted by
' OrdenarColisionesEnPoligonoSegunDistaciaOrigen, while line crossings yield one record per
' intersection point.
Option Compare Text

Imports System.Windows.Forms
Imports MapWinGIS
Imports MapWindow.Interfaces
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Imports System.IO
Imports System.Media.SoundPlayer
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization
Imports TKTINVUCLib
Imports SharpMap
Imports Chart = System.Windows.Forms.DataVisualization.Charting
Imports MapWinGIS.Grid
Imports System.Math
Imports MapWinGIS.ShpfileType
Imports MapWindow.Interfaces.eLayerType
Imports MapWinGIS._tkPolyBooleanOperation.blOpIntersection
Imports MapWinGIS._tkSnapBehavior.sbUseTolerance

Partial Public Class FSIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when a route vertex falls inside a crossed polygon. In that case the list
    ''' is left empty and the map is redrawn even if representar is False. Otherwise it returns
    ''' True, including when the route has fewer than two plan points and nothing is scanned.
    ''' </summary>
    Private Function DetectarColisiones(Optional ByVal representar As Boolean = True) As Boolean

        ' Both temporary crossing layers and the record list are emptied first, so repeated calls
        ' rebuild the crossings instead of piling up old ones.
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpCruzamientoPolilinea().idShapeFile))
        VaciarShapesCapa(map.GetObject(GetShapeFileTmpCruzamientoPuntos().idShapeFile))
        listaDatosCruzamientosSIG.Clear()


        ' A route needs at least two plan points before it can intersect anything.
        If listaPuntosPlanta.Count > 1 Then

            Dim shpfile As MapWinGIS.Shapefile = Nothing
            Dim sh As MapWinGIS.Shape = Nothing
            ' The first shape of the temporary route polyline layer is the route itself. Its
            ' self-intersection, computed just below into shColisionTrazado, is later used to
            ' filter polygon hits.
            Dim shTrazado As MapWinGIS.Shape = GetShapeFileTmpTrazadoPolilinea().shapeFile.Shape(0)
            Dim shColision As Object = Nothing
            Dim shColisionTrazado As Object = Nothing
            Dim shapeTrazado As MapWinGIS.Shape = Nothing
            Dim datosCruzamiento As DatosCruzamientoSIGTmp = Nothing

            'verificamos si la linea intersecta con algún otro shapeFile:
            shTrazado.GetIntersection(shTrazado, shColisionTrazado)

            For Each shapeFile In Me.shapeFiles

                ' Only user layers whose crossing type has been set, meaning anything but -1, take
                ' part.
                If shapeFile.tipoCruzamiento <> -1 AndAlso shapeFile.funcionShapeFile = FUNCION_SHAPEFILE.USUARIO Then
                    shpfile = shapeFile.shapeFile

                    If shapeFile.tipoShapeFile = LineShapefile OrElse shapeFile.tipoShapeFile = PolygonShapefile Then

                        For j As Integer = 0 To shpfile.NumShapes - 1

                            sh = shpfile.Shape(j)

                            ' Invalid shapes are skipped silently rather than stopping the scan.
                            If sh.IsValid Then
                                Select Case shapeFile.tipoShapeFile
                                    Case LineShapefile
                                        ' Each intersection part can hold several points, and
                                        ' every point becomes its own record. The record carries
                                        ' the elevation from the first valid grid, its distance
                                        ' along the plan polyline and a copy of all vertices of
                                        ' the crossed line, with Z set to 0.
                                        If shTrazado.GetIntersection(sh, shColision) Then
                                            For Each p In shColision
                                                For c As Integer = 0 To p.numPoints - 1
                                                    datosCruzamiento = New DatosCruzamientoSIGTmp
                                                    datosCruzamiento.listaNodos = New List(Of CPunto)

                                                    datosCruzamiento.puntoInterseccionEnPerfil1 = New CPunto(p.point(c).x, p.point(c).y, ObtenerCotaDelPrimerGridValido(p.point(c).x, p.point(c).y))
                                                    datosCruzamiento.distanciaAlOrigen = MFuncionesGenericas.CalcularDistanciaPuntoAlOrigenDeLaPolilinea(listaPuntosPlanta, datosCruzamiento.puntoInterseccionEnPerfil1)

                                                    For x As Integer = 0 To sh.numPoints - 1
                                                        datosCruzamiento.listaNodos.Add(New CPunto(sh.Point(x).x, sh.Point(x).y, 0))
                                                    Next

                                                    datosCruzamiento.tipoCruzamiento = shapeFile.tipoCruzamiento
                                                    datosCruzamiento.tipoShapeFile = shapeFile.tipoShapeFile
                                                    datosCruzamiento.anchuraCruz = anchuraCruzDefault 'Temporal en tanto que no sea configurable

                                                    listaDatosCruzamientosSIG.Add(datosCruzamiento)
                                                Next
                                            Next
                                        End If
                                    Case PolygonShapefile
                                        ' A route vertex inside the polygon means a support sits
                                        ' within the crossing. This aborts the whole detection
                                        ' rather than just skipping this polygon.
                                        If HayCambioAnguloEnMitadDelPoligono(shTrazado, sh) Then
                                            listaDatosCruzamientosSIG.Clear()
                                            DetectarColisiones = False
                                            MsgBox("Se ha detectado un apoyo en mitad de un cruzamiento, revise de nuevo el trazado.", MsgBoxStyle.Exclamation, "")

                                            RedibujarSIG()
                                            Exit Function
                                        End If

                                        If shTrazado.GetIntersection(sh, shColision) Then
                                            ' The sorted points are read in pairs: an even index
                                            ' opens a crossing and the next odd index closes it.
                                            ' For example, points at distances 12 and 27 give one
                                            ' record whose width is 27 - 12 = 15. With an odd
                                            ' count, the last point opens a record that is never
                                            ' added to the list.
                                            Dim xx As List(Of DatosCruzamientoSIGTmp) = OrdenarColisionesEnPoligonoSegunDistaciaOrigen(shColision, shColisionTrazado)

                                            For i As Integer = 0 To xx.Count - 1
                                                If i Mod 2 = 0 Then
                                                    datosCruzamiento = xx.Item(i)
                                                    datosCruzamiento.listaNodos = New List(Of CPunto)
                                                    For x As Integer = 0 To sh.numPoints - 1
                                                        datosCruzamiento.listaNodos.Add(New CPunto(sh.Point(x).x, sh.Point(x).y, 0))
                                                    Next
                                                    datosCruzamiento.puntoInterseccionEnPerfil1 = xx.Item(i).puntoInterseccionEnPerfil1
                                                    datosCruzamiento.tipoCruzamiento = shapeFile.tipoCruzamiento
                                                    datosCruzamiento.tipoShapeFile = shapeFile.tipoShapeFile
                                                Else
                                                    ' datosCruzamiento still refers to the record taken
                                                    ' at the previous even index, so its
                                                    ' distanciaAlOrigen is the entry distance used for
                                                    ' the width.
                                                    datosCruzamiento.puntoInterseccionEnPerfil2 = xx.Item(i).puntoInterseccionEnPerfil1
                                                    datosCruzamiento.anchuraCruz =
                                                        Math.Abs(datosCruzamiento.distanciaAlOrigen - xx.Item(i).distanciaAlOrigen)

                                                    listaDatosCruzamientosSIG.Add(datosCruzamiento)
                                                End If
                                            Next
                                        End If
                                End Select
                            End If
                        Next
                    End If
                End If
            Next

            ' Sorting happens before drawing so that the point and polyline shapes are inserted in
            ' order of distance along the route.
            OrdenarColisionesCruzamientos()
            CrearCruzamientosEnGUI()
        End If

        DetectarColisiones = True
        If representar Then RedibujarSIG()
    End Function

    ''' <summary>
    ''' Collects polygon intersection points, dropping any that exactly match a point of the first
    ''' part of the route's self-intersection. It gives each kept point an elevation and a distance
    ''' along the plan polyline, then sorts them by that distance in ascending order. Both arguments
    ''' are untyped Object values that are iterated and indexed late-bound.
    ''' </summary>
    Private Function OrdenarColisionesEnPoligonoSegunDistaciaOrigen(ByRef colisiones As Object, ByRef colisionesTrazado As Object) As List(Of DatosCruzamientoSIGTmp)

        Dim xx As List(Of DatosCruzamientoSIGTmp) = New List(Of DatosCruzamientoSIGTmp)
        Dim tmp As DatosCruzamientoSIGTmp = New DatosCruzamientoSIGTmp
        Dim iguales As Boolean = False
        Dim g As MapWinGIS.Grid = Nothing
        Dim idxMin As Integer
        Dim p2 As MapWinGIS.Point = Nothing

        For Each p In colisiones
            For c As Integer = 0 To p.numPoints - 1
                p2 = p.point(c)
                iguales = False
                For i As Integer = 0 To colisionesTrazado(0).numPoints - 1
                    ' The coordinate comparison is exact, with no tolerance.
                    If p2.x = colisionesTrazado(0).point(i).x AndAlso p2.y = colisionesTrazado(0).point(i).y Then
                        iguales = True
                        Exit For
                    End If
                Next
                If iguales = False Then
                    tmp = New DatosCruzamientoSIGTmp

                    tmp.puntoInterseccionEnPerfil1 = New CPunto(p2.x, p2.y, ObtenerCotaDelPrimerGridValido(p2.x, p2.y))
                    tmp.distanciaAlOrigen = MFuncionesGenericas.CalcularDistanciaPuntoAlOrigenDeLaPolilinea(listaPuntosPlanta, tmp.puntoInterseccionEnPerfil1)

                    xx.Add(tmp)
                End If
            Next
        Next

        ' Selection sort: each pass finds the smallest remaining distance and swaps it into place.
        ' The strict < keeps the earlier of two equal distances as the minimum.
        idxMin = 0
        tmp = New DatosCruzamientoSIGTmp
        For i As Integer = 0 To xx.Count - 2
            idxMin = i
            For j As Integer = i + 1 To xx.Count - 1
                If xx(j).distanciaAlOrigen < xx(idxMin).distanciaAlOrigen Then
                    idxMin = j
                End If
            Next
            If Not (i = idxMin) Then
                tmp = xx(i)
                xx(i) = xx(idxMin)
                xx(idxMin) = tmp
            End If
        Next

        OrdenarColisionesEnPoligonoSegunDistaciaOrigen = xx

    End Function

    ''' <summary>
    ''' Returns True as soon as any vertex of the route lies inside the polygon, using the shape's
    ''' own point-in-polygon test.
    ''' </summary>
    Private Function HayCambioAnguloEnMitadDelPoligono(ByRef trazado As MapWinGIS.Shape, ByRef poligono As MapWinGIS.Shape) As Boolean

        For i As Integer = 0 To trazado.numPoints - 1
            If poligono.PointInThisPoly(trazado.Point(i)) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Sorts listaDatosCruzamientosSIG in place by distanciaAlOrigen, ascending, using selection
    ''' sort. For example, distances 30, 10, 20: the first pass swaps 10 to the front, giving 10,
    ''' 30, 20. The second pass swaps 20 and 30, ending with 10, 20, 30.
    ''' </summary>
    Private Sub OrdenarColisionesCruzamientos()
        Dim tmp1 As DatosCruzamientoSIGTmp = New DatosCruzamientoSIGTmp
        Dim tmp2 As DatosCruzamientoSIGTmp = New DatosCruzamientoSIGTmp
        Dim idxMin As Integer
        Dim tmp As DatosCruzamientoSIGTmp = New DatosCruzamientoSIGTmp

        For i As Integer = 0 To listaDatosCruzamientosSIG.Count - 2
            tmp1 = listaDatosCruzamientosSIG.Item(i)
            idxMin = i

            For j As Integer = i + 1 To listaDatosCruzamientosSIG.Count - 1
                If listaDatosCruzamientosSIG.Item(j).distanciaAlOrigen < listaDatosCruzamientosSIG.Item(idxMin).distanciaAlOrigen Then
                    idxMin = j
                End If
            Next

            If Not (idxMin = i) Then
                tmp = listaDatosCruzamientosSIG.Item(i)
                listaDatosCruzamientosSIG.Item(i) = listaDatosCruzamientosSIG.Item(idxMin)
                listaDatosCruzamientosSIG.Item(idxMin) = tmp
            End If
        Next
    End Sub

    ''' <summary>
    ''' All polygon crossings go into a single polyline shape, with one two-point part per crossing
    ''' running from entry to exit. Every other crossing becomes its own point shape in the points
    ''' layer. Nothing happens when the list is empty.
    ''' </summary>
    Private Sub CrearCruzamientosEnGUI()

        If listaDatosCruzamientosSIG.Count > 0 Then
            Dim shPol As MapWinGIS.Shape = New MapWinGIS.Shape
            shPol.Create(SHP_POLYLINE)

            Dim shpp As MapWinGIS.Shapefile = map.GetObject(GetShapeFileTmpCruzamientoPolilinea().idShapeFile)
            Dim shpPuntos As MapWinGIS.Shapefile = map.GetObject(GetShapeFileTmpCruzamientoPuntos().idShapeFile)

            Dim pTrazado As MapWinGIS.Point
            Dim pt As CPunto = Nothing

            For i As Integer = 0 To listaDatosCruzamientosSIG.Count - 1
                If listaDatosCruzamientosSIG.Item(i).tipoShapeFile = PolygonShapefile Then

                    ' Each new part starts at the current point count, so every crossing's two
                    ' points form a separate segment instead of joining the previous one.
                    shPol.InsertPart(shPol.numPoints, shPol.NumParts)
                    pTrazado = New MapWinGIS.Point

                    pt = listaDatosCruzamientosSIG.Item(i).puntoInterseccionEnPerfil1
                    pTrazado.x = pt.GetX()
                    pTrazado.y = pt.GetY()
                    pTrazado.Z = pt.GetZ()
                    shPol.InsertPoint(pTrazado, shPol.numPoints)

                    pTrazado = New MapWinGIS.Point
                    pt = listaDatosCruzamientosSIG.Item(i).puntoInterseccionEnPerfil2
                    pTrazado.x = pt.GetX()
                    pTrazado.y = pt.GetY()
                    pTrazado.Z = pt.GetZ()
                    shPol.InsertPoint(pTrazado, shPol.numPoints)
                Else
                    Dim shP As MapWinGIS.Shape = New MapWinGIS.Shape
                    shP.Create(SHP_POINT)

                    pTrazado = New MapWinGIS.Point
                    pt = listaDatosCruzamientosSIG.Item(i).puntoInterseccionEnPerfil1
                    pTrazado.x = pt.GetX()
                    pTrazado.y = pt.GetY()
                    pTrazado.Z = pt.GetZ()
                    shP.InsertPoint(pTrazado, shP.numPoints)

                    ' Each point shape is appended after the layer's existing shapes, keeping the
                    ' sorted order.
                    shpPuntos.EditInsertShape(shP, shpPuntos.NumShapes)
                End If
            Next

            ' The polyline is added only if at least one polygon crossing contributed points, so
            ' no empty shape enters the layer.
            If shPol.numPoints > 0 Then
                shpp.EditInsertShape(shPol, shpp.NumShapes)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first temporary route layer that is not a polyline. If none matches, the For
    ''' Each variable keeps the last entry, so that entry is returned. An empty list returns
    ''' Nothing.
    ''' </summary>
    Friend Function GetShapeFileTmpTrazadoPuntos() As CShapeFile_SIG
        Dim sgs As List(Of CShapeFile_SIG) = GetShapesFilesTmpTrazado()
        Dim sg As CShapeFile_SIG = Nothing
        For Each sg In sgs
            If Not EsUnaPolilinea(sg.shapeFile) Then Exit For
        Next

        Return sg
    End Function

    ''' <summary>
    ''' Same search as above, but for the first polyline layer; DetectarColisiones takes the route
    ''' shape from it.
    ''' </summary>
    Friend Function GetShapeFileTmpTrazadoPolilinea() As CShapeFile_SIG
        Dim sgs As List(Of CShapeFile_SIG) = GetShapesFilesTmpTrazado()
        Dim sg As CShapeFile_SIG = Nothing
        For Each sg In sgs
            If EsUnaPolilinea(sg.shapeFile) Then Exit For
        Next

        Return sg
    End Function

    ''' <summary>
    ''' Same non-polyline search, but over the temporary layers of the shape being created, with the
    ''' same fallback to the last entry.
    ''' </summary>
    Private Function GetShapeFileTmpPuntosShapeACrear() As CShapeFile_SIG
        Dim sgs As List(Of CShapeFile_SIG) = GetShapesFilesTmpShapeACrear()
        Dim sg As CShapeFile_SIG = Nothing
        For Each sg In sgs
            If Not EsUnaPolilinea(sg.shapeFile) Then Exit For
        Next

        Return sg
    End Function


End Class
