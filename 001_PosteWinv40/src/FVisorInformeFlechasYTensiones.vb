' Builds and shows a Crystal Reports printout of the conductor tensions and sags for every span of
' the line, for one conductor chosen by its index through the Show overload. When the embedded
' viewer loads, RellenarInformeFlechasYTensiones fills a typed dataset one row at a time. It first
' maps each zone's stringing conditions onto matching limit-tense conditions. It then walks the
' spans of each canton, adding page-header and zone-change rows as the row count requires, and
' gets twelve tensions and sags per span from General. Report formula fields receive the title,
' the conductor properties and each zone's limit conditions as text. The Shown handler binds the
' filled dataset to the report under a shared lock, and closing the form detaches the report and
' disposes of it.
Imports CrystalDecisions.Shared
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.CompilerServices

''' <summary>
''' Window that holds the report viewer. posConductorEnLinea must be set through Show(Integer)
''' before the viewer loads, because filling reads the conductor at that index; if plain Show is
''' used, the index stays 0.
''' </summary>
Public Class FVisorInformeFlechasYTensiones

#Region "Atributos"

    ''' <summary>
    ''' Friend field typed as the report class; the filling, binding, printing and closing code in
    ''' this class all work on informe instead.
    ''' </summary>
    Friend CRInformeFlechasYTensiones As CRInformeFlechasYTensiones
    ''' <summary>
    ''' Typed dataset whose first table receives one row for each page header, zone change or span.
    ''' It is cleared before each fill and again when the form closes.
    ''' </summary>
    Private DSInformeFlechasYTensiones As New DSInformeFlechasYTensiones
    ''' <summary>
    ''' Report instance that receives the formula-field texts while filling, and the dataset in the
    ''' Shown handler.
    ''' </summary>
    Private informe As New CRInformeFlechasYTensiones

    ''' <summary>
    ''' Index into General's list of conductors for the conductor reported. It also indexes each
    ''' canton's flags of available conductors.
    ''' </summary>
    Private posConductorEnLinea As Integer = 0

    ''' <summary>
    ''' Indexed by zone (0 to 3) and by stringing condition (0 to 11). An entry is True when that
    ''' condition matched a limit-tense condition whose tense is given in percent, so the tension
    ''' cell prints as a percentage of breaking load instead of daN.
    ''' </summary>
    Private datosEnPorcentaje(3, 11) As Boolean
    ''' <summary>
    ''' Same indexing as datosEnPorcentaje. Each entry holds the position j (0 to 4) of the matching
    ''' limit-tense condition in its zone's list, or -1 when no condition matched.
    ''' </summary>
    Private correspondenciaTendidosConLimTense(3, 11) As Integer

    ''' <summary>
    ''' Guards EscalarFormulario so that scaling runs only on the first Load of the form.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

#End Region

#Region "Métodos"

#Region "Members"
    ''' <summary>
    ''' Constructor sin parámetros, de la clase FVisorInformeFlechasYTensiones
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Añade cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' Together with the previous flags, UserPaint makes the form paint itself through a double
        ' buffer, which avoids flicker while the form fades in and out.
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Sobrecarga el método show
    ''' </summary>
    ''' <param name="posConductorEnLinea"></param>
    ''' <remarks></remarks>
    Overloads Sub Show(ByVal posConductorEnLinea As Integer)
        ' Must be stored before MyBase.Show, because the filling that runs when the viewer control
        ' loads reads the conductor at this index.
        Me.posConductorEnLinea = posConductorEnLinea
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Asocia un tendio en una zona con una condición límite de tense para saber que condición límite de tense se cumple en casa tendido
    ''' en una zona concreta del conductor en línea
    ''' </summary>
    ''' <param name="posZona"></param>
    ''' <remarks></remarks>
    Private Sub AsociarTendidoConLimTense(ByVal posZona As Integer)

        ' estaAsociado becomes True on a match, and j then holds the index of the matching limit
        ' condition; with no match, j ends at 5.
        Dim estaAsociado As Boolean = False
        Dim j As Integer = 0
        Dim tendido As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
        Dim i As Integer
        Dim limTense As CCondicionLimTense = Nothing
        Dim tendidos As CCondicionTraccionOFlechasOTendidoOAngDesvCad() = Nothing
        Dim limTenses As CCondicionLimTense() = Nothing

        'Inicializamos los atributos de control
        Select Case posZona
            ' Zones 0 to 3 select lists A, B, C and the user zone. The two lists of a zone are
            ' read together, so tendido index i and limit index j both refer to the same zone.
            Case 0
                limTenses = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA
                tendidos = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
            Case 1
                limTenses = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB
                tendidos = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
            Case 2
                limTenses = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC
                tendidos = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
            Case 3
                limTenses = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU
                tendidos = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU
        End Select

        'Recorremos los tendidos para buscar correspondencias con condiciones tense
        For i = 0 To tendidos.Length - 1
            ' i is both the index into tendidos and the second index into the two result arrays.
            tendido = tendidos(i)
            estaAsociado = False
            ' The search restarts at the first limit condition for each stringing condition and
            ' tries at most the first five slots, stopping at the first match. If two limit
            ' conditions share temperature, wind and ice, the lower index wins.
            j = 0

            'Buscamos condiciones límite de tense cuya temp, viento y hielo sean iguales a la de la condición del tendido
            'y que no las hayamos probado todas
            Do While (Not estaAsociado AndAlso j < 5)

                'Obtenemos una condición límite de tense de la zona
                limTense = limTenses(j)

                ' Empty slots in the limit list are Nothing; they are skipped without ending the
                ' search.
                If limTense IsNot Nothing Then

                    'Si la condición límite de tense no está asociada, la probamos
                    If limTense.GetTemperatura = tendido.GetTemperatura AndAlso _
                        limTense.GetViento = tendido.GetViento AndAlso _
                        limTense.GetHielo = tendido.GetHielo Then
                        ' A match requires exact equality of temperature, wind and ice as stored.
                        ' For example, a stringing condition at 15º with wind 0 and ice 0 matches
                        ' a limit condition at 15º, 0, 0, but not one at 15º with wind 0.5.
                        estaAsociado = True
                    Else
                        j += 1

                    End If
                Else
                    j += 1
                End If
            Loop

            'Una vez salimos del bucle, si la tupla j está asociada con una condición límite de tense
            'mostramos el valor de la tensión ( el valor de la funciones exacto )
            'Hay que saber que todo esto se hace POR ZONAS, ya que esto se calcula en la función calcularTenseDesdeLimitantes
            If estaAsociado Then
                'Almacenamos en la posición del vector correspondiente la condición límite asociada al tendido
                correspondenciaTendidosConLimTense(posZona, i) = j

                'Almacenamos el porcentaje de tense que acarrea la condición límite de tense asociada al tendido donde debemos mostrar un 
                'valor de tense expresado en %
                datosEnPorcentaje(posZona, i) = limTense.GetTenseEnPorcentaje
            Else
                'Almacenamos en la posición del vector correspondiente el valor -1 esto indica que esa condición de tendido
                'no está asociada con ninguna condición de tense
                correspondenciaTendidosConLimTense(posZona, i) = -1

                'Almacenamos el valor de falso para que no salga indicado en porcentaje
                datosEnPorcentaje(posZona, i) = False
            End If

        Next 'for recorremos todos los tendidos
    End Sub

    ''' <summary>
    ''' Configura para cada uno de los tendidos a que condición tense pertenecen en cada zona, de esta,
    ''' forma más adelante solo hay que acceder al array correspondiente para ver a que condición límite
    ''' les corresponde
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigurarTendidosYLimTense()

        'Para cada zona relacionamos los tendidos con las condiciones límite
        AsociarTendidoConLimTense(0)
        ' Each call overwrites only its own zone's row of both arrays, so all four zones are
        ' refreshed every time the report is filled.
        AsociarTendidoConLimTense(1)
        AsociarTendidoConLimTense(2)
        AsociarTendidoConLimTense(3)

    End Sub

    ''' <summary>
    ''' Rellena el informe de flechas y tensiones con los datos obtenidos en el cálculo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RellenarInformeFlechasYTensiones()
        Dim apoyoIni As CApoyo = Nothing
        Dim apoyoFin As CApoyo = Nothing
        Dim auxCanton As CCanton = Nothing

        'Necesitaré las condiciones de tendido de cada zona
        Dim inicioZona As Integer = 1
        ' inicioZona walks the support indices through the current canton, and finZona holds the
        ' canton's last support index.
        Dim finZona As Integer = 1
        ' Stringing conditions of the current zone, read by index 0 to 11. The list is reloaded
        ' whenever a page-header or zone-change row is due.
        Dim condicionTendidoSegunZona() As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing

        'variables auxiliares
        Dim posZonaActual As Integer = -1
        ' Both zone markers start at -1, so the first span always counts as a zone change and
        ' loads a condition list before any values are calculated.
        Dim posZonaAnterior As Integer = -1
        ' posLimTense starts at 0 and is passed to every CalcularTense call. A tension cell gets a
        ' leading space when posLimTense equals the limit index stored for its column, and the Cs
        ' cell gets one when posLimTense equals 5.
        Dim posLimTense As Integer
        Dim conductor As CConductorEnLinea
        Dim desnivel As Double = 0
        Dim tMAX As Double
        Dim hMAX As Double

        ' The span length of the current span and the ruling span of its canton. Both are passed
        ' to the tension, sag and Cs calculations.
        Dim vanoIzqCateneriaDer, vanoReguCateneriaDer As Double

        'Obtenemos el conductor
        conductor = General.GetListadoConductoresEnLinea.ElementAtOrDefault(posConductorEnLinea)
        posLimTense = 0


        'Titulo del conductor
        Dim tituloConductor As String = conductor.GetNombre & If(String.IsNullOrEmpty(conductor.GetNombreUNE), "", " ( " & conductor.GetNombreUNE & " )") & " {" & conductor.GetNumeroReferencia & "}"

        'UTILIZAMOS COMO BASE DE DATOS LA TABLA TEMPORAL

        'Reiniciamos la cuenta de tuplas
        Dim numTuplas As Integer = 0

        ' Clearing first keeps a refill from appending rows to those left by an earlier fill.
        DSInformeFlechasYTensiones.Clear()

        'Buscamos la correspondencia ente condición de tendido y condición de tense
        informe.DataDefinition.FormulaFields("numTuplasPorPagina").Text = NUM_TUPLAS_F_Y_T_POR_PAGINA
        ' Must run before any row is built, because every tension cell reads the two arrays that
        ' this call fills.
        Me.ConfigurarTendidosYLimTense()

        'Establecemos el titulo el conductor y la zona
        informe.DataDefinition.FormulaFields("titulo").Text = PasarATextoMultilineaCrystalReport("FLECHAS Y TENSIONES")

        ' tituloConductor is the conductor name, then " ( UNE name )" only when that name is not
        ' empty, then " {reference}". For example, name X, an empty UNE name and reference 7 give
        ' "X {7}". The footer reuses the same text.
        informe.DataDefinition.FormulaFields("nombreConductor").Text = PasarATextoMultilineaCrystalReport(tituloConductor)

        informe.DataDefinition.FormulaFields("zonaA").Text = PasarATextoMultilineaCrystalReport("Zona A")
        ' Each zone's text lists its non-empty limit conditions, one per line, built by
        ' DatosConductorZona from zone indices 0 to 3.
        informe.DataDefinition.FormulaFields("datosZonaA").Text = PasarATextoMultilineaCrystalReport(DatosConductorZona(0, conductor))

        informe.DataDefinition.FormulaFields("zonaB").Text = PasarATextoMultilineaCrystalReport("Zona B")
        informe.DataDefinition.FormulaFields("datosZonaB").Text = PasarATextoMultilineaCrystalReport(DatosConductorZona(1, conductor))

        informe.DataDefinition.FormulaFields("zonaC").Text = PasarATextoMultilineaCrystalReport("Zona C")
        informe.DataDefinition.FormulaFields("datosZonaC").Text = PasarATextoMultilineaCrystalReport(DatosConductorZona(2, conductor))

        informe.DataDefinition.FormulaFields("zonaU").Text = PasarATextoMultilineaCrystalReport("Zona USUARIO")
        informe.DataDefinition.FormulaFields("datosZonaU").Text = PasarATextoMultilineaCrystalReport(DatosConductorZona(3, conductor))

        'Establecemos los datos del conductor
        informe.DataDefinition.FormulaFields("datosConductor1").Text = PasarATextoMultilineaCrystalReport("Sección" & vbNewLine & _
                                                                        "Peso" & vbNewLine & _
                                                                        "Carga de Rotura" & vbNewLine & _
                                                                        "Coef. Dilatación" & vbNewLine & _
                                                                        "Módulo Elasticidad" & vbNewLine & _
                                                                        "Diámetro aparente" & vbNewLine & _
                                                                        "Viento sobre conductor")

        ' Values are rounded to 3 decimals, except the dilation coefficient, which is kept to 8
        ' because a coefficient such as 0.0000189 would round to 0 at 3 decimals. The last line is
        ' the conductor's wind load at the project wind speed, with 0 passed as the second
        ' argument.
        informe.DataDefinition.FormulaFields("datosConductor2").Text = PasarATextoMultilineaCrystalReport(String.Format("{0} mm²" & vbNewLine & _
                                                                        "{1} Kg/m" & vbNewLine & _
                                                                        "{2} daN" & vbNewLine & _
                                                                        "{3} 1/ºC" & vbNewLine & _
                                                                        "{4} daN/mm²" & vbNewLine & _
                                                                        "{5} mm" & vbNewLine & _
                                                                        "{6} daN/m", _
                                                                       Math.Round(conductor.GetSeccion, 3), _
                                                                       Math.Round(conductor.GetPeso, 3), _
                                                                       Math.Round(conductor.GetCargaRotura, 3), _
                                                                       Math.Round(conductor.GetCoeficienteDilatacion, 8), _
                                                                       Math.Round(conductor.GetModuloElasticidad, 3), _
                                                                       Math.Round(conductor.GetDiametroAparente, 3), _
                                                                       Math.Round(conductor.CalcularViento(General.GetParametrosDeCalculo.GetVelocidadViento, 0), 3)))

        'Especificamos las unidades de todas las magnitudes físicas que se muestran
        informe.DataDefinition.FormulaFields("unidades").Text = PasarATextoMultilineaCrystalReport("Tenses en daN. Flechas en metros. Vanos en metros. Cs es la relación entre la carga de rotura del cable y su tracción máxima.")

        'Mostramos el nombre del proyecto y del conductor
        If String.IsNullOrEmpty(General.GetNombreProyecto) Then
            ' An empty project name prints as "Sin título" in the report.
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport("Sin título")
        Else
            informe.DataDefinition.FormulaFields("nombreProyecto").Text = PasarATextoMultilineaCrystalReport(General.GetNombreProyecto)
        End If

        informe.DataDefinition.FormulaFields("nombreConductorPie").Text = PasarATextoMultilineaCrystalReport(String.Format("{0} Flechas y Tensiones", tituloConductor))

        'RECORREMOS TODOS LOS CANTONES DE LA LINEA
        For Each auxCanton In General.GetListadoCantones()
            'Obtenemos la posición del apoyoIni la posición del último apoyo del cantón
            inicioZona = auxCanton.GetIndexApoyoInicial
            ' The zone is read once per canton, from the right catenary of its first support.
            ' Every span of a canton is therefore reported under that zone and its condition list.
            posZonaActual = General.GetListadoApoyos().Item(inicioZona).GetCatenariaDER(-2).GetIndexZona
            ' A canton whose first and last support indices are equal adds no rows, because the
            ' span loop below never runs.
            finZona = auxCanton.GetIndexApoyoFinal


            'Recorremos todos los vanos del cantón
            Do While inicioZona <> finZona

                'Obtenemos los apoyos de inicio y final del vano
                apoyoIni = General.GetListadoApoyos().Item(inicioZona)
                ' Each span runs from the support at inicioZona to the next support. The loop
                ' stops when inicioZona reaches the last support, so the span that ends at that
                ' support is the last one handled.
                apoyoFin = General.GetListadoApoyos().Item(inicioZona + 1)

                ' A page-header or zone-change row is due on the first span, when the zone differs
                ' from the last one seen, or when numTuplas is a multiple of the page size N.
                ' Tracing N = 10: the first span writes the page header and sets numTuplas to 1;
                ' nine span rows bring it to 10; the next span then writes a new header and resets
                ' it to 1. Each page is therefore one header plus nine span rows.
                If posZonaActual <> posZonaAnterior OrElse numTuplas = 0 OrElse numTuplas Mod NUM_TUPLAS_F_Y_T_POR_PAGINA = 0 Then

                    'Obtenemos la condición de tendido según la zona
                    Select Case posZonaActual
                        ' Any zone index other than 0, 1 and 2 falls to the user-zone list.
                        Case 0
                            condicionTendidoSegunZona = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA
                        Case 1
                            condicionTendidoSegunZona = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB
                        Case 2
                            condicionTendidoSegunZona = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC
                        Case Else
                            condicionTendidoSegunZona = General.GetParametrosDeCalculo.GetCondicionesTendidos.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU
                    End Select

                    'Rellenamos la primera tupla
                    If posZonaActual <> posZonaAnterior AndAlso numTuplas <> 0 Then
                        ' A zone change after the first row writes a zone-change row that repeats
                        ' the condition captions, and this row counts toward numTuplas. At
                        ' numTuplas = N it wraps to 1 and becomes the first row of the new page,
                        ' with no page header. At N - 1 it reaches N, and the check below then
                        ' adds a page header.
                        TuplasCambioDeZonas(posZonaActual, condicionTendidoSegunZona)

                        If numTuplas = NUM_TUPLAS_F_Y_T_POR_PAGINA Then
                            numTuplas = 1
                        Else
                            numTuplas += 1
                        End If
                    End If
                    ' This is also true on the very first span, because numTuplas is still 0
                    ' there.
                    If numTuplas Mod (NUM_TUPLAS_F_Y_T_POR_PAGINA) = 0 Then

                        'Primera tupla
                        TuplasPrincipioInforme(posZonaActual, condicionTendidoSegunZona)

                        ' The header counts as row 1 of the page, so span rows continue the count
                        ' from 2.
                        numTuplas = 1
                    End If

                    ' Remembered so that later spans of the same zone add no extra row unless a
                    ' page boundary comes up.
                    posZonaAnterior = posZonaActual
                End If

                'Obtenemos el vano de inicio y el de regulación del cantón
                vanoIzqCateneriaDer = apoyoIni.GetCatenariaDER(-2).GetVano

                'preguntamos si tiene conductor en aislacion decantacion
                If auxCanton.GetConductoresDisponibles()(posConductorEnLinea) Then
                    ' Tensions, sags and Cs are calculated only when the canton's flag at
                    ' posConductorEnLinea is True. Otherwise every value cell of the row gets
                    ' CARACTER_CONDUCTOR_NO_EN_CANTON.
                    desnivel = apoyoIni.GetCatenariaDER(-2).GetDesnivel
                    ' The ruling span comes from the canton, so all spans of a canton share it,
                    ' while the span length and the drop change from span to span.
                    vanoReguCateneriaDer = auxCanton.GetVanoRegulacion

                    'Calculamos todas las tensiones
                    tMAX = General.CalcularTense(condicionTendidoSegunZona(0).GetTemperatura, condicionTendidoSegunZona(0).GetViento, condicionTendidoSegunZona(0).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor1 As Double = General.CalcularTense(condicionTendidoSegunZona(1).GetTemperatura, condicionTendidoSegunZona(1).GetViento, condicionTendidoSegunZona(1).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor2 As Double = General.CalcularTense(condicionTendidoSegunZona(2).GetTemperatura, condicionTendidoSegunZona(2).GetViento, condicionTendidoSegunZona(2).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor3 As Double = General.CalcularTense(condicionTendidoSegunZona(3).GetTemperatura, condicionTendidoSegunZona(3).GetViento, condicionTendidoSegunZona(3).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor4 As Double = General.CalcularTense(condicionTendidoSegunZona(4).GetTemperatura, condicionTendidoSegunZona(4).GetViento, condicionTendidoSegunZona(4).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor5 As Double = General.CalcularTense(condicionTendidoSegunZona(5).GetTemperatura, condicionTendidoSegunZona(5).GetViento, condicionTendidoSegunZona(5).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor6 As Double = General.CalcularTense(condicionTendidoSegunZona(6).GetTemperatura, condicionTendidoSegunZona(6).GetViento, condicionTendidoSegunZona(6).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor7 As Double = General.CalcularTense(condicionTendidoSegunZona(7).GetTemperatura, condicionTendidoSegunZona(7).GetViento, condicionTendidoSegunZona(7).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim valor8 As Double = General.CalcularTense(condicionTendidoSegunZona(8).GetTemperatura, condicionTendidoSegunZona(8).GetViento, condicionTendidoSegunZona(8).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)

                    hMAX = General.CalcularTense(condicionTendidoSegunZona(9).GetTemperatura, condicionTendidoSegunZona(9).GetViento, condicionTendidoSegunZona(9).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    Dim value10 As Double = General.CalcularTense(condicionTendidoSegunZona(10).GetTemperatura, condicionTendidoSegunZona(10).GetViento, condicionTendidoSegunZona(10).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)
                    ' Each tension cell below is rounded to whole daN. When datosEnPorcentaje is
                    ' set for the column, that rounded value is converted by DaNaPorcentaje
                    ' against the breaking load and shown to 2 decimals with "%". A cell gets a
                    ' leading space when its column's limit index is not -1 and equals
                    ' posLimTense. Each sag uses its condition's tension and the overload for that
                    ' condition's wind, ice and zone, rounded to 2 decimals.
                    Dim value11 As Double = General.CalcularTense(condicionTendidoSegunZona(11).GetTemperatura, condicionTendidoSegunZona(11).GetViento, condicionTendidoSegunZona(11).GetHielo, posZonaActual, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, conductor, posLimTense, auxCanton)

                    'Rellenamos el informe
                    With DSInformeFlechasYTensiones.Tables(0).Rows
                        ' The row's columns are: supports, span, ruling span, "T", twelve
                        ' tensions, Cs, "F", twelve sags, and two empty zone columns. The support
                        ' cell gets a leading space on the canton's last span, or when numTuplas
                        ' is a multiple of N - 1; with N = 10 that is numTuplas 9, the last span
                        ' row before the next header. The eight line breaks place the start
                        ' support at the top of the cell and the end support at the bottom.
                        .Add(New Object() {(If(inicioZona <> finZona - 1 AndAlso numTuplas Mod (NUM_TUPLAS_F_Y_T_POR_PAGINA - 1) <> 0, "", " ")) & apoyoIni.GetDenominacion & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & apoyoFin.GetDenominacion, _
                                           vbNewLine & Math.Round(vanoIzqCateneriaDer, 1), _
                                           vbNewLine & Math.Round(auxCanton.GetVanoRegulacion, 1), _
                                           "T", _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 0) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 0), " ", "") & If(datosEnPorcentaje(posZonaActual, 0), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(tMAX)), 2) & "%", Math.Round(Math.Round(tMAX), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 1) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 1), " ", "") & If(datosEnPorcentaje(posZonaActual, 1), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor1)), 2) & "%", Math.Round(Math.Round(valor1), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 2) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 2), " ", "") & If(datosEnPorcentaje(posZonaActual, 2), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor2)), 2) & "%", Math.Round(Math.Round(valor2), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 3) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 3), " ", "") & If(datosEnPorcentaje(posZonaActual, 3), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor3)), 2) & "%", Math.Round(Math.Round(valor3), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 4) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 4), " ", "") & If(datosEnPorcentaje(posZonaActual, 4), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor4)), 2) & "%", Math.Round(Math.Round(valor4), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 5) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 5), " ", "") & If(datosEnPorcentaje(posZonaActual, 5), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor5)), 2) & "%", Math.Round(Math.Round(valor5), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 6) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 6), " ", "") & If(datosEnPorcentaje(posZonaActual, 6), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor6)), 2) & "%", Math.Round(Math.Round(valor6), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 7) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 7), " ", "") & If(datosEnPorcentaje(posZonaActual, 7), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor7)), 2) & "%", Math.Round(Math.Round(valor7), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 8) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 8), " ", "") & If(datosEnPorcentaje(posZonaActual, 8), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(valor8)), 2) & "%", Math.Round(Math.Round(valor8), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 9) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 9), " ", "") & If(datosEnPorcentaje(posZonaActual, 9), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(hMAX)), 2) & "%", Math.Round(Math.Round(hMAX), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 10) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 10), " ", "") & If(datosEnPorcentaje(posZonaActual, 10), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(value10)), 2) & "%", Math.Round(Math.Round(value10), 0)), _
                                           If(correspondenciaTendidosConLimTense(posZonaActual, 11) <> -1 AndAlso posLimTense = correspondenciaTendidosConLimTense(posZonaActual, 11), " ", "") & If(datosEnPorcentaje(posZonaActual, 11), Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, Math.Round(value11)), 2) & "%", Math.Round(Math.Round(value11), 0)), _
                                           If(posLimTense = 5, " ", "") & vbNewLine & Math.Round(General.CalcularCoeficienteSeguridad(conductor, vanoIzqCateneriaDer, vanoReguCateneriaDer, desnivel, apoyoIni.GetCatenariaDER(-2).GetB, posZonaActual, auxCanton), 2), _
                                           "F", _
                                           Math.Round(General.CalcularFlecha(tMAX, conductor.CalcularSobreCarga(condicionTendidoSegunZona(0).GetViento(), condicionTendidoSegunZona(0).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor1, conductor.CalcularSobreCarga(condicionTendidoSegunZona(1).GetViento(), condicionTendidoSegunZona(1).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor2, conductor.CalcularSobreCarga(condicionTendidoSegunZona(2).GetViento(), condicionTendidoSegunZona(2).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor3, conductor.CalcularSobreCarga(condicionTendidoSegunZona(3).GetViento(), condicionTendidoSegunZona(3).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor4, conductor.CalcularSobreCarga(condicionTendidoSegunZona(4).GetViento(), condicionTendidoSegunZona(4).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor5, conductor.CalcularSobreCarga(condicionTendidoSegunZona(5).GetViento(), condicionTendidoSegunZona(5).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor6, conductor.CalcularSobreCarga(condicionTendidoSegunZona(6).GetViento(), condicionTendidoSegunZona(6).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor7, conductor.CalcularSobreCarga(condicionTendidoSegunZona(7).GetViento(), condicionTendidoSegunZona(7).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(valor8, conductor.CalcularSobreCarga(condicionTendidoSegunZona(8).GetViento(), condicionTendidoSegunZona(8).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(hMAX, conductor.CalcularSobreCarga(condicionTendidoSegunZona(9).GetViento(), condicionTendidoSegunZona(9).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(value10, conductor.CalcularSobreCarga(condicionTendidoSegunZona(10).GetViento(), condicionTendidoSegunZona(10).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           Math.Round(General.CalcularFlecha(value11, conductor.CalcularSobreCarga(condicionTendidoSegunZona(11).GetViento(), condicionTendidoSegunZona(11).GetHielo(), posZonaActual), vanoIzqCateneriaDer, desnivel), 2), _
                                           "", _
                                           ""})
                    End With

                Else

                    'Rellenamos el informe
                    With DSInformeFlechasYTensiones.Tables(0).Rows
                        ' Same columns and support-cell spacing as the calculated row. Spans
                        ' without this conductor stay in sequence and still count toward
                        ' numTuplas.
                        .Add(New Object() {(If(inicioZona <> finZona - 1 AndAlso numTuplas Mod (NUM_TUPLAS_F_Y_T_POR_PAGINA - 1) <> 0, "", " ")) & apoyoIni.GetDenominacion & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & apoyoFin.GetDenominacion, _
                                           vbNewLine & Math.Round(vanoIzqCateneriaDer, 1), _
                                           vbNewLine & Math.Round(auxCanton.GetVanoRegulacion, 1), _
                                           "T", _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           "F", _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           CARACTER_CONDUCTOR_NO_EN_CANTON, _
                                           "", _
                                           ""})
                    End With

                End If

                'Incrementamos N
                inicioZona += 1
                ' Every span row counts, whether its values were calculated or marked, so page
                ' headers always fall after a fixed number of rows.
                numTuplas += 1
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Rellena la primera tupla del informe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TuplasPrincipioInforme(ByVal posZona As Integer, ByRef condicionTendidoSegunZona() As CCondicionTraccionOFlechasOTendidoOAngDesvCad)

        'Rellenamos los datos de velocidad de viento y coeficiente de seguridad. En esta tupla no hay datos, por ello se podría
        'poner la cabecera de las condiciones de tendido, y se haría de esta manera para que sea un poco más bonito, y así no quedan
        'que hay tres columnas seguidas en las que hay el mismo valor de temp, viento y hielo
        With DSInformeFlechasYTensiones.Tables(0).Rows
            ' Page header row: captions for supports, span, ruling span and Cs, empty tense cells,
            ' one condition label per sag column, and the zone caption in the last column.
            ' Replace("+0,", "+.") turns each "+0," into "+.", so "+0,3V" prints as "+.3V"; it only
            ' finds a match where the culture writes a comma decimal separator.
            .Add(New Object() {"A. Ini." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "A. Fin. ", _
                               vbNewLine & "Vano ", _
                               "Vano" & vbNewLine & vbNewLine & "Regul.", _
                               "T", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               vbNewLine & "Cs", _
                               "F", _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(0)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(1)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(2)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(3)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(4)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(5)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(6)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(7)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(8)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(9)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(10)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(11)).Replace("+0,", "+."), _
                               "", _
                               "CONDICIONES    EN    ZONA     " & ZONAS_COTA(posZona)})
        End With
    End Sub

    ''' <summary>
    ''' Writes a row that leaves the support, span and tension cells empty and repeats the Cs
    ''' caption and the new zone's twelve condition captions. The upper-cased zone name goes in the
    ''' next-to-last column and the full zone caption in the last one. The "+0," replacement works
    ''' the same way as in the page header.
    ''' </summary>
    Private Sub TuplasCambioDeZonas(ByVal posZona As Integer, ByRef condicionTendidoSegunZona() As CCondicionTraccionOFlechasOTendidoOAngDesvCad)
        'Rellenamos los datos de velocidad de viento y coeficiente de seguridad. En esta tupla no hay datos, por ello se podría
        'poner la cabecera de las condiciones de tendido, y se haría de esta manera para que sea un poco más bonito, y así no quedan
        'que hay tres columnas seguidas en las que hay el mismo valor de temp, viento y hielo
        With DSInformeFlechasYTensiones.Tables(0).Rows
            .Add(New Object() {"", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               "", _
                               vbNewLine & "Cs", _
                               "", _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(0)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(1)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(2)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(3)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(4)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(5)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(6)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(7)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(8)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(9)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(10)).Replace("+0,", "+."), _
                               vbNewLine & CabeceraColumnaTendido(condicionTendidoSegunZona(11)).Replace("+0,", "+."), _
                               vbNewLine & "ZONA " & UCase(ZONAS_COTA(posZona)), _
                               "CONDICIONES    EN    ZONA     " & ZONAS_COTA(posZona)})
        End With
    End Sub

    ''' <summary>
    ''' Builds a short column caption: the temperature to 1 decimal with "º", then ice, then wind,
    ''' each left out when it is 0. Exact values of 0.25, 0.5, 0.75 and 1 become fraction glyphs or
    ''' a bare letter, and other values show rounded to 1 decimal. For example, 15º with wind 0.6
    ''' gives "15º+0,6V" where the decimal separator is a comma, which the callers shorten to
    ''' "15º+.6V".
    ''' </summary>
    Private Function CabeceraColumnaTendido(ByRef condTendido As CCondicionTraccionOFlechasOTendidoOAngDesvCad) As String
        Dim texto As String
        texto = Math.Round(condTendido.GetTemperatura, 1) & "º"
        ' Ice is written before wind here, the reverse of the order used by DatosConductorZona.
        If condTendido.GetHielo <> 0 Then
            If condTendido.GetHielo = 1 Then
                texto &= "+H"

            ElseIf condTendido.GetHielo = 0.25 Then
                texto &= "+¼H"

            ElseIf condTendido.GetHielo = 0.5 Then
                texto &= "+½H"

            ElseIf condTendido.GetHielo = 0.75 Then
                texto &= "+¾H"

            Else
                texto &= "+" & Math.Round(condTendido.GetHielo, 1) & "H"

            End If
        End If
        ' The wind glyphs carry a space before the V ("+½ V"), while the ice glyphs do not
        ' ("+½H").
        If condTendido.GetViento <> 0 Then


            If condTendido.GetViento = 1 Then
                texto &= "+V"

            ElseIf condTendido.GetViento = 0.25 Then
                texto &= "+¼ V"

            ElseIf condTendido.GetViento = 0.5 Then
                texto &= "+½ V"

            ElseIf condTendido.GetViento = 0.75 Then
                texto &= "+¾ V"

            Else
                texto &= "+" & Math.Round(condTendido.GetViento, 1) & "V"

            End If
        End If

        Return texto
    End Function

    ''' <summary>
    ''' Builds one line for each non-empty limit condition of the zone: the name, the temperature to
    ''' 2 decimals, wind and then ice, and the conductor's stored value for that condition. The
    ''' value is shown in daN, or as a percent of breaking load followed by daN when the condition
    ''' is flagged as percent. Each line ends with vbNewLine, so a zone with no conditions yields an
    ''' empty string.
    ''' </summary>
    Private Function DatosConductorZona(ByVal indexZona As Integer, _
                                        ByRef conductor As CConductorEnLinea) As String

        'Inicializamos los atributos de datos y condLimTense
        Dim datos As String = ""
        Dim aux As String = ""
        Dim condLimTense() As CCondicionLimTense = Nothing
        Dim condicionLimitante As CCondicionLimTense = Nothing
        Dim datosCondLimTense() As Double

        ' condLimTense and datosCondLimTense are read for the same zone, so position i in one
        ' corresponds to position i in the other.
        Select Case indexZona
            Case 0
                condLimTense = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA
                datosCondLimTense = conductor.GetValoresCondiciones.GetCondicionesZonaA
            Case 1
                condLimTense = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB
                datosCondLimTense = conductor.GetValoresCondiciones.GetCondicionesZonaB
            Case 2
                condLimTense = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC
                datosCondLimTense = conductor.GetValoresCondiciones.GetCondicionesZonaC
            Case Else
                condLimTense = General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU
                datosCondLimTense = conductor.GetValoresCondiciones.GetCondicionesZonaU
        End Select

        For i As Integer = 0 To condLimTense.Length - 1
            condicionLimitante = condLimTense(i)

            ' Nothing entries are skipped, but i still advances, so the value array stays aligned
            ' with the condition list.
            If condicionLimitante IsNot Nothing Then
                aux = ""
                ' The temperature is rounded to 2 decimals. For example, a condition named X at
                ' 15.456 gives "X a 15,46 º " where the separator is a comma.
                aux = aux & condicionLimitante.GetDenominacion & " a " & Math.Round(condicionLimitante.GetTemperatura, 2) & " º "

                'Parche provisional para imprimir bien el hielo y el viento
                If condicionLimitante.GetViento <> 0 Then
                    ' Only 1 and 0.5 get special text here. Any other value, 0.25 included, prints
                    ' rounded to 2 decimals, such as " + 0,25 V".
                    If condicionLimitante.GetViento = 1 Then
                        aux &= " + V"
                    ElseIf condicionLimitante.GetViento = 0.5 Then
                        aux &= " + ½ V"
                    Else
                        aux = aux & " + " & Math.Round(condicionLimitante.GetViento, 2) & " V"
                    End If
                End If

                If condicionLimitante.GetHielo <> 0 Then
                    If condicionLimitante.GetHielo = 1 Then
                        aux &= " + H"
                    ElseIf condicionLimitante.GetHielo = 0.5 Then
                        aux &= " + ½ H"
                    Else
                        aux = aux & " + " & Math.Round(condicionLimitante.GetHielo, 2) & " H"
                    End If
                End If

                If condicionLimitante.GetTenseEnPorcentaje Then
                    ' A percent condition prints "<percent>% ( <value>daN)", using the same
                    ' DaNaPorcentaje conversion as the table cells. Other conditions print
                    ' "<value> daN".
                    aux = aux & " " & Math.Round(DaNaPorcentaje(conductor.GetCargaRotura, datosCondLimTense(i)), 2) & "% ( " & Math.Round(datosCondLimTense(i), 2) & "daN)"
                Else
                    aux = aux & " " & Math.Round(datosCondLimTense(i), 2) & " daN"
                End If

                CortaCadena(aux, 45, True)
                datos = datos & aux & vbNewLine
            End If
        Next

        Return datos
    End Function

    ''' <summary>
    ''' Evento que salta cuando se carga el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FVisorInformeFlechasYTensiones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Escalamos el formulario
        If esPrimeraVez Then
            ' Scaling only once keeps a later Load from scaling a form that is already scaled.
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        'Hacemos el fade in
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Imprimimos el informe de flechas y tensiones.
    ''' </summary>
    ''' <param name="configImpresion">Objeto que contiene los datos de configuración de impresión.</param>
    ''' <remarks></remarks>
    Sub Imprimir(ByRef configImpresion As System.Drawing.Printing.PrinterSettings)
        'Paso la impresora al informe
        Me.informe.PrintOptions.PrinterName = configImpresion.PrinterName

        'Imprimo
        Me.informe.PrintToPrinter(configImpresion.Copies, configImpresion.Collate, 0, 0)
    End Sub

    ''' <summary>
    ''' Passes this form to FControladorMDI.ComprobarBotonesImpresion. It then detaches the report
    ''' from the viewer before closing and disposing of it, so the viewer holds no reference to a
    ''' disposed report, and finally empties the dataset.
    ''' </summary>
    Private Sub FVisorInformeFlechasYTensiones_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Destruimos la subventana
        FControladorMDI.ComprobarBotonesImpresion(Me)
        Me.VisorCrystalReport.ReportSource = Nothing
        Me.informe.Close()
        Me.informe.Dispose()
        Me.DSInformeFlechasYTensiones.Clear()
    End Sub

    Private Sub FVisorInformeFlechasYTensiones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The fade-out runs while the form can still be drawn, before FormClosed releases the
        ' report.
        FormFade(Me, "out")
    End Sub

    Private Sub FVisorInformeFlechasYTensiones_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Mostramos el informe en la ventana en un proceso síncrono ya que no puede haber dos 
        'controles CrystalReportViewer mandando datos al informe al mismo tiempo
        SyncLock FControladorMDI.objSync

            ' Binding happens here because the viewer's Load, which fills
            ' DSInformeFlechasYTensiones, runs while the form is being displayed, and Shown
            ' follows it.
            Me.informe.SetDataSource(DSInformeFlechasYTensiones)
            Me.VisorCrystalReport.ReportSource = informe

            ' InformeCargado is called while the lock is still held, right after the viewer gets
            ' its source. After the lock, the report title is set to the project name and " - "
            ' followed by the window caption, or to the caption alone when there is no project
            ' name.
            FControladorMDI.InformeCargado()
        End SyncLock

        ' Ponemos el título del proyecto al informe
        informe.SummaryInfo.ReportTitle = If(String.IsNullOrEmpty(General.GetNombreProyecto), "", General.GetNombreProyecto & " - ") & Me.Text

    End Sub

    ''' <summary>
    ''' Filling runs on every Load of the viewer, reading posConductorEnLinea and General's current
    ''' data at that moment.
    ''' </summary>
    Private Sub VisorCrystalReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisorCrystalReport.Load
        'Rellenamos el informe de flechas y tensiones
        RellenarInformeFlechasYTensiones()

    End Sub

#End Region

#End Region

End Class
