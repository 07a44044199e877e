' Fills the stretch between two supports, whose list positions come from the shared fields
' posApoyoIZQTramoInsertarCatenaria and posApoyoDERTramoInsertarCatenaria, with evenly spaced new
' supports and one preferred catenary per span. Both functions first work out the span count and
' length and may ask the user to confirm. They then walk the spans one by one, create each support
' with CrearEInsertarApoyo and fit each catenary against the terrain nodes in the shared
' ListaNodosDetectarColision. The first function sets support heights from a tangency distance to
' the terrain. The second raises heights in 0.5 steps until no collision is reported. On failure
' both delete the supports they inserted and report that no solution was found.
Option Compare Text

Imports MapWinGIS
Imports MClases_Genericas
Imports System.Math

Partial Module MPerfil
    Partial Class CPerfil

#Region "ESTADO FOTOS"

#End Region

#Region "INSERTAR CATENARIA VANOS ALTURA CONSTANTES DADA UNA DISTANCIA"

        ' Calcula las catenarias entre apoyos solicitados a una altura constante de los apoyos y cuya longitud de vano no puede superar el máximo
        Friend Function InsertarCatenariasVanoApoyoAlturaConstante(ByVal distVano As Double) As Boolean

            Dim alturaTramoIZQ As Double
            Dim alturaTramoDER As Double
            Dim numVanos As Integer
            Dim i As Integer = 0
            ' Counts the supports created in this call, so that a failure can delete exactly that
            ' many, starting right after the left end of the stretch.
            Dim apoyosInsertadosCondicionTerreno As Integer = 0
            Dim posApoyoNuevo As Integer
            Dim dist_tramo As Double = 0
            Dim apoyoActualIZQ As CApoyo
            Dim apoyoActualDER As CApoyo
            Dim apoyoNuevo As CApoyo = Nothing
            Dim catenariaActual As CCatenaria
            Dim distTerrTangencia As Double
            Dim catenariaPuntoMinimo As CCatenaria
            Dim nodoExtremoTramo As CPunto = Nothing
            Dim puntoTangencia As CPunto
            Dim indexApoyoNodoRefVert As Integer
            Dim continuaCalculos As Boolean = True

            ' The stretch length is measured along the profile axis, from the left end support to
            ' the right end support.
            dist_tramo = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoDERTramoInsertarCatenaria).GetDistanciaOrigen - MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria).GetDistanciaOrigen
            ' The span count is rounded up so that no span is longer than the requested distance.
            ' For example, 250 m with distVano 100 gives Ceiling(2.5) = 3 spans.
            numVanos = Ceiling(dist_tramo / distVano)

            apoyoActualDER = Nothing
            apoyoActualIZQ = Nothing

            puntoTangencia = New CPunto

            ' The flag is True when the stretch is not an exact multiple of the requested span.
            ' For example, 250 Mod 100 = 50, so it is True. With 200 Mod 100 = 0 it is False, and
            ' distVano stays 100 for the 2 spans.
            Dim hayMasDeUnVano As Boolean = dist_tramo Mod distVano <> 0

            If hayMasDeUnVano Then
                ' Spreads the length evenly over the rounded-up count. For example, 250 / 3 gives
                ' spans of 83.33 m, which is below the requested maximum.
                distVano = dist_tramo / numVanos
                If distVano < MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    ' Comparison binds tighter than Not, so the calculation continues unless the
                    ' user answers No. Any other answer keeps it going even when the spacing is
                    ' below the minimum.
                    continuaCalculos = Not MsgBox(String.Format("La distancia entre apoyos es de {0} (m), por lo que no se respetaría la distancia mínima de {1} (m). ¿ Deseas continuar ?", Round(distVano, 2), Round(MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, 2)), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No
                Else
                    MsgBox(String.Format("La distancia de los vanos serán de {0} (m).", Round(distVano, 2)), MsgBoxStyle.Information)
                End If
            End If

            If continuaCalculos Then

                ' Shows a wait cursor and a status text for the duration of the calculation. The
                ' cursor is reset near the end of the function.
                Cursor.Current = Cursors.WaitCursor
                FControladorMDI.AsignarTextoBarraEstado("Calculando. Espere ...")

                ' The original heights of both end supports are saved here, so they can be
                ' restored if no solution is found.
                alturaTramoIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria).GetAltura
                alturaTramoDER = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoDERTramoInsertarCatenaria).GetAltura


                ' Calcula las catenarias para cada vano
                Do While i < numVanos AndAlso continuaCalculos

                    ' Genera o actualiza el apoyo de la derecha del vano
                    apoyoActualIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria + i)
                    ' The new support goes directly after the current left support, so each span
                    ' starts from the support created in the previous iteration.
                    posApoyoNuevo = posApoyoIZQTramoInsertarCatenaria + i + 1

                    ' Supports are created for every span except the last one. The last span
                    ' closes on the support already stored at posApoyoNuevo.
                    If i < numVanos - 1 Then

                        ' Inserta el apoyo
                        nodoExtremoTramo = CalcularPuntoDistanciaOrigen(apoyoActualIZQ.GetDistanciaOrigen + distVano, New CPunto)
                        apoyoNuevo = CrearEInsertarApoyo(nodoExtremoTramo, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, posApoyoNuevo, False, Nothing, False)

                        ' Incrementa el número de apoyos añadidos para deshacer la acción en unas caso de que proceda
                        apoyosInsertadosCondicionTerreno += 1
                    Else

                        ' Obtiene el apoyo de la derecha
                        apoyoNuevo = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoNuevo)
                    End If

                    ' Coloca las catenarias preferentes a la altura indicada
                    catenariaActual = New CCatenaria()
                    catenariaActual.SetEsPreferente(True)
                    ' This first catenary is anchored on the first nodes of both supports and is
                    ' only used to probe the terrain. It is re-anchored on the second nodes once
                    ' the heights are set.
                    catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetPrimerNodo.GetZ))
                    catenariaActual.SetXMaxDER(New CPunto(apoyoNuevo.GetDistanciaOrigen(), 0, apoyoNuevo.GetPrimerNodo.GetZ))


                    ' Coloca las catenarias a la altura indicada
                    catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                    ' Genera la lista para calcular la colisión con el terreno
                    CalcularNodosTramoApoyo(posApoyoNuevo - 1, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                    ' Si no existe un apoyo en la distancia obtenida como mínimo de los nodos del cable insértalo
                    InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoActualIZQ, indexApoyoNodoRefVert)

                    ' Calcula la punto mínimo de la catenaria en el intervalo y ajusta el punto mínimo de la catenaria
                    DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, indexApoyoNodoRefVert, ListaNodosDetectarColision.Count - 1, distTerrTangencia, puntoTangencia, 0)

                    ' The tangency distance comes back from the collision routine and may be
                    ' negative. Only its magnitude is used as a support height.
                    distTerrTangencia = Abs(distTerrTangencia)

                    'Valida las solución proporcionada
                    If distTerrTangencia <= 200 Then ' Solución encontrada

                        ' A support with no catenary on its left takes the tangency distance as
                        ' its height outright.
                        If apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault) Is Nothing Then
                            apoyoActualIZQ.SetAltura(distTerrTangencia, False)
                        Else
                            ' A support that already carries a catenary on its other side is only
                            ' raised, never lowered. Its existing catenary is then re-anchored on
                            ' the new top so the neighbouring span follows.
                            If distTerrTangencia > apoyoActualIZQ.GetAltura Then
                                apoyoActualIZQ.SetAltura(distTerrTangencia, False)
                                catenariaPuntoMinimo = apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault)
                                catenariaPuntoMinimo.SetXMaxDER(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                                catenariaPuntoMinimo.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                            End If
                        End If

                        ' Re-anchors the new catenary on the second node of the left support,
                        ' after its height may have changed, and attaches it as that support's
                        ' right-hand catenary.
                        catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                        apoyoActualIZQ.SetCatenariaDER(catenariaActual, TriState.False)

                        ' Same rule for the right support: its height is set outright if it has no
                        ' right-hand catenary, otherwise it is only raised and its right-hand
                        ' catenary is refitted.
                        If apoyoNuevo.GetCatenariaDER(TriState.UseDefault) Is Nothing Then
                            apoyoNuevo.SetAltura(distTerrTangencia, False)
                        Else
                            If distTerrTangencia > apoyoNuevo.GetAltura Then
                                apoyoNuevo.SetAltura(distTerrTangencia, False)
                                catenariaPuntoMinimo = apoyoNuevo.GetCatenariaDER(TriState.UseDefault)
                                catenariaPuntoMinimo.SetXMinIZQ(New CPunto(apoyoNuevo.GetDistanciaOrigen, 0, apoyoNuevo.GetSegundoNodo.GetZ))
                                catenariaPuntoMinimo.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                            End If
                        End If

                        catenariaActual.SetXMaxDER(New CPunto(apoyoNuevo.GetDistanciaOrigen, 0, apoyoNuevo.GetSegundoNodo.GetZ))
                        apoyoNuevo.SetCatenariaIZQ(catenariaActual, TriState.False)

                        ' The catenary origin is recomputed only now, when both ends sit on the
                        ' final support heights.
                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                        ' The span index only advances on success. A failure leaves i unchanged
                        ' and stops the loop through continuaCalculos.
                        i += 1
                    Else ' No ha encontrado solución

                        continuaCalculos = False ' No se ha encontrado solución

                    End If

                Loop

                ' Rollback: the inserted supports occupy consecutive positions after the left end,
                ' so deleting at that position once per inserted support removes them all.
                If Not continuaCalculos Then
                    Do While apoyosInsertadosCondicionTerreno > 0
                        EliminarApoyo(posApoyoIZQTramoInsertarCatenaria + 1, False)
                        apoyosInsertadosCondicionTerreno -= 1
                    Loop
                    ' Restores the saved heights of both end supports and refits their outer
                    ' catenaries, so the neighbouring spans return to their previous shape.
                    apoyoActualIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria)
                    apoyoActualIZQ.SetAltura(alturaTramoIZQ, False)

                    catenariaActual = apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault)
                    If Not catenariaActual Is Nothing Then
                        catenariaActual.SetXMaxDER(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                    End If

                    ' After the deletions, the right end support is found again at its original
                    ' position.
                    apoyoActualDER = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoDERTramoInsertarCatenaria)
                    apoyoActualDER.SetAltura(alturaTramoDER, False)

                    catenariaActual = apoyoActualDER.GetCatenariaDER(TriState.UseDefault)
                    If Not catenariaActual Is Nothing Then
                        catenariaActual.SetXMinIZQ(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))
                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                    End If

                    MsgBox("No se ha encontrado solución.", MsgBoxStyle.Critical)
                Else
                    ' On success i equals numVanos, so this pass covers every support from the
                    ' left end to the right end. For example, 3 spans give 4 supports.
                    For numApoyo As Integer = posApoyoIZQTramoInsertarCatenaria To posApoyoIZQTramoInsertarCatenaria + i

                        ' The tangent catenaries are recalculated on the final heights, and each
                        ' support's labels and minimum-height drawing are refreshed.
                        apoyoActualIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(numApoyo)

                        ' Calcula los nodos del tramo
                        CalcularNodosTramoApoyo(numApoyo, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        ' Para cada uno de los apoyos en los que se inserta
                        CalcularCatenariasTangenteAlTerreno(numApoyo, ListaNodosDetectarColision)

                        ' Muestra la información
                        apoyoActualIZQ.CrearOActualizarPosicionTextoDenominacionGUI()
                        catenariaActual = apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault)
                        If Not catenariaActual Is Nothing Then

                            ' Muestra la información de las cableado
                            CrearOModificarPosicionTextoKCatenaria(catenariaActual, False)

                            ' Actualiza si no ha habido una colisión
                            CalcularNodosTramoApoyo(numApoyo, ListaNodosDetectarColision, 0, False)

                            ' Si no existe un apoyo en la distancia obtenida como mínimo de los nodos del cable insértalo
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoActualIZQ, indexApoyoNodoRefVert)

                            ' The third argument is True only for the right end support of the
                            ' stretch.
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(numApoyo, True, numApoyo = posApoyoIZQTramoInsertarCatenaria + i, ListaNodosDetectarColision, indexApoyoNodoRefVert, False)
                        End If

                    Next

                    ' The profile is redrawn once, after all supports and catenaries have been
                    ' updated.
                    ReDibujar(False)

                End If

                Cursor.Current = Cursors.Default

            End If

            ' Returns True when every span was placed. It returns False when the user declined the
            ' spacing or when no height within 200 m was found.
            Return continuaCalculos

        End Function

        ''' <summary>
        ''' Inserts supports at a constant spacing and raises their heights in 0.5 m steps until the
        ''' collision check stops reporting contact. It works rightwards from the left end, or
        ''' leftwards from the right end, depending on sentidoDerechaInsertarCatenaria, and returns
        ''' False on refusal or failure.
        ''' </summary>
        Friend Function InsertarCatenariasVanoConstante(ByVal distVano As Double) As Boolean
            Dim i As Integer = 0
            Dim apoyosInsertadosCondicionTerreno As Integer = 0
            Dim dist_tramo As Double = 0
            Dim apoyoActualIZQ As CApoyo = Nothing
            Dim apoyoActualDER As CApoyo = Nothing
            Dim catenariaActual As CCatenaria = Nothing
            Dim posApoyoNuevo As Integer
            Dim posApoyoCable As Integer
            Dim indexApoyoNodoRefVert As Integer
            ' Separate node list used for drawing, so the shared collision list is not overwritten
            ' between the check and the drawing.
            Dim nodosApoyos As New List(Of CPunto)
            Dim puntoDistanciaOrigenEnEje As CPunto = Nothing
            Dim numVanos As Integer
            Dim colisionTangenciaEncontrada As Boolean
            Dim alturaIncrementada As Boolean
            Dim distColision As Double
            Dim nodoExtremoTramo As CPunto = New CPunto
            Dim continuaCalculos As Boolean = True

            dist_tramo = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoDERTramoInsertarCatenaria).GetDistanciaOrigen - MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria).GetDistanciaOrigen

            ' Same span count and spacing rule as the first function. For example, 250 m with
            ' distVano 100 gives 3 spans of 83.33 m.
            numVanos = Ceiling(dist_tramo / distVano)

            Dim hayMasDeUnVano As Boolean = dist_tramo Mod distVano <> 0

            If hayMasDeUnVano Then
                distVano = dist_tramo / numVanos
                If distVano < MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    ' Not applies to the whole comparison, so the calculation continues unless the
                    ' user answers No.
                    continuaCalculos = Not MsgBox(String.Format("La distancia entre apoyos es de {0} (m), por lo que no se respetaría la distancia mínima de {1} (m). ¿ Deseas continuar ?", Round(distVano, 2), Round(MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, 2)), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No
                Else
                    MsgBox(String.Format("La distancia de los vanos serán de {0} (m).", Round(distVano, 2)), MsgBoxStyle.Information)
                End If
            End If

            If continuaCalculos Then

                Cursor.Current = Cursors.WaitCursor
                FControladorMDI.AsignarTextoBarraEstado("Calculando. Espere ...")

                ' Rightward mode: each new support is placed distVano to the right of the previous
                ' one, starting from the left end support.
                If sentidoDerechaInsertarCatenaria Then

                    Do While i < numVanos AndAlso continuaCalculos

                        ' Genera o actualiza el apoyo de la derecha del vano
                        apoyoActualIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria + i)
                        posApoyoNuevo = posApoyoIZQTramoInsertarCatenaria + i + 1

                        If i < numVanos - 1 Then
                            ' Inserta el apoyo
                            puntoDistanciaOrigenEnEje = CalcularPuntoDistanciaOrigen(apoyoActualIZQ.GetDistanciaOrigen + distVano, New CPunto)
                            ' The new support is created with the terrain clearance value as an
                            ' argument. The same value is used as the reset height when a span has
                            ' to be retried.
                            apoyoActualDER = CrearEInsertarApoyo(puntoDistanciaOrigenEnEje, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, posApoyoNuevo, False, Nothing, False)
                            apoyosInsertadosCondicionTerreno += 1
                        Else
                            ' Obtiene el apoyo de la derecha
                            apoyoActualDER = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoNuevo)
                        End If


                        ' Coloca las catenarias preferentes a la altura indicada
                        catenariaActual = New CCatenaria()
                        catenariaActual.SetEsPreferente(True)
                        ' Unlike the first function, the catenary is anchored on the second nodes
                        ' right away and attached to both supports before any checks. The height
                        ' increases below therefore act on a catenary the supports already
                        ' reference.
                        catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                        catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))

                        ' Coloca las catenarias a la altura indicada
                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        apoyoActualIZQ.SetCatenariaDER(catenariaActual, TriState.False)
                        apoyoActualDER.SetCatenariaIZQ(catenariaActual, TriState.False)

                        ' Calcula los nodos del tramo
                        CalcularNodosTramoApoyo(posApoyoNuevo, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        ' The right support's index in the node list bounds the range checked for
                        ' collision, from the first node up to that support.
                        InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoActualDER, indexApoyoNodoRefVert)

                        colisionTangenciaEncontrada = False
                        alturaIncrementada = False

                        ' Intermediate spans can raise the new right support. The last span ends
                        ' on an existing support and is handled separately.
                        If i < numVanos - 1 Then

                            Do While continuaCalculos AndAlso Not colisionTangenciaEncontrada

                                If apoyoActualIZQ.GetAltura <= 200 Then

                                    ' The loop raises the right support by 0.5 m and refits the
                                    ' catenary for as long as the check returns True. It stops at
                                    ' a clear span or once the height passes 200 m.
                                    Do While apoyoActualDER.GetAltura <= 200 AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, 0, indexApoyoNodoRefVert, distColision, nodoExtremoTramo, 0)

                                        apoyoActualDER.SetAltura(apoyoActualDER.GetAltura + 0.5, False)
                                        catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))

                                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                    Loop

                                    If apoyoActualDER.GetAltura <= 200 Then
                                        colisionTangenciaEncontrada = True ' Se ha encontrado solución
                                    Else ' No hay solución
                                        ' On the first span the left support is the fixed end of
                                        ' the stretch, so no other height can be tried and the
                                        ' calculation fails.
                                        If i = 0 Then

                                            continuaCalculos = False

                                        Else ' Si existe más de un apoyo desplázalo a la izquierda

                                            ' Retry with a higher left support: the right support
                                            ' drops back to the clearance height, and the left
                                            ' support gains 0.5 m. Each time the right support
                                            ' passes 200 m, the left support gains another 0.5 m,
                                            ' until it passes 200 m as well.
                                            apoyoActualDER.SetAltura(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, False)

                                            apoyoActualIZQ.SetAltura(apoyoActualIZQ.GetAltura + 0.5, False)
                                            catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                                            catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))
                                            catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                            ' Raising the left support also moves the right end of
                                            ' its left-hand catenary, so that catenary is refitted
                                            ' to keep the previous span attached.
                                            If Not apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault) Is Nothing Then
                                                apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault).SetXMaxDER(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                                                apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault).CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                                            End If

                                            alturaIncrementada = True

                                        End If

                                    End If

                                Else

                                    ' The left support has itself passed 200 m, so no combination
                                    ' is left to try and the stretch fails.
                                    continuaCalculos = False

                                End If

                            Loop

                        Else

                            ' With a single span both ends are existing supports that this
                            ' function does not raise. A collision therefore detaches the new
                            ' catenary from both supports and fails.
                            If numVanos = 1 Then

                                If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, 0, indexApoyoNodoRefVert, distColision, nodoExtremoTramo, 0) Then
                                    apoyoActualIZQ.SetCatenariaDER(Nothing, TriState.False)
                                    apoyoActualDER.SetCatenariaIZQ(Nothing, TriState.False)
                                    continuaCalculos = False
                                End If

                            Else

                                ' On the last span of several, only the left support, the last one
                                ' inserted, can rise. Each 0.5 m step is also applied to the right
                                ' end of its left-hand catenary, so the previous span follows.
                                Do While apoyoActualIZQ.GetAltura <= 200 AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, 0, indexApoyoNodoRefVert, distColision, nodoExtremoTramo, 0)

                                    apoyoActualIZQ.SetAltura(apoyoActualIZQ.GetAltura + 0.5, False)
                                    catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))

                                    catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                    IncrementarAlturaDerechaCatenaria(apoyoActualIZQ.GetCatenariaIZQ(TriState.UseDefault), 0.5, False)

                                Loop

                                If apoyoActualIZQ.GetAltura > 200 Then
                                    continuaCalculos = False
                                Else
                                    apoyoActualIZQ.CrearOActualizarPosicionTextoDenominacionGUI()
                                    alturaIncrementada = True
                                End If

                            End If

                        End If

                        ' Refreshes the span's labels and draws minimum heights for the left
                        ' support of the span, using a node list built with a zero minimum
                        ' distance.
                        If continuaCalculos Then

                            CrearOModificarPosicionTextoKCatenaria(catenariaActual, False)
                            apoyoActualDER.CrearOActualizarPosicionTextoDenominacionGUI()

                            CalcularNodosTramoApoyo(posApoyoNuevo - 1, nodosApoyos, 0, False)

                            InsertarNodoApoyoSinoExisteEnListaEnPosX(nodosApoyos, apoyoActualIZQ, posApoyoCable)

                            If alturaIncrementada Then
                                apoyoActualIZQ.CrearOActualizarPosicionTextoDenominacionGUI()
                            End If

                            ' The second argument tells the drawing whether the left support was
                            ' raised. The third is always True in this direction.
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoNuevo - 1, alturaIncrementada, True, nodosApoyos, posApoyoCable, False)

                        End If

                        ' Unlike the first function, i advances even on failure. The loop
                        ' condition then stops on continuaCalculos.
                        i += 1
                    Loop

                Else

                    ' Leftward mode mirrors the rightward one: every new support is inserted
                    ' directly after the left end support and placed distVano to the left of the
                    ' support that currently follows it.
                    Do While continuaCalculos AndAlso i < numVanos

                        ' Genera o actualiza el apoyo de la izquierda del vano

                        If i < numVanos - 1 Then
                            ' Inserta el apoyo
                            posApoyoNuevo = posApoyoIZQTramoInsertarCatenaria + 1
                            ' On the first iteration the following support is the right end of the
                            ' stretch. Later iterations measure from the support inserted just
                            ' before, which the new insertion pushes one place to the right.
                            puntoDistanciaOrigenEnEje = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoNuevo).GetDistanciaOrigen - distVano, New CPunto)
                            apoyoActualIZQ = CrearEInsertarApoyo(puntoDistanciaOrigenEnEje, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, posApoyoNuevo, False, Nothing, False)
                            apoyosInsertadosCondicionTerreno += 1
                        Else
                            ' Obtiene el apoyo de la izquierda
                            posApoyoNuevo = posApoyoIZQTramoInsertarCatenaria
                            ' On the last span the left end support itself closes the stretch.
                            apoyoActualIZQ = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoNuevo)
                        End If

                        apoyoActualDER = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoNuevo + 1)


                        ' Coloca las catenarias preferentes a la altura indicada
                        catenariaActual = New CCatenaria()
                        catenariaActual.SetEsPreferente(True)
                        catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                        catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))

                        ' Coloca las catenarias a la altura indicada
                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        apoyoActualIZQ.SetCatenariaDER(catenariaActual, TriState.False)
                        apoyoActualDER.SetCatenariaIZQ(catenariaActual, TriState.False)

                        ' Calcula los nodos del tramo
                        CalcularNodosTramoApoyo(posApoyoNuevo, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        ' The left support's index in the node list starts the collision range,
                        ' which runs to the last node.
                        InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoActualIZQ, indexApoyoNodoRefVert)

                        colisionTangenciaEncontrada = False
                        alturaIncrementada = False

                        If i < numVanos - 1 Then

                            Do While continuaCalculos AndAlso Not colisionTangenciaEncontrada

                                If apoyoActualDER.GetAltura <= 200 Then

                                    ' The mirrored search raises the left support by 0.5 m while
                                    ' the check over the range from the left support to the end
                                    ' returns True.
                                    Do While apoyoActualIZQ.GetAltura <= 200 AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, indexApoyoNodoRefVert, ListaNodosDetectarColision.Count - 1, distColision, nodoExtremoTramo, 0)

                                        apoyoActualIZQ.SetAltura(apoyoActualIZQ.GetAltura + 0.5, False)
                                        catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))

                                        catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                    Loop

                                    If apoyoActualIZQ.GetAltura <= 200 Then
                                        colisionTangenciaEncontrada = True
                                    Else

                                        ' On the first span the right support is the fixed right
                                        ' end, so exceeding 200 m means failure.
                                        If i = 0 Then

                                            continuaCalculos = False

                                        Else ' Si existe más de un apoyo desplázalo a la derecha

                                            ' Mirrored retry: the left support drops back to the
                                            ' clearance height, and the right support gains 0.5 m
                                            ' and refits its right-hand catenary.
                                            apoyoActualIZQ.SetAltura(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, False)

                                            apoyoActualDER.SetAltura(apoyoActualDER.GetAltura + 0.5, False)
                                            catenariaActual.SetXMinIZQ(New CPunto(apoyoActualIZQ.GetDistanciaOrigen, 0, apoyoActualIZQ.GetSegundoNodo.GetZ))
                                            catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))
                                            catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                            If Not apoyoActualDER.GetCatenariaDER(TriState.UseDefault) Is Nothing Then

                                                apoyoActualDER.GetCatenariaDER(TriState.UseDefault).SetXMinIZQ(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))
                                                apoyoActualDER.GetCatenariaDER(TriState.UseDefault).CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                            End If

                                            alturaIncrementada = True

                                        End If

                                    End If

                                Else

                                    continuaCalculos = False

                                End If

                            Loop

                        Else

                            ' A single span joins two existing supports, so a collision detaches
                            ' the catenary and fails as in the rightward case.
                            If numVanos = 1 Then

                                If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, indexApoyoNodoRefVert, ListaNodosDetectarColision.Count - 1, distColision, nodoExtremoTramo, 0) Then
                                    apoyoActualIZQ.SetCatenariaDER(Nothing, TriState.False)
                                    apoyoActualDER.SetCatenariaIZQ(Nothing, TriState.False)
                                    continuaCalculos = False
                                End If

                            Else

                                ' On the last span only the right support, the last one inserted,
                                ' rises. The same 0.5 m is applied to the left end of its
                                ' right-hand catenary.
                                Do While apoyoActualDER.GetAltura <= 200 AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaActual, ListaNodosDetectarColision, indexApoyoNodoRefVert, ListaNodosDetectarColision.Count - 1, distColision, nodoExtremoTramo, 0)

                                    apoyoActualDER.SetAltura(apoyoActualDER.GetAltura + 0.5, False)
                                    catenariaActual.SetXMaxDER(New CPunto(apoyoActualDER.GetDistanciaOrigen, 0, apoyoActualDER.GetSegundoNodo.GetZ))

                                    catenariaActual.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                                    IncrementarAlturaIzquierdaCatenaria(apoyoActualDER.GetCatenariaDER(TriState.UseDefault), 0.5, False)

                                Loop

                                If apoyoActualDER.GetAltura > 200 Then
                                    continuaCalculos = False
                                Else
                                    apoyoActualDER.CrearOActualizarPosicionTextoDenominacionGUI()
                                    alturaIncrementada = True
                                End If

                            End If

                        End If

                        If continuaCalculos Then

                            CrearOModificarPosicionTextoKCatenaria(catenariaActual, False)
                            apoyoActualIZQ.CrearOActualizarPosicionTextoDenominacionGUI()

                            ' Draws minimum heights for the right support of the span. The two
                            ' flag arguments are in the opposite order from the rightward call, to
                            ' mirror the direction.
                            CalcularNodosTramoApoyo(posApoyoNuevo + 1, nodosApoyos, 0, False)

                            InsertarNodoApoyoSinoExisteEnListaEnPosX(nodosApoyos, apoyoActualDER, posApoyoCable)

                            If alturaIncrementada Then
                                apoyoActualDER.CrearOActualizarPosicionTextoDenominacionGUI()
                            End If

                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoNuevo + 1, True, alturaIncrementada, nodosApoyos, posApoyoCable, False)

                        End If

                        i += 1

                    Loop

                End If

            End If

            ' Deletes the supports inserted in this call. They sit consecutively after the left
            ' end in both directions. Support heights are not restored here.
            If Not continuaCalculos Then
                Do While apoyosInsertadosCondicionTerreno > 0
                    EliminarApoyo(posApoyoIZQTramoInsertarCatenaria + 1, False)
                    apoyosInsertadosCondicionTerreno -= 1
                Loop
                MsgBox("No se ha encontrado solución.", MsgBoxStyle.Critical)
            End If

            ' The redraw and the cursor reset run in every case, including when the user declined
            ' the spacing prompt.
            ReDibujar(False)

            Cursor.Current = Cursors.Default

            Return continuaCalculos
        End Function

#End Region


    End Class
End Module
