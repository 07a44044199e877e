' Holds the data classes for a line calculation: per-zone condition arrays, regulation sections
' bounded by two support indices, three-component force values, accumulators for loads and
' increments, and cable points with optional extra fields for special supports. Most classes pair
' getters and setters with two Clonar overloads: Clonar(clon) copies this object's state into a
' given target and returns it, and Clonar() builds a fresh target and delegates to the first. A
' cable point's storage depends on MConfiguracionEjecutable.General.EsModoNL(). In that mode
' forces sit in a Hashtable of lists per hypothesis key; otherwise they sit in a five-slot
' CEsfuerzos array. Cloning takes the same branch, so the mode must be the same when a point is
' built and when it is cloned.
Partial Public Module MClases_Genericas

    Partial Public Class CCondicionesTraccionOFlechasOTendidosOAngDesvCad
        ''' <summary>
        ''' Kept so that Clonar() can build a target whose zone arrays have the same sizes as this
        ''' one.
        ''' </summary>
        Private numCondiciones As Int32 = 0
        Sub New(ByVal numCondiciones As Int32)
            Me.numCondiciones = numCondiciones
            ' ReDim takes an upper bound, so each zone array gets numCondiciones + 1 slots, all
            ' Nothing at first. For example, 3 gives slots 0 to 3.
            ReDim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaA(numCondiciones)
            ReDim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaB(numCondiciones)
            ReDim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaC(numCondiciones)
            ReDim listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaU(numCondiciones)
        End Sub

        ''' <summary>
        ''' Returns the array itself, not a copy, so a caller that fills or replaces elements
        ''' changes this object's zone A data.
        ''' </summary>
        Public Function GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA() As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Return listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaA
        End Function

        Public Function GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB() As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Return listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaB
        End Function

        Public Function GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC() As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Return listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaC
        End Function

        Public Function GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU() As CCondicionTraccionOFlechasOTendidoOAngDesvCad()
            Return listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaU
        End Function

        ''' <summary>
        ''' Copies one zone array element by element into an existing destination array. It does not
        ''' replace the destination array, so any reference the caller already holds to that array
        ''' stays valid.
        ''' </summary>
        Private Sub ClonarCondiciones(ByRef listaOrigen As CCondicionTraccionOFlechasOTendidoOAngDesvCad(), ByRef listaDestino As CCondicionTraccionOFlechasOTendidoOAngDesvCad())
            ' The loop bound comes from the source, so the destination must have at least as many
            ' slots. Two objects built with the same numCondiciones meet this.
            For c As Int32 = 0 To listaOrigen.Count - 1
                If listaOrigen(c) IsNot Nothing Then
                    ' An existing destination element is reused and overwritten in place, so other
                    ' holders of that element see the new values. A new element is created only
                    ' where the slot is empty.
                    If listaDestino(c) Is Nothing Then
                        listaDestino(c) = New CCondicionTraccionOFlechasOTendidoOAngDesvCad
                    End If
                    listaOrigen(c).Clonar(listaDestino(c))
                Else
                    ' An empty source slot also empties the matching destination slot, so no stale
                    ' condition from an earlier clone survives there.
                    listaDestino(c) = Nothing
                End If
            Next
        End Sub

        ''' <summary>
        ''' Copies all four zones A, B, C and U into clon's arrays. clon must already have its
        ''' arrays allocated, as its constructor does.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCondicionesTraccionOFlechasOTendidosOAngDesvCad) As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            Me.ClonarCondiciones(Me.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaA, clon.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaA)
            Me.ClonarCondiciones(Me.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaB, clon.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaB)
            Me.ClonarCondiciones(Me.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaC, clon.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaC)
            Me.ClonarCondiciones(Me.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaU, clon.listaTraccionOFlechaMaximaOTendidoOAngDesvCadZonaU)

            Return clon
        End Function
        Public Function Clonar() As CCondicionesTraccionOFlechasOTendidosOAngDesvCad
            ' Builds the target with the same numCondiciones, so every destination array matches
            ' its source in length.
            Return Me.Clonar(New CCondicionesTraccionOFlechasOTendidosOAngDesvCad(numCondiciones))
        End Function

    End Class

    ''' <summary>
    ''' Data for one regulation section: the first and last support indices, the regulation span,
    ''' and one entry of conductor condition values per conductor. Each entry has an availability
    ''' flag at the same position.
    ''' </summary>
    <Serializable()>
    Public Class CCanton
        'esta clase tiene por objetivo 
        'recoger los datos necesarios para un canton de regulacion
        'el canton sera dado por los indices de inicio y fin que tendran que 
        'modificarse

        Protected posApoyoInicial As Integer
        Protected posApoyoFinal As Integer
        Protected vanoRegulacion As Double
        ''' <summary>
        ''' Entry i here pairs with flag i in conductoresDisponibles; code that adds or removes
        ''' entries must resize the flags to match.
        ''' </summary>
        Private listadoValCondicionesConductores As List(Of CValoresCondicionesConductorEnLinea)
        ''' <summary>
        ''' Parallel flag array. It is Nothing after the parameterless constructor until it is set
        ''' by the other constructor, by Clonar or by RedimensionaConductoresDisponibles.
        ''' </summary>
        Protected conductoresDisponibles() As Boolean

        ''' <summary>
        ''' Leaves the indices at 0, the span at 0.0 and the flag array at Nothing. Clonar() uses
        ''' this as a blank target.
        ''' </summary>
        Public Sub New()
            Me.listadoValCondicionesConductores = New List(Of CValoresCondicionesConductorEnLinea)
        End Sub

        Public Sub New(ByVal posApoyoInicial As Integer, ByVal posApoyoFinal As Integer, ByVal vanoRegulacion As Double, ByRef listadoCondicionesConductores As List(Of CValoresCondicionesConductorEnLinea))
            Me.posApoyoInicial = posApoyoInicial
            Me.posApoyoFinal = posApoyoFinal
            Me.vanoRegulacion = vanoRegulacion
            ' Keeps the caller's list object rather than a copy, so later additions by the caller
            ' are seen by this section.
            Me.listadoValCondicionesConductores = listadoCondicionesConductores

            ' An upper bound of Count - 1 gives exactly one flag per conductor, all set to True
            ' below. An empty list gives a zero-length array.
            ReDim conductoresDisponibles(listadoCondicionesConductores.Count - 1)
            For i As Integer = 0 To conductoresDisponibles.Length - 1
                conductoresDisponibles(i) = True
            Next
        End Sub

        Public Function GetIndexApoyoInicial() As Integer
            Return posApoyoInicial
        End Function

        Public Sub SetIndexApoyoInicial(ByVal posApoyoInicial As Integer)
            Me.posApoyoInicial = posApoyoInicial
        End Sub

        Public Function GetIndexApoyoFinal() As Integer

            Return posApoyoFinal
        End Function
        Public Sub SetIndexApoyoFinal(ByVal posApoyoFinal As Integer)
            Me.posApoyoFinal = posApoyoFinal
        End Sub

        ''' <summary>
        ''' Returns the live list; changes made through it affect this section and any other holder
        ''' of the list passed to the constructor.
        ''' </summary>
        Public Function GetListadoCondicionesConductores() As List(Of CValoresCondicionesConductorEnLinea)
            Return Me.listadoValCondicionesConductores
        End Function

        ''' <summary>
        ''' Returns the live flag array, so callers switch conductors on or off by writing into it.
        ''' </summary>
        Public Function GetConductoresDisponibles() As Boolean()
            Return Me.conductoresDisponibles
        End Function

        Public Function GetVanoRegulacion() As Double
            Return vanoRegulacion
        End Function

        Public Sub SetVanoRegulacion(ByVal vanoRegulacion As Double)
            Me.vanoRegulacion = vanoRegulacion
        End Sub

        ''' <summary>
        ''' Resizes the flag array to hold longitud + 1 entries. ReDim takes an upper bound, not a
        ''' length.
        ''' </summary>
        Public Sub RedimensionaConductoresDisponibles(ByVal longitud As Integer)

            ' Preserve keeps existing flags; new slots start False. For example, 3 flags resized
            ' with longitud 5 give 6 flags, the last three False. A smaller longitud drops
            ' trailing flags.
            ReDim Preserve Me.conductoresDisponibles(longitud)
        End Sub

        ''' <summary>
        ''' Copies the indices and span, deep-copies each conductor condition into a fresh object,
        ''' and copies the flags. Entries are appended, so a target that already holds conditions
        ''' keeps them in front of the copied ones. Me.conductoresDisponibles must not be Nothing,
        ''' so a section built with the parameterless constructor needs its flags set before it is
        ''' cloned.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCanton) As CCanton

            clon.posApoyoInicial = Me.posApoyoInicial
            clon.posApoyoFinal = Me.posApoyoFinal
            clon.vanoRegulacion = Me.vanoRegulacion
            For i As Integer = 0 To listadoValCondicionesConductores.Count - 1
                clon.listadoValCondicionesConductores.Add(Me.listadoValCondicionesConductores(i).Clonar(New CValoresCondicionesConductorEnLinea))
            Next
            ReDim clon.conductoresDisponibles(Me.conductoresDisponibles.Length - 1)
            ' Array.Clone of a Boolean array copies the values, so the clone's flags change
            ' independently of this section's flags.
            clon.conductoresDisponibles = CType(conductoresDisponibles.Clone(), Boolean())

            Return clon
        End Function
        Public Function Clonar() As CCanton
            Return Me.Clonar(New CCanton)
        End Function
    End Class

    ''' <summary>
    ''' Three force components for one case. Clonar copies the three Double values, so the copy is
    ''' fully independent of the source.
    ''' </summary>
    <Serializable()>
    Public Class CEsfuerzos
        Private vertical As Double
        Private longitudinal As Double
        Private transversal As Double

        Public Function GetEsfuerzoVertical() As Double
            Return vertical
        End Function
        Public Sub SetEsfuerzoVertical(ByVal vertical As Double)
            Me.vertical = vertical
        End Sub

        Public Function GetEsfuerzoLongitudinal() As Double

            Return longitudinal
        End Function
        Public Sub SetEsfuerzoLongitudinal(ByVal longitudinal As Double)

            Me.longitudinal = longitudinal

        End Sub

        Public Function GetEsfuerzoTransversal() As Double
            Return transversal
        End Function
        Public Sub SetEsfuerzoTransversal(ByVal transversal As Double)
            Me.transversal = transversal
        End Sub

        Public Function Clonar(ByRef clon As CEsfuerzos) As CEsfuerzos
            clon.vertical = Me.vertical
            clon.longitudinal = Me.longitudinal
            clon.transversal = Me.transversal
            Return clon
        End Function
        Public Function Clonar() As CEsfuerzos
            Return Me.Clonar(New CEsfuerzos)
        End Function

    End Class

    ''' <summary>
    ''' Public accumulators of wind and tense loads, split into transversal and longitudinal
    ''' components for the anterior, posterior and derivacion sides. Callers add into the fields
    ''' directly.
    ''' </summary>
    <Serializable()>
    Public Class CCargasCalculo_NL

        Public cargaVientoMayTransversalAnterior As Double
        Public cargaVientoMayTransversalPosterior As Double
        Public cargaVientoMayTransversalDerivacion As Double
        Public cargaVientoMayLongitudinalAnterior As Double
        Public cargaVientoMayLongitudinalPosterior As Double
        Public cargaVientoMayLongitudinalDerivacion As Double

        Public cargaTenseMayTransversalAnterior As Double
        Public cargaTenseMayLongitudinalAnterior As Double

        Public cargaTenseMayTransversalPosterior As Double
        Public cargaTenseMayLongitudinalPosterior As Double

        Public cargaTenseMayTransversalDerivacion As Double
        Public cargaTenseMayLongitudinalDerivacion As Double

        ''' <summary>
        ''' Sets all twelve fields back to zero, so the object can be reused for a new accumulation.
        ''' </summary>
        Public Sub Resetear()

            cargaVientoMayTransversalAnterior = 0.0
            cargaVientoMayTransversalPosterior = 0.0
            cargaVientoMayTransversalDerivacion = 0.0
            cargaVientoMayLongitudinalAnterior = 0.0
            cargaVientoMayLongitudinalPosterior = 0.0
            cargaVientoMayLongitudinalDerivacion = 0.0

            cargaTenseMayTransversalAnterior = 0.0
            cargaTenseMayLongitudinalAnterior = 0.0
            cargaTenseMayTransversalPosterior = 0.0
            cargaTenseMayLongitudinalPosterior = 0.0
            cargaTenseMayTransversalDerivacion = 0.0
            cargaTenseMayLongitudinalDerivacion = 0.0
        End Sub
    End Class

    ''' <summary>
    ''' Public accumulators of longitudinal, transversal and vertical loads for the anterior,
    ''' posterior and derivacion sides.
    ''' </summary>
    <Serializable()>
    Public Class CCargasLTV_NL

        Public cargaLongitudinalMayAnterior As Double
        Public cargaLongitudinalMayPosterior As Double
        Public cargaLongitudinalMayDerivacion As Double
        Public cargaTransversalMayAnterior As Double
        Public cargaTransversalMayPosterior As Double
        Public cargaTransversalMayDerivacion As Double

        Public cargaVerticalMayAnterior As Double
        Public cargaVerticalMayPosterior As Double
        Public cargaVerticalMayDerivacion As Double

        ''' <summary>
        ''' Sets all nine fields back to zero.
        ''' </summary>
        Public Sub Resetear()
            cargaVerticalMayAnterior = 0.0
            cargaVerticalMayPosterior = 0.0
            cargaVerticalMayDerivacion = 0.0

            cargaTransversalMayAnterior = 0.0
            cargaTransversalMayPosterior = 0.0
            cargaTransversalMayDerivacion = 0.0
            cargaLongitudinalMayAnterior = 0.0
            cargaLongitudinalMayPosterior = 0.0
            cargaLongitudinalMayDerivacion = 0.0
        End Sub

    End Class

    ''' <summary>
    ''' Public increments of vertical, transversal and longitudinal load for the anterior, posterior
    ''' and derivacion sides.
    ''' </summary>
    <Serializable()>
    Public Class CIncrementosCalculo_NL
        Public incrementoCargaVerticalAnterior As Double
        Public incrementoCargaVerticalPosterior As Double
        Public incrementoCargaVerticalDerivacion As Double
        Public incrementoCargaTransversalAnterior As Double
        Public incrementoCargaTransversalPosterior As Double
        Public incrementoCargaTransversalDerivacion As Double

        Public incrementoCargaLongitudinalAnterior As Double
        Public incrementoCargaLongitudinalPosterior As Double
        Public incrementoCargaLongitudinalDerivacion As Double

        ''' <summary>
        ''' Sets all nine increments back to zero.
        ''' </summary>
        Public Sub Resetear()
            incrementoCargaVerticalAnterior = 0.0
            incrementoCargaVerticalPosterior = 0.0
            incrementoCargaVerticalDerivacion = 0.0
            incrementoCargaTransversalAnterior = 0.0
            incrementoCargaTransversalPosterior = 0.0
            incrementoCargaTransversalDerivacion = 0.0
            incrementoCargaLongitudinalAnterior = 0.0
            incrementoCargaLongitudinalPosterior = 0.0
            incrementoCargaLongitudinalDerivacion = 0.0
        End Sub

    End Class

    ''' <summary>
    ''' A cable attachment point: its type index, level, neighbouring conductor positions, angles, N
    ''' values, x/y position, insulator string deviation data, counterweight, and forces per case.
    ''' Forces sit in a five-slot array, or in NL mode in a Hashtable of lists per hypothesis. The
    ''' three NL calculation objects hold per-point load totals.
    ''' </summary>
    <Serializable()>
    Public Class CPuntoCable

        Private indexTipo As Int32
        Private nivel As Int32

        Private posConductorAnterior As Int32
        Private posConductorPosterior As Int32
        Private anguloAnterior As Double
        Private anguloPosterior As Double
        Private NAnterior As Double
        Private NPosterior As Double
        ''' <summary>
        ''' Slots 0 to 4. Outside NL mode the constructor fills every slot. In NL mode the slots
        ''' stay Nothing and forces go to esfuerfosNL.
        ''' </summary>
        Private esfuerzos(4) As CEsfuerzos

        Private anguloDesvíoCadena As Double
        Private distanciaMinimaaMasa As Double

        Private anguloMaximoDevioCadena As Double
        Private contraPeso As CContraPesoPuntoCable


        Private camposApoyoEspecial As CCamposPuntoCableApoyoEspecial

        Private x As Double
        Private y As Double


        ''' <summary>
        ''' Keyed by hypothesis as String, and each value is a List(Of CEsfuerzosNL), which is how
        ''' Clonar reads it. It is created only in NL mode and stays Nothing otherwise.
        ''' </summary>
        Private esfuerfosNL As Hashtable

        'Tense transversal acumulado del punto cable
        Private tenseAnteriorNL As Double
        Private tensePosteriorNL As Double
        Private tenseDerivacionNL As Double

        ''' <summary>
        ''' Created here for every point; the NL branch of the constructor replaces them with fresh
        ''' instances.
        ''' </summary>
        Private cargasCalculo As CCargasCalculo_NL = New CCargasCalculo_NL
        Private cargasLTVCalculo As CCargasLTV_NL = New CCargasLTV_NL
        Private incrementosCalculo As CIncrementosCalculo_NL = New CIncrementosCalculo_NL

        ''' <summary>
        ''' Grows a four-slot array (upper bound 3) to five slots. Preserve keeps the existing
        ''' forces and a new CEsfuerzos fills slot 4. Any other size is left as is.
        ''' </summary>
        Public Sub RedimensionaEsfuerzos()
            If UBound(Me.esfuerzos) = 3 Then
                ReDim Preserve Me.esfuerzos(4)
                Me.esfuerzos(4) = New CEsfuerzos
            End If
        End Sub

        Public Sub New(ByVal nivel As Integer)

            Me.nivel = nivel
            ' The mode decides which force storage gets set up. Clonar checks the same flag, so
            ' source and clone must be built under the same mode.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                Me.esfuerfosNL = New Hashtable
                cargasCalculo = New CCargasCalculo_NL
                cargasLTVCalculo = New CCargasLTV_NL
                incrementosCalculo = New CIncrementosCalculo_NL
            Else
                For i As Integer = 0 To 4
                    Me.esfuerzos(i) = New CEsfuerzos
                Next
            End If
            Me.contraPeso = New CContraPesoPuntoCable
            Me.x = 0
            Me.y = 0
            ' Both neighbour conductor positions stay -1 until set.
            Me.posConductorAnterior = -1
            Me.posConductorPosterior = -1

        End Sub

        Public Function GetCargasCalculo() As CCargasCalculo_NL
            Return cargasCalculo
        End Function


        ''' <summary>
        ''' Stores the given object, not a copy; the caller and this point then share it.
        ''' </summary>
        Public Sub SetCargasCalculo(ByRef cargasCalculo As CCargasCalculo_NL)
            Me.cargasCalculo = cargasCalculo
        End Sub


        Public Function GetCargasLTVCalculo() As CCargasLTV_NL
            Return cargasLTVCalculo
        End Function


        Public Sub SetCargasLTVCalculo(ByRef cargasLTVCalculo As CCargasLTV_NL)
            Me.cargasLTVCalculo = cargasLTVCalculo
        End Sub


        Public Function GetIncrementosCalculo() As CIncrementosCalculo_NL
            Return incrementosCalculo
        End Function


        Public Sub SetIncrementosCalculo(ByRef incrementosCalculo As CIncrementosCalculo_NL)
            Me.incrementosCalculo = incrementosCalculo
        End Sub

        Public Function GetAnguloMaximoDesvioCadena() As Double
            Return anguloMaximoDevioCadena
        End Function
        Public Sub SetAnguloMaximoDesvioCadena(ByVal angulo As Double)
            Me.anguloMaximoDevioCadena = angulo
        End Sub

        Public Function GetIndexTipo() As Int32
            Return indexTipo

        End Function
        Public Sub SetIndexTipo(ByVal indexTipo As Int32)
            Me.indexTipo = indexTipo

        End Sub
        Public Function GetNivel() As Int32
            Return nivel

        End Function
        Public Sub SetNivel(ByVal nivel As Int32)
            Me.nivel = nivel
        End Sub

        Public Function GetX() As Double
            Return x
        End Function
        Public Sub SetX(ByVal x As Double)
            Me.x = x
        End Sub


        Public Function GetY() As Double
            Return y
        End Function
        Public Sub SetY(ByVal y As Double)

            Me.y = y
        End Sub


        Public Function GetCamposApoyoEspecial() As CCamposPuntoCableApoyoEspecial
            Return camposApoyoEspecial
        End Function
        Public Sub SetCamposApoyoEspecial(ByRef camposApoyoEspecial As CCamposPuntoCableApoyoEspecial)
            Me.camposApoyoEspecial = camposApoyoEspecial
        End Sub

        Public Function GetContraPeso() As CContraPesoPuntoCable
            Return contraPeso
        End Function

        Public Sub SetContraPeso(ByRef contraPeso As CContraPesoPuntoCable)
            Me.contraPeso = contraPeso
        End Sub

        Public Function GetPosConductorAnterior() As Int32
            Return posConductorAnterior
        End Function
        Public Sub SetPosConductorAnterior(ByVal posConductorAnterior As Int32)
            Me.posConductorAnterior = posConductorAnterior

        End Sub
        Public Function GetPosConductorPosterior() As Int32
            Return posConductorPosterior
        End Function
        Public Sub SetPosConductorPosterior(ByVal posConductorPosterior As Int32)
            Me.posConductorPosterior = posConductorPosterior

        End Sub
        Public Function GetAnguloAnterior() As Double
            Return anguloAnterior
        End Function
        Public Sub SetAnguloAnterior(ByVal anguloAnterior As Double)
            Me.anguloAnterior = anguloAnterior

        End Sub
        Public Function GetAnguloPosterior() As Double
            Return anguloPosterior
        End Function
        Public Sub SetAnguloPosterior(ByVal anguloPosterior As Double)
            Me.anguloPosterior = anguloPosterior

        End Sub
        Public Function GetNAnterior() As Double
            Return NAnterior
        End Function
        Public Sub SetNAnterior(ByVal NAnterior As Double)
            Me.NAnterior = NAnterior

        End Sub
        Public Function GetNPosterior() As Double
            Return NPosterior
        End Function
        Public Sub SetNPosterior(ByVal NPosterior As Double)
            Me.NPosterior = NPosterior
        End Sub

        Public Function GetEsfuerzos() As CEsfuerzos()
            Return Me.esfuerzos

        End Function

        ''' <summary>
        ''' Returns the live Hashtable, or Nothing outside NL mode.
        ''' </summary>
        Public Function GetEsfuerzosNL() As Hashtable
            Return Me.esfuerfosNL
        End Function

        Public Function GetAnguloDesvioCadena() As Double
            Return Me.anguloDesvíoCadena
        End Function

        Public Sub SetAnguloDesvioCadena(ByVal angulo As Double)

            Me.anguloDesvíoCadena = angulo
        End Sub

        Public Function GetDistanciaMinimaMasa() As Double
            Return Me.distanciaMinimaaMasa
        End Function

        Public Sub SetDistanciaMinimaMasa(ByVal distancia As Double)

            Me.distanciaMinimaaMasa = distancia
        End Sub

        'Tense transversal acumulado del punto cable
        Public Function GetTenseAnteriorNL() As Double
            Return tenseAnteriorNL
        End Function

        Public Sub SetTenseAnteriorNL(ByVal tenseAnteriorNL As Double)
            Me.tenseAnteriorNL = tenseAnteriorNL
        End Sub


        Public Function GetTensePosteriorNL() As Double
            Return tensePosteriorNL
        End Function

        Public Sub SetTensePosteriorNL(ByVal tensePosteriorNL As Double)
            Me.tensePosteriorNL = tensePosteriorNL
        End Sub
        Public Function GetTenseDerivacionNL() As Double
            Return tenseDerivacionNL
        End Function

        Public Sub SetTenseDerivacionNL(ByVal tenseDerivacionNL As Double)
            Me.tenseDerivacionNL = tenseDerivacionNL
        End Sub

        ''' <summary>
        ''' Copies scalars and positions by value. contraPeso and the three calculation objects are
        ''' assigned, not cloned, so clone and source share those objects: Resetear on one point's
        ''' CCargasCalculo_NL also clears the other's. Forces and special-support fields are
        ''' deep-copied.
        ''' </summary>
        Public Function Clonar(ByRef clon As CPuntoCable) As CPuntoCable

            clon.indexTipo = Me.indexTipo
            clon.posConductorAnterior = Me.posConductorAnterior
            clon.posConductorPosterior = Me.posConductorPosterior
            clon.anguloAnterior = Me.anguloAnterior
            clon.anguloPosterior = Me.anguloPosterior
            clon.NAnterior = Me.NAnterior
            clon.NPosterior = Me.NPosterior
            clon.distanciaMinimaaMasa = Me.distanciaMinimaaMasa
            clon.anguloDesvíoCadena = Me.anguloDesvíoCadena
            clon.contraPeso = Me.contraPeso
            clon.nivel = Me.nivel
            clon.anguloMaximoDevioCadena = Me.anguloMaximoDevioCadena
            clon.x = Me.x
            clon.y = Me.y
            clon.tenseAnteriorNL = Me.tenseAnteriorNL
            clon.tensePosteriorNL = Me.tensePosteriorNL
            clon.tenseDerivacionNL = Me.tenseDerivacionNL
            clon.cargasCalculo = Me.cargasCalculo
            clon.incrementosCalculo = Me.incrementosCalculo
            clon.cargasLTVCalculo = Me.cargasLTVCalculo

            If MConfiguracionEjecutable.General.EsModoNL() Then
                Dim listaEsfuerzosNL As List(Of CEsfuerzosNL) = Nothing
                ' Clear needs clon's Hashtable to exist, which holds when clon was built in NL
                ' mode, as Clonar() does. Clearing first also keeps the Add below from failing on
                ' a key already present, since Hashtable.Add throws on duplicate keys.
                clon.esfuerfosNL.Clear()
                For Each keyHipotesis As String In Me.GetEsfuerzosNL.Keys

                    listaEsfuerzosNL = New List(Of CEsfuerzosNL)
                    ' Each CEsfuerzosNL is cloned into a new list, so editing the clone's force
                    ' lists leaves the source untouched.
                    For Each objetoCEsfuerzosNL As CEsfuerzosNL In Me.GetEsfuerzosNL()(keyHipotesis)
                        listaEsfuerzosNL.Add(objetoCEsfuerzosNL.Clonar)
                    Next

                    clon.GetEsfuerzosNL.Add(keyHipotesis, listaEsfuerzosNL)

                Next

            Else
                ' Copies into clon's existing CEsfuerzos objects rather than replacing them. The
                ' bound comes from the source, so clon needs at least as many slots, each filled,
                ' as its constructor provides outside NL mode.
                For i As Int32 = 0 To Me.esfuerzos.Length - 1
                    Me.esfuerzos(i).Clonar(clon.esfuerzos(i))
                Next
            End If

            ' Deep copy when present; a point without special-support data produces a clone
            ' without it.
            If Me.camposApoyoEspecial IsNot Nothing Then
                clon.camposApoyoEspecial = Me.camposApoyoEspecial.Clonar
            Else
                clon.camposApoyoEspecial = Nothing
            End If

            Return clon
        End Function

        Public Function Clonar() As CPuntoCable
            ' Builds the target at the same level. Its constructor sets up storage for the current
            ' mode, matching the branch Clonar then takes.
            Return Me.Clonar(New CPuntoCable(Me.nivel))
        End Function
    End Class

    ''' <summary>
    ''' Extra data for a cable point on a special support: conductor positions, spans, sexagesimal
    ''' angles and height differences for the anterior, posterior and derivacion sides, a crossarm
    ''' position, and an optional array of breaking forces.
    ''' </summary>
    <Serializable()>
    Public Class CCamposPuntoCableApoyoEspecial
        Private posConductorAnterior As Int32
        Private posConductorPosterior As Int32
        Private posConductorDerivacion As Int32
        Private vanoAnterior As Double
        Private vanoPosterior As Double
        Private vanoDerivacion As Double
        Private anguloAnteriorSex As Double
        Private anguloPosteriorSex As Double
        Private anguloDerivacionSex As Double
        Private desnivelAnterior As Double
        Private desnivelPosterior As Double
        Private desnivelDerivacion As Double

        Private posCruceta As Int32

        Private esfuerzosRotura() As CEsfuerzos

        Public Sub New()
            ' The derivacion conductor position starts at -1. The anterior and posterior positions
            ' keep the Int32 default of 0.
            posConductorDerivacion = -1
        End Sub

        Public Function GetPosConductorAnterior() As Int32
            Return posConductorAnterior
        End Function
        Public Sub SetPosConductorAnterior(ByVal posConductorAnterior As Int32)
            Me.posConductorAnterior = posConductorAnterior

        End Sub
        Public Function GetposConductorPosterior() As Int32
            Return posConductorPosterior
        End Function
        Public Sub SetPosConductorPosterior(ByVal posConductorPosterior As Int32)
            Me.posConductorPosterior = posConductorPosterior

        End Sub

        Public Function GetEsfuerzosRotura() As CEsfuerzos()
            Return Me.esfuerzosRotura
        End Function
        ''' <summary>
        ''' Stores the caller's array, not a copy.
        ''' </summary>
        Public Sub SetEsfuerzosRotura(ByRef esfuerzosRotura() As CEsfuerzos)
            Me.esfuerzosRotura = esfuerzosRotura
        End Sub
        ''' <summary>
        ''' Replaces the array with dimen empty slots, indices 0 to dimen - 1. There is no Preserve,
        ''' so earlier forces are discarded. For example, dimen 3 gives three Nothing slots and
        ''' dimen 0 gives an empty array.
        ''' </summary>
        Public Sub RedimensionarEsfuerzosRotura(ByVal dimen As Int32)
            ReDim Me.esfuerzosRotura(dimen - 1)
        End Sub

        Public Function GetPosConductorDerivacion() As Int32
            Return posConductorDerivacion
        End Function
        Public Sub SetPosConductorDerivacion(ByVal posConductorDerivacion As Int32)

            Me.posConductorDerivacion = posConductorDerivacion

        End Sub

        Public Function GetVanoDerivacion() As Double
            Return vanoDerivacion
        End Function

        Public Sub SetVanoDerivacion(ByVal vanoDerivacion As Double)
            Me.vanoDerivacion = vanoDerivacion
        End Sub

        Public Function GetAnguloDerivacionSex() As Double
            Return Me.anguloDerivacionSex
        End Function
        Public Sub SetAnguloDerivacionSex(ByVal anguloDerivacionSex As Double)
            Me.anguloDerivacionSex = anguloDerivacionSex

        End Sub

        Public Function GetDesnivelAnterior() As Double
            Return desnivelAnterior
        End Function

        Public Sub SetDesnivelAnterior(ByVal desnivelAnterior As Double)
            Me.desnivelAnterior = desnivelAnterior
        End Sub

        Public Function GetDesnivelPosterior() As Double
            Return desnivelPosterior
        End Function

        Public Sub SetDesnivelPosterior(ByVal desnivelPosterior As Double)
            Me.desnivelPosterior = desnivelPosterior
        End Sub
        Public Function GetDesnivelDerivacion() As Double
            Return desnivelDerivacion
        End Function

        Public Sub SetDesnivelDerivacion(ByVal desnivelDerivacion As Double)
            Me.desnivelDerivacion = desnivelDerivacion
        End Sub

        Public Function GetPosCruceta() As Int32
            Return posCruceta
        End Function
        Public Sub SetPosCruceta(ByVal posCruceta As Int32)

            Me.posCruceta = posCruceta

        End Sub
        Public Function GetVanoAnterior() As Double
            Return Me.vanoAnterior
        End Function

        Public Sub SetVanoAnterior(ByVal vanoAnterior As Double)
            Me.vanoAnterior = vanoAnterior
        End Sub

        Public Function GetVanoPosterior() As Double
            Return vanoPosterior
        End Function

        Public Sub SetVanoPosterior(ByVal vanoPosterior As Double)
            Me.vanoPosterior = vanoPosterior
        End Sub
        Public Function GetAnguloAnteriorSex() As Double
            Return anguloAnteriorSex
        End Function

        Public Sub SetAnguloAnteriorSex(ByVal anguloAnteriorSex As Double)
            Me.anguloAnteriorSex = anguloAnteriorSex

        End Sub


        Public Function GetAnguloPosteriorSex() As Double
            Return anguloPosteriorSex
        End Function

        Public Sub SetAnguloPosteriorSex(ByVal anguloPosteriorSex As Double)
            Me.anguloPosteriorSex = anguloPosteriorSex

        End Sub

        ''' <summary>
        ''' Copies every scalar and gives the clone its own breaking-force array with each force
        ''' cloned, so the two objects share no CEsfuerzos.
        ''' </summary>
        Public Function Clonar(ByRef clon As CCamposPuntoCableApoyoEspecial) As CCamposPuntoCableApoyoEspecial
            clon.posConductorAnterior = Me.posConductorAnterior
            clon.posConductorPosterior = Me.posConductorPosterior
            clon.posConductorDerivacion = Me.posConductorDerivacion
            clon.vanoDerivacion = Me.vanoDerivacion
            clon.vanoAnterior = Me.vanoAnterior
            clon.vanoPosterior = Me.vanoPosterior
            clon.anguloAnteriorSex = Me.anguloAnteriorSex
            clon.anguloPosteriorSex = Me.anguloPosteriorSex
            clon.anguloDerivacionSex = Me.anguloDerivacionSex

            clon.desnivelAnterior = Me.desnivelAnterior
            clon.desnivelPosterior = Me.desnivelPosterior
            clon.desnivelDerivacion = Me.desnivelDerivacion
            clon.posCruceta = Me.posCruceta
            ' A missing array stays missing in the clone instead of becoming an empty array.
            If Me.esfuerzosRotura Is Nothing Then
                clon.esfuerzosRotura = Nothing
            Else
                ' A new array of the same length, so the clone never shares the source's array.
                ReDim clon.esfuerzosRotura(Me.esfuerzosRotura.Count - 1)
                For i As Int32 = 0 To Me.esfuerzosRotura.Count - 1
                    ' Empty slots stay Nothing in the clone.
                    If Me.esfuerzosRotura(i) IsNot Nothing Then
                        clon.esfuerzosRotura(i) = Me.esfuerzosRotura(i).Clonar
                    End If
                Next
            End If

            Return clon

        End Function
        Public Function Clonar() As CCamposPuntoCableApoyoEspecial
            Return Me.Clonar(New CCamposPuntoCableApoyoEspecial)
        End Function

    End Class

    <Serializable()>
    Partial Public Class CCondicionHipotesis
        Inherits CCondicionTraccionOFlechasOTendidoOAngDesvCad

        ''' <summary>
        ''' HT and Cond start at 0.0 and activo starts True. GetHT returns HT as stored.
        ''' </summary>
        Private HT As Double = 0.0 : Private Cond As Double = 0.0
        Private activo As Boolean = True
        ''' <summary>
        ''' The parameterless constructor keeps the field defaults above.
        ''' </summary>
        Sub New()
        End Sub
        Public Function GetHT() As Double
            Return HT
        End Function

    End Class

End Module
