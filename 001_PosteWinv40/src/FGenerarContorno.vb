' Lets the user turn one or more loaded grids into a single polyline contour shapefile, using
' either a fixed interval or a space-separated list of levels. ShowDialog must be called first
' because it stores the grids and sizes the per-grid temporary path array that BGenerar_Click
' relies on. With one grid, contours are written straight to the final path. With several, each
' grid gets its own temporary shapefile, and CombinarTodosLosShapesFiles appends them into the
' final file before the temporary files are deleted. The resulting path stays available through
' GetRutaSHPFileContorno.
Option Compare Text
Imports VB = Microsoft.VisualBasic

Imports MapWinGIS

Public Class FGenerarContorno

    Dim grids As List(Of MapWinGIS.Grid) = Nothing
    Dim listaSHPTmp As String()

    Private rutaSHPFileContorno As String

    Public Function ShowDialog(ByRef grids As List(Of MapWinGIS.Grid)) As DialogResult

        Me.grids = grids
        ' One slot per grid, so listaSHPTmp(i) always pairs with grids(i) in the generation loop.
        Me.listaSHPTmp = New String(grids.Count - 1) {}

        Return MyBase.ShowDialog()

    End Function

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    Private Sub FGenerarContorno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RDCI.Checked = True
        ' This box is disabled explicitly, so the fixed-levels box starts off whether or not
        ' RDFl's CheckedChanged handler fires when RDCI is checked.
        txtFLInterval.Enabled = False
    End Sub

    Private Sub RdCI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDCI.CheckedChanged
        txtInterval.Enabled = RDCI.Checked
    End Sub

    Private Sub RdFl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDFl.CheckedChanged
        txtFLInterval.Enabled = RDFl.Checked
    End Sub

    ''' <summary>
    ''' Expects a path ending in a four-character extension such as ".shp". Each companion file name
    ''' is built by dropping the last four characters and appending the new extension. Missing files
    ''' raise an exception that is swallowed here.
    ''' </summary>
    Private Sub EliminarShapeFileEnDisco(ByVal rutaSHPFileContorno As String)

        Try
            Kill(rutaSHPFileContorno)
            Kill(Mid(rutaSHPFileContorno, 1, Len(rutaSHPFileContorno) - 4) & "." & MConfiguracion.EXTENSIONES_FICH_SHP_SIG(1))
            Kill(Mid(rutaSHPFileContorno, 1, Len(rutaSHPFileContorno) - 4) & "." & MConfiguracion.EXTENSIONES_FICH_SHP_SIG(2))
            Kill(Mid(rutaSHPFileContorno, 1, Len(rutaSHPFileContorno) - 4) & ".prj")
        Catch
            'No existe, no hay porque borrar nada
        End Try
    End Sub

    Private Sub BGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGenerar.Click
        Dim nombreFicheroRaster As String

        Dim arrNiveles() As Double = Nothing
        Dim esOK As Boolean
        Dim grid As Grid

        If (RDCI.Checked) Then
            txtInterval.Text = VB.Trim(txtInterval.Text)
            If Not IsNumeric(txtInterval.Text) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", RDCI.Text), MsgBoxStyle.Critical, "Dato erróneo")
                Exit Sub
            End If
            ' The output name embeds the interval text, so an interval of 10 produces
            ' Contorno_10.shp in the contour temp folder.
            rutaSHPFileContorno = MConfiguracion.DIRECTORIO_CONTORNO_TMP & "Contorno_" & txtInterval.Text & ".shp"
        Else
            txtFLInterval.Text = VB.Trim(txtFLInterval.Text)
            If Not GetArr(arrNiveles) Then Exit Sub
            ' The levels text is used as typed, so "100 200" produces "Contorno_100 200.shp".
            rutaSHPFileContorno = MConfiguracion.DIRECTORIO_CONTORNO_TMP & "Contorno_" & txtFLInterval.Text & ".shp"
        End If

        ' Generation is refused when FSIG.ExisteCapa reports the bare file name, which stops a
        ' second layer with the same name from being created.
        If (FSIG.ExisteCapa(System.IO.Path.GetFileName(rutaSHPFileContorno))) Then
            MsgBox(String.Format("Ya existe una capa con dicha denominación ({0})", System.IO.Path.GetFileName(rutaSHPFileContorno)), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        'Comprobar que existe la carpeta temporal del marco proyecto
        If Not System.IO.Directory.Exists(MConfiguracion.DIRECTORIO_CONTORNO_TMP) Then
            System.IO.Directory.CreateDirectory(MConfiguracion.DIRECTORIO_CONTORNO_TMP)
        End If

        esOK = True
        grid = Nothing

        For i As Integer = 0 To grids.Count - 1
            grid = grids.Item(i)

            'Si solo hay un grid, se vuelve el archivo shp final sino los temporales que se combinaran 
            If (grids.Count = 1) Then
                ' With a single grid, contours go straight to the final path, so any stale copy is
                ' removed first.
                EliminarShapeFileEnDisco(rutaSHPFileContorno)
                listaSHPTmp(i) = rutaSHPFileContorno
            Else
                listaSHPTmp(i) = MConfiguracion.DIRECTORIO_CONTORNO_TMP & "contorno_tmp_" & i & ".shp"
            End If

            nombreFicheroRaster = grid.Filename
            ' Rasters ending in "arc" or "bgd" are first copied to a GeoTiff in the temp folder,
            ' and that copy is what gets contoured.
            If (nombreFicheroRaster.ToLower.EndsWith("arc") OrElse nombreFicheroRaster.ToLower.EndsWith("bgd")) Then
                Dim formatoRaster As String = nombreFicheroRaster

                'Creando copia del fichero raster para forzar que se cargue en formato GeoTiff
                'y que se guarde la paleta de colores generada para cada tipo de dato
                nombreFicheroRaster = MConfiguracion.DIRECTORIO_CONTORNO_TMP & "\" & System.IO.Path.GetFileNameWithoutExtension(nombreFicheroRaster) & ".tif"

                Try
                    Dim grid_tmp = New MapWinGIS.Grid()
                    grid_tmp.Open(formatoRaster, GridDataType.UnknownDataType, True, GridFileType.UseExtension)
                    grid_tmp.Save(nombreFicheroRaster, GridFileType.GeoTiff)
                    grid_tmp.Close()
                Catch ex As Exception
                    ' A conversion exception is tolerated when a .tif with that name already
                    ' exists on disk, and the existing file is used instead.
                    If (Not System.IO.File.Exists(nombreFicheroRaster)) Then
                        Me.Cursor = Cursors.Default
                        MsgBox("Se ha producido un error a la hora de generar el contorno !", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error en contorno")
                        Return
                    End If
                End Try

            End If

            Dim utilMapWin = New MapWinGIS.Utils
            If (RDCI.Checked) Then
                ' The grid header's NoData value is passed through so those cells produce no
                ' contours.
                esOK = utilMapWin.GenerateContour(nombreFicheroRaster, listaSHPTmp(i), Double.Parse(txtInterval.Text), Double.Parse(grid.Header.NodataValue), False, 0.0) 'Usando intervalo de niveles
            Else
                esOK = utilMapWin.GenerateContour(nombreFicheroRaster, listaSHPTmp(i), 0.0, Double.Parse(grid.Header.NodataValue), False, arrNiveles) 'Usando niveles seleccionados
            End If
            'Si hubo error - salimos
            If Not esOK Then Exit For
        Next i

        If (grids.Count > 1) Then
            If (esOK) Then
                ' The combined output is created fresh, so any earlier file at the final path is
                ' deleted first.
                EliminarShapeFileEnDisco(rutaSHPFileContorno)
                esOK = CombinarTodosLosShapesFiles(listaSHPTmp, rutaSHPFileContorno)
            End If

            'Eliminamos los temporales que no sean null o vacios
            For i As Integer = 0 To listaSHPTmp.Count - 1
                If (Not String.IsNullOrEmpty(listaSHPTmp(i))) Then
                    EliminarShapeFileEnDisco(listaSHPTmp(i))
                End If
            Next i
        End If

        Me.Cursor = Cursors.Default
        ' Success needs both esOK and the final .shp actually existing on disk. Setting
        ' DialogResult closes the modal form, and ShowDialog then returns OK.
        If (esOK AndAlso System.IO.File.Exists(rutaSHPFileContorno)) Then
            MsgBox("El contorno ha sido generado con éxito", MsgBoxStyle.Information, "")
            MyBase.DialogResult = DialogResult.OK
        Else
            MsgBox("Se ha producido un error a la hora de generar el contorno !", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Critical, "Error en contorno")
        End If

    End Sub

    Private Function CombinarShapesFiles(ByRef inSF As MapWinGIS.Shapefile, ByRef outSF As MapWinGIS.Shapefile) As Boolean

        Dim shpIdxOut As Integer
        Dim shp As MapWinGIS.Shape = Nothing

        ' New shapes are appended after any shapes already in outSF, so each input file adds to
        ' the end of the output.
        shpIdxOut = outSF.NumShapes
        For shpIdx As Integer = 0 To inSF.NumShapes - 1
            If (Not outSF.EditInsertShape(inSF.Shape(shpIdx), shpIdxOut)) Then
                MessageBox.Show(outSF.ErrorMsg(outSF.LastErrorCode))
                Return False
            Else
                shpIdxOut += 1
            End If
        Next

        Return True

    End Function

    Private Function CombinarTodosLosShapesFiles(ByRef listaSHPTmp As String(), ByVal rutaSHPFileContorno As String)

        Dim res As Boolean = True

        Dim outSF = New MapWinGIS.Shapefile()
        ' The output is created as a polyline shapefile. Processing stops at the first input that
        ' fails to open or copy, and in that case the output is left without StopEditingShapes or
        ' Close.
        If (outSF.CreateNew(rutaSHPFileContorno, ShpfileType.SHP_POLYLINE)) Then
            For Each shpTmp In listaSHPTmp
                Dim inSF As MapWinGIS.Shapefile = New MapWinGIS.Shapefile()
                If (inSF.Open(shpTmp)) Then

                    If (Not CombinarShapesFiles(inSF, outSF)) Then
                        Return False
                    End If

                    inSF.Close()
                Else
                    Return False
                End If
            Next shpTmp

            ' Commits the inserted shapes, and its result becomes the function's result.
            res = outSF.StopEditingShapes(True, True)
            outSF.Close()
        Else
            Return False
        End If

        Return res

    End Function

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    Private Function GetArr(ByRef dblArr() As Double) As Boolean
        Dim strArr() As String

        ' Splitting is done on single spaces, so "100 200 300" yields three levels. Two spaces in
        ' a row produce an empty entry, which fails IsNumeric and rejects the whole input.
        strArr = txtFLInterval.Text.Split(" ")
        ReDim dblArr(strArr.GetUpperBound(0))
        For i As Integer = 0 To strArr.GetUpperBound(0)
            If Not IsNumeric(strArr(i)) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", RDFl.Text), MsgBoxStyle.Critical, "Dato erróneo")
                Return False
            End If
            dblArr(i) = Convert.ToDouble(strArr(i))
        Next

        Return True

    End Function

    ''' <summary>
    ''' Returns the path computed by the most recent BGenerar click that got past input validation,
    ''' even if generation itself later failed.
    ''' </summary>
    Public Function GetRutaSHPFileContorno() As String
        Return Me.rutaSHPFileContorno
    End Function

End Class
