Imports System.Windows.Forms
Imports Xunit
Namespace Dialogs2
    Public Class ZDebugTests
        <Fact>
        Public Sub DbgCantones()
            Dim general = CrearLineaTresApoyos()
            general.SetConfiguracionGeneral(New PosteWin_v4._0.MClases_Genericas.CConfiguracionGeneral())
            Ejecutar(VentanaPrincipal(), "CalcularLinea", False)
            Dim f As Form = Ventana("FListadoCantones")
            AddHandler Application.ThreadException, Sub(o, e) Console.WriteLine("DBG TE " & e.Exception.ToString())
            Try
                f.ShowDialog()
            Catch ex As Exception
                Console.WriteLine("DBG " & ex.ToString())
            End Try
        End Sub
    End Class
End Namespace
