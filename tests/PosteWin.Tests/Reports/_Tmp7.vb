Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Namespace Reports
    Public Class Tmp7Tests
        <Fact>
        Public Sub Tmp_Todos()
            Dim general As CGeneral = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New CConfiguracionGeneral())
            general.GetParametrosDeCalculo().GetCondicionesTraccionMaxima().GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5, 0, 0)
            Dim ventana As Form = VentanaPrincipal()
            Invocar(ventana, "CalcularLinea", False)
            Dim t As New Timer With {.Interval = 2000}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal Then Console.WriteLine("MODAL " & f.GetType().Name & " " & f.Text) : f.Close()
                                   Next
                               End Sub
            t.Start()
            Console.WriteLine("showing")
            ventana.Show()
            For i = 1 To 30 : Application.DoEvents() : Next
            Console.WriteLine("shown")
            For Each a As CApoyo In general.GetListadoApoyos : a.SetIndexArmado(1) : Next
            Invocar(ventana, "BGenerarInfTodos_Click", Nothing, EventArgs.Empty)
            For i = 1 To 200 : Application.DoEvents() : Threading.Thread.Sleep(5) : Next
            For Each c In ventana.MdiChildren : Console.WriteLine("child " & c.GetType().Name & " " & c.Text) : Next
            Dim datos = ventana.GetType().GetField("datosGeneracionTodosInformes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            Console.WriteLine("datos " & If(datos Is Nothing, "?", CStr(datos.GetValue(ventana).numInformesTerminados) & "/" & CStr(datos.GetValue(ventana).totalInformes)))
            t.Stop()
        End Sub
    End Class
End Namespace
