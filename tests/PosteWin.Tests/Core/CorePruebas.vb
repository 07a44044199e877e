Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MClases_Genericas_NL

' Las pruebas comparten el único CGeneral del programa (MConfiguracionEjecutable.General) y sus formularios: una a una.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Línea pequeña hecha por las pruebas del núcleo y acceso a las partes Friend del programa.</summary>
Friend Module CorePruebas
    Friend ReadOnly DirectorioCore As String = Path.Combine(Path.GetTempPath(), "core_pruebas_" & Process.GetCurrentProcess().Id)

    ''' <summary>Tensión de tendido (daN) del conductor a 15 ºC sin sobrecarga, la condición limitante de la zona A.</summary>
    Friend Const TENSE_TENDIDO As Double = 300
    ''' <summary>Peso del conductor (kg/m).</summary>
    Friend Const PESO As Double = 0.189
    ''' <summary>Peso del conductor en la versión universal (daN/m) y su carga de rotura (daN).</summary>
    Friend Const PESO_NL As Double = 0.189 * 0.981
    Friend Const CARGA_ROTURA As Double = 1640

    ''' <summary>Llama a un método (también Friend o Private) de un módulo del programa.</summary>
    Friend Function InvocarModulo(modulo As String, metodo As String, ParamArray args() As Object) As Object
        Dim t As Type = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0." & modulo)
        Dim m As MethodInfo = t.GetMethods(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(Nothing, args)
    End Function

    ''' <summary>Llama a un método (también Friend o Private) de un objeto del programa.</summary>
    Friend Function Invocar(obj As Object, metodo As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = obj.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(obj, args)
    End Function

    ''' <summary>La instancia por defecto de un formulario del programa (My.Forms), la que usa el propio programa.</summary>
    Friend Function FormularioPrograma(nombre As String) As Form
        Dim t As Type = GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.My.MyProject")
        Dim forms As Object = t.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(nombre).GetValue(forms), Form)
    End Function

    ''' <summary>La ventana principal con la de planos cargada (su perfil y su planta), como al arrancar el programa.</summary>
    Friend Function VentanaPrincipal() As Form
        Dim planos As Form = FormularioPrograma("FPlanos")
        If Invocar(planos, "GetPerfil") Is Nothing Then Invocar(planos, "FContenidoPlanos_Load", planos, EventArgs.Empty)
        Return FormularioPrograma("FControladorMDI")
    End Function

    ''' <summary>
    ''' Copia la carpeta Config entregada con el programa en una carpeta de la prueba y apunta a ella las bases de datos
    ''' (|DataDirectory|) y la configuración (parámetros de cálculo por defecto), para que las pruebas no cambien las entregadas.
    ''' </summary>
    Friend Sub PrepararConfiguracion()
        Dim origen As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")
        Dim destino As String = Path.Combine(DirectorioCore, "Config_" & Guid.NewGuid().ToString("N"))
        For Each fichero As String In Directory.GetFiles(origen, "*", SearchOption.AllDirectories)
            Dim copia As String = Path.Combine(destino, fichero.Substring(origen.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(copia))
            File.Copy(fichero, copia)
        Next
        AppDomain.CurrentDomain.SetData("DataDirectory", destino)
        GetType(CGeneral).Assembly.GetType("PosteWin_v4._0.MRestaurarGuardarConfiguraciones").GetField("directorioConfiguracion", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, destino & Path.DirectorySeparatorChar)
    End Sub

    ''' <summary>
    ''' Hace accion; cuando en ella se abre el primer cuadro modal, el usuario hace en él alAbrir (si no es Nothing).
    ''' Cualquier otro cuadro modal (un mensaje), o el primero si sigue abierto, se cancela para que la prueba no se
    ''' quede esperando; devuelve sus títulos.
    ''' </summary>
    Friend Function ConCuadro(alAbrir As Action(Of Form), accion As Action) As List(Of String)
        Dim otros As New List(Of String)
        Dim atendido As Boolean = alAbrir Is Nothing
        Using reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       Dim cuadro As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                       If cuadro Is Nothing Then Return
                                       ' Mono keeps the DialogResult of a dialog's last showing until it is set again.
                                       If Not atendido Then
                                           atendido = True
                                           cuadro.BeginInvoke(New Action(Sub() alAbrir(cuadro)))
                                       ElseIf cuadro.DialogResult = DialogResult.None Then
                                           otros.Add(cuadro.GetType().Name & ": " & cuadro.Text)
                                           cuadro.DialogResult = DialogResult.Cancel
                                       End If
                                   End Sub
            reloj.Start()
            accion()
        End Using
        If Not atendido Then otros.Add("no se abrió el cuadro")
        Return otros
    End Function

    ''' <summary>Hace accion; en el cuadro de fichero que se abre en ella el usuario escribe fichero y pulsa Abrir/Guardar.</summary>
    Friend Function ConCuadroDeFichero(fichero As String, accion As Action) As List(Of String)
        Directory.CreateDirectory(Path.GetDirectoryName(fichero))
        Return ConCuadro(Sub(cuadro)
                             cuadro.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fichero
                             CType(cuadro.AcceptButton, Button).PerformClick()
                         End Sub, accion)
    End Function

    ''' <summary>Un proyecto nuevo con los parámetros de cálculo por defecto.</summary>
    Friend Function NuevoGeneral() As CGeneral
        MConfiguracionEjecutable.General = New CGeneral()
        MConfiguracionEjecutable.General.SetParametrosDeCalculo(New CParametrosDeCalculo())
        Return MConfiguracionEjecutable.General
    End Function

    ''' <summary>
    ''' Línea de tres apoyos (vanos de 100 y 150 m con 5 m de desnivel, en planta una recta) y un conductor
    ''' trifásico tendido a TENSE_TENDIDO a 15 ºC, con las condiciones de la zona A que el usuario da en los
    ''' diálogos de parámetros; los cantones verificados, como los deja la ventana de cantones.
    ''' </summary>
    Friend Function CrearLineaTresApoyos() As CGeneral
        VentanaPrincipal()
        Dim general As CGeneral = NuevoGeneral()
        Dim p As CParametrosDeCalculo = general.GetParametrosDeCalculo
        p.GetCondicionesLimitanteTense.GetListaCondTenseZonaA()(0) = New CCondicionLimTense()
        p.GetCondicionesLimitanteTense.GetListaCondTenseZonaA()(0).SetTemperatura(15)
        p.GetCondicionesFlechaMaxima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(50, 0, 0)
        p.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(15, 0, 0)
        For Each zona In {p.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA(), p.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB(), p.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC(), p.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()}
            For n As Integer = 0 To zona.Length - 1
                zona(n) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad(-5 + 5 * n, 0, 0)
            Next
        Next

        Dim aislador As New CAislador("U70BS")
        aislador.SetLongitud(1.0) : aislador.SetPeso(5) : aislador.SetSuperficieExpuesta(0.1)
        Dim conductor As New CConductorEnLinea()
        conductor.SetNombre("LA-56") : conductor.SetPeso(PESO) : conductor.SetSeccion(54.6) : conductor.SetModuloElasticidad(7900)
        conductor.SetCoeficienteDilatacion(0.0000191) : conductor.SetCargaRotura(1640) : conductor.SetDiametroAparente(9.45)
        conductor.SetNumCables(3) : conductor.SetIndexFuncionCable(0)
        conductor.SetAisladorSuspension(aislador) : conductor.SetAisladorAmarre(aislador)
        conductor.GetValoresCondiciones.GetCondicionesZonaA()(0) = TENSE_TENDIDO
        DirectCast(general.GetListadoConductoresEnLinea, List(Of CConductorEnLinea)).Add(conductor)
        general.GetListadoAisladoresEnLinea.Add(aislador)

        AñadirTresApoyos(general, Function(i) If(i = 1, 0, 3))

        general.CalcularCantones()
        general.SetHayQueCalcularCantones(False)
        general.CalcularPuntosCable()
        Return general
    End Function

    ''' <summary>
    ''' La misma línea en la versión universal (NL): un conductor lineal con el criterio de tracción de la zona de
    ''' TENSE_TENDIDO (en % de su carga de rotura) con el clima EDS (15 ºC), flecha máxima a 50 ºC y flecha mínima con EDS.
    ''' </summary>
    Friend Function CrearLineaTresApoyosNL() As CGeneralNL
        VentanaPrincipal()
        Dim general As New CGeneralNL()
        MConfiguracionEjecutable.General = general
        general.SetParametrosDeCalculo(New CParametrosDeCalculoNL(True))
        general.ResetearCriteriosTraccion()
        Dim p As CParametrosDeCalculoNL = general.GetParametrosDeCalculo
        Dim eds As New CCondicionClimaNL()
        eds.SetDescripcion("EDS") : eds.SetTemperatura(15)
        Dim calor As New CCondicionClimaNL()
        calor.SetDescripcion("TMAX") : calor.SetTemperatura(50)
        p.GetCondicionesClimasNL.GetListadoClimas()(0).AddRange({eds, calor})
        p.GetCondicionesFlechaMaximaNL(0).GetCondicionesFlecha()(0).SetCondicionDeClima(calor)
        p.GetCondicionesFlechaMinimaNL(0).GetCondicionesFlecha()(0).SetCondicionDeClima(eds)
        p.GetCondAnguloDesvioPlantaNL(0).SetCondicionClima(eds)

        Dim aislador As New CAislador("U70BS")
        aislador.SetLongitud(1.0) : aislador.SetPeso(5) : aislador.SetSuperficieExpuesta(0.1)
        Dim conductor As New CConductorNL("LA-56", 1)
        conductor.SetSeccion(54.6) : conductor.SetDiametroExterior(9.45) : conductor.SetPesoUnitario(PESO_NL) : conductor.SetCargaDeRotura(CARGA_ROTURA)
        conductor.SetTemperaturaReferencia(15) : conductor.SetHilosExt_ModuloElast(7900) : conductor.SetHilosExt_CoefDilTerm(0.0000191) : conductor.SetEsLineal(True)
        conductor.SetNumCables(3) : conductor.SetIndexFuncionCable(0)
        conductor.SetAisladorSuspension(aislador) : conductor.SetAisladorAmarre(aislador)
        DirectCast(general.GetListadoConductoresEnLinea, List(Of CConductorNL)).Add(conductor)
        Dim criterio As New CCriterioTraccionNL()
        criterio.setCondicionClima(eds)
        criterio.GetCondicionCable(ETipoCondicionesCable.INICIAL)
        criterio.SetCargaRotura(TENSE_TENDIDO / CARGA_ROTURA * 100)
        criterio.SetCable(Nothing)
        criterio.SetTipoDeCable(ETipoDeCable.TODOS)
        general.GetCriteriosTraccionNL(0).Add(criterio)

        AñadirTresApoyos(general, Function(i) 0)

        general.CalcularCantones()
        general.SetHayQueCalcularCantones(False)
        general.CalcularPuntosCable()
        Return general
    End Function

    ''' <summary>Tres apoyos en el perfil (a 0, 100 y 250 m; el del medio 5 m más alto) y en la planta (una recta), unidos
    ''' por sus catenarias como los deja el perfil al insertarlos; funcion da la función (o tipo NL) de cada uno.</summary>
    Friend Sub AñadirTresApoyos(general As CGeneral, funcion As Func(Of Integer, Integer))
        Dim traza As New CPolilinea("[LWPOLYLINE]")
        traza.InsertarPunto(New CPunto(0, 0, 0))
        traza.InsertarPunto(New CPunto(250, 0, 0))
        general.SetNombreCapaTrazado("Trazado")
        general.GetListadoCapasPlanta.Add("Trazado", New List(Of CEntidadBase) From {traza})

        Dim xs() As Double = {0, 100, 250}
        Dim zs() As Double = {200, 205, 200}
        Dim planta As Object = Invocar(FormularioPrograma("FPlanos"), "GetPlanta")
        For i As Integer = 0 To 2
            general.GetTrazadoPerfil.Add(New CPuntoTopografico(CStr(i + 1), New CPunto(xs(i), 0, zs(i))))
            general.GetListadoApoyos.Add(New CApoyo(New CPunto(xs(i), 0, zs(i)), 14, funcion(i), False, Nothing, 0, 0, 0, 0, 0, CStr(i + 1), 0))
            Invocar(planta, "InsertarApoyo", i, False)
        Next
        For i As Integer = 1 To 2
            Dim catenaria As New CCatenaria(0)
            catenaria.SetEsPreferente(True)
            catenaria.SetVano(xs(i) - xs(i - 1))
            catenaria.SetDesnivel(zs(i) - zs(i - 1))
            catenaria.SetIndexZona(0)
            catenaria.CalcularB()
            general.GetListadoApoyos(i - 1).SetCatenariaDER(catenaria, 0)
            general.GetListadoApoyos(i).SetCatenariaIZQ(catenaria, 0)
        Next
    End Sub

    ''' <summary>Hace la acción contestando cada mensaje que salga, y devuelve sus títulos.</summary>
    Friend Function MensajesAl(accion As Action) As List(Of String)
        Dim mensajes As New List(Of String)
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each caja In Application.OpenForms.Cast(Of Form)().Where(Function(v) v.Visible AndAlso v.GetType().FullName.Contains("MessageBox")).ToList()
                                       mensajes.Add(caja.Text) : caja.Close()
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
        Return mensajes
    End Function

End Module
