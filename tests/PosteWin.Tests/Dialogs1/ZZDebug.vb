Imports System.Windows.Forms
Imports System.Data
<Collection("Ventanas")>
Public Class ZZDebug
    <Fact>
    Public Sub Dbg()
        MConfiguracionEjecutable.General = New CGeneralNL()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        Dim info As New List(Of String)
        For vez = 1 To 2
            Anotar(info, "abiertas " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & ":" & x.Visible)))
            Dim u = New Usuario().Luego(Of FParametrosDeCalculoNL)(Sub(f)
                                                                       Anotar(info, "padre")
                                                                       f.Pulsar("BTiposDeApoyosNL")
                                                                       Anotar(info, "padre tras pulsar")
                                                                   End Sub).Luego(Of FTiposYFuncionesApoyos_NL)(Sub(f)
                                                                          Anotar(info, "shown rows " & f.Buscar(Of DataGridView)("DGVTiposApoyos").Rows.Count)
                                                                          If vez = 1 Then
                                                                              f.Pulsar("BAgregarNuevoTipoDeApoyo")
                                                                              f.Buscar(Of DataGridView)("DGVTiposApoyos").Escribir(1, 0, "tipo 1 ")
                                                                              f.Pulsar("BAceptar")
                                                                          End If
                                                                          f.Pulsar("BCancelar")
                                                                          Anotar(info, "hijo cerrado " & f.Visible)
                                                                      End Sub).Luego(Of FParametrosDeCalculoNL)(Sub(f) f.Pulsar("BCancelar"))
            Dim t As New Timer With {.Interval = 2000}
            AddHandler t.Tick, Sub() Anotar(info, "tick " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & ":" & x.Visible)))
            t.Start()
            Try
                u.Ejecutar(Function() New FParametrosDeCalculoNL().ShowDialog(200))
            Catch ex As Exception
                Anotar(info, ex.GetBaseException().Message)
            End Try
            t.Stop()
            Anotar(info, "tras " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & ":" & x.Visible)) & " msgs " & String.Join("|", u.Mensajes))
        Next
        Assert.True(False, String.Join(" / ", info))
    End Sub
End Class
Module ZZ
    Sub Anotar(info As List(Of String), s As String)
        info.Add(s)
        IO.File.AppendAllText("/tmp/d1info.txt", s & vbLf)
    End Sub
End Module
