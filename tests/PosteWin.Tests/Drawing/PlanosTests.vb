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
            Llamar(generar, "Show", True, False, 100.0)
            Dim ruta As String = Path.Combine(Directorio, "tramos.dwg")
            ' El botón Guardar plano guarda el fichero elegido sin mensaje de error.
            Assert.Empty(ConCuadroDeFichero(ruta, Sub() Llamar(generar, "BGuardarPlano_Click", generar, EventArgs.Empty)))
            Dim lineas As String() = File.ReadAllLines(ruta)
            Assert.Contains(lineas, Function(l) l.StartsWith("ENTITY") AndAlso l.Contains(vbTab & "Estaciones" & vbTab))
        Finally
            generar.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GenerarPlanoEnTramosSinConservarLaPlantaDaACadaTramoSuPlanta()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim generar As Form = Formulario("FGenerarPlanosEnTramos")
        Try
            Llamar(generar, "Show", False, False, 100.0)
            Dim gui As AxVecad = CType(Campo(generar, "_PlanoGUI"), AxVecad)
            Dim y As Double = CDbl(Campo(generar, "desplazamientoYEnTramosPlanta"))
            ' Los tramos de 0 a 120 m y de 120 a 200 m (tras el giro) quedan uno tras otro, 100 más allá en x, cada uno en su
            ' banda de ±150 en y: con su traza, sus apoyos y sus rótulos, y de la planta original no queda nada.
            Dim tramos As Double()() = {New Double() {0, 120}, New Double() {220, 300}}
            For Each capa As String In {"Traza__ptw_", "Apoyos__ptw_", "Denominación apoyos__ptw_"}
                Dim puntos As New List(Of Double())
                Dim id As Integer = gui.LayerGetFirstEntity(gui.GetLayerByName(capa))
                Do While id <> 0
                    Dim x, yEnt As Double
                    gui.EntityGetVer(id, 0, x, yEnt)
                    If yEnt > y - 150 OrElse capa = "Traza__ptw_" Then puntos.Add({x, yEnt})
                    id = gui.LayerGetNextEntity(gui.GetLayerByName(capa), id)
                Loop
                Assert.All(puntos, Sub(p) Assert.Contains(tramos, Function(t) p(0) >= t(0) - 2 AndAlso p(0) <= t(1) + 2 AndAlso Math.Abs(p(1) - y) <= 150))
                Assert.All(tramos, Sub(t) Assert.Contains(puntos, Function(p) p(0) >= t(0) - 2 AndAlso p(0) <= t(1) + 2))
            Next
        Finally
            generar.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GenerarPlanoEnTramosSinConservarLaPlantaNoBorraNadaDelPerfil()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim traza As CPolilinea = MConfiguracionEjecutable.General.GetListadoCapasPlanta()(MConfiguracionEjecutable.General.GetNombreCapaTrazado())(0)
        Dim entidades As New List(Of List(Of Integer))
        For Each conservar As Boolean In {True, False}
            Dim generar As Form = Formulario("FGenerarPlanosEnTramos")
            Try
                Llamar(generar, "Show", conservar, False, 100.0)
                Dim gui As AxVecad = CType(Campo(generar, "_PlanoGUI"), AxVecad)
                entidades.Add(New List(Of Integer))
                For Each capa As String In {"Perfil__ptw_", "Linea mínima distancia__ptw_", "Guitarra__ptw_"}
                    Dim id As Integer = gui.LayerGetFirstEntity(gui.GetLayerByName(capa))
                    Do While id <> 0
                        entidades.Last().Add(id)
                        id = gui.LayerGetNextEntity(gui.GetLayerByName(capa), id)
                    Loop
                Next
            Finally
                generar.Close()
            End Try
            ' La traza de la planta lleva, en la ventana de planos, el número que el terreno lleva en el plano generado.
            Llamar(traza, "SetID", entidades(0)(0))
        Next
        Assert.Equal(entidades(0), entidades(1))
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
        ' Un apoyo de 18 m en el origen y uno de 16 m a 60 m, donde el perfil no tiene punto.
        Assert.True(ImportarAIPP(planos, {"1000|18", "1060|16"}))

        Assert.Equal({0.0, 60.0, 120.0, 200.0}, MConfiguracionEjecutable.General.GetTrazadoPerfil.Select(Function(p) p.GetCoordenadas.GetX).ToArray())
        Assert.Equal(EModoEntradaDatos.MODO_CAD_CON_APOYOS, MConfiguracionEjecutable.General.GetModoEntradaDatos)
        Dim apoyos As IList(Of CApoyo) = MConfiguracionEjecutable.General.GetListadoApoyos
        Assert.Equal({0.0, 60.0, 120.0, 200.0}, apoyos.Select(Function(a) Math.Round(a.GetDistanciaOrigen, 6)).ToArray())
        Assert.Equal(18.0, apoyos(0).GetAltura, 6)
        Assert.Equal(16.0, apoyos(1).GetAltura, 6)
        Assert.Same(apoyos(0).GetCatenariaDER(0), apoyos(1).GetCatenariaIZQ(0))
        Dim gui As AxVecad = planos.GetPerfilGUI()
        Assert.Equal(6, gui.PlineGetNumVers(CInt(Campo(Perfil(planos), "TrazaID"))))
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
        ' vertical, 100 m, y la escala de distancias del control pasa a dar esa medida, la que ve el usuario.
        gui.PutDistScale(1)
        Llamar(planos, "BMedirDistancia_Click", planos, EventArgs.Empty)
        Clic(gui, 60, 400)
        Dim medida As String = Nothing
        ConDialogos(Sub(abierto)
                        medida = CStr(Campo(abierto, "msgbox_text"))
                        abierto.DialogResult = DialogResult.OK
                    End Sub, Function()
                                 Clic(gui, 120, 720)
                                 Return Nothing
                             End Function)
        Assert.InRange(CDbl(medida), 99.0, 101.0)
        Dim esperada As Double = 100 / Math.Sqrt(60 * 60 + 320 * 320)
        Assert.InRange(gui.GetDistScale(), esperada * 0.99, esperada * 1.01)
    End Sub

    <Fact>
    Public Sub HerramientasDePlantaInviertenTextosYCambianColores()
        Dim planos As FPlanos = AbrirPlanos()
        Assert.True(ImportarAIPP(planos, {}, "[TEXT]", "Textos|Continuous|3", "Río", "50|10|2|0|0|0|0|3"))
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
    Public Sub InsertarCatenariaModoManual()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim primero As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(0)
        Dim segundo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(1)
        Llamar(planos, "BInsertarCatenariasModoA_Click", planos, EventArgs.Empty)
        ' Un clic en el tramo, otro en el apoyo del que parte y otro donde se deja el vértice de la catenaria; se
        ' responde Sí a cerrar el tramo en el apoyo siguiente.
        Clic(gui, 60, 110 * 4)
        Dim cima As CPunto = primero.GetEntidadApoyo.GetListaPuntos(1)
        Clic(gui, cima.GetX, cima.GetZ * 4)
        Dim pregunta As String = Nothing
        ConDialogos(Sub(abierto)
                        pregunta = CStr(Campo(abierto, "msgbox_text"))
                        abierto.DialogResult = DialogResult.Yes
                    End Sub, Function()
                                 Clic(gui, 60, 115 * 4)
                                 Return Nothing
                             End Function)

        Dim catenaria As CCatenaria = primero.GetCatenariaDER(-2)
        Assert.NotNull(catenaria)
        Assert.Same(catenaria, segundo.GetCatenariaIZQ(-2))
        Assert.NotEqual(0, gui.EntityGetType(catenaria.GetIDGUI))
        ' Los dos apoyos quedan a la altura de la catenaria: la que proponía la pregunta para el de cierre.
        Assert.Contains(String.Format("{0:0.00} m.", segundo.GetAltura), pregunta)
    End Sub

    <Fact>
    Public Sub InsertarCatenariaModoTangente()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim primero As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(0)
        Dim apoyos As Integer = MConfiguracionEjecutable.General.GetListadoApoyos.Count
        Llamar(planos, "BInsertarCatenariasModoB_Click", planos, EventArgs.Empty)
        Clic(gui, 60, 110 * 4)
        Dim cima As CPunto = primero.GetEntidadApoyo.GetListaPuntos(1)
        Clic(gui, cima.GetX, cima.GetZ * 4)
        ' Un clic a 15 m sobre el terreno (102,5 m en x = 60) pone allí un apoyo de 15 m con la catenaria tangente; al
        ' soltar se responde Sí a cerrar el tramo en el apoyo siguiente.
        ConDialogos(Sub(abierto) abierto.DialogResult = DialogResult.Yes, Function()
                                                                               Clic(gui, 60, 117.5 * 4)
                                                                               Return Nothing
                                                                           End Function)

        Dim apoyosLinea As List(Of CApoyo) = MConfiguracionEjecutable.General.GetListadoApoyos
        Assert.Equal(apoyos + 1, apoyosLinea.Count)
        Dim nuevo As CApoyo = apoyosLinea(1)
        Assert.InRange(nuevo.GetPrimerNodo.GetX, 59.0, 61.0)
        Assert.InRange(nuevo.GetAltura, 14.5, 15.5)
        Assert.NotNull(primero.GetCatenariaDER(-2))
        Assert.Same(primero.GetCatenariaDER(-2), nuevo.GetCatenariaIZQ(-2))
        Assert.NotNull(nuevo.GetCatenariaDER(-2))
        Assert.Same(nuevo.GetCatenariaDER(-2), apoyosLinea(2).GetCatenariaIZQ(-2))
    End Sub

    <Fact>
    Public Sub InsertarCatenariasConApoyosDeAlturaConstante()
        Dim planos As FPlanos = AbrirPlanos()
        ' Un primer tramo llano de 600 m, que no salva una sola catenaria.
        Llamar(Perfil(planos), "CargarTrazadoModUsuario", TablaPuntos({"P1", 0, 0, 100, "A", "Medio"}, {"P2", 600, 30, 100, "A", "Medio"}, {"P3", 100, 0, 100, "A", "Medio"}))
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim primero As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(0)
        Dim angulo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(1)
        Llamar(planos, "BInsertarCatenariasAlturaConstante_Click", planos, EventArgs.Empty)
        Clic(gui, 60, 110 * 4)
        Dim cima As CPunto = primero.GetEntidadApoyo.GetListaPuntos(1)
        ' El diálogo de altura se responde con 20 m y su botón Aceptar.
        Dim altura As Form = Formulario("FAlturaApoyo")
        ConDialogos(Sub(abierto)
                        If abierto Is altura Then
                            abierto.Controls.Find("TBAlturaApoyos", True)(0).Text = "20"
                            CType(abierto.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                        End If
                    End Sub, Function()
                                 Clic(gui, cima.GetX, cima.GetZ * 4)
                                 Return Nothing
                             End Function)

        ' Entre el primer apoyo y el de ángulo quedan apoyos de 20 m, con las catenarias encadenadas de uno a otro.
        Dim apoyos As List(Of CApoyo) = MConfiguracionEjecutable.General.GetListadoApoyos
        Dim medio As List(Of CApoyo) = apoyos.Skip(1).TakeWhile(Function(a) a IsNot angulo).ToList()
        Assert.NotEmpty(medio)
        Assert.All(medio, Sub(a) Assert.Equal(20.0, a.GetAltura, 6))
        For i As Integer = 0 To medio.Count
            Assert.NotNull(apoyos(i).GetCatenariaDER(-2))
            Assert.Same(apoyos(i).GetCatenariaDER(-2), apoyos(i + 1).GetCatenariaIZQ(-2))
            Assert.NotEqual(0, gui.EntityGetType(apoyos(i).GetCatenariaDER(-2).GetIDGUI))
        Next
    End Sub

    <Fact>
    Public Sub DobleClicEnUnApoyoLoEdita()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        planos.CambiarModoTrabajo(EModoTrabajo.Ninguno)
        Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(1)
        Dim cima As CPunto = apoyo.GetEntidadApoyo.GetListaPuntos(1)
        ' La ficha del apoyo se abre con él y se acepta con 20 m de altura útil.
        Dim editor As Form = Formulario("FEditarApoyo")
        Dim denominacion As String = Nothing
        ConDialogos(Sub(abierto)
                        If abierto Is editor Then
                            denominacion = abierto.Controls.Find("TBDenominacion", True)(0).Text
                            abierto.Controls.Find("TBAlturaUtil", True)(0).Text = "20"
                            CType(abierto.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                        End If
                    End Sub, Function()
                                 DobleClic(gui, cima.GetX, cima.GetZ * 4)
                                 Return Nothing
                             End Function)

        Assert.Equal(apoyo.GetDenominacion, denominacion)
        Assert.Equal(20.0, MConfiguracionEjecutable.General.GetListadoApoyos(1).GetAltura, 6)
    End Sub

    <Fact>
    Public Sub BorrarReplanteoPreguntaYQuitaLosApoyosDeAlineacion()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim apoyos As Integer = MConfiguracionEjecutable.General.GetListadoApoyos.Count
        planos.CambiarModoTrabajo(EModoTrabajo.InsertarApoyo)
        Clic(gui, 60, 110 * 4)
        Assert.Equal(apoyos + 1, MConfiguracionEjecutable.General.GetListadoApoyos.Count)

        ' Si se responde No, el replanteo queda.
        ConDialogos(Sub(abierto) abierto.DialogResult = DialogResult.No, Function() Llamar(planos, "BBorrarReplanteo_Click", planos, EventArgs.Empty))
        Assert.Equal(apoyos + 1, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
        ' Si se responde Sí, quedan solo los apoyos de principio, fin y ángulo.
        ConDialogos(Sub(abierto) abierto.DialogResult = DialogResult.Yes, Function() Llamar(planos, "BBorrarReplanteo_Click", planos, EventArgs.Empty))
        Assert.Equal({0.0, 120.0, 200.0}, MConfiguracionEjecutable.General.GetListadoApoyos.Select(Function(a) a.GetPrimerNodo.GetX).ToArray())
    End Sub

    <Fact>
    Public Sub CargarPlanoSIGPoneApoyosEnLosExtremosYEnLosAngulos()
        Dim planos As FPlanos = AbrirPlanos()
        ' El trazado que deja la ventana SIG: el perfil (distancia, cota y giro) y la traza en planta.
        Dim sig As Form = Formulario("FSIG")
        Dim puntos As New List(Of CPuntoTopografico) From {New CPuntoTopografico("1", New CPunto(0, 0, 100), 0), New CPuntoTopografico("2", New CPunto(120, 0, 105), 30), New CPuntoTopografico("3", New CPunto(200, 0, 98), 0)}
        Dim traza As New List(Of CPunto) From {New CPunto(1000, 2000, 0), New CPunto(1120, 2000, 0), New CPunto(1189.282, 2040, 0)}
        sig.GetType().GetField("listaPuntosPerfil", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(sig, puntos)
        sig.GetType().GetField("listaPuntosPlanta", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(sig, traza)

        planos.CargarPlanoSIG()
        Assert.Equal(EModoEntradaDatos.MODO_SIG, MConfiguracionEjecutable.General.GetModoEntradaDatos)
        Assert.Equal({0.0, 120.0, 200.0}, MConfiguracionEjecutable.General.GetListadoApoyos.Select(Function(a) a.GetPrimerNodo.GetX).ToArray())
        Assert.Equal(5, planos.GetPerfilGUI().PlineGetNumVers(CInt(Campo(Perfil(planos), "TrazaID"))))
        Dim id As Integer = CType(Llamar(Llamar(planos, "GetPlanta"), "GetTrazadoPlanta"), IList)(0).GetID()
        Assert.Equal(3, CType(Llamar(planos, "GetPlantaGUI"), AxVecad).PlineGetNumVers(id))
    End Sub

    <Fact>
    Public Sub VistaPreviaPerfilSIGDibujaLosCruzamientosYAvisaDeLosQueNoCaben()
        AbrirPlanos()
        Dim vista As Form = Formulario("FVistaPreviaPerfilSIG")
        Dim puntos As New List(Of CPuntoTopografico) From {New CPuntoTopografico("1", New CPunto(1000, 0, 100), 0), New CPuntoTopografico("2", New CPunto(1120, 0, 105), 30), New CPuntoTopografico("3", New CPunto(1200, 0, 98), 0)}
        ' Una línea a 60 m del origen y otra con distancia negativa, que no se puede dibujar.
        Dim cruces As New List(Of CCruzMadre) From {New CLineaElectrica(1, 1, "L1", 60), New CLineaElectrica(2, 1, "L2", -5)}
        Dim aviso As String = Nothing
        Dim resultado As Object = ConDialogos(Sub(abierto)
                                                  If abierto.GetType().Name = "MessageBoxForm" Then aviso = CStr(Campo(abierto, "msgbox_text"))
                                                  abierto.DialogResult = DialogResult.OK
                                              End Sub, Function() Llamar(vista, "ShowDialog", puntos, cruces, 1000.0))

        Assert.Equal(DialogResult.OK, CType(resultado, DialogResult))
        Assert.Contains("cruzamientos", aviso)
        ' La zona de la línea se dibuja sobre el terreno a 60 m (x = 1060, cota 102,5 m dibujada a cuatro veces).
        Dim gui As AxVecad = CType(Campo(vista, "_perfilGUI"), AxVecad)
        Dim zona As CPolilinea = cruces(0).GetEntidadPolilineaPerfil
        Dim x, z, y As Double
        gui.PlineGetVer(zona.GetID, 0, x, z, y)
        Assert.Equal(1060.0, x, 6)
        Assert.Equal(102.5 * 4, z, 6)
        Assert.Null(cruces(1).GetEntidadPolilineaPerfil)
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
