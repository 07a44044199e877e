Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Dialogs2

    ''' <summary>Editor de los puntos topográficos del perfil: su tabla se enlaza a la tabla de puntos del diseñador.</summary>
    Public Class PuntosTopograficosTests

        <Fact>
        Public Sub ElEditorMuestraLosPuntosDelPerfil()
            CrearLineaTresApoyos().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim f As Form = Ventana("FEditarPuntosTopograficos")
            Ejecutar(VentanaPrincipal(), "BPuntosTopograficos_Click", Nothing, EventArgs.Empty)
            Try
                ' La ventana principal no se muestra en las pruebas, ni su hija: la tabla toma su contexto de enlace y lo que
                ' hace el editor al mostrarse se hace aquí.
                Dim dgv = CType(Ctl(f, "DGVPuntosTopograficos"), DataGridView)
                dgv.BindingContext = f.BindingContext
                Ejecutar(f, "FEditPuntosTopograficos_Shown", f, EventArgs.Empty)
                Assert.Equal({"1", "2", "3"}, dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
                Assert.Equal(100.0, CDbl(dgv.Rows(1).Cells(1).Value))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub UnPuntoSinDistanciaSeRechazaAlAceptar()
            CrearLineaTresApoyos().SetConfiguracionGeneral(New CConfiguracionGeneral())
            Dim f As Form = Ventana("FEditarPuntosTopograficos")
            Ejecutar(VentanaPrincipal(), "BPuntosTopograficos_Click", Nothing, EventArgs.Empty)
            Try
                Dim dgv = CType(Ctl(f, "DGVPuntosTopograficos"), DataGridView)
                dgv.BindingContext = f.BindingContext
                Ejecutar(f, "FEditPuntosTopograficos_Shown", f, EventArgs.Empty)
                dgv.Rows(1).Cells(1).Value = DBNull.Value
                Assert.Equal({"Dato incompleto"}, MensajesAl(Sub() Ejecutar(f, "BAceptar_Click", f, EventArgs.Empty)))
                Assert.Equal({1, 1}, {dgv.CurrentCell.RowIndex, dgv.CurrentCell.ColumnIndex})
            Finally
                f.Close()
            End Try
        End Sub

    End Class

End Namespace
