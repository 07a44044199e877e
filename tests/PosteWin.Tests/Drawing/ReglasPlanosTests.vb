Imports System.Drawing
Imports System.Windows.Forms
Imports AxVECAD_OCXLib
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

Namespace Drawing

''' <summary>Reglas en las que se apoyan los trabajos de la ventana de planos.</summary>
<Collection("Planos")>
Public Class ReglasPlanosTests

    ''' <summary>
    ''' Inserting a support checks both the terrain and the route. At x = 60 the ground height
    ''' interpolates between (0, 100) and (120, 105): 100 + 5·60/120 = 102.5.
    ''' </summary>
    <Fact>
    Public Sub NoSeInsertaApoyoBajoElTerrenoNiFueraDelTrazado()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Dim apoyos As Integer = MConfiguracionEjecutable.General.GetListadoApoyos.Count
        planos.CambiarModoTrabajo(EModoTrabajo.InsertarApoyo)
        ' En x = 60 el terreno está a 102,5 m.
        Clic(gui, 60, 101 * 4)
        ' x = 230 lies past the last profile point at 200, so this click is outside the route.
        Clic(gui, 230, 110 * 4)
        ' Neither the below-ground click nor the off-route click may add a support.
        Assert.Equal(apoyos, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
        ' A height of 104 is 1.5 m above the ground, so this click inserts one support.
        Clic(gui, 60, 104 * 4)
        Assert.Equal(apoyos + 1, MConfiguracionEjecutable.General.GetListadoApoyos.Count)
    End Sub

    <Fact>
    Public Sub DuranteLosCalculosLaVentanaDePlanosQuedaDeshabilitada()
        Dim planos As FPlanos = AbrirPlanos()
        Dim mdi As Form = Formulario("FControladorMDI")
        Dim barra As ToolStrip = CType(Campo(planos, "_BarraHerramientasPlanos"), ToolStrip)
        Dim panel As Panel = CType(Campo(planos, "_PanelImagenActivoPerfil"), Panel)
        ' Finally re-enables the window even if an assertion fails, so the buttons are not left
        ' disabled.
        Try
            Llamar(mdi, "HabilitarBotonesEnOperacionCalculos", False)
            Assert.False(planos.Enabled)
            Assert.False(barra.Enabled)
            ' The colours are compared through ToArgb because Color equality also compares the
            ' colour's name, not only its channels.
            Assert.Equal(Color.FromArgb(119, 136, 153).ToArgb(), panel.BackColor.ToArgb())
        Finally
            Llamar(mdi, "HabilitarBotonesEnOperacionCalculos", True)
        End Try
        Assert.True(barra.Enabled)
        Assert.Equal(Color.FromArgb(155, 155, 235).ToArgb(), panel.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ConSnapAPuntoFinalLaDistanciaSeMideEntreVertices()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim gui As AxVecad = planos.GetPerfilGUI()
        planos.ZoomTodo(gui)
        Try
            Llamar(planos, "BSnapToEndPoint_Click", planos, EventArgs.Empty)
            gui.PutDistScale(1)
            Llamar(planos, "BMedirDistancia_Click", planos, EventArgs.Empty)
            ' Clics junto a los puntos del terreno (0, 100) y (120, 105), dibujados con la cota a cuatro veces.
            Clic(gui, 0.5, 401)
            MensajesAl(Sub() Clic(gui, 119.5, 419))
            Assert.Equal(Math.Sqrt(120 * 120 + 5 * 5) / Math.Sqrt(120 * 120 + 20 * 20), gui.GetDistScale(), 9)
        Finally
            ' Snapping is turned off again here, so other clicks do not jump to vertices.
            Llamar(planos, "BSnapToNone_Click", planos, EventArgs.Empty)
        End Try
    End Sub

    <Fact>
    Public Sub LaGuitarraEnTramosRotulaSuspensionParaLaFuncionCeroYAmarreParaLasDemas()
        Dim planos As FPlanos = AbrirPlanos()
        IntroducirPuntos(planos)
        Dim generar As Form = Formulario("FGenerarPlanosEnTramos")
        Try
            Llamar(generar, "Show", False, False, 100.0)
            Dim apoyos As IList(Of CApoyo) = MConfiguracionEjecutable.General.GetListadoApoyos
            ' Function index 0 must be labelled Suspension, and any other index Amarre.
            apoyos(0).SetIndexFuncion(0)
            apoyos(1).SetIndexFuncion(2)
            For i As Integer = 0 To 1
                Llamar(generar, "DibujarDatosApoyoEnGuitarra", i, New CPunto(0, -1000, 0), 0.0, False, 0.0)
            Next
            Dim ruta As String = IO.Path.Combine(Directorio, "guitarra.dwg")
            IO.Directory.CreateDirectory(Directorio)
            Assert.NotEqual(0, CType(Campo(generar, "_PlanoGUI"), AxVecad).FileSaveAs(ruta))
            ' La fila de la función está 91,3 por debajo de la base de la guitarra.
            Dim fila As String() = IO.File.ReadAllLines(ruta).Where(Function(l) l.StartsWith("ENTITY") AndAlso l.EndsWith(",-1091.3,0")).Select(Function(l) l.Split(CChar(vbTab))).
                OrderBy(Function(c) CDbl(c.Last.Split(","c)(0))).Select(Function(c) c(c.Length - 2)).ToArray()
            Assert.Equal({"Suspensión", "Amarre"}, fila)
        Finally
            generar.Close()
        End Try
    End Sub

End Class

End Namespace
