' Checks and draws how much clearance each catenary leaves above the terrain in the profile view,
' and reacts when a support height changes. ModificarAlturaApoyoDesdeOtrasVentanas and
' CalcularYDibujarAlturaMinimaCatenariasApoyo both build a node list for the two spans around a
' support and insert the support's own node into it. They then call
' DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo twice: once from node 0 to the support
' node for the left span, and once from the support node to the last node for the right span.
' Drawn entities share GUI identifiers where -1 means not yet drawn, and catenariaAPosicionar is
' excluded from annotation. Option Compare Text makes string comparisons in the file
' case-insensitive.
Option Compare Text

Partial Module MPerfil
    Partial Friend Class CPerfil

        ''' <summary>
        ''' The entity is a late-bound Object, so SetColor and GetIDGUI are resolved at run time. A
        ''' Nothing entity is ignored, and the model colour is changed even when no repaint follows.
        ''' </summary>
        Friend Sub CambiarColorEntidadCatenaria(ByRef entidad As Object, ByVal color As Integer, Optional ByVal inmediato As Boolean = True)
            If entidad IsNot Nothing Then 'la dibujada
                entidad.SetColor(color) 'Color del diseño seleccionado --> Catenaria a posicionar
                If inmediato AndAlso entidad.GetIDGUI <> -1 Then 'se repinta solo si está en ojb.ObjetosGUI y si está marcado el repintado inmediato
                    GUI.EntityPutColor(entidad.GetIDGUI, color)
                    GUI.Update()
                End If
            End If
        End Sub

        ''' <summary> Modifica la altura del apoyo y recalcula los nodos del terreno de sus dos tramos adyacentes. Si las catenarias de esos tramos
        ''' no respetan la distancia mínima con el terreno, mueve los apoyos contiguos y pide confirmación al usuario; si no se acepta,
        ''' restaura las alturas originales.</summary>
        ''' <param name="posApoyo">Posición del apoyo de control en el tramo en la lista de Apoyos de la configuración ejecutable</param>
        ''' <param name="nuevaAltura">Nueva altura que adoptará el apoyo.</param> 
        ''' <returns>True se ha traslado correctamente la altura del apoyo, false en otro caso</returns>
        Friend Function ModificarAlturaApoyoDesdeOtrasVentanas(ByVal posApoyo As Integer, ByVal nuevaAltura As Double, _
                                                           ByRef alturaApoyoIZQ As Double, ByRef alturaApoyoDER As Double) As Boolean
            Dim ok As Boolean = True
            Dim apoyoTraslado As MClases_Genericas.CApoyo = Nothing
            Dim puntoTMP As New MClases_Genericas.CPunto
            Dim alturaOriginalApoyoIZQ As Double = 0
            Dim alturaOriginalApoyoDER As Double = 0
            Dim nodosDeLaRecta As New List(Of MClases_Genericas.CPunto)
            Dim msgErrorAlturasApoyosContiguos As String = ""
            Dim alturaMinIZQ As Double

            ' Neighbours at posApoyo - 1 and posApoyo + 1 are read only when a side reports a
            ' collision, so such a neighbour must then exist in the supports list.
            apoyoTraslado = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)
            ' Every rejection path below restores this value, so the change stays temporary until
            ' both sides pass and the user accepts.
            Dim alturaOriginalApoyo As Double = apoyoTraslado.GetAltura

            'Modifico el apoyo a su nueva altura (temporalmente) y elimino sus detalles. Para volverlo a modificar cuando lo crea conveniente el usuario.
            'Por ejemplo al posicionar una catenaria.
            ModificarAlturaApoyoSIMODCatenarias(posApoyo, nuevaAltura, False, True)

            'Recalculo los nodos del trazado del cable en los dos tramos del apoyo de control.
            CalcularNodosTramoApoyo(posApoyo, nodosDeLaRecta, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True) 'rehago los nodos por el trazado de los dos tramos que rodean al apoyo 
            Dim posNodoApoyoTraslado As Integer
            ' posNodoApoyoTraslado receives the index of the support node, which splits the list
            ' into the left range 0..index and the right range index..Count - 1. Both ranges share
            ' that node.
            InsertarNodoApoyoSinoExisteEnListaEnPosX(nodosDeLaRecta, apoyoTraslado, posNodoApoyoTraslado)

            'Recalcula la altura mínima del tramo IZQ del apoyo
            If FPlanos.GetPerfil.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(apoyoTraslado.GetCatenariaIZQ(-2), nodosDeLaRecta, 0, posNodoApoyoTraslado, alturaMinIZQ, puntoTMP, 0) Then
                ' The left neighbour's height is saved before it is moved, so it can be put back
                ' if the user rejects the result.
                alturaOriginalApoyoIZQ = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1).GetAltura
                MoverApoyoConCatenariasTangentesAlTerreno(posApoyo - 1, 0, True, False)
                ' Up to 200 m the required height is only collected for the later confirmation.
                ' Above 200 m the operation aborts at once and restores both the controlled
                ' support and the left neighbour.
                If MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1).GetAltura <= 200 Then msgErrorAlturasApoyosContiguos = String.Format("La altura del apoyo anterior ha de ser de: {0} (m).", Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1).GetAltura, 2)) & vbCrLf Else ok = False : MsgBox(String.Format("Para respetar la distancia mínima con el terreno, la altura del apoyo anterior es de {0} (m). Altura máxima permitida {1} (m).", Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1).GetAltura, 2), 200.0), MsgBoxStyle.Critical, "Error en altura apoyo anterior") : ModificarAlturaApoyoSIMODCatenarias(posApoyo, alturaOriginalApoyo, False, True) : ModificarAlturaApoyoSIMODCatenarias(posApoyo - 1, alturaOriginalApoyoIZQ, False, True)
            End If

            ' The right span is checked only when the left side did not abort.
            If ok Then
                'Recalcula la altura mínima del tramo DER del apoyo
                Dim alturaMinDER As Double
                ' The right span runs from the support node to the last node of the same list.
                If FPlanos.GetPerfil.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(apoyoTraslado.GetCatenariaDER(-2), nodosDeLaRecta, posNodoApoyoTraslado, nodosDeLaRecta.Count - 1, alturaMinDER, puntoTMP, 0) Then
                    alturaOriginalApoyoDER = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1).GetAltura
                    MoverApoyoConCatenariasTangentesAlTerreno(posApoyo + 1, 0, True, False)
                    If MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1).GetAltura <= 200 Then
                        msgErrorAlturasApoyosContiguos &= String.Format("La altura del apoyo posterior ha de ser de: {0} (m).", Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1).GetAltura, 2))
                    Else
                        ok = False
                        MsgBox(String.Format("Para respetar la distancia mínima con el terreno, la altura del apoyo posterior es de {0} (m). Altura máxima permitida {1} (m).", Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1).GetAltura, 2), 200.0), MsgBoxStyle.Critical, "Error en altura apoyo posterior")
                        ModificarAlturaApoyoSIMODCatenarias(posApoyo, alturaOriginalApoyo, False, True)
                        ' The left neighbour is restored only if it was moved. That happened
                        ' exactly when its clearance rounded below zero, which is the same test
                        ' the detection result used. If the left catenary was Nothing,
                        ' alturaMinIZQ stays 0 and the neighbour is left untouched.
                        If Math.Round(alturaMinIZQ, 2) < 0 Then ModificarAlturaApoyoSIMODCatenarias(posApoyo - 1, alturaOriginalApoyoIZQ, False, True)
                        ModificarAlturaApoyoSIMODCatenarias(posApoyo + 1, alturaOriginalApoyoDER, False, True)
                    End If
                End If

                'compruebo si se han definido los msg a los usuarios de que han de modificar la altura del apoyo anterior o posterior.
                If ok And Not String.IsNullOrEmpty(msgErrorAlturasApoyosContiguos) Then
                    msgErrorAlturasApoyosContiguos = "Para evitar que las catenarias respeten el mínimo: " & vbCrLf & msgErrorAlturasApoyosContiguos
                    ' Cancel puts back the controlled support and whichever neighbours were moved,
                    ' and reports failure. OK keeps all new heights.
                    If MsgBox(msgErrorAlturasApoyosContiguos, MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "") = MsgBoxResult.Cancel Then
                        FPlanos.GetPerfil.ModificarAlturaApoyoSIMODCatenarias(posApoyo, alturaOriginalApoyo, False, True)
                        If Math.Round(alturaMinIZQ, 2) < 0 Then ModificarAlturaApoyoSIMODCatenarias(posApoyo - 1, alturaOriginalApoyoIZQ, False, True)
                        If Math.Round(alturaMinDER, 2) < 0 Then FPlanos.GetPerfil.ModificarAlturaApoyoSIMODCatenarias(posApoyo + 1, alturaOriginalApoyoDER, False, True)
                        ok = False
                    End If
                End If
            End If

            ' A True result means the new heights remain applied.
            nodosDeLaRecta.Clear()
            Return ok
        End Function

        ''' <summary>
        ''' Finds, for each requested side of a support, the preferred catenary with the smallest
        ''' clearance above the terrain. It then creates or updates that catenary's minimum-height
        ''' line, text and K label, drawing them only when representar is set.
        ''' </summary>
        Private Sub CalcularYDibujarAlturaMinimaCatenariasApoyo(ByVal posicionApoyo As Integer, ByVal calcularAltMinCatenariaIZQ As Boolean, ByVal calcularAltMinCatenariaDER As Boolean, _
                                                                ByRef ListaNodosTerreno As List(Of MClases_Genericas.CPunto), Optional ByVal posNodoInsertadoEnListaTerreno As Integer = 0, Optional ByVal representar As Boolean = True)
            Dim apoyo As MClases_Genericas.CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)
            Dim recalcular As Boolean = calcularAltMinCatenariaIZQ OrElse calcularAltMinCatenariaDER

            If recalcular Then
                Dim alturaMinTMP As Double = 0.0
                Dim alturaMinARespetar As Double = Double.MaxValue
                Dim limpiarLista As Boolean = False
                Dim catenariaMin As New MClases_Genericas.CCatenaria
                ' Static locals keep their objects between calls on this instance. Each new
                ' minimum stores a clone, so the next detection call, which overwrites
                ' puntoAlturaMin, cannot alter the point already kept.
                Static puntoAlturaMin As New MClases_Genericas.CPunto
                Static puntoAlturaMinimo As New MClases_Genericas.CPunto

                ' A side is processed only if it was requested and its preferred catenary (index
                ' -2) exists with valid origin coordinates.
                calcularAltMinCatenariaIZQ = calcularAltMinCatenariaIZQ AndAlso apoyo.GetCatenariaIZQ(-2) IsNot Nothing AndAlso apoyo.GetCatenariaIZQ(-2).GetPuntoOrigen.TieneCoordenadasCorrectas
                calcularAltMinCatenariaDER = calcularAltMinCatenariaDER AndAlso apoyo.GetCatenariaDER(-2) IsNot Nothing AndAlso apoyo.GetCatenariaDER(-2).GetPuntoOrigen.TieneCoordenadasCorrectas

                ' A node list is built only when the caller passed none. The insertion call sets
                ' posNodoInsertadoEnListaTerreno, and the list is marked to be cleared at the end.
                If ListaNodosTerreno Is Nothing And (calcularAltMinCatenariaIZQ Or calcularAltMinCatenariaDER) Then
                    ListaNodosTerreno = New List(Of MClases_Genericas.CPunto) : Dim nodosDeLaRecta As List(Of MClases_Genericas.CPunto) : nodosDeLaRecta = CalcularNodosTramoApoyo(posicionApoyo, ListaNodosTerreno, 0, False) : InsertarNodoApoyoSinoExisteEnListaEnPosX(nodosDeLaRecta, apoyo, posNodoInsertadoEnListaTerreno) : limpiarLista = True
                End If

                If calcularAltMinCatenariaIZQ Then
                    ' All preferred left catenaries are compared with a zero threshold, and the
                    ' one with the lowest clearance is kept. With none present, the calls below
                    ' receive the new empty catenary and Double.MaxValue.
                    For Each catenaria In apoyo.GetCatenariasIZQ
                        If catenaria IsNot Nothing AndAlso catenaria.GetEsPreferente Then
                            DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosTerreno, 0, posNodoInsertadoEnListaTerreno, alturaMinTMP, puntoAlturaMin, 0)
                            If alturaMinTMP < alturaMinARespetar Then alturaMinARespetar = alturaMinTMP : catenariaMin = catenaria : puntoAlturaMinimo = puntoAlturaMin.Clonar
                        End If
                    Next
                    CrearOModificarAlturaMinimaCatenaria(catenariaMin, alturaMinARespetar, puntoAlturaMinimo, representar)
                    CrearOModificarPosicionTextoKCatenaria(catenariaMin, representar)
                End If

                ' The minimum is reset between sides. The right side starts from its preferred
                ' catenary, not from the left winner.
                alturaMinARespetar = Double.MaxValue : catenariaMin = apoyo.GetCatenariaDER(-2)
                If calcularAltMinCatenariaDER Then
                    For Each catenaria In apoyo.GetCatenariasDER
                        If catenaria IsNot Nothing AndAlso catenaria.GetEsPreferente Then
                            ' The right range starts at the support node and ends at the last
                            ' node.
                            DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenaria, ListaNodosTerreno, posNodoInsertadoEnListaTerreno, ListaNodosTerreno.Count - 1, alturaMinTMP, puntoAlturaMin, 0)
                            If alturaMinTMP < alturaMinARespetar Then alturaMinARespetar = alturaMinTMP : catenariaMin = catenaria : puntoAlturaMinimo = puntoAlturaMin.Clonar
                        End If
                    Next
                    CrearOModificarAlturaMinimaCatenaria(catenariaMin, alturaMinARespetar, puntoAlturaMinimo, representar)
                    CrearOModificarPosicionTextoKCatenaria(catenariaMin, representar)
                End If

                ' Because the list is ByRef, a list built here leaves the caller's variable
                ' pointing to an empty list rather than Nothing.
                If limpiarLista Then ListaNodosTerreno.Clear()
            End If
        End Sub

        Private Function CalcularPendienteXPuntoCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByVal x As Double) As Double
            ' This is the derivative of z = k·cosh((x - x0)/k) + z0 - k. It uses k minimum
            ' whatever form is drawn. For example, with k = 1000 and x - x0 = 100, the slope is
            ' sinh(0.1) ≈ 0.1002, and it is 0 at the origin.
            Return Math.Sinh((x - catenaria.GetPuntoOrigen.GetX) / catenaria.GetKMinima)
        End Function

        ''' <summary>
        ''' Creates or refreshes the K label of a catenary other than the one being positioned,
        ''' provided its origin is valid. An undrawn label, or one with an invalid position, is
        ''' drawn anew; otherwise the existing GUI text is updated in place.
        ''' </summary>
        Private Sub CrearOModificarPosicionTextoKCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, Optional ByVal representar As Boolean = True)
            If catenaria IsNot Nothing AndAlso catenaria IsNot catenariaAPosicionar AndAlso catenaria.GetPuntoOrigen.TieneCoordenadasCorrectas Then
                'creo los textos identificativos de las k máxima y mínima de la catenaria
                catenaria.CrearOActualizarTextoKCatenaria()
                'modifico la altura del texto K de la catenaria a la nueva composición
                catenaria.GetTextoKCatenaria.ModificaPosicion(catenaria.GetPosicionTextoKCatenaria(catenaria.GetTextoKCatenaria.GetPosicion()))
                If representar Then
                    If catenaria.GetTextoKCatenaria.GetID = -1 Then
                        DibujarEntidad(catenaria.GetTextoKCatenaria, False)
                    ElseIf catenaria.GetTextoKCatenaria.GetPosicion.TieneCoordenadasCorrectas Then
                        GUI.MTextPutText(catenaria.GetTextoKCatenaria.GetID, catenaria.GetTextoKCatenaria.GetTexto)
                        GUI.MTextPutPoint(catenaria.GetTextoKCatenaria.GetID, CoordenadaXSegunEscala(catenaria.GetTextoKCatenaria.GetPosicion.GetX), CoordenadaZSegunEscala(catenaria.GetTextoKCatenaria.GetPosicion.GetZ()), 0)
                    Else
                        DibujarEntidad(catenaria.GetTextoKCatenaria, False)
                    End If
                    GUI.Update()
                End If
            End If
        End Sub

        Private Sub CrearOModificarAlturaMinimaCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByVal alturaMinima As Double, ByRef nodoPerfilMinimo As MClases_Genericas.CPunto, Optional ByVal representar As Boolean = True)
            ' Annotation is skipped for Nothing, for the catenary being positioned, in span-data
            ' mode, and in CAD-with-supports mode before its calculations are done.
            If catenaria IsNot Nothing AndAlso catenaria IsNot catenariaAPosicionar AndAlso Not MConfiguracionEjecutable.General.EsModoDatosVano AndAlso Not (MConfiguracionEjecutable.General.EsModoDatosCADConApoyos AndAlso Not MConfiguracionEjecutable.General.GetCalculosRealizadosEnCadConApoyos) Then
                ' A value less than 0.01 below the minimum distance is snapped up to it. For
                ' example, with a minimum of 7, a clearance of 6.995 gives 7.005 >= 7 and is shown
                ' as 7.
                If alturaMinima < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno And alturaMinima + 0.01 >= MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then alturaMinima = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
                If catenaria.GetLineaAlturaMinima Is Nothing Then catenaria.CrearLineaYTextoAlturaMinima(nodoPerfilMinimo.Clonar, alturaMinima) 'si no existe la creo
                ' The line runs vertically from the terrain point up to the catenary: its start is
                ' the terrain node and its end is that node raised by alturaMinima.
                catenaria.GetLineaAlturaMinima.ModificaPuntoInicial(nodoPerfilMinimo.GetX, nodoPerfilMinimo.GetY, nodoPerfilMinimo.GetZ) 'altura conductor mínimo apoyo
                catenaria.GetLineaAlturaMinima.ModificaPuntoFinal(nodoPerfilMinimo.GetX, nodoPerfilMinimo.GetY, nodoPerfilMinimo.GetZ + alturaMinima) 'Altura Min
                catenaria.GetTextoAlturaMinima.SetTexto(Math.Round(alturaMinima, 2)) 'Nuevo texto con la altura
                ' The text sits halfway up the line, with Y forced to 0.
                catenaria.GetTextoAlturaMinima.ModificaPosicion(nodoPerfilMinimo.GetX, 0, nodoPerfilMinimo.GetZ + alturaMinima / 2) 'Nueva posición

                If representar Then
                    ' An ID of -1 means the entities were never drawn, so they are created.
                    ' Otherwise the existing GUI line and text are moved using scaled coordinates.
                    If catenaria.GetLineaAlturaMinima.GetID = -1 Then
                        DibujarEntidad(catenaria.GetLineaAlturaMinima, False)
                        DibujarEntidad(catenaria.GetTextoAlturaMinima, False)
                    Else
                        GUI.LinePutPoint1(catenaria.GetLineaAlturaMinima.GetID, CoordenadaXSegunEscala(catenaria.GetLineaAlturaMinima.GetPuntoInicial.GetX), CoordenadaZSegunEscala(catenaria.GetLineaAlturaMinima.GetPuntoInicial.GetZ), 0)
                        GUI.LinePutPoint2(catenaria.GetLineaAlturaMinima.GetID, CoordenadaXSegunEscala(catenaria.GetLineaAlturaMinima.GetPuntoFinal.GetX), CoordenadaZSegunEscala(catenaria.GetLineaAlturaMinima.GetPuntoFinal.GetZ), 0) 'Altura Min
                        GUI.MTextPutText(catenaria.GetTextoAlturaMinima.GetID, Math.Round(alturaMinima, 2)) 'altura Min
                        GUI.MTextPutPoint(catenaria.GetTextoAlturaMinima.GetID, CoordenadaXSegunEscala(catenaria.GetTextoAlturaMinima.GetPosicion.GetX), CoordenadaZSegunEscala(catenaria.GetTextoAlturaMinima.GetPosicion.GetZ), 0)
                    End If
                End If

                If representar Then
                    ' Colour 1 marks a catenary below the required terrain distance, and colour
                    ' 248 marks one that meets it.
                    If Not MConfiguracionEjecutable.General.EsModoDatosVano AndAlso alturaMinima < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then CambiarColorEntidadCatenaria(catenaria, 1, representar) Else CambiarColorEntidadCatenaria(catenaria, 248, representar)
                    GUI.Update()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Draws the catenary as a 102-vertex polyline and stores the resulting GUI ID on it. A
        ''' catenary whose left and right limits share the same X is not drawn.
        ''' </summary>
        Friend Sub DibujarCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, Optional ByVal conDetalles As Boolean = False, Optional ByVal inmediato As Boolean = True)
            If catenaria IsNot Nothing AndAlso catenaria.GetXMinIZQ.GetX <> catenaria.GetXMaxDER.GetX Then
                Dim x As Double = catenaria.GetXMinIZQ.GetX
                Dim z As Double = catenaria.GetXMinIZQ.GetZ
                Dim k As Double = If(catenaria.GetEsKMinima, catenaria.GetKMinima, catenaria.GetKMaxima)
                ' With 102 vertices and 101 steps, the last vertex lands at XMinIZQ + vano. For
                ' example, a span of 202 gives steps of 2.
                Dim incrementoX As Double = catenaria.GetVano / 101

                GUI.ClearVertices()
                For i As Integer = 0 To 101
                    ' At x equal to the origin X, cosh(0) = 1, so z equals the origin Z, which is
                    ' the lowest point of the curve.
                    z = k * Math.Cosh((x - catenaria.GetPuntoOrigen.GetX) / k) + catenaria.GetPuntoOrigen.GetZ - k
                    GUI.AddVertex(CoordenadaXSegunEscala(x), CoordenadaZSegunEscala(z), 0)
                    x += incrementoX
                Next
                catenaria.SetIDGUI(GUI.AddPolylineW(0, 0, 0))
                GUI.EntityPutColor(catenaria.GetIDGUI, catenaria.GetColor)
                ' The vertex buffer is cleared before and after the polyline is built, so no
                ' vertices leak into the next GUI polyline.
                GUI.ClearVertices()

                If conDetalles Then
                    If catenaria.GetTextoAlturaMinima IsNot Nothing Then
                        DibujarEntidad(catenaria.GetLineaAlturaMinima, False)
                        DibujarEntidad(catenaria.GetTextoAlturaMinima, False)
                    End If
                    If catenaria.GetTextoKCatenaria IsNot Nothing Then DibujarEntidad(catenaria.GetTextoKCatenaria, False)
                End If

                If inmediato Then GUI.Update()
            End If
        End Sub

        ''' <summary>
        ''' Walks the terrain nodes from posNodo to posNodoMax and measures the catenary height
        ''' minus the terrain height. Only points within the catenary's X limits count. The smallest
        ''' clearance and its terrain point are returned, along with True when that clearance,
        ''' rounded to two decimals, is below alturaMinimaARespetar. The list must hold at least
        ''' posNodoMax + 1 nodes.
        ''' </summary>
        Friend Function DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(ByRef catenaria As MClases_Genericas.CCatenaria, ByRef listaNodosTramoApoyo As List(Of MClases_Genericas.CPunto), ByVal posNodo As Integer, ByVal posNodoMax As Integer, _
                                                                              ByRef alturaMinima As Double, ByRef nodoPerfilMinimo As MClases_Genericas.CPunto, ByVal alturaMinimaARespetar As Double) As Boolean
            Dim pendienteRecta As Double
            Dim ordenadaRecta As Double
            Dim posNodoSiguiente As Integer = posNodo + 1
            Dim pendienteTerreno As Double = 0
            Dim pendienteCatenariaIni As Double = 0
            Dim pendienteCatenariaFin As Double = 0
            Dim distancia As Double = 0
            Dim punto As New MClases_Genericas.CPunto
            Dim xRecorrido As Double

            ' For Nothing or in span-data mode, False is returned and both outputs are left
            ' untouched.
            If catenaria IsNot Nothing AndAlso Not MConfiguracionEjecutable.General.EsModoDatosVano Then
                alturaMinima = Double.MaxValue
                ' The outputs are reset first, so a range with no point inside the catenary limits
                ' ends at Double.MaxValue and returns False.
                nodoPerfilMinimo.ReseteaValores()

                While posNodoSiguiente <= posNodoMax
                    pendienteTerreno = CalcularPendienteRecta(listaNodosTramoApoyo(posNodo), listaNodosTramoApoyo(posNodo + 1), False)
                    pendienteCatenariaIni = CalcularPendienteXPuntoCatenaria(catenaria, listaNodosTramoApoyo(posNodo).GetX)
                    pendienteCatenariaFin = CalcularPendienteXPuntoCatenaria(catenaria, listaNodosTramoApoyo(posNodoSiguiente).GetX)
                    ' The two catenary slopes are ordered so that Ini <= Fin. distancia briefly
                    ' serves as the swap temporary.
                    If pendienteCatenariaIni > pendienteCatenariaFin Then
                        distancia = pendienteCatenariaIni
                        pendienteCatenariaIni = pendienteCatenariaFin
                        pendienteCatenariaFin = distancia
                    End If

                    'distancia de la catenaria al nodo inicial del sub-tramo
                    punto.CopiarDe(listaNodosTramoApoyo(posNodo))
                    ' Clearance is the catenary Z at the node's offset from the origin, plus the
                    ' origin Z, minus the terrain Z. A negative value means the cable passes below
                    ' ground.
                    distancia = catenaria.CalcularEjeZ(punto.GetX - catenaria.GetPuntoOrigen.GetX) + catenaria.GetPuntoOrigen.GetZ - punto.GetZ
                    If distancia < alturaMinima AndAlso catenaria.GetXMinIZQ.GetX <= punto.GetX AndAlso punto.GetX <= catenaria.GetXMaxDER.GetX Then
                        alturaMinima = distancia
                        nodoPerfilMinimo.CopiarDe(punto)
                    End If

                    'recorrido del sub-tramo
                    If pendienteTerreno >= pendienteCatenariaIni OrElse pendienteTerreno <= pendienteCatenariaFin Then
                        xRecorrido = listaNodosTramoApoyo(posNodo).GetX
                        CalcularFormulaRecta(listaNodosTramoApoyo(posNodo), listaNodosTramoApoyo(posNodo + 1), pendienteRecta, ordenadaRecta, False)
                        ' Interior points on the straight line between the two nodes are sampled
                        ' every 0.1 in X. The end node itself is excluded and measured separately
                        ' below.
                        While xRecorrido < listaNodosTramoApoyo(posNodoSiguiente).GetX
                            ObtenerPuntoDeLaRecta(pendienteRecta, ordenadaRecta, xRecorrido, punto, False)
                            distancia = catenaria.CalcularEjeZ(punto.GetX - catenaria.GetPuntoOrigen.GetX) + catenaria.GetPuntoOrigen.GetZ - punto.GetZ
                            If distancia < alturaMinima AndAlso catenaria.GetXMinIZQ.GetX <= punto.GetX AndAlso punto.GetX <= catenaria.GetXMaxDER.GetX Then
                                alturaMinima = distancia
                                nodoPerfilMinimo.CopiarDe(punto)
                            End If
                            xRecorrido += 0.1
                        End While
                    End If

                    'distancia de la catenaria al nodo final del sub-tramo
                    punto.CopiarDe(listaNodosTramoApoyo(posNodo + 1))
                    distancia = catenaria.CalcularEjeZ(punto.GetX - catenaria.GetPuntoOrigen.GetX) + catenaria.GetPuntoOrigen.GetZ - punto.GetZ
                    If distancia < alturaMinima AndAlso catenaria.GetXMinIZQ.GetX <= punto.GetX AndAlso punto.GetX <= catenaria.GetXMaxDER.GetX Then
                        alturaMinima = distancia
                        nodoPerfilMinimo.CopiarDe(punto)
                    End If

                    posNodo = posNodoSiguiente
                    posNodoSiguiente += 1
                End While

                ' A value just below the threshold that rounds to it at four decimals is snapped
                ' to it. For example, with a threshold of 0, -0.00003 becomes 0 and the function
                ' returns False, while -0.02 returns True.
                If alturaMinima < alturaMinimaARespetar AndAlso Math.Round(alturaMinima, 4) = alturaMinimaARespetar Then alturaMinima = alturaMinimaARespetar
                Return Math.Round(alturaMinima, 2) < alturaMinimaARespetar
            Else
                Return False
            End If
        End Function
    End Class 'CPerfil
End Module 'MPerfil
