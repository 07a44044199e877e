Imports System.Windows.Forms
Imports Xunit

Partial Public Class CatalogoTests

    <Fact>
    Public Sub CatalogoDeAisladoresGuardaLoAgregadoCambiadoYEliminadoEnLaRejilla()
        Dim ventana As New FEditarAisladores()
        ventana.Show()
        Dim rejilla As DataGridView = Campo(ventana, "DGVTablaAisladores")
        Dim mensajes As List(Of String) = MensajesAl(
            Sub()
                For Each fila In {({"Cadena U120BS (4 elementos)", 22, 0.73, 0.07}), ({"Cadena U160BS (4 elementos)", 26, 0.8, 0.08})}
                    CType(Campo(ventana, "bAnadirAislador"), ToolStripButton).PerformClick()
                    Application.DoEvents()
                    For columna As Integer = 1 To 4
                        Escribir(rejilla, rejilla.Rows.Count - 1, columna, CStr(fila(columna - 1)))
                    Next
                Next
                Escribir(rejilla, 0, 2, CStr(13.5))
                rejilla.CurrentCell = rejilla.Rows(2).Cells(1)
                CType(Campo(ventana, "bEliminarAislador"), ToolStripButton).PerformClick()
                Application.DoEvents()
                Assert.Equal(4, rejilla.Rows.Count)
                CType(Campo(ventana, "BAceptar"), Button).PerformClick()
            End Sub)

        Assert.Empty(mensajes)
        Dim leidos = New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData()
        Assert.Equal({"Cadena U120BS (4 elementos)", "Cadena U160BS (4 elementos)", "Cadena U70BS (3 elementos)", "Cadena U70BS (4 elementos)"}, leidos.Select(Function(f) f.Denominación).OrderBy(Function(n) n).ToArray())
        Assert.Equal(26.0, leidos.Single(Function(f) f.Denominación.StartsWith("Cadena U160BS"))._Peso__kg_, 6)
        Assert.Equal(13.5, leidos.Single(Function(f) f.Denominación.StartsWith("Cadena U70BS (3"))._Peso__kg_, 6)
    End Sub

    ''' <summary>El usuario va a la celda (la rejilla edita al entrar), escribe el texto y lo deja.</summary>
    Private Shared Sub Escribir(rejilla As DataGridView, fila As Integer, columna As Integer, texto As String)
        rejilla.CurrentCell = rejilla.Rows(fila).Cells(columna)
        rejilla.BeginEdit(True)
        rejilla.EditingControl.Text = texto
        rejilla.EndEdit()
        Application.DoEvents()
    End Sub

End Class
