' Within the profile class, places a chain of new supports of fixed height inside the selected
' span so that each new catenary clears the terrain. Each candidate slides along the profile in
' 0.5 steps until a collision appears or it reaches the minimum spacing. The insertion routine
' reads and changes shared class state: the span bounds posApoyoIZQTramoInsertarCatenaria and
' posApoyoDERTramoInsertarCatenaria, the direction flag sentidoDerechaInsertarCatenaria, and
' ListaNodosDetectarColision. CalcularNodosTramoApoyo must refill that list, and the candidate's
' node must be inserted into it, before every
' DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo call. Smaller helpers raise the minimum
' phase distance, report the lowest support height, replace the profile trace and refresh the
' plan's angle labels, and a private holder class carries crossing collision data.
Partial Module MPerfil
    Partial Class CPerfil

        ''' <summary>
        ''' Returns True when a placement was found, and False after deleting any supports it added
        ''' and showing a message. Each pass of the outer loop adds one support next to the current
        ''' span end and advances it while the catenary to it stays clear and the support keeps the
        ''' minimum spacing from the far end; the last clear position is kept. If the remaining span
        ''' beyond that support is also clear the work ends, otherwise the kept support becomes the
        ''' start of the next pass.
        ''' </summary>
        Friend Function InsertarCatenariasApoyoAlturaConstante(ByVal alturaApoyo As Double) As Boolean
            Dim ListaNodosCalculoTemp As New List(Of CPunto)
            ' distanciaMinApoyos is both the offset of each first candidate from its starting
            ' support and the closest a candidate may come to the opposite support.
            Dim distanciaMinApoyos As Double = MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos
            Dim columnaInsercionNodoCatenaria As Integer
            Dim columnaInsercionNodoPerfil As Integer
            ' apoyoTemp and catenariaAnterior hold the last collision-free state of the moving
            ' support and its catenary, so a step that hits the terrain can be undone.
            Dim apoyoTemp As New CApoyo
            ' offsetTramos counts supports kept by earlier passes; the right-hand pass adds it to
            ' the left index to start from the newest support, and the failure cleanup deletes
            ' that many supports.
            Dim offsetTramos As Integer = 0
            Dim puntoCalculoTemp As New CPunto
            Dim yColisionTemp As Double
            Dim catenariaTmp As CCatenaria
            Dim catenariaAnterior As CCatenaria
            Dim nuevoPunto As CPunto
            Dim ignorarTramo As Boolean = False
            Dim resultadoColision As Boolean = False
            ' sinSolucion stays True on success and becomes False on every failure path; it is the
            ' returned value.
            Dim sinSolucion As Boolean = True
            ' Plan X of the candidate's first position, so the plan symbol can later be shifted by
            ' the distance the support actually moved.
            Dim posXNodoGUI As Double = 0

            Cursor.Current = Cursors.WaitCursor

            ' The right-hand branch places supports from the left end of the span toward the
            ' right; the Else branch mirrors it from the right end toward the left.
            If sentidoDerechaInsertarCatenaria = True Then

                ' El procedimiento empieza desde el tramo que tiene la menor altura

                ' Si no da resultados valido en ninguno de los recorrido =>Si se añaden 2 apoyos y no da solucion, retrocedemos, los borramos y repetimos el procedimiento para todo el rango

                While ignorarTramo = False

                    ' RECORRIDO DERECHA
                    ' **************************************************************************
                    ' Buscamos el primer apoyo que es menor que la cota
                    Dim apoyoInicioTramoD As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria + offsetTramos)

                    ' Index the code uses for the candidate: the slot right after the starting
                    ' support of this pass.
                    Dim posApoyoMinCota As Integer = posApoyoIZQTramoInsertarCatenaria + offsetTramos + 1
                    Dim apoyoMinCota As CApoyo

                    ' The first candidate sits at the minimum spacing from the start, e.g. start
                    ' at 100 m with 30 m spacing gives 130 m; the loop below then tries 130.5, 131
                    ' and so on.
                    nuevoPunto = CalcularPuntoDistanciaOrigen(apoyoInicioTramoD.GetDistanciaOrigen + distanciaMinApoyos, New CPunto)
                    apoyoMinCota = CrearEInsertarApoyo(nuevoPunto, alturaApoyo, posApoyoDERTramoInsertarCatenaria, False, Nothing, False)
                    posXNodoGUI = nuevoPunto.GetX

                    ' The catenary joins the second nodes of both supports; its origin is
                    ' recalculated from those two end points each time an end moves.
                    catenariaTmp = New CCatenaria
                    catenariaTmp.SetEsPreferente(True)
                    catenariaTmp.SetXMinIZQ(New CPunto(apoyoInicioTramoD.GetDistanciaOrigen, 0, apoyoInicioTramoD.GetSegundoNodo.GetZ))
                    catenariaTmp.SetXMaxDER(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                    catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                    apoyoInicioTramoD.SetCatenariaDER(catenariaTmp, 0)
                    apoyoMinCota.SetCatenariaIZQ(catenariaTmp, 0)

                    ' Refills the collision node list around the candidate with the minimum
                    ' conductor–terrain distance; the candidate's node is then inserted if
                    ' missing, and its column splits the list, so indexes 0 to that column cover
                    ' the span on its left.
                    CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                    resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)

                    ' Initial snapshot; here catenariaAnterior is the same object as catenariaTmp
                    ' and is only cloned once the loop takes its first step.
                    catenariaAnterior = catenariaTmp
                    apoyoMinCota.Clonar(apoyoTemp, False)

                    ' Steps while the candidate is at least the minimum spacing short of the next
                    ' support and the left span is clear; the snapshot is taken before each move,
                    ' so a loop ended by collision leaves the last clear position in it.
                    While apoyoMinCota.GetDistanciaOrigen <= MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoMinCota + 1).GetDistanciaOrigen - distanciaMinApoyos AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, 0, columnaInsercionNodoCatenaria, yColisionTemp, puntoCalculoTemp, 0) = False
                        catenariaAnterior = catenariaTmp.Clonar(False)
                        apoyoTemp = apoyoMinCota.Clonar(apoyoTemp, False)
                        ' Moves 0.5 along the distance from origin, takes the terrain point there
                        ' as the new base and redraws the support at the same height.
                        nuevoPunto = CalcularPuntoDistanciaOrigen(apoyoMinCota.GetDistanciaOrigen + 0.5, New CPunto)
                        apoyoMinCota.SetCoordenadasPrimerNodoPerfil(nuevoPunto.GetX, nuevoPunto.GetZ)

                        'Dibujamos la nueva posicion del apoyo
                        ModificarAlturaApoyoNOMODCatenarias(apoyoMinCota, alturaApoyo, False)

                        catenariaTmp.SetXMaxDER(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                        catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)
                    End While

                    ' The candidate passed the spacing limit without colliding, so one span may
                    ' reach the next support directly: the candidate is deleted and the catenary
                    ' is stretched to that support.
                    If apoyoMinCota.GetDistanciaOrigen > MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoMinCota + 1).GetDistanciaOrigen - distanciaMinApoyos Then
                        FPlanos.GetPlantaGUI.Update()
                        EliminarApoyo(posApoyoMinCota, True)
                        ' After the deletion the same index holds the support that followed the
                        ' candidate.
                        apoyoMinCota = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoMinCota)
                        catenariaTmp.SetXMaxDER(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                        catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                        apoyoInicioTramoD.SetCatenariaDER(catenariaTmp, 0)
                        apoyoMinCota.SetCatenariaIZQ(catenariaTmp, 0)
                        CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)

                        ' The direct span is checked over the whole node list; if clear, the
                        ' safety text, minimum heights and name label are drawn, otherwise both
                        ' catenary links are cleared and the run fails.
                        If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, 0, ListaNodosDetectarColision.Count - 1, yColisionTemp, puntoCalculoTemp, 0) = False Then
                            'Poner texto cota de seguridad
                            CrearOModificarPosicionTextoKCatenaria(catenariaTmp, False)

                            CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosCalculoTemp, 0, False)
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosCalculoTemp, apoyoMinCota, columnaInsercionNodoPerfil)
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoMinCota, True, False, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)

                            apoyoMinCota.CrearOActualizarPosicionTextoDenominacionGUI()
                        Else
                            apoyoInicioTramoD.SetCatenariaDER(Nothing, 0)
                            apoyoMinCota.SetCatenariaIZQ(Nothing, 0)
                            sinSolucion = False
                        End If

                        ' Either outcome of the direct span ends the outer loop.
                        ignorarTramo = True
                    Else
                        'Colision en el tramo
                        catenariaTmp = catenariaAnterior.Clonar(False)
                        ' Collision case: the catenary and the support go back to the last clear
                        ' snapshot, and the node list is rebuilt for that position.
                        apoyoTemp.Clonar(apoyoMinCota, False)

                        apoyoInicioTramoD.SetCatenariaDER(catenariaTmp, 0)
                        apoyoMinCota.SetCatenariaIZQ(catenariaTmp, 0)
                        CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)

                        ' A collision even at the restored position means no clear position
                        ' existed, for example when the first candidate at the minimum spacing
                        ' already collides; the candidate is removed and the run fails.
                        If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, 0, columnaInsercionNodoCatenaria, yColisionTemp, puntoCalculoTemp, 0) Then

                            apoyoInicioTramoD.SetCatenariaDER(Nothing, 0)
                            EliminarApoyo(posApoyoMinCota, False)
                            sinSolucion = False
                            ignorarTramo = True
                        Else
                            ' The left span is final, so profile nodes are computed with zero
                            ' clearance and its minimum heights and name label are drawn.
                            CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosCalculoTemp, 0, False)
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosCalculoTemp, apoyoMinCota, columnaInsercionNodoPerfil)
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoMinCota, True, False, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)
                            apoyoMinCota.CrearOActualizarPosicionTextoDenominacionGUI()

                            'Alteramos el siguiente tramo para que se calcule en base al apoyo mas extremo del tramo actual
                            Dim apoyoFinTramoD As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoMinCota + 1)
                            ' A new catenary from the kept support to the next one tests whether
                            ' the rest of the span can be crossed without another support.
                            catenariaTmp = New CCatenaria
                            catenariaTmp.SetEsPreferente(True)
                            catenariaTmp.SetXMinIZQ(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                            catenariaTmp.SetXMaxDER(New CPunto(apoyoFinTramoD.GetDistanciaOrigen, 0, apoyoFinTramoD.GetSegundoNodo.GetZ))
                            catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                            apoyoMinCota.SetCatenariaDER(catenariaTmp, 0)
                            apoyoFinTramoD.SetCatenariaIZQ(catenariaTmp, 0)
                            CalcularNodosTramoApoyo(posApoyoMinCota, ListaNodosCalculoTemp, 0, False)
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosCalculoTemp, apoyoMinCota, columnaInsercionNodoPerfil)
                            ' Shifts the plan symbol by the X moved since creation, e.g. created
                            ' at X 130 and kept at X 133.5 gives a shift of 3.5.
                            FPlanos.GetPlanta.MoverApoyo(posApoyoMinCota, apoyoMinCota.GetPrimerNodo.GetX - posXNodoGUI, False)

                            'Comprobamos el siguiente tramo
                            If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, columnaInsercionNodoCatenaria, ListaNodosDetectarColision.Count - 1, yColisionTemp, puntoCalculoTemp, 0) = False Then
                                'Poner texto cota de seguridad, solo y exclusivamente en el caso en que se haya reducido la distancia apoyo-catenaria al llegar a la distancia mínima de apoyos
                                CrearOModificarPosicionTextoKCatenaria(catenariaTmp, False)
                                ' The rest of the span is clear, so heights toward the next
                                ' support are drawn and the loop ends.
                                CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoMinCota, False, True, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)
                                ignorarTramo = True
                            Else

                                ' Another support is needed: the kept support pushes the right end
                                ' one index up, the right end's left catenary is cleared, and
                                ' offsetTramos makes the next pass start from the kept support.
                                posApoyoDERTramoInsertarCatenaria += 1
                                MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria).SetCatenariaIZQ(Nothing, 0)
                                offsetTramos += 1
                            End If
                        End If
                    End If
                End While
            Else  'Sentido Izquierda (De derecha a izquierda)

                ' El procedimiento empieza desde el tramo que tiene la menor altura

                ' Si no da resultados válido en ninguno de los recorrido =>Si se añaden 2 apoyos y no da solucion, retrocedemos, los borramos y repetimos el procedimiento para todo el rango

                While ignorarTramo = False

                    ' RECORRIDO IZQUIERDA que va desde el punto derecha hasta el apoyo mínimo
                    ' **************************************************************************
                    ' Buscamos el primer apoyo que es menor que la cota
                    Dim apoyoInicioTramoI As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria)

                    Dim apoyoMinCota As CApoyo

                    ' Mirror of the right-hand pass: the candidate starts at the minimum spacing
                    ' left of the current right end, and the code refers to it by the right end's
                    ' index.
                    nuevoPunto = CalcularPuntoDistanciaOrigen(apoyoInicioTramoI.GetDistanciaOrigen - distanciaMinApoyos, New CPunto)
                    apoyoMinCota = CrearEInsertarApoyo(nuevoPunto, alturaApoyo, posApoyoDERTramoInsertarCatenaria, False, Nothing, False)
                    posXNodoGUI = nuevoPunto.GetX

                    catenariaTmp = New CCatenaria
                    catenariaTmp.SetEsPreferente(True)
                    catenariaTmp.SetXMinIZQ(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                    catenariaTmp.SetXMaxDER(New CPunto(apoyoInicioTramoI.GetDistanciaOrigen, 0, apoyoInicioTramoI.GetSegundoNodo.GetZ))
                    catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                    apoyoMinCota.SetCatenariaDER(catenariaTmp, 0)
                    apoyoInicioTramoI.SetCatenariaIZQ(catenariaTmp, 0)

                    ' In this direction the candidate's column starts the span on its right, so
                    ' collisions are checked from that column to the end of the list.
                    CalcularNodosTramoApoyo(posApoyoDERTramoInsertarCatenaria, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                    resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)

                    catenariaAnterior = catenariaTmp
                    apoyoMinCota.Clonar(apoyoTemp, False)

                    ' Steps left while the candidate stays at least the minimum spacing right of
                    ' the left span support and the span on its right is clear.
                    While apoyoMinCota.GetDistanciaOrigen >= MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).GetDistanciaOrigen + distanciaMinApoyos AndAlso DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, columnaInsercionNodoCatenaria, ListaNodosDetectarColision.Count - 1, yColisionTemp, puntoCalculoTemp, 0) = False
                        catenariaAnterior = catenariaTmp.Clonar(False)
                        apoyoTemp = apoyoMinCota.Clonar(apoyoTemp, False)
                        nuevoPunto = CalcularPuntoDistanciaOrigen(apoyoMinCota.GetDistanciaOrigen - 0.5, New CPunto)
                        apoyoMinCota.SetCoordenadasPrimerNodoPerfil(nuevoPunto.GetX, nuevoPunto.GetZ)

                        'Dibujamos la nueva posicion del apoyo
                        ModificarAlturaApoyoNOMODCatenarias(apoyoMinCota, alturaApoyo, False)

                        ' Only the left end of the catenary moves in this direction.
                        catenariaTmp.SetXMinIZQ(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                        catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        CalcularNodosTramoApoyo(posApoyoDERTramoInsertarCatenaria, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)
                    End While

                    ' Spacing limit reached with no collision: the candidate is deleted and the
                    ' catenary is stretched left to the span's left support; the check reuses the
                    ' node list from the last step.
                    If apoyoMinCota.GetDistanciaOrigen < MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).GetDistanciaOrigen + distanciaMinApoyos Then
                        FPlanos.GetPlantaGUI.Update()

                        EliminarApoyo(posApoyoDERTramoInsertarCatenaria, True)
                        apoyoMinCota = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria)
                        catenariaTmp.SetXMinIZQ(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                        catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        apoyoMinCota.SetCatenariaDER(catenariaTmp, 0)
                        apoyoInicioTramoI.SetCatenariaIZQ(catenariaTmp, 0)

                        If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, 0, ListaNodosDetectarColision.Count - 1, yColisionTemp, puntoCalculoTemp, 0) = False Then
                            'Poner texto cota de seguridad
                            CrearOModificarPosicionTextoKCatenaria(catenariaTmp, False)

                            CalcularNodosTramoApoyo(posApoyoIZQTramoInsertarCatenaria, ListaNodosCalculoTemp, 0, False)
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosCalculoTemp, apoyoMinCota, columnaInsercionNodoPerfil)
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoIZQTramoInsertarCatenaria, False, True, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)

                            apoyoInicioTramoI.CrearOActualizarPosicionTextoDenominacionGUI()
                        Else
                            apoyoMinCota.SetCatenariaDER(Nothing, 0)
                            apoyoInicioTramoI.SetCatenariaIZQ(Nothing, 0)
                            sinSolucion = False
                        End If

                        ' Either outcome of the direct span ends the outer loop.
                        ignorarTramo = True
                    Else
                        'Colision en el tramo
                        catenariaTmp = catenariaAnterior.Clonar(False)
                        ' Collision case: restore the catenary and support to the last clear
                        ' snapshot and rebuild the node list for that position.
                        apoyoTemp.Clonar(apoyoMinCota, False)

                        apoyoMinCota.SetCatenariaDER(catenariaTmp, 0)
                        apoyoInicioTramoI.SetCatenariaIZQ(catenariaTmp, 0)
                        CalcularNodosTramoApoyo(posApoyoDERTramoInsertarCatenaria, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)

                        resultadoColision = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoMinCota, columnaInsercionNodoCatenaria)

                        ' Still colliding at the restored position, so no clear position existed;
                        ' the link is cleared, the candidate removed and the run fails.
                        If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, columnaInsercionNodoCatenaria, ListaNodosDetectarColision.Count - 1, yColisionTemp, puntoCalculoTemp, 0) Then

                            apoyoInicioTramoI.SetCatenariaIZQ(Nothing, 0)
                            EliminarApoyo(posApoyoDERTramoInsertarCatenaria, False)
                            sinSolucion = False
                            ignorarTramo = True
                        Else
                            ' The right span is final: its heights, safety text and the
                            ' candidate's name label are drawn.
                            CalcularNodosTramoApoyo(posApoyoDERTramoInsertarCatenaria, ListaNodosCalculoTemp, 0, False)
                            InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosCalculoTemp, apoyoMinCota, columnaInsercionNodoPerfil)
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoDERTramoInsertarCatenaria, False, True, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)
                            CrearOModificarPosicionTextoKCatenaria(catenariaTmp, False)

                            apoyoMinCota.CrearOActualizarPosicionTextoDenominacionGUI()

                            'Alteramos el siguiente tramo para que se calcule en base al apoyo mas extremo del tramo actual
                            Dim apoyoInicioTramoD As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria)
                            ' A new catenary from the left span support to the kept support tests
                            ' whether the remaining left part needs no further support.
                            catenariaTmp = New CCatenaria
                            catenariaTmp.SetEsPreferente(True)
                            catenariaTmp.SetXMinIZQ(New CPunto(apoyoInicioTramoD.GetDistanciaOrigen, 0, apoyoInicioTramoD.GetSegundoNodo.GetZ))
                            catenariaTmp.SetXMaxDER(New CPunto(apoyoMinCota.GetDistanciaOrigen, 0, apoyoMinCota.GetSegundoNodo.GetZ))
                            catenariaTmp.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                            apoyoMinCota.SetCatenariaIZQ(catenariaTmp, 0)
                            apoyoInicioTramoD.SetCatenariaDER(catenariaTmp, 0)
                            ' The plan symbol shifted is the one right after the left span
                            ' support, by the X moved since the candidate was created.
                            FPlanos.GetPlanta.MoverApoyo(posApoyoIZQTramoInsertarCatenaria + 1, apoyoMinCota.GetPrimerNodo.GetX - posXNodoGUI, False)

                            ' Collision check on the span left of the kept support, indexes 0 to
                            ' its column; if clear, heights are drawn and the loop ends.
                            If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(catenariaTmp, ListaNodosDetectarColision, 0, columnaInsercionNodoCatenaria, yColisionTemp, puntoCalculoTemp, 0) = False Then

                                'Poner texto cota de seguridad, solo y exclusivamente en el caso en que se haya cambiado la distancia apoyo-catenaria
                                CrearOModificarPosicionTextoKCatenaria(catenariaTmp, False)
                                CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoDERTramoInsertarCatenaria, True, False, ListaNodosCalculoTemp, columnaInsercionNodoPerfil, False)
                                ignorarTramo = True
                            Else
                                ' Otherwise the left support's right catenary is cleared and the
                                ' next pass starts again from the support at the right end index.
                                MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).SetCatenariaDER(Nothing, 0)
                                offsetTramos += 1
                            End If
                        End If
                    End If
                End While
            End If

            'Borramos los apoyos calculados paulatinamente en dos apoyos (sin solucion)
            If sinSolucion = False Then
                ' Supports kept by earlier passes sit after the left span support, so deleting at
                ' that index offsetTramos times removes them one by one, e.g. two kept supports
                ' need two deletions at the same index.
                While offsetTramos >= 1
                    EliminarApoyo(posApoyoIZQTramoInsertarCatenaria + 1, False)
                    offsetTramos -= 1
                End While
                MsgBox("No se ha encontrado solución.", MsgBoxStyle.Critical, "")
            End If

            ' Redraws whatever the outcome and restores the cursor set at the start.
            ReDibujar(False)
            Cursor.Current = Cursors.Default

            Return sinSolucion
        End Function

        ''' <summary>
        ''' Raises the minimum phase distance of each support not flagged as selected whose value is
        ''' below distMinFases, and never lowers one; e.g. with 1.2 passed, a support at 1.0 becomes
        ''' 1.2 and one at 1.5 stays.
        ''' </summary>
        Public Sub ActualizarDistanciaMinimaEntreFases(ByVal distMinFases As Double)
            Dim apoyoTemp As CApoyo
            For Each apoyoTemp In MConfiguracionEjecutable.General.GetListadoApoyos
                If apoyoTemp.GetHayApoyoSeleccionado = False AndAlso apoyoTemp.GetDistMinFases < distMinFases Then
                    apoyoTemp.SetDistMinFases(distMinFases)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Starts from 200, so an empty list, or one where every height is 200 or more, returns
        ''' 200; a negative minimum is reported as 0. E.g. heights 18, 22 and 15 give 15.
        ''' </summary>
        Public Function GetAlturaMinimaApoyos() As Double
            Dim apoyoTemp As CApoyo
            Dim resultado As Double = 200
            For Each apoyoTemp In MConfiguracionEjecutable.General.GetListadoApoyos
                If apoyoTemp.GetAltura < resultado Then
                    resultado = apoyoTemp.GetAltura
                End If
            Next
            Return If(resultado < 0, 0, resultado)
        End Function

        ''' <summary>
        ''' Replaces the stored profile trace with the given point list; the reference is not
        ''' reassigned here, so ByRef has no effect.
        ''' </summary>
        Public Sub ActualizarTrazadoPerfilTrasCargarPlanoSIG(ByRef listaPuntosPerfil As List(Of CPuntoTopografico))
            MConfiguracionEjecutable.General.SetTrazadoPerfil(listaPuntosPerfil)
        End Sub

        ''' <summary>
        ''' Rewrites the angle label of each support that has a flag text object with an ID other
        ''' than -1; the others are skipped.
        ''' </summary>
        Friend Sub ActualizarAngulosGUIApoyos()
            Dim apoyoTemp As CApoyo
            For Each apoyoTemp In MConfiguracionEjecutable.General.GetListadoApoyos

                If apoyoTemp.GetBanderaTextoGUI IsNot Nothing AndAlso apoyoTemp.GetBanderaTextoGUI.GetID <> -1 Then

                    ' The stored angle is a sexagesimal deviation; when the configuration does not
                    ' ask for deviation it is converted with DesvioAComprendido first.
                    Dim anguloSex As Double = apoyoTemp.GetAnguloSexDesvio
                    Dim anguloString As String

                    If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio = False Then
                        anguloSex = DesvioAComprendido(True, anguloSex)
                    End If

                    ' Rounded to two decimals, e.g. 12.3456 gives "12.35º"; otherwise it is
                    ' converted to centesimal and suffixed "g". ToString follows the current
                    ' culture, so the decimal separator may be a comma.
                    If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal = True Then
                        anguloString = Math.Round(anguloSex, 2).ToString & "º"
                    Else
                        anguloString = Math.Round(SexagACent(anguloSex), 2).ToString & "g"
                    End If
                    GUI.MTextPutText(apoyoTemp.GetBanderaTextoGUI.GetID, anguloString)
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Holds one crossing collision: the intersection point plus the indexes of the cross and the
    ''' span where it was found; the constructor stores the point reference, so later changes to
    ''' that CPunto show through.
    ''' </summary>
    Private Class CPuntosColisionCruzTmp
        Public posCruzInterseccion As Integer
        Public puntoInterseccion As CPunto
        Public posTramoInterseccion As Integer
        Public Sub New(ByRef puntoInterseccion As CPunto, _
            ByVal posCruzInterseccion As Integer, ByVal posTramoInterseccion As Integer)
            Me.puntoInterseccion = puntoInterseccion
            Me.posCruzInterseccion = posCruzInterseccion
            Me.posTramoInterseccion = posTramoInterseccion
        End Sub
    End Class
End Module
