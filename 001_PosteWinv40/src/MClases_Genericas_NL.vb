' Holds the line-wide state of the NL calculation: the conductors placed on the line, the ordered
' list of cantons and the NL calculation parameters. It implements the CGeneral operations that
' depend on that state. Each catenary stores its canton as a position in listadoCantonesNL, so
' inserting or deleting a canton shifts those positions on later supports and then rebuilds every
' canton's start and end support indices from the support functions. The chain-deflection methods
' read a zone's parameters and compute the tense of the left and right catenaries against their
' canton's regulation span. They then turn the resulting horizontal and vertical loads into either
' a height increment or a counterweight. Option Compare Text makes string comparisons here
' case-insensitive, including the conductor name match.
Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas.CConductor
Imports PosteWin_v4._0.MClases_Genericas.CCantonPorZonas
Imports PosteWin_v4._0.MFuncionesGenericas
Partial Public Module MClases_Genericas_NL

    ''' <summary>Estructura que almacena el nuevo porcentaje de rotura para el conductor normal y la aplicación sobre un vano determinado.
    ''' </summary>
    Public Structure RoturaAjuste

        Dim puntoCable As CPuntoCable
        Dim tipoVano As ETiposVanosPuntosCables
        Dim porcentaje As Double

        Public Sub New(ByRef puntoCable As CPuntoCable, ByRef tipoVano As ETiposVanosPuntosCables, porcentaje As Double)

            Me.puntoCable = puntoCable
            Me.tipoVano = tipoVano
            ' Stored as a fraction of one rather than a percentage: passing 15 keeps 0.15, so code
            ' reading the field must not divide by 100 again.
            Me.porcentaje = porcentaje / 100

        End Sub

    End Structure


    Partial Public Class CGeneralNL
        Inherits CGeneral

#Region "Atributos"

        Private criteriosTraccionNL As New List(Of List(Of CCriterioTraccionNL))

        ''' <summary>
        ''' Conductors on the line, indexed by the positions each cable point returns from
        ''' GetPosConductorAnterior and GetPosConductorPosterior; PosicionConductorEnLinea searches
        ''' it by name and reference number.
        ''' </summary>
        Private ListadoConductoresEnLinea As New List(Of CConductorNL)

        ''' <summary>
        ''' Cantons in order along the line; a catenary's GetPosicionCanton is an index into this
        ''' list, and each canton's start and end support indices are rebuilt by
        ''' ActualizarIndicesApoyosEnCantones.
        ''' </summary>
        Private listadoCantonesNL As New List(Of CCantonNL)

        ''' <summary>
        ''' Assigned through SetParametrosDeCalculo; AdaptarAVersion and the zone-based calculations
        ''' dereference it, so it must be set before they run.
        ''' </summary>
        Private parametrosCalculoNL As CParametrosDeCalculoNL

#End Region

#Region "Métodos Generales"

        ''' <summary>
        ''' Only the NL parameters are adapted; the conductor and canton lists held here are left as
        ''' they are.
        ''' </summary>
        Public Overrides Sub AdaptarAVersion()

            parametrosCalculoNL.AdaptarAVersion()

        End Sub

        Public Overrides Function GetParametrosDeCalculo() As Object
            Return parametrosCalculoNL
        End Function

        Public Overrides Sub SetParametrosDeCalculo(ByRef parametrosDeCalculo As Object)
            ' DirectCast throws InvalidCastException when the argument is not a
            ' CParametrosDeCalculoNL, so only NL parameters can be stored; Nothing passes through
            ' and clears the field.
            parametrosCalculoNL = DirectCast(parametrosDeCalculo, CParametrosDeCalculoNL)
        End Sub

        Public Overrides Function PosicionConductorEnLinea(nombreConductor As String, numeroReferencia As Integer) As Integer

            Dim encontrado As Boolean = False
            Dim contador As Integer = 0

            ' Linear scan that stops at the first conductor whose name and reference number both
            ' match; returns its index, or -1 when nothing matches, including on an empty list.
            While Not encontrado AndAlso contador < ListadoConductoresEnLinea.Count
                If ListadoConductoresEnLinea(contador).GetNombre = nombreConductor _
                        AndAlso ListadoConductoresEnLinea(contador).GetNumeroReferencia = numeroReferencia Then
                    encontrado = True
                Else : contador += 1
                End If

            End While

            If encontrado Then
                Return contador
            Else : Return -1
            End If

        End Function

        ''' <summary>Devuelve los cantones izquierdo y derecho correspondientes al apoyo suministrado por parámetro
        ''' </summary>
        ''' <param name="posApoyo">Posición, dentro del listado de apoyos de la línea, del apoyo a buscar.</param>
        ''' <param name="cantonIzq">Variable que contendrá los datos del posible canton izquierdo al terminar la función.</param>
        ''' <param name="cantonDer">Variable que contendrá los datos del posible canton derecho al terminar la función.</param>
        Public Overrides Sub ObtenerCantonesLateralesApoyo(posApoyo As Integer, ByRef cantonIzq As Object, ByRef cantonDer As Object)

            ' Support 0 has only a canton to its right and the last support only one to its left;
            ' Case 0 is tested first, so with a single support it wins. First() and Last() throw
            ' InvalidOperationException when the canton list is empty.
            Select Case posApoyo
                Case 0
                    cantonIzq = Nothing
                    cantonDer = listadoCantonesNL.First()
                Case (listadoApoyos.Count - 1)
                    cantonIzq = listadoCantonesNL.Last()
                    cantonDer = Nothing
                Case Else
                    Dim encontrado As Boolean = False
                    Dim contadorCanton As Integer = 0
                    Dim canton As CCantonNL = Nothing
                    ' Cleared first so that an inner support not contained in any canton returns
                    ' Nothing on both sides.
                    cantonIzq = Nothing
                    cantonDer = Nothing
                    ' Scans cantons until one whose start-to-end support range contains the
                    ' support; a support strictly inside a canton gets that canton on both sides.
                    Do Until encontrado OrElse contadorCanton >= listadoCantonesNL.Count
                        canton = listadoCantonesNL(contadorCanton)
                        If posApoyo >= CType(canton, CCantonNL).GetIndexApoyoInicial() AndAlso posApoyo <= CType(canton, CCantonNL).GetIndexApoyoFinal Then
                            Select Case posApoyo
                                ' A support equal to a canton's end index sits at a junction, so
                                ' the right side is the next canton. Example: cantons 0..3 and
                                ' 3..7, support 3 matches the first at its end, giving left =
                                ' canton 0 and right = canton 1.
                                Case CType(canton, CCantonNL).GetIndexApoyoFinal
                                    cantonIzq = canton
                                    cantonDer = listadoCantonesNL(contadorCanton + 1)
                                Case Else
                                    cantonIzq = canton
                                    cantonDer = canton
                            End Select
                            encontrado = True
                        Else
                            contadorCanton += 1
                        End If
                    Loop


            End Select

        End Sub

        ''' <summary>Crea un nuevo canton a la derecha de un apoyo suministrado por parámetro y corrige posteriormente todos los cantones siguientes.
        ''' </summary>
        ''' <param name="posApoyo">Posicionm dentro del listado de apoyos de la línea, del apoyo.</param>
        Public Overrides Sub InsertarCanton(posApoyo As Integer, Optional actualizarIndices As Boolean = True)

            ' End supports cannot split a canton, so the call does nothing for them.
            If posApoyo <> 0 AndAlso posApoyo <> (listadoApoyos.Count() - 1) Then
                ' The canton holding the support's left catenary is the one being split; its clone
                ' goes right after it and becomes the canton to the right of this support.
                Dim indexCanton = listadoApoyos(posApoyo).GetCatenariaIZQ(-2).GetPosicionCanton()
                listadoCantonesNL.Insert(indexCanton + 1, listadoCantonesNL(indexCanton).Clonar())
                ' From this support onwards every right catenary now belongs to a canton one
                ' position later; the last support is not visited and Nothing entries are skipped.
                For contador As Integer = posApoyo To listadoApoyos.Count - 2
                    For Each catDer In listadoApoyos(contador).GetCatenariasDER
                        If Not catDer Is Nothing Then catDer.SetPosicionCanton(catDer.GetPosicionCanton() + 1)
                    Next
                Next

                ' Callers inserting several cantons in a row can pass False and rebuild the
                ' indices once at the end; until then the start and end indices of the cantons are
                ' stale.
                If actualizarIndices Then ActualizarIndicesApoyosEnCantones()
            End If

        End Sub

        ''' <summary>Elimina el posible canton que, entre dos apoyos, pudiera existir a partir de la posición, dentro del listado de apoyos de la línea, suministrada por parámetro, 
        ''' por lo que todos los cantones contiguos a partir de ahí se actualizarán.
        ''' </summary>
        ''' <param name="posApoyo">Posición dentro del listado de apoyos de la línea, del apoyo.</param>
        Public Overrides Sub EliminarCanton(posApoyo As Integer)

            If posApoyo <> 0 AndAlso posApoyo <> (listadoApoyos.Count() - 1) Then
                ' Removes the canton just to the right of the support, the left catenary's canton
                ' plus one, so the spans on both sides end up in the canton on the left.
                listadoCantonesNL.RemoveAt(listadoApoyos(posApoyo).GetCatenariaIZQ(-2).GetPosicionCanton + 1)
                ' Mirrors InsertarCanton: right catenaries from this support on move back one
                ' canton position.
                For contador As Integer = posApoyo To listadoApoyos.Count - 2
                    For Each catDer In listadoApoyos(contador).GetCatenariasDER
                        If Not catDer Is Nothing Then catDer.SetPosicionCanton(catDer.GetPosicionCanton() - 1)
                    Next
                Next
                ' Unlike InsertarCanton, indices are always rebuilt here.
                ActualizarIndicesApoyosEnCantones()
            End If

        End Sub

        ''' <summary>Comprueba si los apoyos que conforman un cantón corresponden con una misma zona de cálculo y, por tanto, si únicamente existe una tensión TADS en él.
        ''' <para></para>
        ''' <para>Devuelve verdadero en caso de que se cumpla la comprobación y no haya más de un TADS en cada cantón. 
        ''' <para></para>Devuelve falso y muestra los cantones que contienen más de un TADS en el caso de error.
        ''' </para>
        ''' </summary>
        Friend Overrides Function VerificarZonasCanton() As Boolean

            Dim zona As Integer = 0
            Dim canton As CCantonNL = Nothing
            Dim conflicto As Boolean = False
            Dim cadenaConflictoCantones As String = ""

            For contador As Integer = 0 To listadoCantonesNL.Count - 1
                canton = listadoCantonesNL(contador)
                ' The zone of the starting support's right catenary is the reference for the
                ' canton. Only inner supports are compared against it, because the end support's
                ' right catenary already lies in the next canton.
                zona = listadoApoyos(canton.GetIndexApoyoInicial).GetCatenariaDER(-2).GetIndexZona()
                conflicto = False
                For contador2 As Integer = canton.GetIndexApoyoInicial + 1 To canton.GetIndexApoyoFinal - 1
                    If zona <> listadoApoyos(contador2).GetCatenariaDER(-2).GetIndexZona() Then conflicto = True
                Next
                If conflicto Then
                    ' The heading is added only on the first conflict; each conflicting canton
                    ' then adds one line numbered from 1, such as canton 2 running from support A3
                    ' to A7.
                    If String.IsNullOrEmpty(cadenaConflictoCantones) Then cadenaConflictoCantones = "Los siguientes cantones no se corresponden con una única zona:" & vbNewLine & vbNewLine
                    cadenaConflictoCantones &= String.Format("Cantón {0}º ( Del apoyo {1} al {2} )", contador + 1, listadoApoyos(canton.GetIndexApoyoInicial).GetDenominacion(), listadoApoyos(canton.GetIndexApoyoFinal).GetDenominacion()) & vbNewLine
                End If
            Next

            ' All conflicts are shown together in one critical message box before returning False;
            ' nothing is shown when every canton has a single zone.
            If Not String.IsNullOrEmpty(cadenaConflictoCantones) Then
                MsgBox(cadenaConflictoCantones, MsgBoxStyle.Critical, "Conflicto en cantones")
                Return False
            Else : Return True
            End If

        End Function

        ''' <summary>Actualiza los índices de los apoyos iniciales y finales de cada canton presente en la línea.
        ''' </summary>
        Friend Overrides Sub ActualizarIndicesApoyosEnCantones()

            ' Cantons are laid end to end, each starting at the previous one's end support. From
            ' the start, the index skips supports whose function index is 0 and stops at the next
            ' other support or at the last one. Example: six supports with functions 1,0,0,2,0,1
            ' and two cantons give 0..3 and 3..5.
            If listadoCantonesNL.Count > 0 Then
                Dim indexApoyoInicial As Integer = 0
                For Each canton In listadoCantonesNL
                    canton.SetIndexApoyoInicial(indexApoyoInicial)
                    indexApoyoInicial += 1
                    ' The bound check stops the advance at the last support even when its function
                    ' index is 0, so a canton never ends beyond the line.
                    While listadoApoyos(indexApoyoInicial).GetIndexFuncion = 0 AndAlso indexApoyoInicial < listadoApoyos.Count - 1
                        indexApoyoInicial += 1
                    End While
                    canton.SetIndexApoyoFinal(indexApoyoInicial)
                Next

            End If

        End Sub

        ''' <summary>Actualiza el valor de los vanos de regulación para todos los cantones existentes en la línea.
        ''' </summary>
        Public Overrides Sub RecalcularVanosDeRegulacion()

            ' Each regulation span comes from the canton's own start and end supports, so the
            ' canton indices must be up to date before this runs.
            For Each canton In listadoCantonesNL
                canton.SetVanoRegulacion(CalcularVanoRegulacion(canton.GetIndexApoyoInicial, canton.GetIndexApoyoFinal))
            Next

        End Sub

        ''' <summary>Calcula la longitud de cable necesaria para provocar un incremento de altura al poste por parte del punto de amarre que anula el ángulo de desvío de cadena.
        ''' </summary>
        ''' <param name="puntoCable">Punto de amarre del cable que provoca el desvío de cadena en el poste.</param>
        ''' <param name="zona">Zona de cálculo (TADS) en la que se encuentra ubicado el poste.</param>
        Public Overrides Function CalcularIncrementoAltura(ByRef apoyo As CApoyo, ByRef puntoCable As CPuntoCable, zona As Integer) As Double

            ' Every input comes from the zone's chain-deflection condition; unless it is a tense
            ' condition with a climate and a maximum-angle condition, the method returns -1
            ' without calculating.
            Dim condicionAnguloDesvioCadena As CAnguloDesvioCadenaNL = parametrosCalculoNL.GetAnguloDesvioCadenaNL(zona)

            If condicionAnguloDesvioCadena.EsCondicionDelTense AndAlso Not condicionAnguloDesvioCadena.GetCondicionDeClima Is Nothing AndAlso condicionAnguloDesvioCadena.EsCondicionAnguloMaximo() Then

                ' Spans default to 1 so that a missing side adds zero tense and zero slope without
                ' a division by zero in the slope terms.
                Dim vanoContiguoAnterior As Double = 1
                Dim vanoContiguoPosterior As Double = 1
                Dim conductorAnterior As CConductorNL = Nothing
                Dim conductorPosterior As CConductorNL = Nothing
                Dim conductorMasDesfavorable As CConductorNL = Nothing
                Dim condicionDelTense As CondicionMasDesfavorable

                Dim tenseAnterior As Double
                Dim tensePosterior As Double

                Dim catenaria As CCatenaria

                Dim desnivelAnterior As Double
                Dim desnivelPosterior As Double

                Dim pesoCadena As Double
                Dim cargaConductorPorLongitud As Double

                Dim fuerzaVientoImaAnterior As Double
                Dim fuerzaVientoImaPosterior As Double

                Dim desvioCadenaManguitosBorn As Double
                Dim diferenciaVientoDesvioCadena As Double

                Dim lenght As Double
                Dim vientoBA As Double

                Dim FHA As Double
                Dim FHB As Double

                Dim FHC As Double

                Dim VCg As Double

                Dim VCgDIF As Double

                Dim diferenciaCargaConductorAnterior As Double
                Dim diferenciaCargaConductorPosterior As Double

                ' Diameter threshold passed to every overload and wind calculation of the
                ' conductors below.
                Dim diametroUmbral As Double = parametrosCalculoNL.GetCondicionesClimasNL().GetValorCorteDiametroCable()

                If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                    catenaria = apoyo.GetCatenariaIZQ(-2)
                    conductorAnterior = ListadoConductoresEnLinea(puntoCable.GetPosConductorAnterior)
                    vanoContiguoAnterior = catenaria.GetVano()
                    desnivelAnterior = catenaria.GetDesnivel
                    cargaConductorPorLongitud = conductorAnterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), True)
                    ' Tense is computed against the regulation span of the canton the left
                    ' catenary belongs to, using the condition's temperature and cable state.
                    tenseAnterior = CalcularTense(condicionAnguloDesvioCadena.GetCondicionDeClima.GetTemperatura, condicionAnguloDesvioCadena.GetCondicionCable, zona, vanoContiguoAnterior, listadoCantonesNL(catenaria.GetPosicionCanton).GetVanoRegulacion, desnivelAnterior, cargaConductorPorLongitud, conductorAnterior, condicionDelTense, listadoCantonesNL(catenaria.GetPosicionCanton), 0, 0, 0)
                    ' The overload computed with False, converted to daN per metre, is later
                    ' spread over half the span as this support's share of conductor weight.
                    diferenciaCargaConductorAnterior = PasarKGPorMetrosADaNPorMetros(conductorAnterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), False))
                    pesoCadena = If(apoyo.GetIndexFuncion = 0, conductorAnterior.GetAisladorSuspension().GetPeso(), conductorAnterior.GetAisladorAmarre().GetPeso())
                    ' Only half the span loads this support, and the cosine of the cable angle
                    ' projects that length across the wind.
                    vientoBA = Math.Cos(GradosARadianes(puntoCable.GetAnguloAnterior, True)) * (vanoContiguoAnterior / 2)
                    fuerzaVientoImaAnterior = vientoBA * conductorAnterior.CalcularViento(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL)) * condicionAnguloDesvioCadena.GetCoeficienteViento()
                    ' Horizontal pull of the tense from the cable angle; the left and right
                    ' components are added in FHC.
                    FHA = tenseAnterior * (Math.Sin(GradosARadianes(puntoCable.GetAnguloAnterior, True)))
                    catenaria = Nothing
                End If

                ' Right side repeats the same steps with the right catenary, the posterior
                ' conductor and the posterior angle.
                If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                    catenaria = apoyo.GetCatenariaDER(-2)
                    conductorPosterior = ListadoConductoresEnLinea(puntoCable.GetPosConductorPosterior)
                    vanoContiguoPosterior = catenaria.GetVano()
                    desnivelPosterior = catenaria.GetDesnivel
                    cargaConductorPorLongitud = conductorPosterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), True)
                    tensePosterior = CalcularTense(condicionAnguloDesvioCadena.GetCondicionDeClima.GetTemperatura, condicionAnguloDesvioCadena.GetCondicionCable, zona, vanoContiguoPosterior, listadoCantonesNL(catenaria.GetPosicionCanton).GetVanoRegulacion, desnivelPosterior, cargaConductorPorLongitud, conductorPosterior, condicionDelTense, listadoCantonesNL(catenaria.GetPosicionCanton), 0, 0, 0)
                    diferenciaCargaConductorPosterior = PasarKGPorMetrosADaNPorMetros(conductorPosterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), False))
                    pesoCadena = If(apoyo.GetIndexFuncion = 0, conductorPosterior.GetAisladorSuspension().GetPeso(), conductorPosterior.GetAisladorAmarre().GetPeso())
                    vientoBA = Math.Cos(GradosARadianes(puntoCable.GetAnguloPosterior, True)) * (vanoContiguoPosterior / 2)
                    fuerzaVientoImaPosterior = vientoBA * conductorPosterior.CalcularViento(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL)) * condicionAnguloDesvioCadena.GetCoeficienteViento()
                    FHB = tensePosterior * (Math.Sin(GradosARadianes(puntoCable.GetAnguloPosterior, True)))
                    catenaria = Nothing
                End If

                FHC = FHA + FHB

                ' The left conductor takes precedence and the right one is used only when there is
                ' no left catenary. At least one side must exist, since the next line dereferences
                ' it.
                conductorMasDesfavorable = If(conductorAnterior Is Nothing, conductorPosterior, conductorAnterior)

                ' Wind on the suspension insulator: climate pressure on insulators times its
                ' exposed area times the wind coefficient; half of it is applied below.
                desvioCadenaManguitosBorn = condicionAnguloDesvioCadena.GetCondicionDeClima.GetPresionVientoAisladores * conductorMasDesfavorable.GetAisladorSuspension.GetSuperficieExpuesta * condicionAnguloDesvioCadena.GetCoeficienteViento()

                ' Vertical load on the chain: tense times slope for each side, with opposite signs
                ' for the incoming and outgoing span, plus half of each span's weight.
                VCg = tenseAnterior * (-desnivelAnterior / vanoContiguoAnterior) + tensePosterior * (desnivelPosterior / vanoContiguoPosterior) + diferenciaCargaConductorAnterior * (vanoContiguoAnterior / 2) + diferenciaCargaConductorPosterior * (vanoContiguoPosterior / 2)
                ' Vertical load the chain would need for its deflection to equal the maximum
                ' angle. It takes the total horizontal force (wind on both half spans,
                ' counterweight wind, half the insulator wind and FHC) divided by tan of that
                ' angle. The counterweight and half the insulator weight in daN are then
                ' subtracted.
                VCgDIF = (fuerzaVientoImaAnterior + fuerzaVientoImaPosterior + puntoCable.GetContraPeso().CalcularViento(condicionAnguloDesvioCadena.GetCondicionDeClima) + desvioCadenaManguitosBorn / 2 + FHC) / Math.Tan(GradosARadianes(puntoCable.GetAnguloMaximoDesvioCadena(), True)) - (PasarKGPorMetrosADaNPorMetros(puntoCable.GetContraPeso().GetPeso()) + PasarKGPorMetrosADaNPorMetros(conductorMasDesfavorable.GetAisladorSuspension().GetPeso()) / 2)
                ' Shortfall between the needed and the actual vertical load; a positive value
                ' means the chain swings beyond the allowed angle.
                lenght = (VCgDIF - VCg)
                ' Turns the shortfall into a height change by dividing by the left tense and
                ' multiplying by the equivalent span a1*a2/(a1+a2). Example: spans of 60 and 60
                ' give 30, so a 150 daN shortfall with a 1000 daN tense gives 150/1000*30 = 4.5.
                diferenciaVientoDesvioCadena = ((lenght / tenseAnterior) * ((vanoContiguoPosterior * vanoContiguoAnterior) / (vanoContiguoPosterior + vanoContiguoAnterior)))

                ' A negative height is returned as positive infinity, keeping -1 for a zone whose
                ' condition does not apply.
                Return If(diferenciaVientoDesvioCadena >= 0, diferenciaVientoDesvioCadena, Double.PositiveInfinity)
            Else : Return -1
            End If

        End Function


        ''' <summary>
        ''' Builds the same loads as CalcularIncrementoAltura but solves for the counterweight
        ''' weight that keeps the chain within its maximum deflection; returns -1 when the zone's
        ''' condition does not apply.
        ''' </summary>
        Public Overrides Function CalcularContrapeso(ByRef apoyo As CApoyo, ByRef puntocable As CPuntoCable, zona As Integer) As Double

            Dim condicionAnguloDesvioCadena As CAnguloDesvioCadenaNL = parametrosCalculoNL.GetAnguloDesvioCadenaNL(zona)

            If condicionAnguloDesvioCadena.EsCondicionDelTense AndAlso Not condicionAnguloDesvioCadena.GetCondicionDeClima Is Nothing AndAlso condicionAnguloDesvioCadena.EsCondicionAnguloMaximo Then

                Dim distanciaAContiguoAnterior As Double = 1
                Dim distanciaAContiguoPosterior As Double = 1
                Dim conductorAnterior As CConductorNL = Nothing
                Dim conductorPosterior As CConductorNL = Nothing
                Dim conductorMasDesfavorable As CConductorNL = Nothing
                Dim catenaria As CCatenaria
                Dim condicionDelTense As CondicionMasDesfavorable

                Dim desvioCadenaManguitosBorn As Double

                Dim tenseCalculadoRealesAnterior As Double = 0
                Dim tenseCalculadoRealesPosterior As Double = 0
                Dim cargaCableAnterior As Double
                Dim cargaCablePosterior As Double
                Dim desnivelAnterior As Double
                Dim desnivelPosterior As Double

                Dim pesoCadena As Double

                Dim cargaVerticalApoyo As Double

                Dim cargaConductorPorLongitud As Double

                Dim fuerzaVientoConductoresAnterior As Double
                Dim fuerzaVientoConductoresPosterior As Double
                Dim viento_Ima As Double
                Dim FHA, FHB, FHC As Double
                Dim Vdone As Double
                Dim diametroUmbral As Double = parametrosCalculoNL.GetCondicionesClimasNL.GetValorCorteDiametroCable

                If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then

                    catenaria = apoyo.GetCatenariaIZQ(-2)
                    conductorAnterior = ListadoConductoresEnLinea(puntocable.GetPosConductorAnterior)
                    distanciaAContiguoAnterior = catenaria.GetVano
                    desnivelAnterior = catenaria.GetDesnivel

                    cargaConductorPorLongitud = conductorAnterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), True)
                    ' VAMOS A CALCULAR LA TENSE MS DESFAVORABLE DEL CONDUCTOR ANTES DEL AMARRE 
                    tenseCalculadoRealesAnterior = CalcularTense(condicionAnguloDesvioCadena.GetCondicionDeClima.GetTemperatura, condicionAnguloDesvioCadena.GetCondicionCable(), zona, distanciaAContiguoAnterior, listadoCantonesNL(catenaria.GetPosicionCanton()).GetVanoRegulacion(), desnivelAnterior, cargaConductorPorLongitud, conductorAnterior, condicionDelTense, listadoCantonesNL(catenaria.GetPosicionCanton()), 0, 0, 0)
                    'VAMOS CALCULAR LA DIFERENCIA DE CARGA ENTRE LA DIFERENCIA TENSE Y EL DIAMETRO(SIN HIELO NI VIENTO)
                    cargaCableAnterior = PasarKGPorMetrosADaNPorMetros(conductorAnterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), False))
                    pesoCadena = If(apoyo.GetIndexFuncion = 0, conductorAnterior.GetAisladorSuspension().GetPeso(), conductorAnterior.GetAisladorAmarre().GetPeso())
                    viento_Ima = Math.Cos(GradosARadianes(puntocable.GetAnguloAnterior(), True)) * (distanciaAContiguoAnterior / 2)
                    fuerzaVientoConductoresAnterior = viento_Ima * conductorAnterior.CalcularViento(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL)) * condicionAnguloDesvioCadena.GetCoeficienteViento()
                    FHA = tenseCalculadoRealesAnterior * (Math.Sin(GradosARadianes(puntocable.GetAnguloAnterior(), True)))
                    catenaria = Nothing

                End If

                If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                    catenaria = apoyo.GetCatenariaDER(-2)
                    conductorPosterior = ListadoConductoresEnLinea(puntocable.GetPosConductorPosterior)
                    distanciaAContiguoPosterior = catenaria.GetVano
                    desnivelPosterior = catenaria.GetDesnivel

                    cargaConductorPorLongitud = conductorPosterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), True)
                    tenseCalculadoRealesPosterior = CalcularTense(condicionAnguloDesvioCadena.GetCondicionDeClima.GetTemperatura, condicionAnguloDesvioCadena.GetCondicionCable(), zona, distanciaAContiguoPosterior, listadoCantonesNL(catenaria.GetPosicionCanton()).GetVanoRegulacion(), desnivelPosterior, cargaConductorPorLongitud, conductorPosterior, condicionDelTense, listadoCantonesNL(catenaria.GetPosicionCanton()), 0, 0, 0)
                    cargaCablePosterior = PasarKGPorMetrosADaNPorMetros(conductorPosterior.CalcularSobreCarga(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL), False))
                    pesoCadena = If(apoyo.GetIndexFuncion = 0, conductorPosterior.GetAisladorSuspension().GetPeso(), conductorPosterior.GetAisladorAmarre().GetPeso())
                    viento_Ima = Math.Cos(GradosARadianes(puntocable.GetAnguloPosterior, True)) * (distanciaAContiguoPosterior / 2)
                    fuerzaVientoConductoresPosterior = viento_Ima * conductorPosterior.CalcularViento(diametroUmbral, CType(condicionAnguloDesvioCadena.GetCondicionDeClima, CCondicionClimaNL)) * condicionAnguloDesvioCadena.GetCoeficienteViento()
                    FHB = tenseCalculadoRealesPosterior * (Math.Sin(GradosARadianes(puntocable.GetAnguloPosterior, True)))
                    catenaria = Nothing
                End If

                FHC = FHA + FHB

                conductorMasDesfavorable = If(conductorAnterior Is Nothing, conductorPosterior, conductorAnterior)

                desvioCadenaManguitosBorn = condicionAnguloDesvioCadena.GetCondicionDeClima.GetPresionVientoAisladores * conductorMasDesfavorable.GetAisladorSuspension().GetSuperficieExpuesta * condicionAnguloDesvioCadena.GetCoeficienteViento()

                ' Same vertical load as VCg in CalcularIncrementoAltura: slope terms of both
                ' tenses plus half of each span's weight.
                cargaVerticalApoyo = tenseCalculadoRealesAnterior * (-desnivelAnterior / distanciaAContiguoAnterior) + tenseCalculadoRealesPosterior * (desnivelPosterior / distanciaAContiguoPosterior) + cargaCableAnterior * (distanciaAContiguoAnterior / 2) + cargaCablePosterior * (distanciaAContiguoPosterior / 2)

                ' Number of counterweight units: tan of the maximum angle applied to the vertical
                ' load plus half the insulator weight, minus all horizontal forces. That remainder
                ' is divided by what one unit changes, its wind minus its weight times that
                ' tangent. The unit data come from the parameters' counterweight settings, not
                ' from the cable point.
                Vdone = ((cargaVerticalApoyo + PasarKGPorMetrosADaNPorMetros(conductorMasDesfavorable.GetAisladorSuspension().GetPeso()) / 2) * Math.Tan(GradosARadianes(puntocable.GetAnguloMaximoDesvioCadena(), True)) - fuerzaVientoConductoresAnterior - fuerzaVientoConductoresPosterior - desvioCadenaManguitosBorn / 2 - FHC) / (parametrosCalculoNL.GetCondicionesContraPeso().CalcularViento(condicionAnguloDesvioCadena.GetCondicionDeClima) - PasarKGPorMetrosADaNPorMetros(parametrosCalculoNL.GetCondicionesContraPeso().GetPeso()) * Math.Tan(GradosARadianes(puntocable.GetAnguloMaximoDesvioCadena(), True)))

                ' Rounds up to a whole unit and converts to weight: 2.3 becomes 3 units, giving 30
                ' with a 10 kg unit. Truncation goes toward zero, so -2.4 becomes -1 unit and a
                ' negative weight.
                Vdone = (Math.Truncate(Vdone) + 1) * parametrosCalculoNL.GetCondicionesContraPeso().GetPeso()

                ' A negative weight is returned as positive infinity.
                Return If(Vdone >= 0, Vdone, Double.PositiveInfinity)
            Else : Return -1
            End If

        End Function

        ''' <summary>Calcula la distancia a masa que hay que considerar en una línea aérea de contacto.
        ''' </summary>
        ''' <param name="distanciaMinimaAMasa">Distancia que debe existir desde el último punto de amarre del cable sobre el desvío de cadena, hasana el punto más próximo al desvío en el apoyo.</param>
        Private Function CalcularDistanciaAMasa(ByRef apoyo As CApoyo, distanciaMinimaAMasa As Double) As Double

            ' The longest insulator on the support sets the swing added to the minimum distance.
            Dim longitudDelAislador As Double = apoyo.CalcularLongitudMaximaAislador()

            ' Suspension supports (function 0) add the insulator's swing at the support's largest
            ' chain deflection angle. Example: 1 m insulator, 0.2 m minimum and 30° give 0.2 + 0.5
            ' = 0.7. Other supports add a fixed 15° swing plus the swing at half of
            ' GetAnguloSexDesvio.
            If apoyo.GetIndexFuncion = 0 Then
                ' En las orejetas de las ménsulas
                Return distanciaMinimaAMasa + longitudDelAislador * Math.Sin(GradosARadianes(apoyo.GetMayorAnguloDesvioCadena, True))
            Else : Return distanciaMinimaAMasa + longitudDelAislador * Math.Sin(GradosARadianes(15, True)) + longitudDelAislador * Math.Sin(GradosARadianes(apoyo.GetAnguloSexDesvio / 2, True))
            End If

        End Function


        ''' <summary>Calcula la Distancia que debe existir entre los cables sustentados para cada apoyo de la línea.
        ''' </summary>
        Public Overrides Sub CalcularDistanciasEntreFases()

            ' Each country runs its own filling routine twice, once with True and once with False,
            ' between resetting a support and taking its maximum; that order must be kept. A
            ' country not listed here leaves every support's distances untouched.
            Select Case parametrosCalculoNL.GetIdPais()
                Case EIdPais.ESPAÑA
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFases(apoyo, True)
                        RellenarVectorDistanciasEntreFases(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next

                Case EIdPais.Chile
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFasesChile(apoyo, True)
                        RellenarVectorDistanciasEntreFasesChile(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next
                Case EIdPais.Mejico
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFasesMejico(apoyo, True)
                        RellenarVectorDistanciasEntreFasesMejico(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next
                Case EIdPais.Colombia
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFasesColombia(apoyo, True)
                        RellenarVectorDistanciasEntreFasesColombia(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next
                Case EIdPais.Peru
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFasesPeru(apoyo, True)
                        RellenarVectorDistanciasEntreFasesPeru(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next
                Case EIdPais.Guatemala
                    For Each apoyo In listadoApoyos
                        apoyo.ResetearEstructurasEntreFasesMaximas()

                        RellenarVectorDistanciasEntreFasesGuatemala(apoyo, True)
                        RellenarVectorDistanciasEntreFasesGuatemala(apoyo, False)

                        apoyo.EstablecerDistanciaEntreFasesMaxima()
                    Next
            End Select
        End Sub


#End Region

    End Class


End Module
