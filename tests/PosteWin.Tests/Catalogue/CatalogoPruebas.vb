Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

' Datos y accesos comunes de las pruebas de los catálogos: una copia de las bases de datos que se entregan.
Partial Public Class CatalogoTests
    Private Shared ReadOnly Programa As Assembly = GetType(FEditarConductores).Assembly

    ''' <summary>
    ''' Copia la carpeta Config entregada junto al programa en una carpeta de la prueba y apunta a ella las tres
    ''' bases de datos (|DataDirectory| y CONEXION_SGBD_APOYOS) y la carpeta de configuración (ficheros de apoyos).
    ''' </summary>
    Private Shared Function PrepararBasesDeDatos() As String
        Dim origen As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")
        Dim destino As String = Path.Combine(Path.GetTempPath(), "catalogo_pruebas_" & Guid.NewGuid().ToString("N"), "Config")
        For Each fichero As String In Directory.GetFiles(origen, "*", SearchOption.AllDirectories)
            Dim copia As String = Path.Combine(destino, fichero.Substring(origen.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(copia))
            File.Copy(fichero, copia)
        Next
        AppDomain.CurrentDomain.SetData("DataDirectory", destino)
        Modulo("MConfiguracion").GetField("CONEXION_SGBD_APOYOS").SetValue(Nothing, "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & destino & "\DBMS_Apoyos_Evravel.mdb;")
        Modulo("MRestaurarGuardarConfiguraciones").GetField("directorioConfiguracion", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, destino & "\")
        Modulo("MSGBDElegirApoyos").GetField("ds_sgbd", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        MConfiguracionEjecutable.General = New MClases_Genericas.CGeneral()
        Llamar(Modulo("MRestaurarGuardarConfiguraciones"), "ComprobarYEstablecerConfiguracion")
        Return destino
    End Function

    Private Shared Function Modulo(nombre As String) As Type
        Return Programa.GetType("PosteWin_v4._0." & nombre, True)
    End Function

    ''' <summary>Llama a un método (también privado o de un módulo) como lo hace el propio programa.</summary>
    Private Shared Function Llamar(obj As Object, metodo As String, ParamArray args() As Object) As Object
        Dim tipo As Type = If(TypeOf obj Is Type, CType(obj, Type), obj.GetType())
        Dim m As MethodInfo = Nothing
        Do While m Is Nothing
            m = tipo.GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).
                FirstOrDefault(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
            tipo = tipo.BaseType
        Loop
        Return m.Invoke(If(TypeOf obj Is Type, Nothing, obj), args)
    End Function

    Private Shared Function Campo(obj As Object, nombre As String) As Object
        Dim tipo As Type = obj.GetType()
        Do
            Dim f As FieldInfo = tipo.GetField(nombre, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If f IsNot Nothing Then Return f.GetValue(obj)
            Dim p As PropertyInfo = tipo.GetProperty(nombre, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(obj)
            tipo = tipo.BaseType
        Loop
    End Function

    ''' <summary>
    ''' Cuando se abra el siguiente cuadro modal, el usuario lo rellena (antes) y pulsa su botón; a un mensaje le
    ''' contesta con el primero (Sí). Un cuadro que no se cierra con el botón se cancela, para que la prueba falle y no se quede esperando.
    ''' </summary>
    Private Shared Sub PulsarAlAbrir(boton As String, Optional antes As Action(Of Form) = Nothing)
        Dim reloj As New Timer With {.Interval = 100}
        Dim visto As Form = Nothing
        AddHandler reloj.Tick, Sub()
                                   Dim cuadro As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If cuadro Is Nothing OrElse (visto IsNot Nothing AndAlso Not visto.Visible) Then
                                       If visto IsNot Nothing Then reloj.Stop()
                                   ElseIf visto IsNot Nothing Then
                                       cuadro.DialogResult = DialogResult.Cancel
                                   Else
                                       visto = cuadro
                                       If antes IsNot Nothing Then antes(cuadro)
                                       Dim b As Button = If(boton = "", Descendientes(cuadro).OfType(Of Button)().First(), CType(cuadro.Controls.Find(boton, True).First(), Button))
                                       cuadro.BeginInvoke(New Action(AddressOf b.PerformClick))
                                   End If
                               End Sub
        reloj.Start()
    End Sub

End Class
