' Attaches, in manual mode, the catenary the user is positioning to the poles of the current
' section, in either insertion direction, and reports whether the section was closed. For the
' first catenary of a section it hangs the catenary on the section's starting pole, either
' resizing that pole or shifting the catenary so the two meet. For later catenaries it creates a
' new pole where the catenary crosses the previous one. It then offers to close the section on the
' opposite pole, and if that is declined or not possible it draws a fresh catenary to position.
' All steps read and update instance state shared with the other CPerfil partial files (section
' indices, last inserted pole index, first-catenary flag, catenary to position, collision node
' list) and the global pole list, which pole insertion shifts.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPerfil

    Partial Class CPerfil
        '---------------------------------------------------------------------------------
        Friend Function FijarCatenariaAPosicionarModoManual() As Boolean
            'estructuras para comprobar altura mínima
            Dim PuntoInicialCompensacion As CPunto = Nothing '       ' punto donde colisiona el conductor a alt. máx.
            ' Required pole height: the Z of the crossing point minus the ground Z, taken from the
            ' pole's first node for an existing pole or from the terrain point at the crossing X
            ' for a new pole.
            Dim AlturaCatenariaAPosicionar As Double = 0
            ' Passed to the span collision check; its absolute value is the amount by which both
            ' poles of the span are raised when a collision is reported.
            Dim AlturaDeColision As Double = 0
            ' Passed to the node insertion call and then used as the start index of the collision
            ' scan over ListaNodosDetectarColision.
            Dim i As Integer = 0
            ' Height finally given to the pole the catenary is hung on, or to the closing pole; it
            ' must lie between the minimum conductor-to-terrain distance and 200 or nothing is
            ' changed.
            Dim AlturaApoyoCierre As Double = 0
            ' Blank point handed to each collision check; this method does not read it afterwards.
            Dim PuntoOrigenConductorFijadoAlInicio As New CPunto()

            ' Forward direction: the catenary runs from the section's left pole towards its right
            ' pole. The Else branch repeats every step with the IZQ and DER sides swapped.
            If Me.sentidoDerechaInsertarCatenaria Then '~~~~~~~~
                ' Stays Nothing unless the catenary was attached; in that case the closing attempt
                ' and the redraw are skipped, catenariaAPosicionar is left set and the method
                ' returns False.
                Dim ApoyoCierre As CApoyo = Nothing
                ' The first catenary is hung on an existing pole; later catenaries instead get a
                ' new pole at their crossing with the previous catenary.
                If Me.esPrimeraCatenariaEnTramo Then
                    '---------------
                    '   SI PRIMERA 
                    '---------------
                    Dim ApoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria)
                    ' Nothing means the catenary does not reach this pole within its maximum
                    ' height, so the whole attachment is skipped.
                    PuntoInicialCompensacion = Me.PuntoColisionCatenariaConApoyoAlturaMaxima(ApoyoTmp, Me.catenariaAPosicionar)
                    ' Example: a crossing at Z 315 over a pole whose first node is at Z 300 gives
                    ' a required height of 15.
                    If PuntoInicialCompensacion IsNot Nothing Then '   intersectan en X catenarias (a la altura del apoyo)
                        'definimos la altura del apoyo que tenemos que buscar para resolver la colisión
                        AlturaCatenariaAPosicionar = PuntoInicialCompensacion.GetZ() - ApoyoTmp.GetPrimerNodo.GetZ

                        '---------------------------
                        'comprobamos si el apoyo tiene catenarias en el lado contrario (IZQ)
                        If (ApoyoTmp.GetCatenariaIZQ(-2) Is Nothing) _
                        Or (AlturaCatenariaAPosicionar > ApoyoTmp.GetAltura) Then

                            ' The required height is used when the pole has no catenary on its
                            ' left or must grow (required 15, current 12 gives 15); otherwise a
                            ' pole of height 18 keeps 18 so the catenary already on its left is
                            ' not disturbed.
                            AlturaApoyoCierre = AlturaCatenariaAPosicionar

                        Else

                            '-------------------------
                            AlturaApoyoCierre = ApoyoTmp.GetAltura()
                        End If

                        ' Heights below the minimum distance to terrain or above 200 leave the
                        ' profile untouched and ApoyoCierre Nothing.
                        If AlturaApoyoCierre >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                        And AlturaApoyoCierre <= 200.0 Then

                            '---------------------------------------
                            'Fijamos la catenaria a posicionar Derecha Apoyo Izq del tramo
                            ApoyoTmp.SetCatenariaDER(Me.catenariaAPosicionar, 0)

                            ' Pole kept its own height, so the new catenary moves instead: with
                            ' pole height 18 and required 15 the catenary is shifted by 3 after
                            ' its left end is set at the pole's second node.
                            If AlturaApoyoCierre = ApoyoTmp.GetAltura() Then
                                'Desplazamos la catenaria colocada altura AlturaApoyoCierre - AlturaCatenariaAPosicionar
                                Me.ModificarPuntoXMinIZQCatenaria(ApoyoTmp.GetCatenariaDER(-2), ApoyoTmp.GetSegundoNodo())
                                Me.DesplazarCatenariaPosicionada(ApoyoTmp.GetCatenariaDER(-2), 0,
                                                                 AlturaApoyoCierre - AlturaCatenariaAPosicionar, True)
                                '---------------------------------------
                            Else
                                '---------------------------------------
                                Me.ModificarAlturaApoyoNOMODCatenarias(ApoyoTmp, AlturaApoyoCierre, True)
                                ' The pole is resized without touching its catenaries, so its
                                ' label is redrawn and the new catenary is then trimmed to start
                                ' at the pole's second node.
                                Me.RedibujarDenominacionApoyoGUI(ApoyoTmp, True)
                                '---------------------------------------
                                Me.ModificarPuntoXMinIZQCatenaria(ApoyoTmp.GetCatenariaDER(-2), ApoyoTmp.GetSegundoNodo())
                                '---------------------------------------
                                '   Existe catenaria lado izquierda
                                If MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria).GetCatenariaIZQ(-2) IsNot Nothing Then

                                    ' The catenary already on the left is refitted between the
                                    ' previous pole (index posApoyoIZQ - 1, which must exist) and
                                    ' this resized pole, and this pole's minimum heights are then
                                    ' recomputed.
                                    Me.ModificarCatenariaIZQApoyoDER(ApoyoTmp.GetCatenariaIZQ(-2),
                                                                     MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria - 1), ApoyoTmp, _
                                                                     True)
                                    'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                    Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posApoyoIZQTramoInsertarCatenaria, True, False, Nothing, 0, True)

                                    '---------------------------------------
                                    '   FIN
                                    '---------------------------------------
                                End If
                            End If

                            ' The closing candidate is the section's right pole; the start pole
                            ' becomes the last pole with an inserted catenary, which the closing
                            ' step below relies on.
                            ApoyoCierre = MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoDERTramoInsertarCatenaria)
                            Me.posUltimoApoyoCatenariaInsertada = Me.posApoyoIZQTramoInsertarCatenaria


                        End If
                    End If

                Else
                    '-------------------------------------------------------------
                    '   NO PRIMERA
                    '-------------------------------------------------------------
                    '   1º Colisión con la anterior catenaria 
                    PuntoInicialCompensacion = Me.PuntoColisionEntreCatenarias(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria).GetCatenariaDER(-2),
                                                                               Me.catenariaAPosicionar)
                    ' Crossing of the new catenary with the one hanging right of the section's
                    ' left pole; Nothing means they do not cross and no pole is created.
                    If PuntoInicialCompensacion IsNot Nothing Then
                        'comprobamos la distancia mín entre apoyos
                        '-----------------------------------------
                        Dim PuntoOrig As CPunto = New CPunto
                        ' Terrain point at the crossing X; its Z serves as the ground level of the
                        ' new pole, PuntoOrig being a blank point handed in.
                        Dim PtoOrigen As CPunto = Me.CalcularPuntoDistanciaOrigen(PuntoInicialCompensacion.GetX, PuntoOrig)
                        ' The crossing X must keep the minimum spacing to both section poles; if
                        ' it fails, nothing is created and the method returns False.
                        If Me.VerificarDistanciaMinimaEntreApoyos(MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria),
                                                                  PuntoInicialCompensacion.GetX,
                                                                  MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoDERTramoInsertarCatenaria)) Then
                            '-------------------------------------------
                            '1º Calculamos la altura del apoyo a posicionar en el tramo

                            '-------------------------------------------
                            '2º Calculo de las alturas del nuevo apoyo colocado
                            AlturaCatenariaAPosicionar = PuntoInicialCompensacion.GetZ - PtoOrigen.GetZ

                            ' Example: a crossing at Z 320 over terrain at Z 306 gives a 14 high
                            ' pole, accepted only when 14 lies between the minimum terrain
                            ' distance and 200.
                            If AlturaCatenariaAPosicionar >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                            And AlturaCatenariaAPosicionar <= 200.0 Then

                                '---------------------------------------
                                '3º Creamos e insertamos el apoyo.
                                Dim NuevoApoyo As CApoyo = Me.CrearEInsertarApoyo(New CPunto(PtoOrigen.GetX, PtoOrigen.GetY, PtoOrigen.GetZ),
                                                                                  AlturaCatenariaAPosicionar,
                                                                                  Me.posApoyoIZQTramoInsertarCatenaria + 1, False, Nothing, True)

                                '   Fijamos las catenarias <--> nuevoApoyo
                                NuevoApoyo.SetCatenariaIZQ(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria).GetCatenariaDER(-2), 0)
                                ' The new pole joins the previous catenary on its left side to the
                                ' catenary being positioned on its right side.
                                NuevoApoyo.SetCatenariaDER(Me.catenariaAPosicionar, 0)

                                '4º EL último apoyo del tramo se coloca en la última posición
                                '   Asignamos la altura máxima a la los dos últimos colocados
                                Me.ModificarAlturaApoyoNOMODCatenarias(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria + 1), AlturaCatenariaAPosicionar, True)

                                ' Index posApoyoIZQ + 1 is the new pole; after the resize its
                                ' label is redrawn and both catenaries are cut at its second node.
                                Me.RedibujarDenominacionApoyoGUI(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria + 1), True)
                                ' The previous catenary now ends at the new pole and the next line
                                ' makes the new catenary start there.
                                Me.ModificarPuntoXMaxDERCatenaria(NuevoApoyo.GetCatenariaIZQ(-2), NuevoApoyo.GetSegundoNodo)
                                Me.ModificarPuntoXMinIZQCatenaria(NuevoApoyo.GetCatenariaDER(-2), NuevoApoyo.GetSegundoNodo)

                                ' Inserting at posApoyoIZQ + 1 shifted the old right pole up by
                                ' one, hence DER + 1; both section indices then advance so the new
                                ' pole becomes the section's left end.
                                ApoyoCierre = MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoDERTramoInsertarCatenaria + 1)
                                Me.posApoyoIZQTramoInsertarCatenaria += 1
                                Me.posApoyoDERTramoInsertarCatenaria += 1
                                ' posUltimo now points at the new pole, so posUltimo - 1 below is
                                ' the pole where the previous catenary starts.
                                Me.posUltimoApoyoCatenariaInsertada = Me.posApoyoIZQTramoInsertarCatenaria

                                '   Comprobamos si colisiona con la catenaria en el tramo.
                                '   Nodos relleno
                                Dim ListaNodos As List(Of CPunto) = CalcularNodosTramoApoyo(Me.posUltimoApoyoCatenariaInsertada - 1, _
                                                                                            Me.ListaNodosDetectarColision,
                                                                                            MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)
                                ' Nodes of the span ending at the new pole are gathered at the
                                ' minimum terrain distance spacing, and the span's first pole node
                                ' is added when missing; i marks where the scan starts.
                                Me.InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodos, MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada - 1), i)

                                '   Para verificar hay que tener en cuenta los nodos del conductor y su pendiente máxima
                                '   No mover la catenaria ni el apoyo .
                                If Me.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada).GetCatenariaIZQ(-2),
                                                                                       Me.ListaNodosDetectarColision, i,
                                                                                       Me.ListaNodosDetectarColision.Count - 1, AlturaDeColision,
                                                                                       PuntoOrigenConductorFijadoAlInicio, 0) Then
                                    'Calcular si es necesario levantar el conductor para detectar si hay colisión 
                                    'y por tanto hay que desplazar la catenaria o los apoyos

                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada - 1, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada - 1).GetAltura() + Math.Abs(AlturaDeColision), True, True)
                                    ' On a reported collision both span poles are raised by the
                                    ' absolute collision height; for example heights 14 and 12
                                    ' with a collision of -0.6 become 14.6 and 12.6.
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada).GetAltura() + Math.Abs(AlturaDeColision), True, True)

                                End If

                                ' Minimum heights around the new pole are recomputed and drawn
                                ' whether or not a collision was found.
                                Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada, True, False, Nothing, 0, True)

                            End If
                        End If
                    End If
                End If

                '----------------------------------------------------
                '           CERRAR TRAMO 
                '----------------------------------------------------
                If ApoyoCierre IsNot Nothing Then
                    ' Closing check: does the catenary reach the closing pole within the pole's
                    ' maximum height? Nothing leaves the section open.
                    PuntoInicialCompensacion = Me.PuntoColisionCatenariaConApoyoAlturaMaxima(ApoyoCierre, Me.catenariaAPosicionar)
                    ' When a catenary already hangs right of the closing pole the pole is never
                    ' lowered: required 13 against current 16 keeps 16; without one the required
                    ' height is used as is.
                    If PuntoInicialCompensacion IsNot Nothing Then
                        '---------------------------
                        'comprobamos si el apoyo tiene catenaria en el lado contrario (DER)
                        AlturaApoyoCierre = If(ApoyoCierre.GetCatenariaDER(-2) Is Nothing,
                                               PuntoInicialCompensacion.GetZ() - ApoyoCierre.GetPrimerNodo().GetZ(),
                                               MFuncionesGenericas.MaxDouble(PuntoInicialCompensacion.GetZ() - ApoyoCierre.GetPrimerNodo().GetZ(),
                                                                             ApoyoCierre.GetAltura()))

                        ' Same height bounds as for the attachment; failing them or declining the
                        ' dialog leaves the section open and a new catenary is drawn below.
                        If AlturaApoyoCierre >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                        And AlturaApoyoCierre <= 200.0 Then
                            ' The question shows the closing height rounded to two decimals, for
                            ' example 15.237 as 15.24.
                            If MsgBox(String.Format("¿ Deseas cerrar el tramo ( apoyo cierre de {0} m. ) ? ", Math.Round(AlturaApoyoCierre, 2)), vbYesNo + vbQuestion, "") = vbYes Then
                                ' Once catenariaAPosicionar is cleared on the next line, the
                                ' redraw below is skipped and the method returns True.
                                ApoyoCierre.SetCatenariaIZQ(Me.catenariaAPosicionar, 0)

                                '   NULL por si SI-NO y crea otra catenaria
                                Me.catenariaAPosicionar = Nothing


                                ' Only a pole whose height really changes is resized and
                                ' relabelled; its right catenary, if any, is then refitted to the
                                ' pole at posApoyoDER + 1.
                                If AlturaApoyoCierre <> ApoyoCierre.GetAltura() Then
                                    'En caso de que alcance la altura máxima
                                    Me.ModificarAlturaApoyoNOMODCatenarias(ApoyoCierre, AlturaApoyoCierre, True)
                                    Me.RedibujarDenominacionApoyoGUI(ApoyoCierre, True)

                                    If ApoyoCierre.GetCatenariaDER(-2) IsNot Nothing Then
                                        'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                        Me.ModificarCatenariaDERApoyoIZQ(ApoyoCierre.GetCatenariaDER(-2),
                                                                         ApoyoCierre, _
                                                                         MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoDERTramoInsertarCatenaria + 1), True)
                                    End If
                                End If
                                ' The new catenary is refitted between the last inserted pole and
                                ' the closing pole before posUltimo steps onto the closing pole.
                                Me.ModificarCatenariaIZQApoyoDER(ApoyoCierre.GetCatenariaIZQ(-2), _
                                                                 MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada),
                                                                 ApoyoCierre, _
                                                                 True)

                                ' From here posUltimo - 1 is the last inserted pole and posUltimo
                                ' is the closing pole; that span is checked for collisions.
                                Me.posUltimoApoyoCatenariaInsertada += 1
                                '---------------------------------------------------------------------------

                                Dim ListaNodos As List(Of CPunto) = Me.CalcularNodosTramoApoyo(Me.posUltimoApoyoCatenariaInsertada - 1,
                                                                                               Me.ListaNodosDetectarColision,
                                                                                               MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)
                                '   comprobamos si es colisión del último apoyo colocado
                                Me.InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodos,
                                                                            MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada - 1), i)

                                '   Comprobamos si el cable colisiona
                                If Me.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada).GetCatenariaIZQ(-2),
                                                                                           Me.ListaNodosDetectarColision,
                                                                                            i,
                                                                                            Me.ListaNodosDetectarColision.Count - 1, AlturaDeColision,
                                                                                           PuntoOrigenConductorFijadoAlInicio, 0) Then
                                    '---------------------------------------------------------------------------
                                    'Calcular si es necesario levantar el conductor para detectar si hay colisión 
                                    'y por tanto hay que desplazar la catenaria o los apoyos
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada - 1, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada - 1).GetAltura() + Math.Abs(AlturaDeColision), True, True)
                                    ' Same raise of both span poles by the absolute collision
                                    ' height as after a new pole.
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada).GetAltura() + Math.Abs(AlturaDeColision), True, True)
                                    '---------------------------------------------------------------------------
                                    'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                    If Me.esPrimeraCatenariaEnTramo Then
                                        ' For the first catenary the pole before the closing one
                                        ' is recomputed only when a collision raised it.
                                        Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada - 1, True, False, Nothing, 0, True)

                                    End If
                                End If

                                If Not Me.esPrimeraCatenariaEnTramo Then
                                    ' For later catenaries the pole before the closing one is
                                    ' recomputed in every case.
                                    Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada - 1, True, False, Nothing, 0, True)

                                End If

                                ' The closing pole's minimum heights are drawn with both side
                                ' flags True, then poles and catenaries are brought to the front
                                ' of the drawing.
                                Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada, True, True, Nothing, 0, True)
                                Me.ApoyosYCatenariasEnPrimerPlano()
                            End If
                        End If

                    End If
                    '   Dibujar la catenaria a posicionar.
                    '   si NO cierra tramo CONTINUAMOS
                    If Me.catenariaAPosicionar IsNot Nothing Then
                        ' Not closed: a new catenary to position is created from the current one's
                        ' origin X and Z with the chosen K, and the flag is cleared so later calls
                        ' take the crossing path.
                        Me.CrearYDibujarCatenariaAPosicionar(MConfiguracionEjecutable.General.GetKElegida(), 1000.0, 101, Me.catenariaAPosicionar.GetPuntoOrigen.GetX, Me.catenariaAPosicionar.GetPuntoOrigen.GetZ)
                        Me.esPrimeraCatenariaEnTramo = False
                    End If
                End If
            Else
                '-------------------
                '   INSERTA AL REVES
                '-------------------
                Dim ApoyoCierre As CApoyo = Nothing
                ' Reverse direction: start at the section's right pole and walk towards the left,
                ' each side swapped against the forward branch.
                If Me.esPrimeraCatenariaEnTramo Then
                    '---------------
                    '   SI PRIMERA 
                    '---------------
                    Dim ApoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoDERTramoInsertarCatenaria)
                    ' Checks whether the catenary reaches the section's right pole within its
                    ' maximum height; Nothing skips the attachment.
                    PuntoInicialCompensacion = Me.PuntoColisionCatenariaConApoyoAlturaMaxima(ApoyoTmp, Me.catenariaAPosicionar)
                    If PuntoInicialCompensacion IsNot Nothing Then 'intersectan en X catenarias (a la altura del apoyo)
                        'definimos la altura del apoyo que tenemos que buscar para resolver la colisión
                        AlturaCatenariaAPosicionar = PuntoInicialCompensacion.GetZ() - ApoyoTmp.GetPrimerNodo.GetZ

                        '---------------------------
                        'comprobamos si el apoyo tiene catenarias en el lado contrario (Derecha)
                        If (ApoyoTmp.GetCatenariaDER(-2) Is Nothing) _
                        Or (AlturaCatenariaAPosicionar > ApoyoTmp.GetAltura) Then

                            ' The pole takes the required height when it has nothing on its right
                            ' or must grow; otherwise it keeps its own height.
                            AlturaApoyoCierre = AlturaCatenariaAPosicionar

                        Else

                            '-------------------------
                            AlturaApoyoCierre = ApoyoTmp.GetAltura()
                        End If

                        ' Heights outside the minimum terrain distance to 200 range change nothing
                        ' and leave ApoyoCierre Nothing.
                        If AlturaApoyoCierre >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                        And AlturaApoyoCierre <= 200.0 Then

                            '---------------------------------------
                            'Fijamos la catenaria a posicionar Izquierda Apoyo Der del tramo
                            ApoyoTmp.SetCatenariaIZQ(Me.catenariaAPosicionar, 0)

                            ' Pole kept its height: the new catenary ends at the pole's second
                            ' node and is shifted by the height difference, e.g. 18 minus 15 gives
                            ' 3.
                            If AlturaApoyoCierre = ApoyoTmp.GetAltura() Then
                                'Desplazamos la catenaria colocada altura AlturaApoyoCierre - AlturaCatenariaAPosicionar
                                Me.ModificarPuntoXMaxDERCatenaria(ApoyoTmp.GetCatenariaIZQ(-2), ApoyoTmp.GetSegundoNodo())
                                Me.DesplazarCatenariaPosicionada(ApoyoTmp.GetCatenariaIZQ(-2), 0,
                                                                 AlturaApoyoCierre - AlturaCatenariaAPosicionar, True)
                                '---------------------------------------
                            Else
                                '---------------------------------------
                                Me.ModificarAlturaApoyoNOMODCatenarias(ApoyoTmp, AlturaApoyoCierre, True)
                                ' The resized pole's label is redrawn and the new catenary is
                                ' trimmed to end at its second node.
                                Me.RedibujarDenominacionApoyoGUI(ApoyoTmp, True)
                                '---------------------------------------
                                Me.ModificarPuntoXMaxDERCatenaria(ApoyoTmp.GetCatenariaIZQ(-2), ApoyoTmp.GetSegundoNodo())
                                '---------------------------------------
                                '   Existe catenaria lado derecha
                                If MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoDERTramoInsertarCatenaria).GetCatenariaDER(-2) IsNot Nothing Then

                                    ' The catenary already right of the pole is refitted to the
                                    ' next pole (posApoyoDER + 1, which must exist) and minimum
                                    ' heights are recomputed with the side flags swapped.
                                    Me.ModificarCatenariaDERApoyoIZQ(ApoyoTmp.GetCatenariaDER(-2),
                                                                     ApoyoTmp, _
                                                                     MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoDERTramoInsertarCatenaria + 1),
                                                                     True)
                                    'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                    Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posApoyoDERTramoInsertarCatenaria, False, True, Nothing, 0, True)

                                    '---------------------------------------
                                    '   FIN
                                    '---------------------------------------
                                End If
                            End If

                            ' The closing candidate is the section's left pole, and the start pole
                            ' is recorded as the last inserted one.
                            ApoyoCierre = MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria)
                            Me.posUltimoApoyoCatenariaInsertada = Me.posApoyoDERTramoInsertarCatenaria


                        End If
                    End If

                Else
                    '-------------------------------------------------------------
                    '   NO PRIMERA
                    '-------------------------------------------------------------
                    '   1º Colisión con la anterior catenaria 

                    PuntoInicialCompensacion = Me.PuntoColisionEntreCatenarias(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoDERTramoInsertarCatenaria).GetCatenariaIZQ(-2),
                                                                               Me.catenariaAPosicionar)
                    ' Crossing with the catenary hanging left of the section's right pole; Nothing
                    ' means no pole is created.
                    If PuntoInicialCompensacion IsNot Nothing Then
                        '------------------------------------------
                        'comprobamos la distancia mín entre apoyos
                        '-----------------------------------------
                        Dim PuntoOrig As CPunto = New CPunto
                        ' Terrain point at the crossing X; its Z is the ground level of the new
                        ' pole.
                        Dim PtoOrigen As CPunto = Me.CalcularPuntoDistanciaOrigen(PuntoInicialCompensacion.GetX, PuntoOrig)
                        ' The crossing X must keep the minimum spacing to both section poles
                        ' before any pole is created.
                        If Me.VerificarDistanciaMinimaEntreApoyos(MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria),
                                                                  PuntoInicialCompensacion.GetX,
                                                                  MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoDERTramoInsertarCatenaria)) Then

                            '-------------------------------------------
                            '1º Calculamos la altura del apoyo a posicionar en el tramo

                            '-------------------------------------------
                            '2º Calculo de las alturas del nuevo apoyo colocado

                            AlturaCatenariaAPosicionar = PuntoInicialCompensacion.GetZ - PtoOrigen.GetZ
                            ' The new pole height must lie between the minimum terrain distance
                            ' and 200.
                            If AlturaCatenariaAPosicionar >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                            And AlturaCatenariaAPosicionar <= 200.0 Then
                                '---------------------------------------
                                '3º Creamos e insertamos el apoyo.
                                Dim NuevoApoyo As CApoyo = Me.CrearEInsertarApoyo(New CPunto(PtoOrigen.GetX, PtoOrigen.GetY, PtoOrigen.GetZ),
                                                                                  AlturaCatenariaAPosicionar,
                                                                                  Me.posApoyoDERTramoInsertarCatenaria, False, Nothing, True)

                                '   Fijamos las catenarias <--> nuevoApoyo
                                NuevoApoyo.SetCatenariaDER(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoDERTramoInsertarCatenaria + 1).GetCatenariaIZQ(-2), 0)
                                ' Inserting at posApoyoDER pushed the old right pole to DER + 1,
                                ' whose left catenary becomes the new pole's right one; the new
                                ' catenary hangs on the new pole's left side. The section indices
                                ' are not changed in this branch.
                                NuevoApoyo.SetCatenariaIZQ(Me.catenariaAPosicionar, 0)

                                '4º EL último apoyo del tramo se coloca en la última posición
                                '   Asignamos la altura máxima a la los dos últimos colocados
                                Me.ModificarAlturaApoyoNOMODCatenarias(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria + 1), AlturaCatenariaAPosicionar, True)

                                ' The resize and label redraw act on index posApoyoIZQ + 1, while
                                ' the trimming below works on NuevoApoyo directly.
                                Me.RedibujarDenominacionApoyoGUI(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posApoyoIZQTramoInsertarCatenaria + 1), True)
                                ' The new catenary ends at the new pole and the previous one
                                ' starts there, both at its second node.
                                Me.ModificarPuntoXMaxDERCatenaria(NuevoApoyo.GetCatenariaIZQ(-2), NuevoApoyo.GetSegundoNodo)
                                Me.ModificarPuntoXMinIZQCatenaria(NuevoApoyo.GetCatenariaDER(-2), NuevoApoyo.GetSegundoNodo)

                                ' The closing candidate is the section's left pole.
                                ApoyoCierre = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria)
                                ' Span nodes are gathered from posUltimo, the index left by
                                ' earlier calls, and the pole at that index is added when missing.
                                Dim ListaNodos As List(Of CPunto) = Me.CalcularNodosTramoApoyo(Me.posUltimoApoyoCatenariaInsertada,
                                                                                               Me.ListaNodosDetectarColision,
                                                                                               MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)
                                Me.InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodos, MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada), i)

                                '   Para verificar hay que tener en cuenta los nodos del conductor y su pendiente máxima
                                '   No mover la catenaria ni el apoyo .
                                If Me.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada).GetCatenariaDER(-2),
                                                                                       Me.ListaNodosDetectarColision, i,
                                                                                       Me.ListaNodosDetectarColision.Count - 1, AlturaDeColision,
                                                                                       PuntoOrigenConductorFijadoAlInicio, 0) Then
                                    'Calcular si es necesario levantar el conductor para detectar si hay colisión 
                                    'y por tanto hay que desplazar la catenaria o los apoyos
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada + 1, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada + 1).GetAltura() + Math.Abs(AlturaDeColision), True, True)
                                    ' On a collision the poles at posUltimo and posUltimo + 1 are
                                    ' raised by the absolute collision height.
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada, MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada).GetAltura() + Math.Abs(AlturaDeColision), True, True)
                                End If
                                '---------------------------------------
                                '   Recalcular alturas mínimas puesto lo recien insertado colisiona o no con las composiciones actuales.
                                Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada, False, True, Nothing, 0, True)
                                '---------------------------------------

                            End If
                        End If
                    End If
                End If

                '----------------------------------------------------
                '           CERRAR TRAMO 
                '----------------------------------------------------
                If ApoyoCierre IsNot Nothing Then
                    ' Checks whether the catenary reaches the closing pole within its maximum
                    ' height.
                    PuntoInicialCompensacion = Me.PuntoColisionCatenariaConApoyoAlturaMaxima(ApoyoCierre, Me.catenariaAPosicionar)
                    ' With a catenary already left of the closing pole the pole only grows, taking
                    ' the larger of the required and current height; otherwise the required height
                    ' is used.
                    If PuntoInicialCompensacion IsNot Nothing Then
                        '------------------------------
                        'comprobamos si el apoyo tiene catenarias en el lado contrario (IZQ)
                        AlturaApoyoCierre = If(ApoyoCierre.GetCatenariaIZQ(-2) Is Nothing,
                                               PuntoInicialCompensacion.GetZ() - ApoyoCierre.GetPrimerNodo().GetZ(),
                                               MFuncionesGenericas.MaxDouble(PuntoInicialCompensacion.GetZ() - ApoyoCierre.GetPrimerNodo().GetZ(),
                                                                             ApoyoCierre.GetAltura()))

                        ' Same height bounds as elsewhere; failing them leaves the section open.
                        If AlturaApoyoCierre >= MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno _
                        And AlturaApoyoCierre <= 200.0 Then
                            ' The user confirms the closing height, shown rounded to two decimals.
                            If MsgBox(String.Format("¿ Deseas cerrar el tramo ( apoyo cierre de {0} m. ) ? ", Math.Round(AlturaApoyoCierre, 2)), vbYesNo + vbQuestion, "") = vbYes Then
                                ' Attached on the closing pole's right side; clearing
                                ' catenariaAPosicionar next makes the method return True.
                                ApoyoCierre.SetCatenariaDER(Me.catenariaAPosicionar, 0)

                                '   NULL por si SI-NO y crea otra catenaria
                                Me.catenariaAPosicionar = Nothing


                                ' Only a pole whose height changes is resized and relabelled.
                                If AlturaApoyoCierre <> ApoyoCierre.GetAltura() Then
                                    'En caso de que alcance la altura máxima
                                    Me.ModificarAlturaApoyoNOMODCatenarias(ApoyoCierre, AlturaApoyoCierre, True)
                                    Me.RedibujarDenominacionApoyoGUI(ApoyoCierre, True)

                                    ' Its left catenary is refitted between the pole at
                                    ' posApoyoIZQ - 1 and the closing pole.
                                    If ApoyoCierre.GetCatenariaIZQ(-2) IsNot Nothing Then
                                        'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                        Me.ModificarCatenariaIZQApoyoDER(ApoyoCierre.GetCatenariaIZQ(-2),
                                                                         MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyoIZQTramoInsertarCatenaria - 1),
                                                                         ApoyoCierre,
                                                                         True)
                                    End If
                                End If
                                ' The new catenary is refitted between the closing pole and the
                                ' last inserted pole before posUltimo steps down onto the closing
                                ' pole.
                                Me.ModificarCatenariaDERApoyoIZQ(ApoyoCierre.GetCatenariaDER(-2),
                                                                 ApoyoCierre,
                                                                 MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada),
                                                                 True)

                                ' posUltimo is now the closing pole and posUltimo + 1 the last
                                ' inserted pole, the span checked next.
                                Me.posUltimoApoyoCatenariaInsertada -= 1

                                ' Span nodes start at the closing pole, whose node is added when
                                ' missing; i marks the scan start.
                                Dim ListaNodos As List(Of CPunto) = Me.CalcularNodosTramoApoyo(Me.posUltimoApoyoCatenariaInsertada,
                                                                                               Me.ListaNodosDetectarColision,
                                                                                               MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True)
                                '   comprobamos si es colisión del último apoyo colocado
                                Me.InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodos,
                                                                            MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada), i)

                                '   Comprobamos si el cable colisiona
                                If Me.DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(MConfiguracionEjecutable.General.GetListadoApoyos().Item(Me.posUltimoApoyoCatenariaInsertada).GetCatenariaDER(-2),
                                                                                           Me.ListaNodosDetectarColision,
                                                                                            i,
                                                                                           Me.ListaNodosDetectarColision.Count - 1, AlturaDeColision,
                                                                                           PuntoOrigenConductorFijadoAlInicio, 0) Then
                                    '---------------------------------------------------------------------------
                                    'Calcular si es necesario levantar el conductor para detectar si hay colisión 
                                    'y por tanto hay que desplazar la catenaria o los apoyos
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada + 1,
                                                                        MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada + 1).GetAltura() + Math.Abs(AlturaDeColision),
                                                                        True, True)
                                    ' Both span poles are raised by the absolute collision height,
                                    ' as in the forward branch.
                                    ModificarAlturaApoyoSIMODCatenarias(Me.posUltimoApoyoCatenariaInsertada,
                                                                        MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posUltimoApoyoCatenariaInsertada).GetAltura() + Math.Abs(AlturaDeColision),
                                                                        True, True)
                                    '---------------------------------------------------------------------------

                                    'Recalcular alturas mínimas puesto que inserto un apoyo en esta catenaria
                                    If Me.esPrimeraCatenariaEnTramo Then
                                        ' For the first catenary the pole right of the closing one
                                        ' is recomputed only after a collision.
                                        Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada + 1, False, True, Nothing, 0, True)

                                    End If
                                End If

                                ' For a later catenary the pole to the right of the closing one is
                                ' always recomputed.
                                If Not Me.esPrimeraCatenariaEnTramo Then
                                    Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada + 1, False, True, Nothing, 0, True)

                                End If


                                ' The closing pole's minimum heights are drawn with both side
                                ' flags True, then poles and catenaries are brought to the front.
                                Me.CalcularYDibujarAlturaMinimaCatenariasApoyo(Me.posUltimoApoyoCatenariaInsertada, True, True, Nothing, 0, True)
                                Me.ApoyosYCatenariasEnPrimerPlano()

                            End If
                        End If
                    End If
                    '   Dibujar la catenaria a posicionar.
                    '   si NO cierra tramo CONTINUAMOS
                    If Me.catenariaAPosicionar IsNot Nothing Then
                        ' Not closed: a new catenary to position is drawn from the current origin,
                        ' and the flag is cleared so the next call takes the crossing path.
                        Me.CrearYDibujarCatenariaAPosicionar(MConfiguracionEjecutable.General.GetKElegida(), 1000.0, 101, Me.catenariaAPosicionar.GetPuntoOrigen.GetX, Me.catenariaAPosicionar.GetPuntoOrigen.GetZ)
                        Me.esPrimeraCatenariaEnTramo = False
                    End If
                End If
            End If
            ' Only an accepted closing clears catenariaAPosicionar, so the result is True (1) for
            ' a closed section and False (0) when nothing was attached or the section stays open.
            If Me.catenariaAPosicionar IsNot Nothing Then
                Return 0
            Else
                Return 1
            End If
        End Function


    End Class
End Module
