Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas

Namespace Dialogs2

    ''' <summary>Manejo de los diálogos modales de la edición de apoyos y cruzamientos y de los listados en las pruebas.</summary>
    Friend Module Dialogs2Pruebas

        Private Const Todos As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

        ''' <summary>La instancia por defecto de un formulario del programa (My.Forms), la que usa el propio programa.</summary>
        Friend Function Ventana(nombre As String) As Form
            Dim forms As Object = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.My.MyProject").GetProperty("Forms", Todos).GetValue(Nothing)
            Return CType(forms.GetType().GetProperty(nombre).GetValue(forms), Form)
        End Function

        ''' <summary>Llama a un método (también privado) de un objeto del programa, o de un módulo si obj es su nombre.</summary>
        Friend Function Ejecutar(obj As Object, metodo As String, ParamArray args() As Object) As Object
            Dim t As Type = If(TypeOf obj Is String, GetType(CGeneral).Assembly.GetType("PosteWin_v4._0." & CStr(obj)), obj.GetType())
            Return t.GetMethods(Todos).First(Function(m) m.Name = metodo AndAlso m.GetParameters().Length = args.Length).Invoke(If(TypeOf obj Is String, Nothing, obj), args)
        End Function

        ''' <summary>Un control (o componente) del formulario por su nombre en el diseñador.</summary>
        Friend Function Ctl(f As Form, nombre As String) As Object
            Return f.GetType().GetProperty(nombre, Todos).GetValue(f)
        End Function

        ''' <summary>
        ''' Hace lo que haría el usuario la próxima vez que se muestre el formulario (una sola vez, ya en su bucle de
        ''' mensajes) y lo cierra si sigue abierto; un mensaje que se abra mientras tanto se cierra.
        ''' </summary>
        Friend Sub AlMostrar(f As Form, accion As Action)
            Dim manejador As EventHandler = Nothing
            manejador = Sub()
                            If Not f.Visible Then Exit Sub
                            RemoveHandler f.VisibleChanged, manejador
                            Dim abiertas = Application.OpenForms.Cast(Of Form).ToList()
                            Dim t As New Timer With {.Interval = 500}
                            AddHandler t.Tick, Sub()
                                                   For Each otra In Application.OpenForms.Cast(Of Form).Where(Function(x) Not abiertas.Contains(x)).ToList()
                                                       otra.Close()
                                                   Next
                                               End Sub
                            f.BeginInvoke(Sub()
                                              t.Start()
                                              Try
                                                  accion()
                                              Finally
                                                  t.Stop()
                                                  If f.Visible Then f.Close()
                                              End Try
                                          End Sub)
                        End Sub
            AddHandler f.VisibleChanged, manejador
        End Sub

        Friend Sub Pulsar(f As Form, boton As String)
            CType(Ctl(f, boton), Button).PerformClick()
        End Sub

    End Module

End Namespace
