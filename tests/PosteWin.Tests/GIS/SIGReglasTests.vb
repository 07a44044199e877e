Imports System.IO
Imports PosteWin_v4._0.MClases_Genericas
Imports MapWinGIS.ShpfileType
Imports Xunit

Namespace GIS

''' <summary>Reglas en las que descansan los trabajos del SIG.</summary>
<Collection("SIG")>
Public Class SIGReglasTests

    <Fact>
    Public Sub CotasFueraDelGridTomanLaValidaAnterior()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt11"))
        Trazar(sig, 1405, 2255, 1605, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Assert.Contains(sig.GetListaPuntosPerfil(), Function(p) p.GetCoordenadas.GetZ = -999)
        Assert.True(CBool(Llamar(sig, "ComprobarCotasValidas")))
        Dim perfil As List(Of CPuntoTopografico) = sig.GetListaPuntosPerfil()
        Assert.DoesNotContain(perfil, Function(p) p.GetCoordenadas.GetZ = -999)
        Assert.Equal(149, perfil.Last.GetCoordenadas.GetZ, 6)
    End Sub

    <Fact>
    Public Sub TrazadoSinNingunaCotaNoEsValido()
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt12"))
        Trazar(sig, 3000, 3000, 3200, 3000)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Assert.False(CBool(Llamar(sig, "ComprobarCotasValidas")))
    End Sub

    ''' <summary>Cruza con el trazado un recinto de 40 m de ancho, tomado como cruzamiento del tipo dado.</summary>
    Private Function CruzarRecinto(numero As Integer, tipo As Integer) As Object
        AbrirPlanos()
        Dim sig As FSIG = NuevoSIG()
        CargarCapa(sig, CrearGrid("mdt" & numero))
        CargarCapa(sig, CrearShapefile("recinto" & numero, SHP_POLYGON, 1200, 2200, 1240, 2200, 1240, 2300, 1200, 2300, 1200, 2200))
        sig.GetShapesFilesTmp({FUNCION_SHAPEFILE.USUARIO})(0).tipoCruzamiento = tipo
        Trazar(sig, 1105, 2255, 1305, 2255)
        Llamar(sig, "ObtenerCoordenadasPerfil")
        Llamar(sig, "ComprobarCotasValidas")
        Llamar(sig, "CrearCruzamientos")
        Return sig.GetListaCruzamiemtos().Single()
    End Function

    <Fact>
    Public Sub PoligonoCruzadoDaSuAnchuraEnElTrazado()
        Dim cruce As Object = CruzarRecinto(13, 9)
        Assert.Equal(95, cruce.GetDistanciaPuntoOrigen(), 6)
        Assert.Equal(40, cruce.GetAnchuraCruzEnTrazado(), 6)
    End Sub

    <Fact>
    Public Sub PoligonoCruzadoComoLineaElectricaTomaUnSoloBorde()
        Dim cruce As CLineaElectrica = CruzarRecinto(15, 0)
        Assert.Equal(5, CType(cruce.GetEntidadBorder1(), CPolilinea).GetListaPuntos().Count)
    End Sub

    <Fact>
    Public Sub CapaRepetidaOFormatoDesconocidoNoSeCargan()
        Dim sig As FSIG = NuevoSIG()
        Dim grid As String = CrearGrid("mdt14")
        CargarCapa(sig, grid)
        Assert.True(CBool(Llamar(sig, "ExisteCapa", Path.GetFileName(grid))))
        Dim otro As String = Path.Combine(Directorio, "capa.xyz")
        File.WriteAllText(otro, "1 2 3")
        Assert.Equal(-1, CargarCapa(sig, otro))
    End Sub

End Class

End Namespace
