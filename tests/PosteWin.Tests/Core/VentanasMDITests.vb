Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>La ventana principal arrancada y las ventanas que abre dentro de ella, como las ve el usuario.</summary>
Public Class VentanasMDITests

    ''' <summary>Llama al sistema de ventanas de Mono (XplatUI).</summary>
    Private Shared Function SistemaDeVentanas(metodo As String, ParamArray args() As Object) As Object
        Dim xplat As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Return xplat.GetMethod(metodo, BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, args)
    End Function

    ''' <summary>La ventana principal mostrada (su Load y su Shown), con su ventana de planos.</summary>
    Private Shared Function VentanaPrincipalMostrada() As Form
        Dim principal As Form = VentanaPrincipal()
        Dim errores As New List(Of String)
        Dim h As Threading.ThreadExceptionEventHandler = Sub(o, a) errores.Add(a.Exception.ToString())
        AddHandler Application.ThreadException, h
        Assert.Empty(ConCuadro(Nothing, Sub()
                                            principal.Show()
                                            Application.DoEvents()
                                        End Sub))
        RemoveHandler Application.ThreadException, h
        Assert.Empty(errores)
        Return principal
    End Function

    ''' <summary>
    ''' Corre la prueba con la configuración de las pruebas; después oculta otra vez la ventana principal y devuelve los datos
    ''' adonde estaban, como los dejan las demás pruebas.
    ''' </summary>
    Private Shared Sub ConLaVentanaPrincipal(prueba As Action)
        PrepararConfiguracion()
        Dim datos As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
        Try
            prueba()
        Finally
            VentanaPrincipal().Hide()
            AppDomain.CurrentDomain.SetData("DataDirectory", datos)
        End Try
    End Sub

    <Fact>
    Public Sub LaVentanaPrincipalArrancadaRecibeLosClics()
        Dim habilitada As Boolean = False
        ConLaVentanaPrincipal(
            Sub()
                NuevoGeneral()
                Dim principal As Form = VentanaPrincipal()
                ' Al arrancar solo está abierta la ventana de planos: se cierran las que otras pruebas dejaron abiertas.
                For Each hijo As Form In principal.MdiChildren
                    If hijo IsNot FormularioPrograma("FPlanos") Then hijo.Close()
                Next
                ' El programa la arranca como ventana principal de su contexto de aplicación; se mira tras mostrarse (Shown).
                Dim reloj As New Timer With {.Interval = 500}
                AddHandler reloj.Tick, Sub()
                                           reloj.Stop()
                                           ' Solo con su ventana nativa habilitada reparte el sistema de ventanas los clics a sus controles.
                                           habilitada = principal.Enabled AndAlso CBool(SistemaDeVentanas("IsEnabled", principal.Handle))
                                           ' El bucle de mensajes termina sin cerrar la ventana.
                                           SistemaDeVentanas("PostQuitMessage", 0)
                                       End Sub
                reloj.Start()
                MensajesAl(Sub() Application.Run(New ApplicationContext(principal)))
            End Sub)
        Assert.True(habilitada)
    End Sub

    <Fact>
    Public Sub ElEditorAbiertoQuedaDelanteYActivoYLosPlanosVuelvenAlCerrarlo()
        ConLaVentanaPrincipal(
            Sub()
                CrearLineaTresApoyos()
                Dim principal As Form = VentanaPrincipalMostrada()
                Dim planos As Form = FormularioPrograma("FPlanos")
                Dim editor As Form = FormularioPrograma("FEditarAisladores")
                Dim area As MdiClient = principal.Controls.OfType(Of MdiClient)().Single()

                ' Configuración > Aisladores.
                Invocar(principal, "BConfigAisladores_Click", principal, EventArgs.Empty)
                Application.DoEvents()
                Assert.Same(editor, principal.ActiveMdiChild)
                Assert.Same(editor, area.Controls(0))
                Assert.Equal(FormWindowState.Maximized, editor.WindowState)
                Assert.True(CType(editor.GetType().GetField("formularioActivo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(editor), Boolean))

                editor.Close()
                Application.DoEvents()
                Assert.Same(planos, principal.ActiveMdiChild)
                Assert.Equal(FormWindowState.Maximized, planos.WindowState)
                Assert.True(planos.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub LaPortadaSeVeDelanteYLlenaSuVentanaTambienEnCascada()
        ConLaVentanaPrincipal(
            Sub()
                CrearLineaTresApoyos()
                Dim principal As Form = VentanaPrincipalMostrada()
                Dim visor As Form = FormularioPrograma("FVisorInformePortada")

                ' Generar informes > Portada, y después Ventanas > Cascada.
                Invocar(principal, "BGenerarInfPortada_Click", principal, EventArgs.Empty)
                Application.DoEvents()
                Assert.Same(visor, principal.ActiveMdiChild)
                Assert.Equal(visor.ClientSize, visor.Controls(0).Size)
                Invocar(principal, "BVentanasEnCascada_Click", principal, EventArgs.Empty)
                Application.DoEvents()
                Assert.Same(visor, principal.ActiveMdiChild)
                Assert.Equal(visor.ClientSize, visor.Controls(0).Size)
                visor.Close()
                Application.DoEvents()
            End Sub)
    End Sub

End Class
