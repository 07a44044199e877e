Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas

Namespace GIS

''' <summary>Datos y accesos comunes de las pruebas del SIG: un grid de cotas y shapefiles hechos por la prueba.</summary>
Friend Module GisPruebas
    Friend ReadOnly Directorio As String = Path.Combine(Path.GetTempPath(), "gis_pruebas_" & Process.GetCurrentProcess().Id)

    ''' <summary>Grid ASCII de 50 x 50 celdas de 10 m con esquina en (1000, 2000): la cota de la columna c es 100 + c.</summary>
    Friend Function CrearGrid(nombre As String) As String
        Directory.CreateDirectory(Directorio)
        Dim ruta As String = Path.Combine(Directorio, nombre & ".asc")
        Dim filas As New List(Of String) From {"ncols 50", "nrows 50", "xllcorner 1000", "yllcorner 2000", "cellsize 10", "NODATA_value -9999"}
        For f As Integer = 0 To 49
            filas.Add(String.Join(" ", Enumerable.Range(0, 50).Select(Function(c) (100 + c).ToString())))
        Next
        File.WriteAllLines(ruta, filas)
        Return ruta
    End Function

    Friend Function CrearShapefile(nombre As String, tipo As MapWinGIS.ShpfileType, ParamArray xy() As Double) As String
        Directory.CreateDirectory(Directorio)
        Dim ruta As String = Path.Combine(Directorio, nombre & ".shp")
        Dim sf As New MapWinGIS.Shapefile
        sf.CreateNewWithShapeID(ruta, tipo)
        Dim forma As New MapWinGIS.Shape
        forma.Create(tipo)
        For i As Integer = 0 To xy.Length - 1 Step 2
            forma.InsertPoint(New MapWinGIS.Point With {.x = xy(i), .y = xy(i + 1)}, forma.numPoints)
        Next
        sf.EditAddShape(forma)
        sf.StopEditingShapes(True, True)
        Return ruta
    End Function

    ''' <summary>Llama a un método del formulario como lo hace el propio formulario (también los privados).</summary>
    Friend Function Llamar(obj As Object, metodo As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = obj.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(obj, args)
    End Function

    Friend Function Campo(obj As Object, nombre As String) As Object
        Return obj.GetType().GetField(nombre, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(obj)
    End Function

    ''' <summary>Instancia por defecto de un formulario del programa (My.Forms), la que usa el propio programa.</summary>
    Friend Function Formulario(nombre As String) As Form
        Dim forms As Object = GetType(FSIG).Assembly.GetType("PosteWin_v4._0.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(nombre).GetValue(forms), Form)
    End Function

    Friend Function NuevoSIG() As FSIG
        Return New FSIG()
    End Function

    ''' <summary>Abre la ventana de planos, como al arrancar el programa: su planta calcula los cortes del trazado con los grids.</summary>
    Friend Sub AbrirPlanos()
        If Not Formulario("FPlanos").Visible Then Formulario("FPlanos").Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Lo que hace el usuario la próxima vez que se muestra el formulario (una sola vez).</summary>
    Friend Sub AlMostrar(f As Form, accion As Action)
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                RemoveHandler f.Shown, h
                accion()
            End Sub
        AddHandler f.Shown, h
    End Sub

    Friend Function CargarCapa(sig As FSIG, ruta As String) As Integer
        Return CInt(Llamar(sig, "CargarCapa", ruta, Nothing, ETipoAperturaVentanaColorGridSIG.NoAbrir))
    End Function

    ''' <summary>Dibuja el trazado con el ratón como el usuario: botón de insertar nodos, un clic en cada vértice y el botón derecho para acabar.</summary>
    Friend Sub TrazarConElRaton(sig As FSIG, ParamArray xy() As Double)
        Dim map As AxMapWinGIS.AxMap = Campo(sig, "_map")
        Llamar(sig, "BInsertarNodoTrazado_Click", sig, EventArgs.Empty)
        Dim x, y As Double
        For i As Integer = 0 To xy.Length - 1 Step 2
            map.ProjToPixel(xy(i), xy(i + 1), x, y)
            Llamar(map, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(x), CInt(y), 0))
        Next
        Llamar(map, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, CInt(x), CInt(y), 0))
    End Sub

    Friend Sub Trazar(sig As FSIG, ParamArray xy() As Double)
        Dim puntos As New List(Of CPunto)
        For i As Integer = 0 To xy.Length - 1 Step 2
            puntos.Add(New CPunto(xy(i), xy(i + 1), 0))
        Next
        sig.ActualizarTrazado(puntos)
    End Sub
End Module

End Namespace
