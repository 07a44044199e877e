' Keeps the conductor links and cable-point data of a support consistent with its neighbours after
' it is inserted or its abaniqueo changes, and fits the left and right catenaries of a support to
' the terrain. Every step reads supports by index from the shared list in
' MConfiguracionEjecutable.General, so positions must be valid for that list. Conductor mapping
' goes through each support's abaniqueo vector, where entry i gives the cable index on the
' following support linked to cable i, or -1 for none. Special neighbours are skipped, or after an
' insertion their canton's available conductors are used instead. After an insertion the span data
' and N slopes are recalculated for the support and its neighbours, and the catenary fitting
' shifts catenary end points until clearance is reached, then repeats once for the opposite side.
Option Compare Text

Imports MapWinGIS
Imports PosteWin_v4._0.MGeneral_Aplicacion
Imports VECAD_OCXLib


Partial Module MPerfil
    Partial Friend Class CPerfil

        ''' <summary>
        ''' Pushes the conductors of the support at posApoyo onto the cable points of its direct
        ''' neighbours. The following support receives them as its previous conductor and the
        ''' preceding support as its next conductor. Nothing changes when this support is special,
        ''' and each side is skipped when that neighbour is missing or special.
        ''' </summary>
        Friend Sub ActualizarConductoresEnApoyosLaterales(ByVal posApoyo As Integer)
            Dim apoyo_actual As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo), vector_abaniqueo As Integer()
            vector_abaniqueo = apoyo_actual.GetVectorAbaniqueo
            Dim vec_puntos_cable As MClases_Genericas.CPuntoCable() = apoyo_actual.GetVectorPuntosCable()
            Dim i As Integer
            Dim apoyo_anterior As CApoyo
            Dim apoyo_posterior As CApoyo

            'Actualizamos el abaniqueo del Apoyo Insertado
            ActualizarAbaniqueoApoyo(posApoyo)

            If Not apoyo_actual.EsApoyoEspecial Then
                ' Guard for the last support, which has no following neighbour.
                If posApoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then
                    'Nodos centralizados con los conductores del apoyo posterior
                    apoyo_posterior = MConfiguracionEjecutable.General.GetListadoApoyos().Item(posApoyo + 1)
                    If Not apoyo_posterior.EsApoyoEspecial Then
                        For i = 0 To apoyo_actual.GetVectorPuntosCable.Count - 1
                            ' -1 marks a cable with no linked cable on the following support.
                            ' Example: abaniqueo {1, -1, 0} makes following cable 1 take cable 0's
                            ' next conductor and following cable 0 take cable 2's.
                            If Not vector_abaniqueo(i) = -1 Then
                                apoyo_posterior.GetVectorPuntosCable()(vector_abaniqueo(i)).SetPosConductorAnterior(vec_puntos_cable(i).GetPosConductorPosterior)
                            End If
                        Next
                    End If
                End If

                ' The first support has no preceding neighbour.
                If posApoyo > 0 Then
                    'Nodos centralizados con los conductores del apoyo anterior
                    apoyo_anterior = MConfiguracionEjecutable.General.GetListadoApoyos().Item(posApoyo - 1)
                    If Not apoyo_anterior.EsApoyoEspecial Then
                        For i = 0 To apoyo_actual.GetVectorPuntosCable.Count - 1
                            ' Reverse lookup: the preceding support's cable whose abaniqueo entry
                            ' equals i is the one linked to cable i here. Example: preceding
                            ' abaniqueo {2, 0, -1} gives index 1 for i = 0. Array.IndexOf returns
                            ' only the first match, so if two entries point to the same cable only
                            ' the first is updated.
                            If Not Array.IndexOf(apoyo_anterior.GetVectorAbaniqueo(), i) = -1 Then
                                apoyo_anterior.GetVectorPuntosCable()(Array.IndexOf(apoyo_anterior.GetVectorAbaniqueo(), i)).SetPosConductorPosterior(vec_puntos_cable(i).GetPosConductorAnterior)
                            End If
                        Next
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Fills the cable points of a support just inserted at posApoyo with previous and next
        ''' conductor positions and type indices taken from its neighbours, then refreshes span data
        ''' and N values. Both neighbours are read up front, so posApoyo must lie strictly between
        ''' the first and last positions. When cantons still have to be calculated, only the
        ''' abaniqueo is updated.
        ''' </summary>
        Friend Sub ActualizarConductoresYPuntoCablesTrasInsertarApoyo(ByVal posApoyo As Integer)
            Dim apoyo_posterior As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo + 1),
            apoyo_actual As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo),
            apoyo_anterior As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1), punto_cable As MClases_Genericas.CPuntoCable = Nothing, i As Integer


            'El abaniqueo de los conductores de los apoyos, se intercala
            ActualizarAbaniqueoApoyo(posApoyo)

            If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
                If Not apoyo_anterior.EsApoyoEspecial Then
                    For i = 0 To apoyo_anterior.GetVectorPuntosCable.Count - 1
                        If Not apoyo_anterior.GetVectorAbaniqueo()(i) = -1 Then
                            ' Each linked preceding cable hands its next conductor and its type to
                            ' the cable it points to on the inserted support.
                            punto_cable = apoyo_actual.GetVectorPuntosCable()(apoyo_anterior.GetVectorAbaniqueo()(i))
                            punto_cable.SetPosConductorAnterior(apoyo_anterior.GetVectorPuntosCable()(i).GetPosConductorPosterior)
                            punto_cable.SetIndexTipo(apoyo_anterior.GetVectorPuntosCable()(i).GetIndexTipo)
                        End If
                    Next
                ElseIf Not apoyo_anterior Is Nothing AndAlso Not apoyo_anterior.GetCatenariaDER(-2) Is Nothing Then
                    'El apoyo anterior es especial
                    Dim cantonizacion_anterior As Object = If(Not MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetListadoCantones()(apoyo_anterior.GetCatenariaDER(-2).GetPosicionCanton), MConfiguracionEjecutable.General.GetListadoCantonesNL()(apoyo_anterior.GetCatenariaDER(-2).GetPosicionCanton))
                    ' The canton comes from the NL or the regular list depending on the mode, at
                    ' the position stored in the preceding support's right catenary. It is held as
                    ' Object, so GetConductoresDisponibles is resolved at run time. A missing
                    ' canton leaves the cable points untouched.
                    If Not cantonizacion_anterior Is Nothing Then
                        Dim cont As Integer = 0
                        ' Cable points are filled consecutively: each available conductor claims
                        ' as many points as it has cables. Example: availability {True, False,
                        ' True} with 3 and 1 cables sets points 0 to 2 to conductor 0 and point 3
                        ' to conductor 2. The inserted support needs at least that many cable
                        ' points.
                        For i = 0 To CType(cantonizacion_anterior.GetConductoresDisponibles, Boolean()).Count - 1
                            If CType(cantonizacion_anterior.GetConductoresDisponibles, Boolean())(i) Then
                                Dim num_cables As Integer = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(i).GetNumCables
                                For j = 1 To num_cables
                                    punto_cable = apoyo_actual.GetVectorPuntosCable()(cont)
                                    punto_cable.SetPosConductorAnterior(i)
                                    punto_cable.SetIndexTipo(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(i).GetIndexFuncionCable)
                                    cont += 1
                                Next
                            End If
                        Next i
                    End If
                End If
                ' Runs after the preceding side, so where both sides set a type index the value
                ' from the following support is the one kept.
                If Not apoyo_posterior.EsApoyoEspecial Then
                    For i = 0 To apoyo_actual.GetVectorPuntosCable.Count - 1
                        ' Here the inserted support's own abaniqueo, just updated above, selects
                        ' the following cable whose previous conductor becomes this cable's next
                        ' conductor.
                        If Not apoyo_actual.GetVectorAbaniqueo()(i) = -1 Then
                        punto_cable = apoyo_actual.GetVectorPuntosCable()(i)
                        punto_cable.SetPosConductorPosterior(apoyo_posterior.GetVectorPuntosCable()(apoyo_actual.GetVectorAbaniqueo()(i)).GetPosConductorAnterior)
                        punto_cable.SetIndexTipo(apoyo_posterior.GetVectorPuntosCable()(apoyo_actual.GetVectorAbaniqueo()(i)).GetIndexTipo)
                        End If
                    Next
                ElseIf Not apoyo_posterior Is Nothing AndAlso Not apoyo_posterior.GetCatenariaIZQ(-2) Is Nothing Then
                    'El apoyo posterior es especial
                    Dim cantonizacion_posterior As Object = If(Not MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetListadoCantones()(apoyo_posterior.GetCatenariaIZQ(-2).GetPosicionCanton), MConfiguracionEjecutable.General.GetListadoCantonesNL()(apoyo_posterior.GetCatenariaIZQ(-2).GetPosicionCanton))
                    If Not cantonizacion_posterior Is Nothing Then
                        Dim cont As Integer = 0
                        ' Same consecutive filling as on the preceding side, but using the canton
                        ' of the following support's left catenary and setting the next conductor
                        ' instead of the previous one.
                        For i = 0 To CType(cantonizacion_posterior.GetConductoresDisponibles, Boolean()).Count - 1
                            If CType(cantonizacion_posterior.GetConductoresDisponibles, Boolean())(i) Then
                                Dim num_cables As Integer = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(i).GetNumCables
                                For j = 1 To num_cables
                                    punto_cable = apoyo_actual.GetVectorPuntosCable()(cont)
                                    punto_cable.SetPosConductorPosterior(i)
                                    punto_cable.SetIndexTipo(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(i).GetIndexFuncionCable)
                                    cont += 1
                                Next
                            End If
                        Next i
                    End If
                End If
                'Reasignamos el N en los puntos cable
                ActualizarDatosVanosDelApoyo(posApoyo)
            End If
        End Sub

        ''' <summary>
        ''' Completes the span data of the support, then recalculates N for each neighbour joined to
        ''' it by a catenary, and finally for the support itself, copying each result into the cable
        ''' points. A negative position does nothing. A neighbour is only touched when the support
        ''' has a catenary on that side.
        ''' </summary>
        Public Sub ActualizarDatosVanosDelApoyo(posApoyo As Integer)
            If posApoyo >= 0 Then
                Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos().Item(posApoyo)
                CompletarDatosVanoDelApoyo(posApoyo)

                'Si existe catenaria izquierda
                If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                    ' Neighbours are handled first and the support itself last.
                    CalcularNEnApoyo(posApoyo - 1, Nothing)
                    ActualizarNDeLosPuntosCables(MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo - 1))
                End If

                'Si existe catenaria derecha
                If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                    CalcularNEnApoyo(posApoyo + 1, Nothing)
                    ActualizarNDeLosPuntosCables(MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo + 1))
                End If

                'Calculamos para el apoyo insertado
                CalcularNEnApoyo(posApoyo, Nothing)
                ActualizarNDeLosPuntosCables(apoyo)
            End If
        End Sub

        ''' <summary>
        ''' Sets the N slope of every cable point from the support's catenaries. N anterior is the
        ''' negated drop over span of the left catenary, and N posterior that of the right. Example:
        ''' desnivel 5 over vano 100 gives -0.05. All cable points of the support get the same
        ''' value, and a side without a catenary is left unchanged.
        ''' </summary>
        Private Sub ActualizarNDeLosPuntosCables(ByRef apoyo As CApoyo)
            Dim pcable As MClases_Genericas.CPuntoCable, i As Integer
            Dim vec_pcables As MClases_Genericas.CPuntoCable() = apoyo.GetVectorPuntosCable()
            For i = 0 To vec_pcables.Length - 1 : pcable = vec_pcables(i)
                If Not apoyo.GetCatenariaIZQ(-2) Is Nothing Then
                    pcable.SetNAnterior(-apoyo.GetCatenariaIZQ(-2).GetDesnivel / apoyo.GetCatenariaIZQ(-2).GetVano)
                End If
                If Not apoyo.GetCatenariaDER(-2) Is Nothing Then
                    pcable.SetNPosterior(-apoyo.GetCatenariaDER(-2).GetDesnivel / apoyo.GetCatenariaDER(-2).GetVano)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Realiza los cálculos tanto a derecha como izquierda de las catenarias del poste
        ''' </summary>
        Private Function CalcularCatenariasTangenteAlTerreno(ByVal posicionApoyo As Integer, ByRef ListaNodosDetectarColision As List(Of MClases_Genericas.CPunto), _
                                                         ByVal sentidoDerechaInsertarCatenaria As Boolean, _
                                                         ByVal reiterar As Boolean) As Boolean
            ' Returns True when the support lacks either catenary or when every end-point check
            ' passes. The first call, with reiterar True, fits one side, then calls itself once
            ' with the opposite direction and reiterar False to fit the other side, so the
            ' recursion is only one level deep.
            Dim exito_var As Boolean = True
            Dim apoyo_actual As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posicionApoyo)
            If Not apoyo_actual.GetCatenariaIZQ(-2) Is Nothing And Not apoyo_actual.GetCatenariaDER(-2) Is Nothing Then
                'Variable que indica si ha colisionado
                Dim haColisionado As Boolean = False
                Dim altura_minima As Double

                'Indica la posición de la primera coordenada del apoyo en la lista de nodos
                Static posicionNodoApoyo As Integer = 0, pto_medio_nodos_apoyo As New MClases_Genericas.CPunto, ptoauxiliar As New MClases_Genericas.CPunto

                Dim catenaria As CCatenaria,
                dist_max_entre_nodos_apoyo As Double
                ' The Static locals persist between calls on this instance and are shared with the
                ' recursive call. The points are reset here, while posicionNodoApoyo keeps the
                ' value set by the outer call, which the inner call relies on because it inserts
                ' no node.
                pto_medio_nodos_apoyo.ReseteaValores()
                ptoauxiliar.ReseteaValores()
                If reiterar Then
                    ' Inserts the support's node into the terrain list at its X when none is
                    ' there, returns whether it did, and leaves its index in posicionNodoApoyo.
                    ' The inserted node is removed before returning. The 200 limit on the
                    ' end-point height check applies only to this first call, while the recursive
                    ' call uses Double.MaxValue.
                    haColisionado = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyo_actual, posicionNodoApoyo)
                    dist_max_entre_nodos_apoyo = 200
                Else
                    dist_max_entre_nodos_apoyo = Double.MaxValue
                End If

                '###########################################################################
                '############# EMPEZAMOS CON EL SENTIDO IZQUIERDA##################
                '###########################################################################
                If sentidoDerechaInsertarCatenaria Then
                    'Asignamos el XMin de la catenaria al Xmax del último nodo del apoyo anterior
                    'La altura del Xmin está el terreno interpolado con el nodo anterior a las X. Es decir, a distancia 0 del último nodo del apoyo anterior
                    catenaria = apoyo_actual.GetCatenariaIZQ(-2)
                    ' The left catenary starts at the preceding support's first node, raised by
                    ' the minimum conductor-to-terrain distance.
                    With MConfiguracionEjecutable.General
                        catenaria.SetXMinIZQ(
                            .GetListadoApoyos.Item(posicionApoyo - 1).GetPrimerNodo.GetX,
                            .GetListadoApoyos.Item(posicionApoyo - 1).GetPrimerNodo.GetZ + .GetParametrosDeCalculo().GetDistMinCondTerreno)
                    End With

                    'Datos iniciales tras haber asignado el XMin y el XMax
                    catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(True)

                    ' The collision search covers terrain nodes from 0 up to the support node.
                    ' altura_minima and pto_medio_nodos_apoyo are outputs.
                    Call DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosDetectarColision, 0, posicionNodoApoyo, altura_minima, pto_medio_nodos_apoyo, 0)
                    ' While clearance is negative, the start point moves to the returned point and
                    ' the catenary is recomputed. The loop stops when clearance is non-negative or
                    ' when the returned X equals the one from the previous pass, which prevents
                    ' endless cycling on the same point.
                    Do While pto_medio_nodos_apoyo.GetX <> ptoauxiliar.GetX And altura_minima < 0
                        ptoauxiliar.CopiarDe(pto_medio_nodos_apoyo)
                        'Asignamos los datos de la catenaria izquierda del apoyo en el que estamos
                        catenaria.SetXMinIZQ(pto_medio_nodos_apoyo.GetX, pto_medio_nodos_apoyo.GetZ)

                        'Volvemos a calcular la catenaria una vez calculado el shiftX
                        catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(True)
                        Call DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosDetectarColision, 0, posicionNodoApoyo, altura_minima, pto_medio_nodos_apoyo, 0)
                    Loop

                    ' Horizontal span from the preceding support's first node to the catenary
                    ' origin.
                    catenaria.SetVanoXIZQ(catenaria.GetPuntoOrigen.GetX - MConfiguracionEjecutable.General.GetListadoApoyos.Item(posicionApoyo - 1).GetPrimerNodo.GetX)

                    ' Example: with a minimum distance of 7 and no shift, the start point sits 7
                    ' above the node and passes the 200 limit. A start point moved to 250 above
                    ' the node fails it.
                    If Math.Abs(catenaria.GetXMinIZQ.GetZ - MConfiguracionEjecutable.General.GetListadoApoyos.Item(posicionApoyo - 1).GetPrimerNodo.GetZ) <= dist_max_entre_nodos_apoyo Then
                        ' Only the outer call seeds the right catenary at the support's second
                        ' node and fits it.
                        If reiterar Then 'Si se puede reiterar
                            'Pasamos a estudiar el otro lado (derecha)
                            apoyo_actual.GetCatenariaDER(-2).SetXMinIZQ(apoyo_actual.GetSegundoNodo.GetX, apoyo_actual.GetSegundoNodo.GetZ())
                            'Llamada recursiva, cambiando el sentido de la inserción
                            exito_var = CalcularCatenariasTangenteAlTerreno(posicionApoyo, ListaNodosDetectarColision, Not sentidoDerechaInsertarCatenaria, False)
                        End If
                    Else
                        'No ha interpolado bn, es poco probable que eso pase
                        exito_var = False
                    End If
                    '############## SENTIDO DERECHA ############################################
                Else
                    ' Mirror of the left case: the right catenary ends at the following support's
                    ' first node plus the minimum distance, and the search runs from the support
                    ' node to the last terrain node.
                    catenaria = apoyo_actual.GetCatenariaDER(-2)
                    With MConfiguracionEjecutable.General
                        catenaria.SetXMaxDER(.GetListadoApoyos.Item(posicionApoyo + 1).GetPrimerNodo.GetX, .GetListadoApoyos.Item(posicionApoyo + 1).GetPrimerNodo.GetZ + .GetParametrosDeCalculo().GetDistMinCondTerreno())
                    End With

                    'Datos iniciales tras haber asignado el XMin y el XMax
                    catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(True)

                    Call DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosDetectarColision, posicionNodoApoyo, ListaNodosDetectarColision.Count() - 1, altura_minima, pto_medio_nodos_apoyo, 0)
                    Do While pto_medio_nodos_apoyo.GetX <> ptoauxiliar.GetX And altura_minima < 0
                        ptoauxiliar.CopiarDe(pto_medio_nodos_apoyo)
                        'Asignamos los datos de la catenaria derecha del apoyo en el que estamos
                        catenaria.SetXMaxDER(pto_medio_nodos_apoyo.GetX, pto_medio_nodos_apoyo.GetZ)

                        'Volvemos a calcular la catenaria una vez calculado el shiftX
                        catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(True)
                        Call DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosDetectarColision, posicionNodoApoyo, ListaNodosDetectarColision.Count() - 1, altura_minima, pto_medio_nodos_apoyo, 0)
                    Loop

                    ' Horizontal span from the catenary origin to the following support's first
                    ' node.
                    catenaria.SetVanoXDER(MConfiguracionEjecutable.General.GetListadoApoyos().Item(posicionApoyo + 1).GetPrimerNodo.GetX - catenaria.GetPuntoOrigen.GetX)

                    'Aqui tenemos que asignar un nodo del apoyo para la catenaria XMaxDER
                    If Math.Abs(catenaria.GetXMaxDER.GetZ - MConfiguracionEjecutable.General.GetListadoApoyos.Item(posicionApoyo + 1).GetPrimerNodo.GetZ) <= dist_max_entre_nodos_apoyo Then
                        ' Only the outer call seeds the left catenary at the support's second node
                        ' and fits it.
                        If reiterar Then 'Si se puede reiterar
                            'Pasamos a estudiar el otro lado (izquierda)
                            apoyo_actual.GetCatenariaIZQ(-2).SetXMaxDER(apoyo_actual.GetSegundoNodo.GetX, apoyo_actual.GetSegundoNodo.GetZ)
                            'Llamada recursiva, cambiando el sentido de la inserción
                            exito_var = CalcularCatenariasTangenteAlTerreno(posicionApoyo, ListaNodosDetectarColision, Not sentidoDerechaInsertarCatenaria, False)
                        End If
                    Else
                        'No ha interpolado bn, es poco probable que eso pase
                        exito_var = False
                    End If
                End If

                'Si hemos insertado un nodo, tenemos que borrarlo al salir
                If haColisionado Then
                    ' posicionNodoApoyo still holds the index from
                    ' InsertarNodoApoyoSinoExisteEnListaEnPosX, since the recursive call does not
                    ' change it.
                    ListaNodosDetectarColision.RemoveAt(posicionNodoApoyo)
                End If
            End If
            apoyo_actual = Nothing
            Return exito_var
        End Function
    End Class
End Module
