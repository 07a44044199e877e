Imports System.Windows.Forms
Imports System.Data
<Collection("Ventanas")>
Public Class ZZDebug
    <Fact>
    Public Sub Dbg()
        MConfiguracionEjecutable.General = New CGeneralNL()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        Dim info As New List(Of String)
        Dim u = New Usuario().Luego(Of FZonas_NL)(Sub(f)
                                                      Dim dgv = f.Buscar(Of DataGridView)("DGVZonas")
                                                      info.Add("antes " & dgv.Rows.Count & " cur " & If(dgv.CurrentRow Is Nothing, -9, dgv.CurrentRow.Index) & " val0 [" & Convert.ToString(dgv.Rows(0).Cells(0).Value) & "] edit " & dgv.IsCurrentCellInEditMode & " ctl [" & If(dgv.EditingControl Is Nothing, "-", dgv.EditingControl.Text) & "] addrows " & dgv.AllowUserToAddRows)
                                                      Dim bs = CType(dgv.DataSource, BindingSource)
                                                      Dim dt = CType(bs.DataSource, DataSet).Tables(0)
                                                      info.Add("tabla [" & Convert.ToString(dt.Rows(0)(0)) & "] filas " & dt.Rows.Count & " bs " & bs.Count & " dbi " & If(dgv.Rows(0).DataBoundItem Is Nothing, "null", dgv.Rows(0).DataBoundItem.GetType().Name))
                                                      dgv.EndEdit()
                                                      info.Add("tras EndEdit val0 [" & Convert.ToString(dgv.Rows(0).Cells(0).Value) & "]")
                                                      Dim it = f.Controls.Find("Navegador", True)(0)
                                                      Dim b = CType(it, ToolStrip).Items("BAgregarNuevaZona")
                                                      info.Add("item " & (b IsNot Nothing) & " en " & b.Enabled & " av " & b.Available & " vis " & b.Visible)
                                                      f.Pulsar("BAgregarNuevaZona")
                                                      info.Add("despues " & dgv.Rows.Count)
                                                      f.Pulsar("BAceptar")
                                                  End Sub)
        u.Ejecutar(Function() New FZonas_NL().ShowDialog(MConfiguracionEjecutable.General.GetParametrosDeCalculo, New List(Of Integer)))
        Console.WriteLine(String.Join(vbLf, info) & vbLf & String.Join(vbLf, u.Mensajes))
        Assert.True(False, String.Join(" / ", info) & " // " & String.Join(" | ", u.Mensajes))
    End Sub
End Class
