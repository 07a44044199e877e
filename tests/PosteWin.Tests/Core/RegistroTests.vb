Imports Xunit

''' <summary>Inicio de sesión como lo hace el programa al mostrar la ventana principal.</summary>
Public Class RegistroTests

    <Fact>
    Public Sub ElInicioDeSesionHabilitaLaVentanaPrincipal()
        Assert.True(CBool(InvocarModulo("MConnect", "Login")))
    End Sub

End Class
