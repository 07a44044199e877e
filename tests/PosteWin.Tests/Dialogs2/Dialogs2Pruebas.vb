Imports System.Windows.Forms

''' <summary>Manejo de los diálogos modales de la edición de apoyos y cruzamientos y de los listados en las pruebas.</summary>
Friend Module Dialogs2Pruebas

    ''' <summary>Un control del formulario por su nombre.</summary>
    Friend Function Ctl(f As Form, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>
    ''' Hace lo que haría el usuario la próxima vez que se muestre el formulario (una sola vez) y lo cierra si sigue
    ''' abierto; cualquier otra ventana que quede abierta (un mensaje) se cierra y se anota en mensajes.
    ''' </summary>
    Friend Sub AlMostrar(f As Form, accion As Action, Optional mensajes As List(Of String) = Nothing)
        Dim manejador As EventHandler = Nothing
        manejador = Sub()
                        RemoveHandler f.Shown, manejador
                        Dim abiertas = Application.OpenForms.Cast(Of Form).ToList()
                        Dim t As New Timer With {.Interval = 500}
                        AddHandler t.Tick, Sub()
                                               For Each otra In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not abiertas.Contains(x)).ToList()
                                                   If mensajes IsNot Nothing Then mensajes.Add(otra.Text & ": " & String.Join(" ", otra.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                                   otra.Close()
                                               Next
                                           End Sub
                        t.Start()
                        Try
                            accion()
                        Finally
                            t.Stop()
                            If f.Visible Then f.Close()
                        End Try
                    End Sub
        AddHandler f.Shown, manejador
    End Sub

    Friend Sub Pulsar(f As Form, boton As String)
        CType(Ctl(f, boton), Button).PerformClick()
    End Sub

End Module
