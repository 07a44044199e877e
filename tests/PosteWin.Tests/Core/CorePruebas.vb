Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas

''' <summary>Línea pequeña hecha por las pruebas del núcleo y acceso a los módulos Friend del programa.</summary>
Friend Module CorePruebas
    Friend ReadOnly Directorio As String = Path.Combine(Path.GetTempPath(), "core_pruebas_" & Process.GetCurrentProcess().Id)

    ''' <summary>Llama a un método (también Friend o Private) de un módulo del programa.</summary>
    Friend Function LlamarModulo(modulo As String, metodo As String, ParamArray args() As Object) As Object
        Dim t As Type = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0." & modulo)
        Dim m As MethodInfo = t.GetMethods(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(Nothing, args)
    End Function

    ''' <summary>La instancia por defecto de un formulario del programa (My.Forms), la misma que usa el código del programa.</summary>
    Friend Function Formulario(nombre As String) As Form
        Dim t As Type = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.My.MyProject")
        Dim forms As Object = t.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(nombre).GetValue(forms), Form)
    End Function

    ''' <summary>Llama a un método (también privado) de un objeto del programa.</summary>
    Friend Function Llamar(obj As Object, metodo As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = obj.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(obj, args)
    End Function

    ''' <summary>Un proyecto nuevo con los parámetros de cálculo por defecto.</summary>
    Friend Function NuevoGeneral() As CGeneral
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        Return MConfiguracionEjecutable.General
    End Function

    ''' <summary>Tres apoyos en línea recta (vanos de 100 y 150 m, el del medio 5 m más alto) unidos por sus catenarias.</summary>
    Friend Sub CrearLineaTresApoyos(general As CGeneral)
        Dim xs() As Double = {0, 100, 250}
        Dim zs() As Double = {200, 205, 200}
        For i As Integer = 0 To 2
            general.GetListadoApoyos.Add(New CApoyo(New CPunto(xs(i), 0, zs(i)), 14, If(i = 1, 0, 3), False, Nothing, 0, 0, 0, 0, 0, CStr(i + 1), 0))
        Next
        For i As Integer = 1 To 2
            Dim catenaria As New CCatenaria(0)
            catenaria.SetEsPreferente(True)
            general.GetListadoApoyos(i - 1).SetCatenariaDER(catenaria, 0)
            general.GetListadoApoyos(i).SetCatenariaIZQ(catenaria, 0)
        Next
    End Sub
End Module
