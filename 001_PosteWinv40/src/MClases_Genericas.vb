' Holds the shared line-design state of the application. CGeneral keeps the study data,
' calculation parameters, in-line conductors and insulators, profile trace, boundaries, crossings,
' cantons, supports and GIS project, and exposes them through getter and setter pairs. Callers
' read the entry-mode and calculation flags (cantons pending, errors, calculations done) to decide
' what must be recomputed, and Resetear returns them to their start values. CalcularCantones
' splits the support list into cantons, computes each canton's regulation span with
' CalcularVanoRegulacion and tags every catenary with its canton index through
' AsignaCantonACatenarias; InsertarCanton and EliminarCanton keep those indices consistent
' afterwards. Overridable members without logic return neutral results that derived non-linear
' classes replace.
Option Compare Text
Option Strict Off

Imports PosteWin_v4._0.MTopografia
Imports PosteWin_v4._0.MFunciones
Imports PosteWin_v4._0.MDatosConfiguracion
Imports PosteWin_v4._0.MConfiguracion
Imports System.IO
Imports System.Xml.Serialization
Imports System.Reflection
Imports Microsoft.Win32
Imports TKTINVUCLib
Imports PosteWin_v4._0.MClases_Genericas_NL
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Module MClases_Genericas

    Private apoyoEnEleccion As Integer

    ''' <summary>
    ''' These are public module-level fields, so any code can change them and every later reader
    ''' sees the change; CGeneral.Resetear does not restore them.
    ''' </summary>
    Public XEscalaCAD As Integer = 1000
    Public ZEscalaCAD As Integer = 250

#Region "Serializables"

    ' CLASE CGeneral con carácter abstracto. En realidad es un interface
    <Serializable()>
    Partial Public Class CGeneral
        Private parametrosDeCalculo As CParametrosDeCalculo
        Protected datosEstudio As CDatosEstudio
        Protected configuracionGeneral As CConfiguracionGeneral
        Private listadoConductoresEnLinea As List(Of CConductorEnLinea) 'Lista de conductores con valores de calculo adaptados a la línea
        Protected listadoAisladoresEnLinea As List(Of CAislador) 'Lista de aisladores con valores de calculo adaptados a la línea
        Protected TrazadoPerfil As List(Of CPuntoTopografico)
        Protected ListadoCapasPlanta As Hashtable
        Protected listadoLinderos As List(Of CLindero)
        Protected ListadoCruzamientos As List(Of CCruzMadre)
        Private ListadoCantones As List(Of CCanton)
        ''' <summary>
        ''' This stays Nothing until CrearSIG runs, and a full Resetear sets it back to Nothing, so
        ''' every SIG method below checks it before use.
        ''' </summary>
        Protected SIG As CSIG


        Protected directorioProyecto As String = ""
        Protected nombreCapaTrazado As String = ""

        'En metros. CAS/BT
        Private KElegida As Double = 850.0
        ''' <summary>
        ''' Holds the largest suspension insulator length found by CalcularLSuspMaxima; it is zero
        ''' until that method runs and again after a full reset.
        ''' </summary>
        Protected LSuspMaxima As Double = 0
        ''' <summary>
        ''' Starts True so the first calculation builds the cantons; SetHayQueCalcularCantones(True)
        ''' and Resetear raise it again.
        ''' </summary>
        Protected hayQueCalcularCantones As Boolean = True
        Protected KCatenariasYaObtenidas As Boolean = False
        ''' <summary>
        ''' Starts True, so a line counts as having errors until some calculation explicitly clears
        ''' this flag.
        ''' </summary>
        Protected hayErroresEnCalculoLinea As Boolean = True
        Protected tipodeseleccion As String

        Protected modoEntradaDatos As EModoEntradaDatos = EModoEntradaDatos.MODO_NINGUNO
        Protected calculosRealizados As Boolean = False
        Protected calculosRealizadosEnCadConApoyos = False
        ''' <summary>
        ''' The constructor does not create this list, so GetListadoBloques returns Nothing until
        ''' CreartListadoBloques has been called.
        ''' </summary>
        Protected listadoBloques As List(Of CBloque)
        Protected tipo4p As Integer

        ''' <summary>
        ''' Creates empty collections so getters can be iterated at once; parametrosDeCalculo,
        ''' configuracionGeneral, SIG and listadoBloques are left Nothing and must be set or created
        ''' before use.
        ''' </summary>
        Public Sub New()
            datosEstudio = New CDatosEstudio()
            datosGenerales = New CDatosGenerales()
            listadoConductoresEnLinea = New List(Of CConductorEnLinea)
            listadoAisladoresEnLinea = New List(Of CAislador)
            TrazadoPerfil = New List(Of CPuntoTopografico)
            ListadoCapasPlanta = New Hashtable()
            listadoApoyos = New List(Of CApoyo)
            listadoLinderos = New List(Of CLindero)
            ListadoCruzamientos = New List(Of CCruzMadre)
            ListadoCantones = New List(Of CCanton)
        End Sub

#Region "Métodos propios de las clases derivadas"

        ''' <summary>
        ''' In this class these hooks return Nothing, 0 or False, or do nothing, so callers working
        ''' on a plain CGeneral must handle those neutral results rather than expect real non-linear
        ''' data.
        ''' </summary>
        Public Overridable Function GetCriteriosTraccionNL() As List(Of List(Of CCriterioTraccionNL))
            Return Nothing
        End Function
        Public Overridable Function GetListadoCantonesNL() As List(Of CCantonNL)
            Return Nothing
        End Function
        Public Overridable Sub ActualizarCablesEnCargasEstructuras()
        End Sub
        Public Overridable Sub ObtenerCondicionesConductoresEnLineaEnCantonesNL()
        End Sub
        Public Overridable Sub ResetearCriteriosTraccion()
        End Sub
        Public Overridable Sub ResetearApoyosTrasImportarParamCalculo()
        End Sub
        ''' <summary>
        ''' The base version returns 0 and leaves every ByRef and optional output argument exactly
        ''' as the caller passed it.
        ''' </summary>
        Public Overridable Function CalcularTense(ByVal temperaturaFinal As Double, ByVal condicionCable As ETipoCondicionesCable, ByVal posZona As Integer, ByVal vano As Double, ByVal vanoRegulacion As Double, ByVal desnivel As Double,
                                                      ByVal sobrecargaFinal As Double, ByRef conductorNL As CConductorNL, ByRef condicionMasDesfavorable As CondicionMasDesfavorable, ByRef cantonNL As CCantonNL,
                                                      Optional ByRef tenseInt As Double = 0, Optional ByRef tenseExt As Double = 0, Optional ByRef epsilonNOLinealInicial As Double = 0) As Double
            Return 0
        End Function
        Public Overridable Function CalcularCoeficienteSeguridad(ByRef tense As Double, ByVal sobreCarga As Double, ByRef conductorNL As CConductorNL, ByVal vano As Double, ByVal desnivel As Double, ByVal b As Double) As Double
            Return 0
        End Function

        Public Overridable Function VerificarPosicionYNumeroDeCablesFaseTierra(ByRef listadoCantonesNL As List(Of CCantonNL)) As Boolean
            Return False
        End Function
        ''' <summary>
        ''' There are two overloads: this one takes a ready deviation-angle condition, and the next
        ''' one takes a climate condition plus a cable condition; both return 0 here.
        ''' </summary>
        Public Overridable Function CalcularAnguloDesvioCadena(ByRef Apoyo As CApoyo, ByRef puntocable As CPuntoCable, ByRef condicionAngDesvioCadena As CAnguloDesvioCadenaNL, ByVal zona As Integer, Optional ByVal guardarEnPuntoCable As Boolean = True) As Double
            Return 0
        End Function

        Public Overridable Function CalcularAnguloDesvioCadena(ByRef apoyo As CApoyo, ByRef puntocable As CPuntoCable, ByRef condClima As CCondicionClimaNL, ByVal condCable As ETipoCondicionesCable, ByVal zona As Integer, Optional ByVal guardarEnPuntoCable As Boolean = True) As Double
            Return 0
        End Function

        ''' <summary>
        ''' Returning True means the base class never stops a line calculation at this check.
        ''' </summary>
        Public Overridable Function VerificarCasosParticularesNLAntesDeCalcularLinea() As Boolean
            Return True
        End Function

#End Region

        Public Function GetCalculosRealizadosEnCadConApoyos() As Boolean
            Return calculosRealizadosEnCadConApoyos
        End Function
        Public Sub SetCalculosRealizadosEnCadConApoyos(ByVal calculosRealizadosEnCadConApoyos As Boolean)
            Me.calculosRealizadosEnCadConApoyos = calculosRealizadosEnCadConApoyos
        End Sub

        Public Function GetCalculosRealizados() As Boolean
            Return calculosRealizados
        End Function
        Public Sub SetCalculosRealizados(ByVal calculosRealizados As Boolean)
            Me.calculosRealizados = calculosRealizados
        End Sub
        Public Function GetTipodeSeleccion() As String
            Return tipodeseleccion
        End Function
        Public Function GetListadoBloques() As List(Of CBloque)
            Return listadoBloques
        End Function

        Public Sub CreartListadoBloques()
            listadoBloques = New List(Of CBloque)
        End Sub
        Public Sub SetTipodeSeleccion(ByVal nombre As String)
            tipodeseleccion = nombre
        End Sub

        Public Function GetNombreCapaTrazado() As String
            Return nombreCapaTrazado
        End Function
        ''' <summary>
        ''' Although the parameter is ByRef, only the string reference is stored; the caller's
        ''' variable is never modified.
        ''' </summary>
        Public Sub SetNombreCapaTrazado(ByRef nombreCapaTrazado As String)
            Me.nombreCapaTrazado = nombreCapaTrazado
        End Sub

        ''' <summary>
        ''' The value is exposed as Object so derived classes can override both methods with their
        ''' own parameter type; with Option Strict Off, the setter converts the argument to
        ''' CParametrosDeCalculo at run time and fails if the object is of another type.
        ''' </summary>
        Public Overridable Function GetParametrosDeCalculo() As Object
            Return parametrosDeCalculo
        End Function
        Public Overridable Sub SetParametrosDeCalculo(ByRef parametrosDeCalculo As Object)
            Me.parametrosDeCalculo = parametrosDeCalculo
        End Sub

        Public Function GetConfiguracionGeneral() As CConfiguracionGeneral
            Return configuracionGeneral
        End Function
        Public Sub SetConfiguracionGeneral(ByRef configuracionGeneral As CConfiguracionGeneral)
            Me.configuracionGeneral = configuracionGeneral
        End Sub

        Public Function GetDatosEstudio() As CDatosEstudio
            Return datosEstudio
        End Function
        Public Function GetDatosGenerales() As CDatosGenerales
            Return datosGenerales
        End Function
        Public Function GetListadoAisladoresEnLinea() As List(Of CAislador)
            Return listadoAisladoresEnLinea
        End Function

        ''' <summary>
        ''' The private List(Of CConductorEnLinea) is returned through IEnumerable(Of Object)
        ''' covariance, so callers reach its members by late binding.
        ''' </summary>
        Public Overridable Function GetListadoConductoresEnLinea() As IEnumerable(Of Object)
            'este método hay derivarlo. Los conductores al ser diferentes en BT y AT se manejan en un clase derivada
            Return Me.listadoConductoresEnLinea
        End Function

        Public Function GetHayErroresEnCalculoLinea() As Boolean
            Return hayErroresEnCalculoLinea
        End Function
        Public Sub SetHayErroresEnCalculoLinea(ByVal hayErroresEnCalculoLinea As Boolean)
            Me.hayErroresEnCalculoLinea = hayErroresEnCalculoLinea
        End Sub


        Public Function GetHayQueCalcularCantones() As Boolean
            Return hayQueCalcularCantones
        End Function
        ''' <summary>
        ''' Requesting a canton recalculation also marks the line as having errors, but passing
        ''' False leaves the error flag unchanged.
        ''' </summary>
        Public Sub SetHayQueCalcularCantones(ByVal hayQueCalcularCantones As Boolean)
            Me.hayQueCalcularCantones = hayQueCalcularCantones
            If (hayQueCalcularCantones) Then Me.hayErroresEnCalculoLinea = True
        End Sub

        Public Function GetTrazadoPerfil() As List(Of CPuntoTopografico)
            Return TrazadoPerfil
        End Function
        ''' <summary>
        ''' Stores the caller's list itself, so later changes made through the caller's reference
        ''' show up here too.
        ''' </summary>
        Public Sub SetTrazadoPerfil(ByRef TrazadoPerfil As List(Of CPuntoTopografico))
            Me.TrazadoPerfil = TrazadoPerfil
        End Sub

        Public Function GetListadoApoyos() As List(Of CApoyo)
            Return listadoApoyos
        End Function

        Public Function GetListadoLinderos() As List(Of CLindero)
            Return listadoLinderos
        End Function
        Public Function GetListadoCruzamientos() As List(Of CCruzMadre)
            Return ListadoCruzamientos
        End Function
        Public Sub SetListadoCruzamientos(ByRef ListadoCruzamientos As List(Of CCruzMadre))
            Me.ListadoCruzamientos = ListadoCruzamientos
        End Sub
        Public Overridable Function GetListadoCantones() As List(Of CCanton)
            Return ListadoCantones
        End Function

        Public Function GetLSuspMaxima() As Double
            Return LSuspMaxima
        End Function

        ''' <summary>
        ''' This function has no As clause, so under Option Strict Off it returns the Boolean boxed
        ''' as Object; it is True for CGeneralNL and any type derived from it.
        ''' </summary>
        Public Function EsModoNL()
            If TypeOf (Me) Is CGeneralNL Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Both CAD modes count, so the check is True for MODO_CAD_SIN_APOYOS as well as
        ''' MODO_CAD_CON_APOYOS.
        ''' </summary>
        Public Function EsModoDatosCad() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_CAD_SIN_APOYOS OrElse modoEntradaDatos = EModoEntradaDatos.MODO_CAD_CON_APOYOS
        End Function

        Public Function EsModoDatosVano() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_VANO
        End Function
        Public Function EsModoDatosCADConApoyos() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_CAD_CON_APOYOS
        End Function
        Public Function EsModoDatosPuntosTopograficos() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_PUNTOS_TOPOGRAFICOS
        End Function
        Public Function EsModoDatosSIG() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_SIG
        End Function
        Public Function EsModoDatosNinguno() As Boolean
            Return modoEntradaDatos = EModoEntradaDatos.MODO_NINGUNO
        End Function
        Public Function GetModoEntradaDatos() As EModoEntradaDatos
            Return modoEntradaDatos
        End Function
        Public Sub SetModoEntradaDatos(ByVal modoEntradaDatos As EModoEntradaDatos)
            Me.modoEntradaDatos = modoEntradaDatos
        End Sub
        Public Function GetListadoCapasPlanta() As Hashtable
            Return ListadoCapasPlanta
        End Function
        Public Function GetDirectorioProyecto() As String
            Return directorioProyecto
        End Function
        Public Sub SetDirectorioProyecto(ByVal directorioProyecto As String)
            Me.directorioProyecto = directorioProyecto
        End Sub
        ''' <summary>
        ''' For an empty project directory this returns an empty string; otherwise it appends the
        ''' separator, "SIG" and a trailing separator, so callers can append a file name directly.
        ''' </summary>
        Public Function GetDirectorioSIG() As String
            If Not String.IsNullOrEmpty(directorioProyecto) Then
                Return directorioProyecto & System.IO.Path.DirectorySeparatorChar & "SIG" & System.IO.Path.DirectorySeparatorChar
                'obtiene algo como: 'directorioProyecto\SIG\'
            Else
                Return ""
            End If
        End Function
        ''' <summary>
        ''' Each layer keeps only its file name and is re-rooted under the SIG folder of the global
        ''' General instance rather than Me; for example, D:\old\SIG\rios.shp becomes
        ''' &lt;project&gt;\SIG\rios.shp. The file check then runs even when SIG is Nothing, and it
        ''' returns without doing anything in that case.
        ''' </summary>
        Public Sub AdaptarRutasAbsolutasSIG()
            If (Not SIG Is Nothing) Then
                Dim directorioSIG As String = General.GetDirectorioSIG()
                For Each Capa As CCapaSIG In SIG.GetListadoCapas
                    Capa.SetRutaAbsoluta(directorioSIG + System.IO.Path.GetFileName(Capa.GetRutaAbsoluta))
                Next
            End If
            VerificarExistenciaFicherosSIG()
        End Sub
        Public Function ExistenCapasEnSIG() As Boolean
            If (Not SIG Is Nothing AndAlso SIG.GetListadoCapas.Count > 0) Then Return True
            Return False
        End Function
        ''' <summary>
        ''' A Shapefile object is created only to read its dialog filter, which lists the spatial
        ''' extensions; every missing file is collected into a single message box instead of one
        ''' alert per file.
        ''' </summary>
        Public Sub VerificarExistenciaFicherosSIG()
            Dim shpfile As New MapWinGIS.Shapefile
            If Not SIG Is Nothing AndAlso (Not String.IsNullOrEmpty(General.GetDirectorioProyecto)) Then
                Dim rutaSHP As String
                Dim listadoFicherosInexistentes As String = ""
                For Each capaSIG As CCapaSIG In SIG.GetListadoCapas
                    rutaSHP = capaSIG.GetRutaAbsoluta()
                    ' Layers with an empty path, or those whose folder is the system temp folder,
                    ' are skipped and never reported.
                    If (Not String.IsNullOrEmpty(rutaSHP)) AndAlso Not System.IO.Path.GetTempPath.ToLower.Equals(System.IO.Path.GetDirectoryName(rutaSHP.ToLower) & "\") Then
                        ' An extension missing from the filter marks a plain data file, and only
                        ' that one file is checked.
                        If Not shpfile.CdlgFilter.ToLower.Contains(System.IO.Path.GetExtension(rutaSHP)) Then 'si es un tipo de fichero de datos
                            If Not IO.File.Exists(rutaSHP) Then
                                listadoFicherosInexistentes &= vbCrLf & System.IO.Path.GetFileName(rutaSHP)
                            End If
                        Else 'si es un tipo de fichero espacial
                            ' A relative spatial path is resolved against the SIG folder before
                            ' the checks; the companion files are then derived from that same path
                            ' by changing only its extension.
                            If Not System.IO.Path.IsPathRooted(rutaSHP) AndAlso Not String.IsNullOrEmpty(General.GetDirectorioProyecto) Then rutaSHP = General.GetDirectorioSIG & rutaSHP
                            If Not IO.File.Exists(rutaSHP) Then
                                listadoFicherosInexistentes &= vbCrLf & System.IO.Path.GetFileName(rutaSHP)
                            End If
                            rutaSHP = System.IO.Path.ChangeExtension(rutaSHP, EXTENSIONES_FICH_SHP_SIG(1)) 'FICHERO SHX
                            If Not System.IO.File.Exists(rutaSHP) Then
                                listadoFicherosInexistentes &= vbCrLf & System.IO.Path.GetFileName(rutaSHP)
                            End If
                            rutaSHP = System.IO.Path.ChangeExtension(rutaSHP, EXTENSIONES_FICH_SHP_SIG(2)) 'FICHERO DBF
                            If Not System.IO.File.Exists(rutaSHP) Then
                                listadoFicherosInexistentes &= vbCrLf & System.IO.Path.GetFileName(rutaSHP)
                            End If
                        End If
                    End If
                Next
                ' Shown only when at least one file is missing; the load is not aborted, and the
                ' message only warns of unexpected results.
                If Not String.IsNullOrEmpty(listadoFicherosInexistentes) Then
                    MsgBox(String.Format("No se han encontrado los siguientes ficheros en el directorio SIG:{0} " & vbCrLf & vbCrLf & "Pueden producirse resultados inesperados ...", vbCrLf & listadoFicherosInexistentes), MsgBoxStyle.Critical, "Error al cargar proyecto SIG")
                End If
            End If

        End Sub
        ''' <summary>
        ''' Takes the last path segment without any extension, so C:\Obras\Linea1 and
        ''' C:\Obras\Linea1.pw both give Linea1.
        ''' </summary>
        Public Function GetNombreProyecto() As String
            Return System.IO.Path.GetFileNameWithoutExtension(directorioProyecto)
        End Function
        Public Function GetKElegida() As Double
            Return KElegida
        End Function
        Public Sub SetKElegida(ByVal KElegida As Double)
            Me.KElegida = KElegida
        End Sub

        Public Function GetKCatenariasYaObtenidas() As Boolean
            Return KCatenariasYaObtenidas
        End Function
        ''' <summary>
        ''' Only these two lists are emptied; the conductor list stays reachable through the base
        ''' getter even when a derived class overrides it.
        ''' </summary>
        Public Sub VaciarConductoresYAisladoresEnLinea()
            listadoConductoresEnLinea.Clear()
            listadoAisladoresEnLinea.Clear()
        End Sub

        Public Function GetSIG() As CSIG
            Return SIG
        End Function
        Public Sub CrearSIG()
            SIG = New CSIG
        End Sub


        ''' <summary>
        ''' Iterates the supports of the global General instance, not Me, and each support refreshes
        ''' its own cable point vector after the parameters have been adapted.
        ''' </summary>
        Public Overridable Sub AdaptarAVersion()
            parametrosDeCalculo.AdaptarAVersion()
            For Each apoyo As CApoyo In General.listadoApoyos
                apoyo.ActualizaVectorPuntosCable()
            Next
        End Sub
        ''' <summary>
        ''' The profile planes, crossings, boundaries, cantons and calculation flags are always
        ''' reset. With casoParticularSIG True, the GIS layers, conductors, insulators, SIG object,
        ''' LSuspMaxima, KElegida and directory settings are all kept.
        ''' </summary>
        Public Overridable Sub Resetear(Optional ByVal casoParticularSIG As Boolean = False)
            FPlanos.Resetear()
            ListadoCruzamientos.Clear()
            listadoLinderos.Clear()
            ListadoCantones.Clear()
            hayQueCalcularCantones = True
            KCatenariasYaObtenidas = False
            calculosRealizados = False
            calculosRealizadosEnCadConApoyos = False
            If Not casoParticularSIG Then
                FSIG.ResetearTodasLasCapas()
                VaciarConductoresYAisladoresEnLinea()
                SIG = Nothing
                LSuspMaxima = 0
                ' This must match the field's initial value of 850 so that a reset project behaves
                ' like a new one.
                KElegida = 850
                directorioProyecto = ""
                nombreCapaTrazado = ""
            End If
        End Sub


        ''' <summary>
        ''' Reallocates every ByRef array to one slot per support and fills them index-aligned, so
        ''' element i of each array describes listadoApoyos(i); with no supports, every array is
        ''' empty.
        ''' </summary>
        Public Sub ObtenerDatosTemporalesAntesDeElegirApoyo(ByRef dataTablesApoyos() As DataTable, ByRef indexApoyosSeleccionados() As Integer, ByRef datosTemporalesApoyoElegido() As CDatosTemporalesApoyoElegido, ByRef distMinFases() As Double,
                                                                ByRef altura() As Double, ByRef alturaUtilInicialApoyoElegido() As Double)

            ReDim dataTablesApoyos(listadoApoyos.Count - 1)
            ReDim indexApoyosSeleccionados(listadoApoyos.Count - 1)
            ReDim datosTemporalesApoyoElegido(listadoApoyos.Count - 1)
            ReDim distMinFases(listadoApoyos.Count - 1)
            ReDim altura(listadoApoyos.Count - 1)
            ReDim alturaUtilInicialApoyoElegido(listadoApoyos.Count - 1)

            For i As Integer = 0 To listadoApoyos.Count - 1
                dataTablesApoyos(i) = listadoApoyos(i).GetDataTableApoyosSeleccionados()
                indexApoyosSeleccionados(i) = listadoApoyos(i).GetIndexApoyoSeleccionado()
                datosTemporalesApoyoElegido(i) = listadoApoyos(i).GetDatosTemporalesApoyoElegido()
                distMinFases(i) = listadoApoyos(i).GetDistMinFases()
                altura(i) = listadoApoyos(i).GetAltura()
                alturaUtilInicialApoyoElegido(i) = listadoApoyos(i).GetAlturaUtilInicialApoyoElegido()
            Next
        End Sub

        ''' <summary>
        ''' With no conductors the result stays 0; for suspension lengths of 0.8 and 1.2 it ends at
        ''' 1.2.
        ''' </summary>
        Public Sub CalcularLSuspMaxima()
            LSuspMaxima = 0.0
            ' Each element is reached by late binding, so it must expose
            ' GetAisladorSuspension().GetLongitud() or a run-time error occurs.
            For Each conductorEnLinea As Object In GetListadoConductoresEnLinea()
                If (conductorEnLinea.GetAisladorSuspension().GetLongitud() > LSuspMaxima) Then
                    LSuspMaxima = conductorEnLinea.GetAisladorSuspension().GetLongitud()
                End If
            Next
        End Sub
        Public Overridable Sub CalcularCantones()
            'guarda el vano de regulación y la posición inicial y final de los apoyos tope de cada cantón,
            'así mismo en los cantones les asigna a cada cantón los conductores y cables de tierra que los recorren
            'y les asigna las condiciones del conductor posteriormente
            ListadoCantones.Clear()
            If listadoApoyos.Count > 0 Then
                ' When the trace is not closed, or there are no supports, the canton list is
                ' simply left empty after the Clear.
                If FPlanos.GetPerfil.GetTrazadoCerrado() Then
                    Dim primerApoyoCanton As Integer = 0
                    Dim Apoyo As CApoyo = Nothing
                    For SigApoyo As Integer = 1 To listadoApoyos.Count - 1  ' recorre el numero de apoyos del trazado
                        ' The first support is never tested; a canton ends at any support whose
                        ' function index is not 0, and at the last support. For supports 0 to 4
                        ' with function indices x,0,2,0,0, cantons 0–2 and 2–4 are created.
                        If listadoApoyos(SigApoyo).GetIndexFuncion() <> 0 OrElse SigApoyo = listadoApoyos.Count - 1 Then
                            ' The regulation span is computed from the spans between the two
                            ' boundary supports before the catenaries are tagged with the new
                            ' canton's index.
                            ListadoCantones.Add(New CCanton(primerApoyoCanton, SigApoyo, CalcularVanoRegulacion(primerApoyoCanton, SigApoyo), ObtenerCondicionesConductoresEnLinea()))
                            AsignaCantonACatenarias(primerApoyoCanton, SigApoyo, (ListadoCantones.Count - 1))
                            primerApoyoCanton = SigApoyo
                        End If
                    Next
                End If
            End If
        End Sub
        ''' <summary>
        ''' Splits at posApoyo the canton that holds that support's left catenary; the clone takes
        ''' the next index, and the spans to the right of posApoyo move into it.
        ''' </summary>
        Public Overridable Sub InsertarCanton(ByVal posApoyo As Integer, Optional ByVal actualizarIndices As Boolean = True)
            Dim posicionTotalCanton As Integer = listadoApoyos(posApoyo).GetCatenariaIZQ(-2).GetPosicionCanton
            ' The clone starts with the original canton's data, including its regulation span,
            ' until something recomputes it.
            ListadoCantones.Insert(posicionTotalCanton + 1, ListadoCantones(posicionTotalCanton).Clonar)
            'debe existir siempre algun cantón a la derecha
            For index As Integer = posApoyo To listadoApoyos.Count - 2
                For Each catenaria As CCatenaria In listadoApoyos.Item(index).GetCatenariasDER()
                    If Not catenaria Is Nothing Then
                        catenaria.SetPosicionCanton((catenaria.GetPosicionCanton() + 1))
                    End If
                Next
            Next
            ' Callers can pass False to skip this call, for example when they make several
            ' insertions and refresh the indices afterwards.
            If (actualizarIndices) Then ActualizarIndicesApoyosEnCantones()

        End Sub
        ''' <summary>
        ''' This is the reverse of InsertarCanton: it removes the canton to the right of posApoyo
        ''' and merges its spans into the canton that holds posApoyo's left catenary. If that
        ''' catenary is in canton 1, canton 2 is removed and right-hand indices 2 and 3 become 1 and
        ''' 2.
        ''' </summary>
        Public Overridable Sub EliminarCanton(ByVal posApoyo As Integer)
            ListadoCantones.RemoveAt(listadoApoyos.Item(posApoyo).GetCatenariaIZQ(-2).GetPosicionCanton + 1)
            For index As Integer = posApoyo To listadoApoyos.Count() - 2
                For Each catenaria As CCatenaria In listadoApoyos.Item(index).GetCatenariasDER()
                    If Not catenaria Is Nothing Then
                        catenaria.SetPosicionCanton((catenaria.GetPosicionCanton() - 1))
                    End If
                Next
            Next
            ActualizarIndicesApoyosEnCantones()
        End Sub

        ''' <summary>
        ''' Keeps the existing canton boundaries and recomputes only each canton's regulation span
        ''' from the current catenaries.
        ''' </summary>
        Public Overridable Sub RecalcularVanosDeRegulacion()
            For Each canton In ListadoCantones
                canton.SetVanoRegulacion(CalcularVanoRegulacion(canton.GetIndexApoyoInicial(), canton.GetIndexApoyoFinal()))
            Next
        End Sub

        ''' <summary>
        ''' Right catenaries of the start support up to the one before the end support, and left
        ''' catenaries of the support after the start up to the end support, together cover every
        ''' span in the canton from both of its sides.
        ''' </summary>
        Protected Sub AsignaCantonACatenarias(ByVal posInicialApoyo As Integer, ByVal posFinalApoyo As Integer, ByVal posCanton As Integer)
            For i As Integer = posInicialApoyo To posFinalApoyo - 1
                For j = 0 To listadoApoyos.Item(i).CantidadDeCatenariasDER() - 1
                    listadoApoyos.Item(i).GetCatenariaDER(j).SetPosicionCanton(posCanton)
                Next
            Next
            For i As Integer = posInicialApoyo + 1 To posFinalApoyo
                ' Left catenaries may be Nothing, for example on the first support, so both the
                ' collection and each item are checked.
                If listadoApoyos.Item(i).GetCatenariasIZQ() IsNot Nothing Then
                    For Each catenaria As CCatenaria In listadoApoyos.Item(i).GetCatenariasIZQ()
                        If Not catenaria Is Nothing Then
                            catenaria.SetPosicionCanton(posCanton)
                        End If
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Sums over the right catenary (argument -2) of each support from posInicial to
        ''' posFinal-1; there must be at least one span, because an empty range divides zero by
        ''' zero.
        ''' </summary>
        Protected Function CalcularVanoRegulacion(ByVal posInicial As Integer, ByVal posFinal As Integer) As Double
            Dim catenaria As CCatenaria = Nothing

            Dim suma1, suma2, suma3, suma4 As Double
            suma1 = 0.0
            suma2 = 0.0
            suma3 = 0.0
            suma4 = 0.0

            For i As Integer = posInicial To posFinal - 1
                catenaria = listadoApoyos.Item(i).GetCatenariaDER(-2)
                suma1 += (catenaria.GetB() ^ 3) / (catenaria.GetVano() ^ 2)
                suma2 += (catenaria.GetB() ^ 2) / (catenaria.GetVano())
                suma3 += (catenaria.GetVano() ^ 3)
                suma4 += (catenaria.GetB() ^ 2) / catenaria.GetVano()
            Next
            ' Returns (Σ GetB³/vano²)/(Σ GetB²/vano) times the square root of (Σ vano³)/(Σ
            ' GetB²/vano). For one span where GetB and GetVano are both 100, this gives
            ' (100/100)·√(10⁶/100) = 100.
            Return (suma1 / suma2) * Math.Sqrt((suma3 / suma4))

        End Function


        ''' <summary>
        ''' Works on the global General's supports rather than Me, and saves each support's
        ''' temporary data after its selected supports have been chosen.
        ''' </summary>
        Public Overridable Sub GuardarDatosTemporalesTodosApoyosTrasElegirSeleccionados()
            For Each apoyo As CApoyo In General.GetListadoApoyos()
                GuardarDatosTemporalesEnApoyoTrasElegirApoyos(apoyo)
            Next
        End Sub

    End Class

#End Region


End Module
