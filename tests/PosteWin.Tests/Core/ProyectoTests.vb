Imports System.IO
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>Proyecto nuevo, guardar y abrir.</summary>
Public Class ProyectoTests

    <Fact>
    Public Sub GuardarYAbrirDevuelveLaLineaComoEstaba()
        Dim general As CGeneral = NuevoGeneral()
        CrearLineaTresApoyos(general)
        general.GetParametrosDeCalculo.SetVelocidadViento(140)
        Dim dir As String = Path.Combine(Directorio, "Linea1")
        LlamarModulo("MRestaurarGuardarConfiguraciones", "GuardarProyecto", dir, False)
        Assert.True(File.Exists(Path.Combine(dir, "Linea1.plp")))

        NuevoGeneral()
        LlamarModulo("MRestaurarGuardarConfiguraciones", "CargarProyecto", dir)
        Dim abierto As CGeneral = MConfiguracionEjecutable.General
        Assert.NotSame(general, abierto)
        Assert.Equal(3, abierto.GetListadoApoyos.Count)
        Assert.Equal({"1", "2", "3"}, abierto.GetListadoApoyos.Select(Function(a) a.GetDenominacion).ToArray())
        Assert.Equal(140.0, abierto.GetParametrosDeCalculo.GetVelocidadViento)
        Assert.Equal(dir, abierto.GetDirectorioProyecto)
    End Sub

End Class
