' Checks supports against load-coefficient matrices read from binary files, resets the project's
' line data, rebinds structure-load adjustments to the conductors currently in the line, and works
' out each span's catenary constants from sag conditions. The methods share the support list, the
' calculation parameters (parametrosCalculoNL), the conductor list, the canton list and the
' per-zone traction criteria held by this partial class. Resetear empties the conductor and canton
' lists first, then rebuilds the criteria and rebinds cables, so the rebinding sees the emptied
' list. CalcularKCatenarias must walk supports in line order, because each support's left
' catenaries are taken from the right catenaries of the support before it.
Option Compare Text

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits CGeneral


        'Estructura de datos del proyecto:

        '-----------------------------------------------

        Public Overrides Function CalcularApoyo(ByVal NombreArchivo As String, ByRef apoyo As CApoyo) As Boolean

            ' One percentage slot is filled for each zone-hypothesis pair, in the order the loops
            ' below visit them. k indexes these slots, starts at the Integer default of 0 and is
            ' never reset between zones.
            Dim porcentajes() As Double = apoyo.RedimesionarVectorPorcentajes
            Dim i As Integer, j As Integer, k As Integer
            Dim esfuerzosDefinitivos As CEsfuerzosNL
            Dim anguloCable As Double, angulosViento As Double, anguloDesvio As Double
            ' The file opens before the Try, so a failed open throws before there is anything to
            ' release. Once reading starts, the reader and the stream are released in Finally.
            Dim ficheroMatrices As New IO.FileStream(GetDirectorioConfiguracion() & "Apoyos\" & NombreArchivo, IO.FileMode.Open)
            Dim br As New IO.BinaryReader(ficheroMatrices)
            Dim vMatricesCoeficientes(,) As Single = Nothing, vTensesTotales() As Single = Nothing
            Dim vTensesTotalesGenerales() As Single, vCompresionesTotalesGenerales() As Single
            Dim numhipsXmatriz As Short, numMatrices As Short, numHipotesis As Short
            Dim vCargasSobreEstructuras As CCargaEstructuraNL
            Dim dirViento As ETipoDireccionVientoEnCriterioCarga
            Dim posZonaSegunCanton As Integer
            Dim presionViento As Double
            Dim vEsfuerzosCaptados As List(Of CEsfuerzosNL)
            Dim apoyoNoValido As Boolean

            Try
            ' The header holds three Int16 values, read in this fixed order: matrix count,
            ' hypotheses per matrix and hypothesis count.
            numMatrices = br.ReadInt16
            numhipsXmatriz = br.ReadInt16
            numHipotesis = br.ReadInt16
            ' Each matrix row has three base columns and then five per cable point. Column 0 is a
            ' constant, 1 weights longitudinal wind and 2 weights transversal wind. Point i uses
            ' 3+5i, 4+5i and 5+5i. With numhipsXmatriz = 2 a row spans columns 0 to 12.
            ReDim vMatricesCoeficientes(numMatrices - 1, numhipsXmatriz * 5 + 2)
            ' The file stores values column by column: every matrix's value for column 0, then
            ' column 1, and so on. Swapping these two loops would scramble the matrix.
            For i = 0 To numhipsXmatriz * 5 + 2
                For j = 0 To numMatrices - 1
                    vMatricesCoeficientes(j, i) = br.ReadSingle
                Next
            Next
            ' After the coefficients come one tension limit per matrix and then one compression
            ' limit per matrix. These are the 100% references used when grading.
            ReDim vTensesTotalesGenerales(numMatrices - 1)
            ReDim vCompresionesTotalesGenerales(numMatrices - 1)
            For i = 0 To numMatrices - 1
                vTensesTotalesGenerales(i) = br.ReadSingle
            Next
            For i = 0 To numMatrices - 1
                vCompresionesTotalesGenerales(i) = br.ReadSingle
            Next
            Finally
                br.Dispose()
                ficheroMatrices.Close()
            End Try
            esfuerzosDefinitivos = Nothing

            ' Zones and their effort lists come from the first cable point. Every other cable
            ' point must hold the same zone keys, with lists of the same length and order, because
            ' they are indexed below by criterioZona and posEsfuerzo.
            For Each criterioZona As String In apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Keys

                posZonaSegunCanton = parametrosCalculoNL.GetPosicionZonaNL(criterioZona)

                vEsfuerzosCaptados = CType(apoyo.GetVectorPuntosCable(0).GetEsfuerzosNL.Item(criterioZona), List(Of CEsfuerzosNL))
                Dim posEsfuerzo As Integer = 0

                For Each esfuerzosOriginal As CEsfuerzosNL In vEsfuerzosCaptados

                    ' Each captured effort carries its hypothesis position. Together with the zone
                    ' position, it selects the structure-load case that supplies tower wind
                    ' pressure, wind angle, wind direction and safety coefficient.
                    vCargasSobreEstructuras = parametrosCalculoNL.GetCargasSobreEstructurasNL.Item(posZonaSegunCanton).Item(esfuerzosOriginal.GetPosHipotesis)
                    presionViento = vCargasSobreEstructuras.GetCondicionClima.GetPresionVientoTorre
                    angulosViento = vCargasSobreEstructuras.GetAnguloViento


                    ' The two directions flagged as having no deviation angle add nothing. Any
                    ' other direction adds half the support's largest chain deviation, so a
                    ' largest deviation of 30° adds 15°.
                    Select Case vCargasSobreEstructuras.GetDireccionViento
                        Case ETipoDireccionVientoEnCriterioCarga.HIP_AMBAS_ZONAS_SIN_ANGULO_DESVIO, ETipoDireccionVientoEnCriterioCarga.HIP_ZONA_POSTERIOR_SIN_ANGULO_DESVIO
                            anguloDesvio = 0.0
                        Case Else
                            anguloDesvio = apoyo.GetMayorAnguloDesvioCadena / 2.0
                    End Select

                    ' On angle supports other than the first in the line, the rear cable angle is
                    ' turned back by half the support's deviation angle. For example, a rear angle
                    ' of 90° with a deviation of 20° gives 80°.
                    If apoyo.EsDeAngulo AndAlso Not listadoApoyos.First Is apoyo Then
                        anguloCable = apoyo.GetVectorPuntosCable(0).GetAnguloPosterior - apoyo.GetAnguloSexDesvio / 2.0
                    Else
                        anguloCable = apoyo.GetVectorPuntosCable(0).GetAnguloPosterior
                    End If

                    '--------------CALCULO DE COMPONENTES DE SOBRECARGAS DE VIENTO-------- 
                    Dim componenteTransversal As Double, componenteLongitudinal As Double
                    ' The summed angle splits the tower wind pressure into a cosine (transversal)
                    ' part and a sine (longitudinal) part, both divided by 170. The squares of the
                    ' two parts therefore always add up to (pressure/170)², so with a pressure of
                    ' 170 each part lies between -1 and 1.
                    componenteTransversal = presionViento * Math.Cos(GradosARadianes(anguloCable + angulosViento + anguloDesvio, True)) / 170
                    componenteLongitudinal = presionViento * Math.Sin(GradosARadianes(anguloCable + angulosViento + anguloDesvio, True)) / 170
                    '------------------------------------------------------------------------
                    Dim esfuerzoVertical As Double, esfuerzoTransversal As Double, esfuerzoLongitudinal As Double
                    ' This holds the result per matrix for this single hypothesis. It is
                    ' reallocated on every pass so that nothing carries over between hypotheses.
                    ReDim vTensesTotales(numMatrices - 1) 'Calculamos las tensiones según solo una hipótesis
                    For j = 0 To numMatrices - 1
                        ' The base response is the constant term plus both wind parts, weighted by
                        ' columns 1 and 2.
                        vTensesTotales(j) = vMatricesCoeficientes(j, 0) + componenteLongitudinal * vMatricesCoeficientes(j, 1) + _
                        componenteTransversal * vMatricesCoeficientes(j, 2)

                        ' Armados 1, 3 and 4 share their loads: the efforts of all cable points
                        ' are summed and halved, and the halves are applied to every point except
                        ' the last. Every other armado applies each point's own efforts.
                        If (apoyo.GetIndexArmado = 1 OrElse apoyo.GetIndexArmado = 3 OrElse apoyo.GetIndexArmado = 4) Then
                            'vano izquierdo
                            esfuerzoVertical = 0.0
                            ' The sums restart for every matrix j, so each matrix receives the
                            ' same halved totals.
                            esfuerzoLongitudinal = 0.0
                            esfuerzoTransversal = 0.0
                            For i = 0 To UBound(apoyo.GetVectorPuntosCable)
                                esfuerzosDefinitivos = CType(apoyo.GetVectorPuntosCable(i).GetEsfuerzosNL.Item(criterioZona), List(Of CEsfuerzosNL)).Item(posEsfuerzo)
                                ' The vertical effort is negated before summing, as in the other
                                ' branch. For example, two points with vertical 400 and 600 give a
                                ' sum of -1000, which is halved to -500.
                                esfuerzoVertical += -esfuerzosDefinitivos.GetEsfuerzoVertical
                                esfuerzoTransversal += esfuerzosDefinitivos.GetEsfuerzoTransversal
                                esfuerzoLongitudinal += esfuerzosDefinitivos.GetEsfuerzoLongitudinal
                            Next
                            esfuerzoVertical /= 2
                            esfuerzoTransversal /= 2
                            esfuerzoLongitudinal /= 2
                            'vano derecho
                            For i = 0 To UBound(apoyo.GetVectorPuntosCable) - 1
                                ' Each effort is divided by 500 before weighting, so an effort of
                                ' 500 contributes exactly its coefficient. Only points 0 to
                                ' UBound-1 receive the halved totals.
                                vTensesTotales(j) += esfuerzoVertical / 500 * vMatricesCoeficientes(j, 5 + (i * 5)) + _
                                                   esfuerzoTransversal / 500 * vMatricesCoeficientes(j, 4 + (i * 5)) + _
                                                   esfuerzoLongitudinal / 500 * vMatricesCoeficientes(j, 3 + (i * 5))
                            Next

                        Else
                            ' Each cable point contributes its own efforts, taken from the same
                            ' hypothesis position in its list for this zone.
                            For i = 0 To UBound(apoyo.GetVectorPuntosCable)
                                esfuerzosDefinitivos = CType(apoyo.GetVectorPuntosCable(i).GetEsfuerzosNL.Item(criterioZona), List(Of CEsfuerzosNL)).Item(posEsfuerzo)
                                esfuerzoVertical = -esfuerzosDefinitivos.GetEsfuerzoVertical
                                ' The negated vertical is capped at -500. A vertical effort of 300
                                ' becomes -300, is replaced by -500 and scales to -1. An effort of
                                ' 800 stays at -800 and scales to -1.6.
                                If esfuerzoVertical > -500 Then
                                    esfuerzoVertical = -500
                                End If
                                esfuerzoTransversal = esfuerzosDefinitivos.GetEsfuerzoTransversal
                                esfuerzoLongitudinal = esfuerzosDefinitivos.GetEsfuerzoLongitudinal
                                vTensesTotales(j) += esfuerzoVertical / 500 * vMatricesCoeficientes(j, 5 + (i * 5)) + _
                                                   esfuerzoTransversal / 500 * vMatricesCoeficientes(j, 4 + (i * 5)) + _
                                                   esfuerzoLongitudinal / 500 * vMatricesCoeficientes(j, 3 + (i * 5))
                            Next
                        End If
                    Next j

                    ' After the safety coefficient is applied, positive results are graded against
                    ' the matrix's tension limit and the rest, zero included, against its
                    ' compression limit. The worst matrix sets the percentage. For example, a
                    ' result of 40 with coefficient 1.5 and tension limit 120 gives 40·1.5/120·100
                    ' = 50%.
                    Dim coeficienteSeguridad As Double = vCargasSobreEstructuras.GetCoeficienteSeguridadTorre
                    For i = 0 To numMatrices - 1
                        If vTensesTotales(i) > 0 Then
                            If vTensesTotales(i) * coeficienteSeguridad / vTensesTotalesGenerales(i) * 100 > porcentajes(k) Then
                                porcentajes(k) = vTensesTotales(i) * coeficienteSeguridad / vTensesTotalesGenerales(i) * 100
                            End If
                        Else
                            If -vTensesTotales(i) * coeficienteSeguridad / vCompresionesTotalesGenerales(i) * 100 > porcentajes(k) Then
                                porcentajes(k) = -vTensesTotales(i) * coeficienteSeguridad / vCompresionesTotalesGenerales(i) * 100
                            End If
                        End If
                    Next
                    ' Going over 100% marks the support invalid, but the loops keep running, so
                    ' every slot in porcentajes is still filled.
                    If porcentajes(k) > 100 Then
                        apoyoNoValido = True
                    End If
                    ' k advances across zones while posEsfuerzo restarts for each zone, so k ends
                    ' up as the flat index of all zone-hypothesis pairs.
                    k += 1
                    posEsfuerzo += 1
                Next

            Next
            ' The result is True only when no zone-hypothesis pair went over 100%.
            If apoyoNoValido Then
                Return False
            Else
                Return True
            End If

        End Function


        ''' <summary>
        ''' The order matters. The base reset runs first, then the conductor and canton lists are
        ''' emptied. Next, traction criteria are rebuilt for the current zones. Last, structure-load
        ''' adjustments are rebound against the conductor list as it stands after being emptied.
        ''' </summary>
        Public Overrides Sub Resetear(Optional casoParticularSIG As Boolean = False)
            MyBase.Resetear(casoParticularSIG)
            Me.ListadoConductoresEnLinea.Clear()
            Me.listadoCantonesNL.Clear()
            Me.ResetearCriteriosTraccion()
            Me.ActualizarCablesEnCargasEstructuras()
        End Sub

        ''' <summary>
        ''' Inner lists are cleared before the outer one. Then one empty list is added per zone in
        ''' the calculation parameters, so the outer index matches the zone position. Without
        ''' parameters the outer list stays empty.
        ''' </summary>
        Public Overrides Sub ResetearCriteriosTraccion()
            For Each criteriosTraccionZona As List(Of CCriterioTraccionNL) In Me.criteriosTraccionNL
                criteriosTraccionZona.Clear()
            Next
            Me.criteriosTraccionNL.Clear()
            If Not parametrosCalculoNL Is Nothing Then
                For i As Integer = 0 To parametrosCalculoNL.GetZonasNL.Count - 1
                    Me.criteriosTraccionNL.Add(New List(Of CCriterioTraccionNL))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Adjustments tied to a specific line cable store a conductor object. Each one is rebound,
        ''' by its name with reference, to the matching object in the current conductor list. If
        ''' that name is no longer in the line, the adjustment is cleared instead.
        ''' </summary>
        Public Overrides Sub ActualizarCablesEnCargasEstructuras()
            Dim nombreCable As String
            Dim cablesEliminados As List(Of String)
            Dim posConductor As Integer
            Dim cable As String

            If Not parametrosCalculoNL Is Nothing Then
                cablesEliminados = New List(Of String)

                For Each cargasSobreEstructurasZonaNL As List(Of CCargaEstructuraNL) In parametrosCalculoNL.GetCargasSobreEstructurasNL
                    For Each Carga As CCargaEstructuraNL In cargasSobreEstructurasZonaNL

                        For Each ajusteCargaEstructuraNL As CAjusteCargaEstructuraNL In Carga.GetAjustesCargas

                            If ajusteCargaEstructuraNL.GetTipoDeCable = ETipoDeCable.CABLE_ESPECIFICO_EN_LINEA Then
                                nombreCable = ajusteCargaEstructuraNL.Getcable.GetNombreConReferencia
                                posConductor = Me.PosicionConductorEnLinea(nombreCable)
                                ' A position of -1 means the name was not found in the line.
                                If Not posConductor = -1 Then
                                    ' The adjustment is pointed at the object the conductor list
                                    ' holds now, in place of whatever object it stored before.
                                    ajusteCargaEstructuraNL.SetCable(CType(GetListadoConductoresEnLinea.ElementAtOrDefault(posConductor), CConductorNL))
                                Else
                                    ' Each name is recorded once, so a cable used in several loads
                                    ' or zones appears only once in the warning.
                                    If Not cablesEliminados.Contains(nombreCable) Then
                                        cablesEliminados.Add(nombreCable)
                                    End If
                                    ' The adjustment becomes an empty one. Since its type is no
                                    ' longer CABLE_ESPECIFICO_EN_LINEA, later passes skip it.
                                    ajusteCargaEstructuraNL.SetTipoDeCable(ETipoDeCable.VACIO)
                                    ajusteCargaEstructuraNL.SetCable(CType(Nothing, CConductorNL))
                                End If
                            End If

                        Next
                    Next
                Next
                ' A single warning, shown after the whole walk, lists every removed cable name.
                If cablesEliminados.Count > 0 Then
                    Dim listadoCables As String = ""
                    For Each cable In cablesEliminados
                        listadoCables &= cable & ", "
                    Next
                    MessageBox.Show(String.Format("Los cables: {0} serán eliminados de los Criterios Cargas sobre Estructuras (Parámetros de Cálculo).", listadoCables),
                            "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            End If
        End Sub


        Public Overrides Sub ResetearApoyosTrasImportarParamCalculo()
            Dim tipoApoyo As Integer
            ' Nothing happens when the line has no supports. Otherwise, supports that are first or
            ' last in the line get the first end-of-line type from the parameters, and every other
            ' support is set to 0.
            If listadoApoyos.Count > 0 Then
                tipoApoyo = parametrosCalculoNL.ObtenerPrimerTipoApoyoFinDeLinea
                For Each apoyo As CApoyo In Me.listadoApoyos
                    apoyo.SetIndexTipoYFuncionApoyoNL(If(apoyo.EsPrimerOUltimoApoyo, tipoApoyo, 0))
                Next
            End If
        End Sub

        Public Overrides Function GetCriteriosTraccionNL() As List(Of List(Of CCriterioTraccionNL))
            Return Me.criteriosTraccionNL
        End Function


        ''' <summary>
        ''' The list is exposed as IEnumerable(Of Object), so callers cast its elements to
        ''' CConductorNL, as CalcularKCatenarias does.
        ''' </summary>
        Public Overrides Function GetListadoConductoresEnLinea() As IEnumerable(Of Object)
            Return Me.ListadoConductoresEnLinea
        End Function


        Public Overrides Function GetListadoCantonesNL() As List(Of CCantonNL)
            Return Me.listadoCantonesNL
        End Function


        ''' <summary>
        ''' For each support and each cable side, the left catenary is linked to the previous
        ''' support's matching right catenary. Where a cable continues toward the next support, the
        ''' right catenary is given its K range (converted tension over overload) and the sag
        ''' conditions that produced it.
        ''' </summary>
        Friend Overrides Sub CalcularKCatenarias()

            Dim apoyoOriginal As CApoyo = Nothing
            Dim FM_() As CCondicionFlechaNL = Nothing, Fmin_() As CCondicionFlechaNL = Nothing
            Dim nuevaCatenariaP As CCatenaria
            Dim presionViento As Double
            Dim peso As Double
            Dim conductorOriginal As CConductorNL = Nothing
            Dim sobrecarga As Double
            Dim condFlechaMaxima As CCondicionFlechaNL = Nothing, condFlechaMinima As CCondicionFlechaNL = Nothing
            Dim FMax As Double, tenseMaximo As Double
            Dim temperaturaTense As Double 'Por estar calculando una catenaria original en el vano, la temperatura para calcular 
            '                               la tensión es la de TMAEX en vanos largos y la de TRNAT en vs cortos.
            Dim k As Double 'Tense en el tendido
            Dim KMax As Double = 0.0, Kmin As Double = 15000, KAux As Double
            Dim vanoOptimoSexDesvio As Double = 50
            Dim FMin As Double = Double.MaxValue, anguloTensePrimario As Double
            Dim criterioTraccionMasDesfavorable As CondicionMasDesfavorable = Nothing, zonaActuacion As Integer
            Dim vVisualizacionFlechasCatenariasNL As CVisualizacionFlechasCatenariasNL
            Dim condicionClimaMasDesfavorable As CCondicionClimaNL

            For Each Apoyo As CApoyo In Me.listadoApoyos
                For lado As Integer = 0 To Apoyo.GetVectorPuntosCable.Count - 1
                    ' The previous support's fan-out vector maps its side p to a side on this
                    ' support. If lado is found at position p, this side's left catenary is the
                    ' previous support's right catenary p. Sides that no previous side maps to get
                    ' Nothing.
                    If Not apoyoOriginal Is Nothing AndAlso Array.IndexOf(apoyoOriginal.GetVectorAbaniqueo, lado) <> -1 Then
                        Apoyo.SetCatenariaIZQ(apoyoOriginal.GetCatenariaDER(Array.IndexOf(apoyoOriginal.GetVectorAbaniqueo, lado)), lado)
                    Else
                        Apoyo.SetCatenariaIZQ(Nothing, lado)
                    End If

                    ' A right catenary is built only when this side's fan-out entry is not -1 and
                    ' the support is not the last in the line.
                    If Apoyo.GetVectorAbaniqueo(lado) <> -1 AndAlso Not Apoyo Is MConfiguracionEjecutable.General.GetListadoApoyos.Last Then 'Para impedir que dibuje catenarias donde no hay cables (por ejemplo fin de linea)
                        conductorOriginal = CType(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(Apoyo.GetVectorPuntosCable(lado).GetPosConductorPosterior), CConductorNL)

                        ' The catenary stored under index -2 supplies the zone, span, height
                        ' difference and canton used in every calculation for this side.
                        zonaActuacion = Apoyo.GetCatenariaDER(-2).GetIndexZona

                        FM_ = parametrosCalculoNL.GetCondicionesFlechaMaximaNL.Item(zonaActuacion).GetCondicionesFlecha
                        Fmin_ = parametrosCalculoNL.GetCondicionesFlechaMinimaNL.Item(zonaActuacion).GetCondicionesFlecha

                        vVisualizacionFlechasCatenariasNL = CType(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVisualizacionFlechasCatenariasNL(zonaActuacion), CVisualizacionFlechasCatenariasNL)

                        ' When maximum sag is not selected in the zone's display settings, each
                        ' condition that has a climate is replaced by a new one with the same
                        ' name, using the display settings' maximum-sag climate and cable
                        ' condition. Conditions without a climate are kept unchanged and are
                        ' skipped below anyway.
                        If Not vVisualizacionFlechasCatenariasNL.GetSelFlechaMaxima Then
                            'Descartamos entre las condiciones de flecha máxima aquéllas que no fueron seleccionadas para Catenaria previa. Ej: Tmax y
                            'permanecen solo aquéllas que tienen viento
                            Dim condicionesFlechaMaximaReales(CType(FM_, IEnumerable(Of CCondicionFlechaNL)).Count - 1) As CCondicionFlechaNL

                            For i As Integer = 0 To CType(FM_, IEnumerable(Of CCondicionFlechaNL)).Count - 1
                                If Not FM_(i).GetCondicionDeClima Is Nothing Then
                                    condicionesFlechaMaximaReales(i) = New CCondicionFlechaNL(FM_(i).GetDenominacion)
                                    condicionesFlechaMaximaReales(i).SetCondicionDeClima(vVisualizacionFlechasCatenariasNL.GetCondicionClimaFlechaMax)
                                    condicionesFlechaMaximaReales(i).SetCondicionCable(vVisualizacionFlechasCatenariasNL.GetCondicionCableFlechaMax)
                                Else
                                    condicionesFlechaMaximaReales(i) = FM_(i)
                                End If
                            Next

                            FM_ = condicionesFlechaMaximaReales
                        End If

                        ' The minimum-sag conditions get the same replacement, using the display
                        ' settings' minimum-sag climate and cable condition.
                        If Not vVisualizacionFlechasCatenariasNL.GetSelFlechaMinima Then
                            'Descartamos entre las condiciones de flecha mínima aquéllas que no fueron seleccionadas para Catenaria previa. Ej: Tmax y
                            'permanecen solo aquéllas que tienen viento
                            Dim condicionesFlechaMaximaReales(CType(Fmin_, IEnumerable(Of CCondicionFlechaNL)).Count - 1) As CCondicionFlechaNL

                            For i As Integer = 0 To CType(Fmin_, IEnumerable(Of CCondicionFlechaNL)).Count - 1
                                If Not Fmin_(i).GetCondicionDeClima Is Nothing Then
                                    condicionesFlechaMaximaReales(i) = New CCondicionFlechaNL(Fmin_(i).GetDenominacion)
                                    condicionesFlechaMaximaReales(i).SetCondicionDeClima(vVisualizacionFlechasCatenariasNL.GetCondicionClimaFlechaMin)
                                    condicionesFlechaMaximaReales(i).SetCondicionCable(vVisualizacionFlechasCatenariasNL.GetCondicionCableFlechaMin)
                                Else
                                    condicionesFlechaMaximaReales(i) = Fmin_(i)
                                End If
                            Next

                            Fmin_ = condicionesFlechaMaximaReales
                        End If

                        '--Condiciones climáticas en las que el coef de seguridad es máximo. Calculamos aquí la flecha mínima.
                        With parametrosCalculoNL.GetCondicionesClimasNL()
                            ' Kmin, KMax and the chosen condition restart for every side, so
                            ' values from the previous side cannot leak in.
                            Kmin = 15000
                            KMax = 0
                            condFlechaMaxima = Nothing

                            'Calculando las catenarias originales en los vanos
                            For Each condFlecha As CCondicionFlechaNL In FM_

                                If Not condFlecha.GetCondicionDeClima Is Nothing Then

                                    ' For each condition the steps are: overload, then tension
                                    ' through CalcularTense with the canton's regulation span,
                                    ' then sag over the span with its height difference.
                                    sobrecarga = conductorOriginal.CalcularSobreCarga(.GetValorCorteDiametroCable, condFlecha.GetCondicionDeClima, True)

                                    tenseMaximo = Me.CalcularTense(condFlecha.GetCondicionDeClima.GetTemperatura, condFlecha.GetCondicionCable, zonaActuacion, Apoyo.GetCatenariaDER(-2).GetVano, _
                                                                    listadoCantonesNL.Item(Apoyo.GetCatenariaDER(-2).GetPosicionCanton) _
                                                                    .GetVanoRegulacion, Apoyo.GetCatenariaDER(-2).GetDesnivel, sobrecarga, conductorOriginal, criterioTraccionMasDesfavorable, _
                                                                    listadoCantonesNL.Item(Apoyo.GetCatenariaDER(-2).GetPosicionCanton))

                                    FMax = Me.CalcularFlecha(tenseMaximo, sobrecarga, Apoyo.GetCatenariaDER(-2).GetVano, Apoyo.GetCatenariaDER(-2).GetDesnivel)

                                    presionViento = conductorOriginal.CalcularViento(.GetValorCorteDiametroCable, condFlecha.GetCondicionDeClima)
                                    peso = conductorOriginal.GetPesoUnitario + conductorOriginal.CalcularHielo(condFlecha.GetCondicionDeClima)

                                    ' The sag is reduced to its vertical part using the ratio of
                                    ' wind to weight, where weight is own weight plus ice. Wind
                                    ' equal to weight gives a 45° swing and keeps cos 45° ≈ 0.707
                                    ' of the sag.
                                    FMax *= Math.Cos(Math.Atan(presionViento / peso)) 'Comp. vertical de FMax

                                    ' Kmin moves only when a condition raises the running maximum
                                    ' sag. For example, sags 2, 3, 1 with K 900, 1200, 700 keep
                                    ' Kmin at 900 from the first. The second raises the sag but
                                    ' not K, and the third raises nothing.
                                    If FMax > KMax Then

                                        KMax = FMax
                                        ' K is the converted maximum tension divided by the
                                        ' overload.
                                        k = PasarDaNPorMetrosAKGPorMetros(tenseMaximo) / sobrecarga

                                        If k < Kmin Then
                                            Kmin = k
                                            condFlechaMaxima = condFlecha
                                        End If
                                    End If
                                End If
                            Next

                            ' A minimum-sag condition is chosen only if its K exceeds 50 and every
                            ' earlier pick.
                            vanoOptimoSexDesvio = 50 'El coef. de sust. que caracteriza la cat. h.s. es el que conduce a un vano ideal de 50 m.
                            FMin = Double.MaxValue
                            condFlechaMinima = Nothing

                            'Calculando las catenarias primarias
                            For Each condFlecha As CCondicionFlechaNL In Fmin_

                                If Not condFlecha.GetCondicionDeClima Is Nothing Then

                                    sobrecarga = conductorOriginal.CalcularSobreCarga(.GetValorCorteDiametroCable, condFlecha.GetCondicionDeClima, True)

                                    tenseMaximo = Me.CalcularTense(condFlecha.GetCondicionDeClima.GetTemperatura, condFlecha.GetCondicionCable, zonaActuacion, Apoyo.GetCatenariaDER(-2).GetVano, _
                                                                    listadoCantonesNL.Item(Apoyo.GetCatenariaDER(-2).GetPosicionCanton) _
                                                                    .GetVanoRegulacion, Apoyo.GetCatenariaDER(-2).GetDesnivel, sobrecarga, conductorOriginal, criterioTraccionMasDesfavorable, _
                                                                    listadoCantonesNL.Item(Apoyo.GetCatenariaDER(-2).GetPosicionCanton))
                                    FMax = Me.CalcularFlecha(tenseMaximo, sobrecarga, Apoyo.GetCatenariaDER(-2).GetVano, Apoyo.GetCatenariaDER(-2).GetDesnivel)

                                    presionViento = conductorOriginal.CalcularViento(.GetValorCorteDiametroCable, condFlecha.GetCondicionDeClima)
                                    peso = conductorOriginal.GetPesoUnitario + conductorOriginal.CalcularHielo(condFlecha.GetCondicionDeClima)

                                    FMax *= Math.Cos(Math.Atan(presionViento / peso)) 'Comp. vertical de FMin

                                    ' This pass keeps the smallest vertical sag, and among the
                                    ' conditions that lower it, the largest K. If no K exceeds 50,
                                    ' condFlechaMinima stays Nothing.
                                    If FMax < FMin Then
                                        FMin = FMax 'Criterio para elegir las catenarias a dibujar en la vista "background"
                                        KAux = PasarDaNPorMetrosAKGPorMetros(tenseMaximo) / sobrecarga
                                        If KAux > vanoOptimoSexDesvio Then
                                            vanoOptimoSexDesvio = KAux
                                            condFlechaMinima = condFlecha
                                        End If
                                    End If
                                End If
                            Next

                            ' A side without its own right catenary gets a clone of the -2
                            ' catenary, marked as not preferred, to hold the results.
                            If Apoyo.GetCatenariaDER(lado) Is Nothing Then
                                Apoyo.SetCatenariaDER(Apoyo.GetCatenariaDER(-2).ClonarParaCatenariaSecundaria(New CCatenaria), lado)
                                Apoyo.GetCatenariaDER(lado).SetEsPreferente(False)
                            End If

                            ' The two K values are stored in ascending order. If this pass's K is
                            ' below Kmin they swap, so Kmin 900 and 600 become a minimum of 600
                            ' and a maximum of 900.
                            If vanoOptimoSexDesvio < Kmin Then
                                KAux = vanoOptimoSexDesvio
                                vanoOptimoSexDesvio = Kmin
                                Kmin = KAux
                            End If
                            Apoyo.GetCatenariaDER(lado).SetKMinima(Kmin)
                            Apoyo.GetCatenariaDER(lado).SetKMaxima(vanoOptimoSexDesvio)

                            Apoyo.GetCatenariaDER(lado).SetFlechaMaxima(condFlechaMaxima)
                            Apoyo.GetCatenariaDER(lado).SetFlechaMinima(condFlechaMinima)

                        End With
                    Else
                        ' No cable continues from this side, so its right catenary is cleared.
                        Apoyo.SetCatenariaDER(Nothing, lado)
                    End If
                Next
                ' This support is kept for the next support's left-catenary lookup.
                apoyoOriginal = Apoyo
            Next

            ' This flag marks that catenary K values have been worked out for every support.
            Me.KCatenariasYaObtenidas = True

        End Sub

    End Class

End Module
