Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Configuración &gt; General and Ayuda &gt; Acerca de, as the main window opens them.</summary>
<Collection("Ventanas")>
Public Class ConfiguracionTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from a new CGeneral holding
    ''' a default CConfiguracionGeneral, and options accepted by one test do not leak into the next.
    ''' </summary>
    Public Sub New()
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetConfiguracionGeneral(New CConfiguracionGeneral())
    End Sub

    ''' <summary>The plans window with its profile loaded, as at the program's start (the general settings redraw its angles).</summary>
    Private Shared Sub CargarVentanaDePlanos()
        ' The plans window is the program's default instance, reached by reflection through the
        ' generated My.MyProject.Forms property because that property is not reachable by name
        ' from the test assembly.
        Dim formularios = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Dim planos = formularios.GetType().GetProperty("FPlanos").GetValue(formularios)
        Const INSTANCIA As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        ' The Load handler runs only while GetPerfil returns Nothing, so a plans window already
        ' loaded by an earlier test in the same collection is left as it is.
        If planos.GetType().GetMethod("GetPerfil", INSTANCIA).Invoke(planos, Nothing) Is Nothing Then
            planos.GetType().GetMethod("FContenidoPlanos_Load", INSTANCIA).Invoke(planos, {planos, EventArgs.Empty})
        End If
    End Sub

    <Fact>
    Public Sub ConfiguracionGeneral_AceptarGuardaLasOpciones()
        ' Must run before the dialog opens, since accepting the general settings works on the
        ' plans window and its profile.
        CargarVentanaDePlanos()
        ' Centesimal degrees and the support-to-ground reference are the choices that the two
        ' getters checked below must report as False.
        Dim u = New Usuario().Luego(Of FConfiguracionGeneral)(Sub(f)
                                                                  f.Buscar(Of RadioButton)("RBMagnitudGradosCentesimales").Checked = True
                                                                  f.Buscar(Of RadioButton)("RBRefApoyoASuelo").Checked = True
                                                                  f.Pulsar("BAceptar")
                                                              End Sub)
        Assert.Equal(DialogResult.OK, u.Ejecutar(Function() New FConfiguracionGeneral().ShowDialog()))

        With MConfiguracionEjecutable.General.GetConfiguracionGeneral
            Assert.False(.GetAnguloMagnitud_EsSexagesimal)
            Assert.False(.GetCotaRefApoyo_EsAGrapa)
        End With
    End Sub

    <Fact>
    Public Sub ConfiguracionGeneral_CancelarNoCambiaNada()
        ' The current value is read first so that the step checks the opposite radio button:
        ' previa True checks centesimal, previa False checks sexagesimal, and Cancel is then shown
        ' to discard a real change.
        Dim previa = MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal
        Dim u = New Usuario().Luego(Of FConfiguracionGeneral)(Sub(f)
                                                                  f.Buscar(Of RadioButton)(If(previa, "RBMagnitudGradosCentesimales", "RBMagnitudGradosSexagesimales")).Checked = True
                                                                  f.Pulsar("bCancelar")
                                                              End Sub)
        u.Ejecutar(Function() New FConfiguracionGeneral().ShowDialog())

        Assert.Equal(previa, MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal)
    End Sub

    <Fact>
    Public Sub AcercaDe_MuestraTituloYVersion()
        ' Both texts are captured inside the step, while the dialog is still open, and are checked
        ' only after Ejecutar returns.
        Dim titulo As String = Nothing, version As String = Nothing
        Dim u = New Usuario().Luego(Of FAcercaDe)(Sub(f)
                                                      titulo = f.Text
                                                      version = f.Buscar(Of Label)("LabelVersion").Text
                                                      f.Pulsar("BContinuar")
                                                  End Sub)
        u.Ejecutar(Function() New FAcercaDe().ShowDialog())

        Assert.StartsWith("Acerca de ", titulo)
        Assert.StartsWith("Versión ", version)
    End Sub
End Class
