Imports System.Collections
Imports System.IO
Imports System.Windows.Forms
Imports AxVECAD_OCXLib
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Drawing

''' <summary>Los trabajos de la ventana de planos: perfil, planta, herramientas, planos generados.</summary>
<Collection("Planos")>
Public Class PlanosTests

    <Fact>
    Public Sub PuntosTopograficosDibujanElPerfil()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)

        Assert.Equal({0.0, 120.0, 200.0}, MConfiguracionEjecutable.General.GetTrazadoPerfil.Select(Function(p) p.GetCoordenadas.GetX).ToArray())
        Dim gui As AxVecad = planos.GetPerfilGUI()
        Dim traza As Integer = CInt(Campo(Perfil(planos), "TrazaID"))
        ' El terreno y los dos puntos de la cota de subsuelo cierran el polígono del perfil.
        Assert.Equal(5, gui.PlineGetNumVers(traza))
        Dim x, z, y As Double
        gui.PlineGetVer(traza, 1, x, z, y)
        ' Las cotas del perfil se dibujan a cuatro veces su valor.
        Assert.Equal(120.0, x, 6)
        Assert.Equal(105.0 * 4, z, 6)
    End Sub

    <Fact>
    Public Sub InsertarYEliminarApoyoConElRaton()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim apoyos As Integer = MConfiguracionEjecutable.General.GetListadoApoyos.Count

        planos.CambiarModoTrabajo(EModoTrabajo.InsertarApoyo)
        Clic(gui, 60, 110 * 4)
        Assert.Equal(apoyos + 1, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
        Dim nuevo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.OrderBy(Function(a) Math.Abs(a.GetPrimerNodo.GetX - 60)).First()
        Assert.Equal(60.0, nuevo.GetPrimerNodo.GetX, 0)
        ' El apoyo está dibujado en el perfil.
        Assert.NotEqual(0, gui.EntityGetType(nuevo.GetEntidadApoyo.GetID))

        planos.CambiarModoTrabajo(EModoTrabajo.EliminarApoyo)
        Dim cima As CPunto = nuevo.GetEntidadApoyo.GetListaPuntos(1)
        Clic(gui, cima.GetX, cima.GetZ * 4)
        Assert.Equal(apoyos, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
        Assert.DoesNotContain(nuevo, MConfiguracionEjecutable.General.GetListadoApoyos)
    End Sub

    <Fact>
    Public Sub GenerarPlanoContinuoYGuardarlo()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim generar As Form = Formulario("FGenerarPlanos")
        Try
            Llamar(generar, "Show", False, 100.0)
            Dim gui As AxVecad = CType(Campo(generar, "_PlanoGUI"), AxVecad)
            Dim ruta As String = Path.Combine(Directorio, "continuo.dwg")
            Directory.CreateDirectory(Directorio)
            Assert.NotEqual(0, gui.FileSaveAs(ruta))

            Dim lineas As String() = File.ReadAllLines(ruta)
            ' El plano lleva las capas del perfil y la guitarra con sus rótulos.
            Assert.Contains(lineas, Function(l) l.StartsWith("LAYER") AndAlso l.Contains(vbTab & "Perfil__ptw_" & vbTab))
            Assert.Contains(lineas, Function(l) l.StartsWith("ENTITY") AndAlso l.Contains(vbTab & "Estaciones" & vbTab))
        Finally
            generar.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GenerarPlanoEnTramosYGuardarlo()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim generar As Form = Formulario("FGenerarPlanosEnTramos")
        Try
            Llamar(generar, "Show", False, False, 100.0)
            Dim gui As AxVecad = CType(Campo(generar, "_PlanoGUI"), AxVecad)
            Dim ruta As String = Path.Combine(Directorio, "tramos.dwg")
            Directory.CreateDirectory(Directorio)
            Assert.NotEqual(0, gui.FileSaveAs(ruta))
            Dim lineas As String() = File.ReadAllLines(ruta)
            Assert.Contains(lineas, Function(l) l.StartsWith("ENTITY") AndAlso l.Contains(vbTab & "Estaciones" & vbTab))
        Finally
            generar.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PlanosSincronizadosGiranLaPlantaAlTramoDelPerfil()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim mdi As Form = Formulario("FControladorMDI")
        Dim sincronizados As Boolean = CBool(Llamar(mdi, "GetPlanosSincronizados"))
        If Not sincronizados Then Llamar(mdi, "BSincronizarPlanos_Click", mdi, EventArgs.Empty)
        Try
            Dim gui As AxVecad = planos.GetPerfilGUI()
            planos.ZoomTodo(gui)
            Dim traza As Integer = CType(Llamar(Llamar(planos, "GetPlanta"), "GetTrazadoPlanta"), IList)(0).GetID()
            Dim planta As AxVecad = CType(Llamar(planos, "GetPlantaGUI"), AxVecad)
            Dim x1, y1, x2, y2, z As Double
            ' Un clic en el segundo tramo del perfil (tras el giro de 30°) pone ese tramo horizontal en la planta.
            Clic(gui, 160, 110 * 4)
            planta.PlineGetVer(traza, 1, x1, y1, z)
            planta.PlineGetVer(traza, 2, x2, y2, z)
            Assert.Equal(y1, y2, 6)
            Assert.Equal(80.0, Math.Abs(x2 - x1), 6)

            ' Sin sincronizar, un clic en el primer tramo deja la planta como estaba.
            Llamar(mdi, "BSincronizarPlanos_Click", mdi, EventArgs.Empty)
            Assert.False(CBool(Llamar(mdi, "GetPlanosSincronizados")))
            Clic(gui, 60, 110 * 4)
            Dim y As Double
            planta.PlineGetVer(traza, 2, x2, y, z)
            Assert.Equal(y1, y, 6)
        Finally
            If CBool(Llamar(mdi, "GetPlanosSincronizados")) <> sincronizados Then Llamar(mdi, "BSincronizarPlanos_Click", mdi, EventArgs.Empty)
        End Try
    End Sub

    <Fact>
    Public Sub ImportarPlanoAIPPDibujaPerfilYPlanta()
        Dim planos As FPlanos = AbrirPlanos()
        Assert.True(ImportarAIPP(planos))

        Assert.Equal({0.0, 120.0, 200.0}, MConfiguracionEjecutable.General.GetTrazadoPerfil.Select(Function(p) p.GetCoordenadas.GetX).ToArray())
        Assert.Equal(EModoEntradaDatos.MODO_CAD_SIN_APOYOS, MConfiguracionEjecutable.General.GetModoEntradaDatos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        Assert.Equal(5, gui.PlineGetNumVers(CInt(Campo(Perfil(planos), "TrazaID"))))
        ' La traza de la planta está dibujada con sus tres vértices.
        Dim traza As Integer = CType(Llamar(Llamar(planos, "GetPlanta"), "GetTrazadoPlanta"), IList)(0).GetID()
        Assert.Equal(3, CType(Llamar(planos, "GetPlantaGUI"), AxVecad).PlineGetNumVers(traza))
    End Sub

    <Fact>
    Public Sub ZoomYMedirDistanciaEnElPerfil()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        Llamar(planos, "BZoomCompleto_Click_1", planos, EventArgs.Empty)
        Dim escala As Double = CDbl(Campo(planos, "escalaPlanos"))
        Llamar(planos, "BAumentarZoom_Click", planos, EventArgs.Empty)
        Assert.Equal(escala / 2, CDbl(Campo(planos, "escalaPlanos")), 9)

        ' Las cotas del perfil se dibujan a cuatro veces: de (60, 400) a (120, 720) hay 60 m en horizontal y 80 m en
        ' vertical, 100 m, y la escala de distancias del control pasa a dar esa medida.
        gui.PutDistScale(1)
        Llamar(planos, "BMedirDistancia_Click", planos, EventArgs.Empty)
        Clic(gui, 60, 400)
        Clic(gui, 120, 720)
        Dim esperada As Double = 100 / Math.Sqrt(60 * 60 + 320 * 320)
        Assert.InRange(gui.GetDistScale(), esperada * 0.99, esperada * 1.01)
    End Sub

    <Fact>
    Public Sub HerramientasDePlantaInviertenTextosYCambianColores()
        Dim planos As FPlanos = AbrirPlanos()
        Assert.True(ImportarAIPP(planos, "[TEXT]", "Textos|Continuous|3", "Río", "50|10|2|0|0|0|0|3"))
        Dim texto As CEntidadBase = MConfiguracionEjecutable.General.GetListadoCapasPlanta("Textos")(0)
        Dim gui As AxVecad = CType(Llamar(planos, "GetPlantaGUI"), AxVecad)
        Dim angulo As Double = gui.TextGetAngle(texto.GetID)
        Assert.Equal(VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_TOPLEFT, CType(gui.TextGetAlign(texto.GetID), VECAD_OCXLib.CADTEXTALIGN))

        ' Invertir texto gira el texto media vuelta y lo ancla en la esquina opuesta.
        Llamar(planos, "BInvertirTextoPlanta_Click", planos, EventArgs.Empty)
        Assert.Equal(angulo + Math.PI, gui.TextGetAngle(texto.GetID), 9)
        Assert.Equal(VECAD_OCXLib.CADTEXTALIGN.CADTEXTALIGN_BOTTOMRIGHT, CType(gui.TextGetAlign(texto.GetID), VECAD_OCXLib.CADTEXTALIGN))

        ' Cambiar color pasa la planta a gris y la vuelve a sus colores.
        Llamar(planos, "BCambiarColorPlanta_Click", planos, EventArgs.Empty)
        Dim gris As Integer = gui.EntityGetColor(texto.GetID)
        Llamar(planos, "BCambiarColorPlanta_Click", planos, EventArgs.Empty)
        Assert.NotEqual(gris, gui.EntityGetColor(texto.GetID))
        Assert.Equal(CInt(Llamar(texto, "GetColor")), gui.EntityGetColor(texto.GetID))
    End Sub

    <Fact>
    Public Sub InsertarCatenariasConVanosConstantes()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim primero As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(0)
        Dim apoyos As Integer = MConfiguracionEjecutable.General.GetListadoApoyos.Count
        Llamar(planos, "BInsertarCatenariasVanoConstante_Click", planos, EventArgs.Empty)
        ' Un clic en el tramo y otro en el apoyo del que parten las catenarias; el vano propuesto se acepta.
        Clic(gui, 60, 110 * 4)
        Dim cima As CPunto = primero.GetEntidadApoyo.GetListaPuntos(1)
        ConDialogoAceptado("FDistanciaVano", Function()
                                                  Clic(gui, cima.GetX, cima.GetZ * 4)
                                                  Return Nothing
                                              End Function)
        Assert.True(MConfiguracionEjecutable.General.GetListadoApoyos.Count > apoyos)
        Dim catenaria As CCatenaria = primero.GetCatenariaDER(-2)
        Assert.NotNull(catenaria)
        Assert.NotEqual(0, gui.EntityGetType(catenaria.GetIDGUI))

        ' Eliminar catenaria: un clic sobre ella (aceptando los apoyos que se proponen quitar con ella) la quita del apoyo y del dibujo.
        Dim x, z, y As Double
        gui.PlineGetVer(catenaria.GetIDGUI, gui.PlineGetNumVers(catenaria.GetIDGUI) \ 2, x, z, y)
        Llamar(planos, "BBorrarCatenaria_Click", planos, EventArgs.Empty)
        ConDialogoAceptado("FSeleccionarApoyosAEliminar", Function()
                                                              Clic(gui, x, z)
                                                              Return Nothing
                                                          End Function)
        Assert.Null(primero.GetCatenariaDER(-2))
        Assert.Equal(0, gui.EntityGetType(catenaria.GetIDGUI))
    End Sub

    <Fact>
    Public Sub MoverApoyoArrastrandoloEnElPerfil()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        planos.CambiarModoTrabajo(EModoTrabajo.InsertarApoyo)
        Clic(gui, 60, 110 * 4)
        Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.OrderBy(Function(a) Math.Abs(a.GetPrimerNodo.GetX - 60)).First()

        ' Mover sin cambio de altura: el apoyo sigue al ratón en horizontal.
        Llamar(planos, "BMoverApoyoSinCambioDeAltura_Click", planos, EventArgs.Empty)
        Dim cima As CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1)
        Arrastrar(gui, cima.GetX, cima.GetZ * 4, cima.GetX + 20, cima.GetZ * 4)
        Assert.InRange(apoyo.GetPrimerNodo.GetX, 79.0, 81.0)
        Dim x, z, y As Double
        gui.PlineGetVer(apoyo.GetEntidadApoyo.GetID, 0, x, z, y)
        Assert.Equal(apoyo.GetPrimerNodo.GetX, x, 6)
    End Sub

End Class

End Namespace
