Option Compare Text

Partial Module MPerfil
    Partial Class CPerfil

        ''' <summary>
        ''' Recoloca las catenarias que entran al apoyo de forma tangente al terreno. En caso de insertar un apoyo, este se tiene que insertar con anterioridad a este caso.
        ''' </summary>
        ''' <param name="posicionApoyo">Poceso base 0 del apoyo a tratar.</param>
        Private Function CalcularCatenariasTangenteAlTerreno(ByVal posicionApoyo As Integer, ByRef ListaNodosDetectarColision As List(Of CPunto)) As Boolean
            Dim ApoyoTrat As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)
            Dim iBuclesTangenteEvitarColisiones As Integer
            Dim ExisteSoluc As Boolean = True
            ' Caps the collision loop of each side. Reaching it counts as no solution in the check
            ' after the loop.
            Const MAX_BUCLES_TANGENTE = 5000

            iBuclesTangenteEvitarColisiones = 0

            ' Nothing is recalculated unless the pole has a catenary on at least one side.
            ' Otherwise the result stays True. Or evaluates both calls.
            If Not ApoyoTrat.GetCatenariaIZQ(-2) Is Nothing Or Not ApoyoTrat.GetCatenariaDER(-2) Is Nothing Then
                Static posNodoActCalcColPuntoOrigen As New Integer
                Dim movBuclesBusquedaColPuntoOrigenIZQ As New Double
                Dim movBuclesBusquedaColPuntoOrigenDER As New Double
                Static primerNodoBucDetecColIZQ As New CPunto
                Static segundoNodoBucDetecColIZQ As New CPunto
                Static primerNodoBucDetecColDER As New CPunto
                Static segundoNodoBucDetecColDER As New CPunto
                Dim CatenariaTangenteIZQ As CCatenaria = Nothing, CatenariaTangenteDER As CCatenaria = Nothing
                Dim InsertadoPrimerNodoORIGApoyo As Boolean
                Dim AlturaAIncrementarApoyoIZQ As Double, AlturaAIncrementarApoyoDER As Double

                InsertadoPrimerNodoORIGApoyo = False
                AlturaAIncrementarApoyoIZQ = 0.0
                AlturaAIncrementarApoyoDER = 0.0
                ' These nodes are Static and keep their values between calls, so they are reset
                ' here before each search.
                primerNodoBucDetecColIZQ.ReseteaValores()
                segundoNodoBucDetecColIZQ.ReseteaValores()
                primerNodoBucDetecColDER.ReseteaValores()
                segundoNodoBucDetecColDER.ReseteaValores()
                ' The pole's node is inserted into the list only if it is missing. The returned
                ' index splits the list into a left range (0 to index) and a right range (index to
                ' end).
                InsertadoPrimerNodoORIGApoyo = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, ApoyoTrat, posNodoActCalcColPuntoOrigen)

                If Not ApoyoTrat.GetCatenariaIZQ(-2) Is Nothing Then
                    'Se recogen los datos del primer tramo de bucle de detección de colisiones:
                    CatenariaTangenteIZQ = ApoyoTrat.GetCatenariaIZQ(-2)

                    ' The first end point is the pole's first node raised by the minimum ground
                    ' clearance, so the cable starts at that clearance above the pole position.
                    CatenariaTangenteIZQ.SetXMaxDER(ApoyoTrat.GetPrimerNodo.GetX, ApoyoTrat.GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno)
                    CatenariaTangenteIZQ.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                    ' This sets the first collision node and the movement that drive the loop. The
                    ' left catenary only checks nodes from 0 up to the pole's index.
                    DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(CatenariaTangenteIZQ, ListaNodosDetectarColision, 0, posNodoActCalcColPuntoOrigen, movBuclesBusquedaColPuntoOrigenIZQ, primerNodoBucDetecColIZQ, 0.0)

                    'Dentro del bucle detecta y calcula todas las colisiones inmediatas y se va movimiendo tramo a tramo:
                    While (primerNodoBucDetecColIZQ.GetX <> segundoNodoBucDetecColIZQ.GetX) AndAlso movBuclesBusquedaColPuntoOrigenIZQ < 0 AndAlso iBuclesTangenteEvitarColisiones < MAX_BUCLES_TANGENTE AndAlso CatenariaTangenteIZQ.GetXMinIZQ.GetX < CatenariaTangenteIZQ.GetXMaxDER.GetX
                        ' Keeps the previous collision node, so the loop stops when the same X is
                        ' hit twice in a row. It also stops when the movement is no longer
                        ' negative, at the cap, or when the ends meet or cross.
                        segundoNodoBucDetecColIZQ.CopiarDe(primerNodoBucDetecColIZQ)

                        'Suponemos que el siguiente tramo hará que el punto origen de la catenaria primera coincide con el ApoyoTrat, en tal caso, se relizaría la iteración del bucle en la siguiente iteración.
                        CatenariaTangenteIZQ.SetXMaxDER(primerNodoBucDetecColIZQ.GetX, primerNodoBucDetecColIZQ.GetZ)
                        ' The origin must be recomputed after every end change, before the next
                        ' detection uses the curve.
                        CatenariaTangenteIZQ.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                        DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(CatenariaTangenteIZQ, ListaNodosDetectarColision, 0, posNodoActCalcColPuntoOrigen, movBuclesBusquedaColPuntoOrigenIZQ, primerNodoBucDetecColIZQ, 0.0)

                        iBuclesTangenteEvitarColisiones += 1
                    End While

                    'Se han recalculado todas las catenarias vecinas izquierdas devolviendo la altura a incrementar en el apoyo actual:
                    If iBuclesTangenteEvitarColisiones < MAX_BUCLES_TANGENTE AndAlso movBuclesBusquedaColPuntoOrigenIZQ <> Double.MaxValue AndAlso CatenariaTangenteIZQ.GetXMinIZQ.GetX <= CatenariaTangenteIZQ.GetXMaxDER.GetX Then
                        ' Splits the span at the origin X. For example, with the previous pole at
                        ' 0, this pole at 100 and the origin at 40, VanoXIZQ is 40 and VanoXDER is
                        ' 60.
                        CatenariaTangenteIZQ.SetVanoXDER(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo).GetPrimerNodo.GetX - CatenariaTangenteIZQ.GetPuntoOrigen.GetX)
                        CatenariaTangenteIZQ.SetVanoXIZQ(CatenariaTangenteIZQ.GetPuntoOrigen.GetX - MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX)

                        ' The increase is the final end height minus the pole's first node height.
                        ' It stays 0.0 when the pole has no left catenary.
                        AlturaAIncrementarApoyoIZQ = CatenariaTangenteIZQ.GetXMaxDER.GetZ - ApoyoTrat.GetPrimerNodo.GetZ
                    Else
                        ' The loop cap, a movement left at Double.MaxValue or crossed ends all
                        ' mean no solution. The right side is then skipped.
                        ExisteSoluc = False
                    End If
                End If

                If ExisteSoluc Then
                    If Not ApoyoTrat.GetCatenariaDER(-2) Is Nothing Then
                        'Se recogen los datos del primer tramo de bucle de detección de colisiones:
                        CatenariaTangenteDER = ApoyoTrat.GetCatenariaDER(-2)

                        CatenariaTangenteDER.SetXMinIZQ(ApoyoTrat.GetPrimerNodo.GetX, ApoyoTrat.GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno)
                        CatenariaTangenteDER.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                        ' The right catenary only checks nodes from the pole's index to the end of
                        ' the list.
                        DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(CatenariaTangenteDER, ListaNodosDetectarColision, posNodoActCalcColPuntoOrigen, ListaNodosDetectarColision.Count - 1, movBuclesBusquedaColPuntoOrigenDER, primerNodoBucDetecColDER, 0.0)

                        'Dentro del bucle detecta y calcula todas las colisiones inmediatas y se va movimiendo tramo a tramo:
                        iBuclesTangenteEvitarColisiones = 0
                        ' The counter was reset just above, so the right side gets its own
                        ' MAX_BUCLES_TANGENTE budget.
                        While (primerNodoBucDetecColDER.GetX <> segundoNodoBucDetecColDER.GetX) AndAlso movBuclesBusquedaColPuntoOrigenDER < 0 AndAlso iBuclesTangenteEvitarColisiones < MAX_BUCLES_TANGENTE AndAlso CatenariaTangenteDER.GetXMinIZQ.GetX < CatenariaTangenteDER.GetXMaxDER.GetX
                            segundoNodoBucDetecColDER.CopiarDe(primerNodoBucDetecColDER)

                            'Suponemos que el siguiente tramo hará que el punto origen de la catenaria primera coincide con el ApoyoTrat, en tal caso, se relizaría la iteración del bucle en la siguiente iteración.
                            CatenariaTangenteDER.SetXMinIZQ(primerNodoBucDetecColDER.GetX, primerNodoBucDetecColDER.GetZ)
                            CatenariaTangenteDER.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                            DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(CatenariaTangenteDER, ListaNodosDetectarColision, posNodoActCalcColPuntoOrigen, ListaNodosDetectarColision.Count - 1, movBuclesBusquedaColPuntoOrigenDER, primerNodoBucDetecColDER, 0.0)

                            iBuclesTangenteEvitarColisiones += 1
                        End While

                        'Se han recalculado todas las catenarias vecinas derechas devolviendo la altura a incrementar en el apoyo actual:
                        If iBuclesTangenteEvitarColisiones < MAX_BUCLES_TANGENTE AndAlso movBuclesBusquedaColPuntoOrigenDER <> Double.MaxValue AndAlso CatenariaTangenteDER.GetXMinIZQ.GetX <= CatenariaTangenteDER.GetXMaxDER.GetX Then
                            CatenariaTangenteDER.SetVanoXDER(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - CatenariaTangenteDER.GetPuntoOrigen.GetX)
                            CatenariaTangenteDER.SetVanoXIZQ(CatenariaTangenteDER.GetPuntoOrigen.GetX - MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo).GetPrimerNodo.GetX)

                            AlturaAIncrementarApoyoDER = CatenariaTangenteDER.GetXMinIZQ.GetZ - ApoyoTrat.GetPrimerNodo.GetZ
                        Else
                            ExisteSoluc = False
                        End If
                    End If
                End If

                If ExisteSoluc Then
                    ' The pole is raised once, by the larger of the two increases, so that both
                    ' sides reach their computed height. The catenaries are not modified by this
                    ' call.
                    ModificarAlturaApoyoNOMODCatenarias(ApoyoTrat, MaxDouble(AlturaAIncrementarApoyoIZQ, AlturaAIncrementarApoyoDER), False)

                    ' The side with the smaller increase now ends below the raised pole. Its end
                    ' is moved to the pole's second node and its spans are recomputed. When both
                    ' increases are equal, neither side is changed.
                    If AlturaAIncrementarApoyoIZQ > AlturaAIncrementarApoyoDER And Not CatenariaTangenteDER Is Nothing Then
                        'Se mueve el punto más cercano al apoyo como origen calculado de la catenaria:
                        CatenariaTangenteDER.SetXMinIZQ(ApoyoTrat.GetSegundoNodo.GetX, ApoyoTrat.GetSegundoNodo.GetZ)
                        CatenariaTangenteDER.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                        CatenariaTangenteDER.SetVanoXDER(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - CatenariaTangenteDER.GetPuntoOrigen.GetX)
                        CatenariaTangenteDER.SetVanoXIZQ(CatenariaTangenteDER.GetPuntoOrigen.GetX - MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo).GetPrimerNodo.GetX)
                    ElseIf AlturaAIncrementarApoyoDER > AlturaAIncrementarApoyoIZQ And Not CatenariaTangenteIZQ Is Nothing Then
                        'Se mueve el punto más cercano al apoyo como origen calculado de la catenaria:
                        CatenariaTangenteIZQ.SetXMaxDER(ApoyoTrat.GetSegundoNodo.GetX, ApoyoTrat.GetSegundoNodo.GetZ)
                        CatenariaTangenteIZQ.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                        CatenariaTangenteIZQ.SetVanoXDER(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo).GetPrimerNodo.GetX - CatenariaTangenteIZQ.GetPuntoOrigen.GetX)
                        CatenariaTangenteIZQ.SetVanoXIZQ(CatenariaTangenteIZQ.GetPuntoOrigen.GetX - MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX)
                    End If
                End If

                If InsertadoPrimerNodoORIGApoyo Then
                    ' Removes the node that was inserted above, so the list is left as it was
                    ' received. This must come after both detections, which rely on that index.
                    ListaNodosDetectarColision.RemoveAt(posNodoActCalcColPuntoOrigen)
                End If
            End If

            ApoyoTrat = Nothing
            Return ExisteSoluc
        End Function

        ''' <summary>
        ''' Mueve un apoyo y calcula las catenarias tangente del terreno en caso que no entren en conflicto ninguna de las dos con el perfil del terreno. 
        ''' En caso de que choquen ejecuta MoverApoyoGenConCatITCatU() y devuelve TRUE, sino no hace nada y devuelve FALSE
        ''' </summary>
        ''' <param name="posicionApoyo">Posición en el listado de Apoyos que se desea mover. En base 0.</param>
        ''' <param name="despX">Desplazamiento en metros X.</param>
        Friend Function MoverApoyoConCatenariasTangentesAlTerreno(ByVal posicionApoyo As Integer, ByVal despX As Double, Optional ByVal primerCaso As Boolean = False, Optional ByVal representar As Boolean = True) As Boolean
            Dim ApoyoTrat As CApoyo = Nothing
            Dim ExisteSoluc As Boolean = True

            Dim coorXSusceptInsert As Double
            ' Every branch below assigns this before it is read, so a value from an earlier call
            ' is never used.
            Static CoorXSusceptInsertPuntoOrigen As CPunto = Nothing
            Static ApoyoAuxOrig As New CApoyo

            ApoyoTrat = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)

            'Comprovamos si es el primer apoyo o el último para poder mover el ángulo hasta el final:
            If Not ApoyoTrat.EsDeAngulo Then
                coorXSusceptInsert = ApoyoTrat.GetPrimerNodo.GetX + despX

                ' Reads the poles at -1 and +1, so this branch needs a neighbour on each side. The
                ' new X is kept at least GetDistMinApoyos away from both neighbours.
                If coorXSusceptInsert < MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)
                ElseIf coorXSusceptInsert > MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)
                Else
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(ApoyoTrat.GetPrimerNodo.GetX + despX, New CPunto)
                End If

                ' The displacement is recomputed from the point actually returned. For example,
                ' with the previous pole at 100, a minimum of 20, this pole at 130 and despX of
                ' -25, the target 105 is clamped to 120, giving about -10. This value is what the
                ' plan view moves by.
                despX = CoorXSusceptInsertPuntoOrigen.GetX - ApoyoTrat.GetPrimerNodo.GetX
            Else
                CoorXSusceptInsertPuntoOrigen = Nothing
            End If

            ' And binds tighter than Or. The block runs for a real move (point and nonzero despX),
            ' or whenever primerCaso is set.
            If Not CoorXSusceptInsertPuntoOrigen Is Nothing And despX <> 0.0 Or primerCaso Then
                ' This copy is what the pole is restored from when the result is rejected.
                ApoyoTrat.Clonar(ApoyoAuxOrig, False)

                If (Not CoorXSusceptInsertPuntoOrigen Is Nothing) And despX <> 0.0 Then
                    ApoyoTrat.SetCoordenadasPrimerNodoPerfil(CoorXSusceptInsertPuntoOrigen.GetX, CoorXSusceptInsertPuntoOrigen.GetZ)
                End If

                'Calculamos o recalculamos las catenarias tangente al terreno y movemos el apoyo si colisiona:
                If CalcularCatenariasTangenteAlTerreno(posicionApoyo, ListaNodosDetectarColision) Then
                    ' Above 200 the pole is restored from the copy with no message, and the
                    ' function still returns True.
                    If ApoyoTrat.GetAltura <= 200 Then
                        If representar Then
                            RedibujarApoyoYCatenariaPrimaria(ApoyoTrat)
                        End If
                        CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, True, True, Nothing, 0, representar)

                        FPlanos.GetPlanta.MoverApoyo(posicionApoyo, despX, True)
                    Else
                        ApoyoAuxOrig.Clonar(ApoyoTrat, True)
                    End If
                Else
                    MsgBox("No se ha encontrado ninguna solución.", MsgBoxStyle.Critical, "Error en tangente.")
                    ApoyoAuxOrig.Clonar(ApoyoTrat, True)
                    ExisteSoluc = False
                End If
            End If

            Return ExisteSoluc
        End Function

        Friend Sub MoverApoyoEnInsertarCatenariaModoTangente(ByVal posicionApoyo As Integer, ByVal despX As Double, ByVal despY As Double)
            Dim CoorXSusceptInsert As Double
            Dim alturaFinalCalculada As Double
            Dim InsertadoPrimerNodoORIGApoyo As Integer
            Dim InsertadoNodoApoyoEnPLista As Boolean
            Static ApoyoOriginal As CApoyo = Nothing
            Static ApoyoAuxOrig As New CApoyo
            Static CoorXSusceptInsertPuntoOrigen As CPunto = Nothing

            alturaFinalCalculada = 0.0
            InsertadoPrimerNodoORIGApoyo = 0
            ApoyoOriginal = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)

            'Comprovamos si es el primer apoyo o el último para poder mover el ángulo hasta el final:
            If Not ApoyoOriginal.EsDeAngulo Then
                CoorXSusceptInsert = ApoyoOriginal.GetPrimerNodo.GetX + despX

                If CoorXSusceptInsert < MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)
                ElseIf CoorXSusceptInsert > MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)
                Else
                    CoorXSusceptInsertPuntoOrigen = CalcularPuntoDistanciaOrigen(ApoyoOriginal.GetPrimerNodo.GetX + despX, New CPunto)
                End If

                despX = CoorXSusceptInsertPuntoOrigen.GetX - ApoyoOriginal.GetPrimerNodo.GetX
            Else
                CoorXSusceptInsertPuntoOrigen = Nothing
            End If

            ' The final height is kept within the range from the minimum ground clearance up to
            ' 200. For example, a height of 190 with despY of 15 becomes 200, and despY becomes
            ' 10.
            If ApoyoOriginal.GetAltura + despY < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then
                alturaFinalCalculada = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
            Else
                If ApoyoOriginal.GetAltura + despY > 200 Then
                    alturaFinalCalculada = 200
                Else
                    alturaFinalCalculada = ApoyoOriginal.GetAltura + despY
                End If
            End If

            despY = alturaFinalCalculada - ApoyoOriginal.GetAltura

            If Not CoorXSusceptInsertPuntoOrigen Is Nothing And despX <> 0.0 Or despY <> 0.0 Then
                ApoyoOriginal.Clonar(ApoyoAuxOrig, False)

                'Actualizamos las coordenadas del punto origen del apoyo y la altura antes de mover los nodos vecinos del apoyo:
                If (Not CoorXSusceptInsertPuntoOrigen Is Nothing) And despX <> 0.0 Then
                    ApoyoOriginal.SetCoordenadasPrimerNodoPerfil(CoorXSusceptInsertPuntoOrigen.GetX, CoorXSusceptInsertPuntoOrigen.GetZ)
                End If

                ' The height is applied first, then both catenary ends are attached to the new
                ' second node. This step expects a catenary on each side of the pole.
                ModificarAlturaApoyoSIMODCatenarias(posicionApoyo, alturaFinalCalculada, False, True)
                ApoyoOriginal.GetCatenariaIZQ(-2).SetXMaxDER(ApoyoOriginal.GetSegundoNodo.GetX, ApoyoOriginal.GetSegundoNodo.GetZ)
                ApoyoOriginal.GetCatenariaDER(-2).SetXMinIZQ(ApoyoOriginal.GetSegundoNodo.GetX, ApoyoOriginal.GetSegundoNodo.GetZ)

                'Introducimos el nodo del apoyo en la lista de nodos con el orden correcto:
                InsertadoNodoApoyoEnPLista = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, ApoyoOriginal, InsertadoPrimerNodoORIGApoyo)

                'Comprovamos si existe alguna colisión entre catenarias y se calcula la altura a incrementar con el apoyo respecto a cada colisión añadiéndolo a la listaAlturaMinimaApoyo:
                If CalcularCatenariasTangenteAlTerreno(posicionApoyo, ListaNodosDetectarColision, sentidoDerechaInsertarCatenaria, True) Then
                    RedibujarApoyoYCatenariaPrimaria(ApoyoOriginal)
                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, True, True, Nothing, 0, True)

                    ' The plan view only moves for a nonzero X displacement on a pole that is not
                    ' an angle pole.
                    If despX <> 0.0 And Not ApoyoOriginal.EsDeAngulo Then
                        FPlanos.GetPlanta.MoverApoyo(posicionApoyo, despX, True)
                    End If
                Else
                    ' With no solution, the pole is restored from the copy made before the move,
                    ' without a message here.
                    ApoyoAuxOrig.Clonar(ApoyoOriginal, True)
                End If

                If InsertadoNodoApoyoEnPLista Then
                    ListaNodosDetectarColision.RemoveAt(InsertadoPrimerNodoORIGApoyo)
                End If
            End If
        End Sub
    End Class

End Module
