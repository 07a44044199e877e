Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas

Namespace Reports

    Partial Public Class InformesTests

        ''' <summary>
        ''' The program finds its Config folder (the poles' database and the saved settings) beside itself, where the
        ''' test host is not: a copy of the shipped folder stands there in its place.
        ''' </summary>
        Private Shared Sub ConfiguracionJuntoAlPrograma()
            Dim origen As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")
            Dim destino As String = Path.Combine(Path.GetTempPath(), "informes_pruebas_" & Guid.NewGuid().ToString("N"), "Config")
            For Each fichero As String In Directory.GetFiles(origen, "*", SearchOption.AllDirectories)
                Dim copia As String = Path.Combine(destino, fichero.Substring(origen.Length + 1))
                Directory.CreateDirectory(Path.GetDirectoryName(copia))
                File.Copy(fichero, copia)
            Next
            Dim programa As Assembly = GetType(CGeneral).Assembly
            programa.GetType("PosteWin_v4._0.MConfiguracion").GetField("CONEXION_SGBD_APOYOS").SetValue(Nothing, "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & destino & "\DBMS_Apoyos_Evravel.mdb;")
            programa.GetType("PosteWin_v4._0.MRestaurarGuardarConfiguraciones").GetField("directorioConfiguracion", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, destino & "\")
        End Sub

        ''' <summary>
        ''' Runs the message loop as the program does and takes each step on a tick once the one before it holds;
        ''' a message box or an unhandled error that comes up is noted and closed, and a step that still
        ''' does not hold after a minute ends the loop, so the test fails instead of waiting.
        ''' </summary>
        Private Shared Function EjecutarPasos(ParamArray pasos() As Func(Of Boolean)) As List(Of String)
            Dim errores As New List(Of String)
            Dim fin As Date = Date.Now.AddMinutes(1)
            Dim n As Integer = 0
            Dim ocupado As Boolean = False
            Dim reloj As New Windows.Forms.Timer With {.Interval = 200}
            Dim alError As ThreadExceptionEventHandler = Sub(o, a) errores.Add(a.Exception.ToString())
            AddHandler Application.ThreadException, alError
            AddHandler reloj.Tick, Sub()
                                       For Each cuadro As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToArray()
                                           errores.Add(cuadro.Text & ": " & String.Join(" ", cuadro.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                                           cuadro.DialogResult = DialogResult.Cancel
                                       Next
                                       If ocupado Then Return
                                       ocupado = True
                                       If n < pasos.Length AndAlso errores.Count = 0 AndAlso pasos(n)() Then n += 1
                                       ocupado = False
                                       If n = pasos.Length OrElse errores.Count > 0 OrElse Date.Now > fin Then
                                           If n < pasos.Length Then errores.Add("Paso " & n & " sin terminar")
                                           reloj.Stop()
                                           Application.ExitThread()
                                       End If
                                   End Sub
            reloj.Start()
            Application.Run()
            RemoveHandler Application.ThreadException, alError
            Return errores
        End Function

        <Fact>
        Public Sub Todos_AbreCadaInformeYCierraElProgresoAlCargarseElUltimo()
            ConfiguracionJuntoAlPrograma()
            Dim principal As Form = FormularioPrograma("FControladorMDI")
            Dim progreso As Form = FormularioPrograma("FProgreso")
            Dim general As CGeneral = Nothing

            Dim errores As List(Of String) = EjecutarPasos(
                Function()
                    ' The program's start: the main window with its drawings, its Load and Shown.
                    principal.Show()
                    Return True
                End Function,
                Function()
                    general = LineaCalculada()
                    Invocar(principal, "BGenerarInfTodos_Click", principal, EventArgs.Empty)
                    Return True
                End Function,
                Function() Not progreso.Visible)

            Assert.Empty(errores)
            ' The cover, conditions, one table per conductor, stresses, poles and selected poles: no special pole here.
            Assert.Equal({"Portada", "Condiciones de cálculo", "T.T. " & general.GetListadoConductoresEnLinea(0).GetNombreConReferencia(),
                          "Esfuerzos sobre los apoyos", "Informe apoyos", "Informe apoyos seleccionados"},
                         principal.MdiChildren.Where(Function(f) TypeOf f IsNot FPlanos).Select(Function(f) f.Text).ToArray())
            Assert.Equal("INFORMES GENERADOS (6 de 6) ( 100% )", Invocar(principal, "get_TextoProgresoBarraEstado").Text)
        End Sub

        <Fact>
        Public Sub TablaTendidos_OtraVezCierraLaTablaAnteriorDelConductor()
            ConfiguracionJuntoAlPrograma()
            Dim principal As Form = FormularioPrograma("FControladorMDI")
            Dim tablas As Integer = 0

            Dim errores As List(Of String) = EjecutarPasos(
                Function()
                    principal.Show()
                    Return True
                End Function,
                Function()
                    LineaCalculada()
                    Invocar(principal, "BGenerarInfTablaTendidos_Click", principal, EventArgs.Empty)
                    Invocar(principal, "BGenerarInfTablaTendidos_Click", principal, EventArgs.Empty)
                    tablas = principal.MdiChildren.Count(Function(f) TypeOf f Is FVisorInformeFlechasYTensiones)
                    Return True
                End Function)

            Assert.Empty(errores)
            ' The second click closes the table of the first: one table for the line's one conductor.
            Assert.Equal(1, tablas)
        End Sub

    End Class

End Namespace
