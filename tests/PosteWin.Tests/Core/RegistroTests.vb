Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>Inicio de sesión como lo hace el programa al mostrar la ventana principal.</summary>
Public Class RegistroTests

    <Fact>
    Public Sub ElInicioDeSesionHabilitaLaVentanaPrincipal()
        PrepararConfiguracion()
        Dim datos As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
        NuevoGeneral()
        Dim ventana As Form = VentanaPrincipal()
        ' Arrancado sin proyecto como primer argumento.
        ventana.GetType().GetField("pathProyectoAbrir", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(ventana, "")
        ventana.Enabled = False
        Try
            Assert.Empty(ConCuadro(Nothing, Sub() Invocar(ventana, "FControladorMDI_Shown", ventana, EventArgs.Empty)))
            Assert.True(ventana.Enabled)
        Finally
            AppDomain.CurrentDomain.SetData("DataDirectory", datos)
        End Try
    End Sub

End Class
