Option Compare Text

Partial Module MPerfil
    Partial Friend Class CPerfil

#Region "Atributos"
#End Region

#Region "Métodos Privados"
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Mueve el apoyo seleccionado al punto donde el usuario ha soltado el click
        '   ENTRADAS:   posicionApoyo           -> Posicion del apoyo en el listado de apoyos
        '               despX, despY            -> Desplazamientos del apoyo en X e Y
        '               forzar                  -> Forzar movimiento
        '   SALIDAS:    Boolean                 -> Devuelve TRUE si se ha movido el apoyo
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Friend Function MoverApoyoModoNormal(ByVal posicionApoyo As Integer, ByVal despX As Double, ByVal despY As Double, _
                                             Optional ByVal forzar As Boolean = False) As Boolean
            ' Static locals keep their values between calls on the same instance. This list and
            ' the backup below carry over from the previous move and are overwritten each time
            ' they are used.
            Static nodosTramoApoyo As New List(Of CPunto)                                                       'Listado de nodos del tramo del apoyo
            Static apoyoSeleccionadoTemp As New CApoyo                                                          'Reserva para el apoyo seleccionado
            ' Although static, this is reassigned on every call in one branch or the other, so no
            ' value from an earlier move is ever read.
            Static nuevoPuntoPinzamientoConductor As CPunto = Nothing                                           'Nuevo punto sobre el que pinzar el conductor
            Dim exito As Boolean = False                                                                        'Indica si se ha movido el apoyo
            Dim apoyoSeleccionado As CApoyo = Nothing                                                           'Referencia al apoyo seleccionado
            Dim insertarNodo As Boolean = False                                                                 'Indica si hay que insertar un nodo de apoyo en la lista, en la catenaria de la izquierda
            Dim insertarNodo2 As Boolean = False                                                                'Indica si hay que insertar un nodo de apoyo en la lista del tramo
            Dim idNuevoNodoEnPosX As Integer = 0                                                                'ID del nuevo nodo en la lista de nodos a detectar colisión
            Dim idNuevoNodoEnPosX2 As Integer = 0                                                               'ID del nuevo nodo en la lista de nodos del tramo
            Dim alturaMinimaCalculada As Double = Double.MaxValue                                               'Altura mínima de la catenaria calculada
            Dim nuevaAltura As Double = 0.0                                                                     'Nueva altura del apoyo
            Dim posX_AnteriorApoyo As Double                                                                    'Posicion en X del apoyo anterior
            Dim posX_ActualApoyo As Double                                                                      'Posicion en X del apoyo actual

            '----------------------------------------------------------------------------------------------------------------------------------------------------
            'SI EL EQUIPO ES DE TIPO ANGULO, SÓLO SE PUEDE MOVER EN EL EJE Y
            apoyoSeleccionado = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)
            posX_ActualApoyo = apoyoSeleccionado.GetPrimerNodo.GetX
            '----------------------------------------------------------------------------------------------------------------------------------------------------
            If ((Not apoyoSeleccionado.EsDeAngulo()) AndAlso (Not apoyoSeleccionado.EsPrimerOUltimoApoyo)) = True Then
                ' This holds the proposed new X, not the previous support's position. Angle
                ' supports and the first and last supports skip this branch, so the neighbours at
                ' posicionApoyo - 1 and + 1 always exist here.
                posX_AnteriorApoyo = apoyoSeleccionado.GetPrimerNodo.GetX + despX

                'Si no se cumple el limite de la distancia el apoyo cae en la ultima posicion posible que lo cumpla
                If posX_AnteriorApoyo < MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    nuevoPuntoPinzamientoConductor = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1).GetPrimerNodo.GetX + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)

                ElseIf posX_AnteriorApoyo > MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos Then
                    nuevoPuntoPinzamientoConductor = CalcularPuntoDistanciaOrigen(MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos, New CPunto)
                Else
                    nuevoPuntoPinzamientoConductor = CalcularPuntoDistanciaOrigen(apoyoSeleccionado.GetPrimerNodo.GetX + despX, New CPunto)
                End If

                'El desplazamiento del apoyo en X se calcula restando la nueva posicion X a la que y tenía el apoyo
                despX = nuevoPuntoPinzamientoConductor.GetX - apoyoSeleccionado.GetPrimerNodo.GetX
            Else
                ' Without a new point, X is never changed below, even when despX is not zero.
                nuevoPuntoPinzamientoConductor = Nothing
            End If
            '----------------------------------------------------------------------------------------------------------------------------------------------------
            'SI SE DESAPOYA ALGUN APOYO, SU NUEVA ALTURA NO PUEDE SER MENOR QUE LA DISTANCIA DEL CONDUCTOR AL TERRENO
            'SI SE QUIERE MOVER EN EL EJE Y UN APOYO POR ENCIMA DE 200m SE COLOCA AUTOMATICAMENTE EN 200
            '----------------------------------------------------------------------------------------------------------------------------------------------------
            If (apoyoSeleccionado.GetAltura + despY) < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then
                nuevaAltura = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
            ElseIf (apoyoSeleccionado.GetAltura + despY) > 200.0 Then
                nuevaAltura = 200.0
            Else
                nuevaAltura = apoyoSeleccionado.GetAltura + despY
            End If
            '----------------------------------------------------------------------------------------------------------------------------------------------------
            'SI SE HA MOVIDO EL APOYO HORIZONTALMENTE O SE OBLIGA A SU CÁLCULO, RECALCULAR LA INTERSECCIÓN DE LAS CATENARIAS
            'ADYACENTES AL APOYO A MOVER CON LOS NODOS DEL TRAMO
            '----------------------------------------------------------------------------------------------------------------------------------------------------
            If (Not nuevoPuntoPinzamientoConductor Is Nothing And despX <> 0.0) Or despY <> 0.0 Or forzar = True Then
                ' The support is backed up before any change, so a rejected move can restore its
                ' position and height in full.
                apoyoSeleccionado.Clonar(apoyoSeleccionadoTemp, False)
                If (Not nuevoPuntoPinzamientoConductor Is Nothing And despX <> 0.0) Then
                    apoyoSeleccionado.SetCoordenadasPrimerNodoPerfil(nuevoPuntoPinzamientoConductor.GetX, nuevoPuntoPinzamientoConductor.GetZ)
                End If
                ' The new height is applied before collision detection, so the check sees the
                ' moved geometry rather than the old one.
                Me.ModificarAlturaApoyoSIMODCatenarias(posicionApoyo, nuevaAltura, False, True)

                'SI EL APOYO A MOVER TIENE CATENARIAS, SE CALCULA SI SE HA PRODUCIDO ALGUNA COLISIÓN
                If Not apoyoSeleccionado.GetCatenariaIZQ(-2) Is Nothing Or Not apoyoSeleccionado.GetCatenariaDER(-2) Is Nothing Then
                    'Se inserta el nuevo nodo antes de detectar la colisión
                    insertarNodo = InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoSeleccionado, idNuevoNodoEnPosX)

                    'Se calcula si se ha producido colisión en las catenarias a la izquierda y a la derecha del apoyo seleccionado
                    Dim puntoColision As CPunto = New CPunto

                    ' The right span is tested only if the left span passed. Either collision
                    ' restores the support from the backup, skips the plan move and returns False.
                    If Not DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(apoyoSeleccionado.GetCatenariaIZQ(-2), ListaNodosDetectarColision, _
                                                                                 0, idNuevoNodoEnPosX, alturaMinimaCalculada, puntoColision, 0.0) Then
                        If Not DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(apoyoSeleccionado.GetCatenariaDER(-2), ListaNodosDetectarColision, _
                                                                                     idNuevoNodoEnPosX, ListaNodosDetectarColision.Count - 1, alturaMinimaCalculada, puntoColision, 0.0) Then
                            'Si no se ha detectado colisión, se calcula el listado de nodos del tramo
                            'y se redibujan la catenaria y el apoyo modificados
                            insertarNodo2 = InsertarNodoApoyoSinoExisteEnListaEnPosX(CalcularNodosTramoApoyo(posicionApoyo, nodosTramoApoyo, 0.0, False), apoyoSeleccionado, idNuevoNodoEnPosX2)
                            Me.RedibujarApoyoYCatenariaPrimaria(apoyoSeleccionado)
                            CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, True, True, nodosTramoApoyo, idNuevoNodoEnPosX2, True)
                            'Se mueve el apoyo en la planta
                            My.Forms.FPlanos.GetPlanta().MoverApoyo(posicionApoyo, despX, True)
                            If insertarNodo2 Then
                                nodosTramoApoyo.RemoveAt(idNuevoNodoEnPosX2)
                            End If
                            exito = True
                        Else
                            apoyoSeleccionadoTemp.Clonar(apoyoSeleccionado, True)
                        End If
                    Else
                        apoyoSeleccionadoTemp.Clonar(apoyoSeleccionado, True)
                    End If

                    ' The temporary node is removed on every path, whether or not a collision was
                    ' found.
                    If insertarNodo Then
                        ListaNodosDetectarColision.RemoveAt(idNuevoNodoEnPosX)
                    End If
                Else
                    ' A support with no spans has nothing to collide with, so it is redrawn and
                    ' moved in plan without a check.
                    Me.RedibujarApoyoYCatenariaPrimaria(apoyoSeleccionado)
                    My.Forms.FPlanos.GetPlanta().MoverApoyo(posicionApoyo, despX, True)
                    exito = True
                End If
            End If
            Return exito
        End Function

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Comprueba las distancias de todas las catenarias del perfil al suelo, en todos los apoyos
        '   ENTRADAS:   inmediato               -> Indica si la comprobación es inmediata
        '   SALIDAS:    Boolean                 -> Devuelve TRUE si no se han producido incidencias
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Friend Function ComprobarDistanciasCatenariasApoyos(Optional ByVal inmediato As Boolean = True) As Boolean
            Dim todoOK As Boolean = True
            ' Only odd positions 1, 3, 5 and so on are passed. Each call checks the spans on both
            ' sides of that position.
            For apoyo As Integer = 1 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Step 2
                If ComprobarDistanciasCatenariasSueloEnApoyo(apoyo, inmediato) = False Then
                    todoOK = False
                End If
            Next
            'REFRESCAR LA PANTALLA DE DIBUJO
            If inmediato Then
                ' Any error while refreshing the drawing is swallowed, so it never changes the
                ' returned result.
                Try
                    Me.GUI.Update()
                    Me.GUI.Refresh()
                Catch es As Exception
                End Try
            End If
            Return todoOK
        End Function

#End Region

#Region "Métodos Friend"
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Prepara los datos auxiliares antes de mover un apoyo
        '   ENTRADAS:   posApoyo        -> Posicion en el listado de apoyos del apoyo a mover
        '   SALIDAS:    
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Friend Sub PrepararPolilineasAntesdeMover(ByVal posApoyo As Integer)
            If Not MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo).GetCatenariaIZQ(-2) Is Nothing Or Not MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo).GetCatenariaDER(-2) Is Nothing Then
                ' Nodes are built only when the support has a span on either side. Otherwise the
                ' list keeps its previous contents.
                CalcularNodosTramoApoyo(posApoyo, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno(), True)
            End If
        End Sub

#End Region

#Region "Pruebas decidir si moverlo o no y donde"
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Calcula el punto de inters, en XY (Puntual), entre una catenaria y un cruzamiento con lineas
        '   ENTRADAS:   catenaria                   -> Catenaria, perteneciente al perfil, a estudiar
        '               datosCruzamientosLineas     -> Listado de cruzamientos con lineas, a comprobar
        '   SALIDAS:    CPunto                      -> Devuelve el punto de intersección entre la catenaria y el cruzamiento, Nothing si no se cortan
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Function CalcularInterseccionCatenariaConCruzLineas(ByRef catenaria As CCatenaria, ByRef datosCruzamientosLineas As List(Of CDatosTmpCruzLineas)) As CPunto
            ' Returns the first intersection found. Both loops stop as soon as pto is set, so
            ' later crossings are not examined.
            Dim pto As CPunto = Nothing
            Dim j As Integer = 0
            If Not catenaria Is Nothing Then
                'Barrido en listado de cruzamientos con lineas
                While pto Is Nothing And j < datosCruzamientosLineas.Count
                    'Se comprueba inicialmente si el rectángulo de extensión de la catenaria y el de la cruce se solapan
                    If catenaria.GetXMinIZQ.GetX <= datosCruzamientosLineas(j).GetMaximaDistancia AndAlso catenaria.GetXMaxDER.GetX >= datosCruzamientosLineas(j).GetMinimaDistancia Then
                        Dim i As Integer = 0
                        Dim m As Integer = 0
                        ' The crossing is held as Object, so the calls made on it are late-bound.
                        Dim cruzamiento As Object = datosCruzamientosLineas(j).GetCruzamientoLinea
                        ' The catenary equation uses the minimum or the maximum K, depending on
                        ' which one the span is drawn with.
                        Dim Kcat As Double = If(catenaria.GetEsKMinima, catenaria.GetKMinima, catenaria.GetKMaxima)                 'Calcular la K de la catenaria para obtener su ecuación de la curva
                        Dim x As Double = catenaria.GetXMinIZQ.GetX
                        Dim z As Double = catenaria.GetXMinIZQ.GetZ                                                                 'Calcular Z de cada punto de la catenaria
                        Dim PtosParaRecta As New List(Of CPunto)                              'Lista de punto para contruir la recta entre catenaria y cruz
                        Dim listaPtosPerfilCrucelinea As List(Of CPunto) = cruzamiento.GetEntidadPolilineaPerfil.GetListaPuntos()   'Lista de punto del perfil de la cruz
                        PtosParaRecta.Clear()
                        PtosParaRecta.Add(catenaria.GetXMinIZQ.Clonar())
                        ' The curve is sampled every 0.5 m from the span's left end up to the
                        ' smaller of the span's right end and the crossing's maximum X. Sampling
                        ' starts at the span's left end even when the crossing starts further
                        ' right.
                        x += 0.5
                        Dim xmax As Double = Math.Min(catenaria.GetXMaxDER.GetX, datosCruzamientosLineas(j).GetMaximaDistancia)
                        While x < xmax
                            ' The vertex is at GetPuntoOrigen, where cosh(0) = 1 gives z = z0. For
                            ' example, with K = 1000 and x 100 m from the vertex, cosh(0.1) ≈
                            ' 1.005004, so z ≈ z0 + 5.004.
                            z = Kcat * Math.Cosh((x - catenaria.GetPuntoOrigen.GetX) / Kcat) + catenaria.GetPuntoOrigen.GetZ - Kcat

                            PtosParaRecta.Add(New CPunto(x, 0, z))
                            x += 0.5
                        End While
                        ' The end point is added exactly at xmax, so the last partial step shorter
                        ' than 0.5 m is still covered.
                        z = Kcat * Math.Cosh((xmax - catenaria.GetPuntoOrigen.GetX) / Kcat) + catenaria.GetPuntoOrigen.GetZ - Kcat
                        PtosParaRecta.Add(New CPunto(xmax, 0, z))

                        'Recorre la lista de puntos para contruir la recta de la catenaria
                        i = 1
                        While pto Is Nothing And i < PtosParaRecta.Count
                            'Se recorre la lista de los puntos del perfil de la cruz para contruir la segunda recta a cortar
                            m = 1
                            While pto Is Nothing And m < cruzamiento.GetEntidadPolilineaPerfil.GetListaPuntos.Count
                                Dim xminr1 As Double = Math.Min(PtosParaRecta(i - 1).GetX, PtosParaRecta(i).GetX)
                                Dim xmaxr1 As Double = Math.Max(PtosParaRecta(i - 1).GetX, PtosParaRecta(i).GetX)
                                Dim zminr1 As Double = Math.Min(PtosParaRecta(i - 1).GetZ, PtosParaRecta(i).GetZ)
                                Dim zmaxr1 As Double = Math.Max(PtosParaRecta(i - 1).GetZ, PtosParaRecta(i).GetZ)

                                ' Crossing segments lying wholly above, below, left or right of
                                ' the current catenary chord are skipped before the exact line
                                ' intersection is computed.
                                If Not (listaPtosPerfilCrucelinea(m - 1).GetZ < zminr1 AndAlso listaPtosPerfilCrucelinea(m).GetZ < zminr1 OrElse _
                                        listaPtosPerfilCrucelinea(m - 1).GetZ > zmaxr1 AndAlso listaPtosPerfilCrucelinea(m).GetZ > zmaxr1 OrElse _
                                        listaPtosPerfilCrucelinea(m - 1).GetX < xminr1 AndAlso listaPtosPerfilCrucelinea(m).GetX < xminr1 OrElse _
                                        listaPtosPerfilCrucelinea(m - 1).GetX > xmaxr1 AndAlso listaPtosPerfilCrucelinea(m).GetX > xmaxr1) Then

                                    pto = Me.CalcularInterseccionEntre2Rectas(PtosParaRecta(i - 1), PtosParaRecta(i), listaPtosPerfilCrucelinea(m - 1), listaPtosPerfilCrucelinea(m), True)
                                End If
                                m += 1
                            End While
                            i += 1
                        End While
                    End If
                    j += 1
                End While
            End If
            Return pto
        End Function

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Calcula si las catenarias del apoyo se cruzan con algún cruzamiento con líneas de M.T. y devuelve los puntos de intersección
        '   ENTRADAS:   apoyo       -> Apoyo a comprobar
        '               inmediato   -> Indica si la comprobación es inmediata
        '   SALIDAS:    
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Sub CalcularInterseccionCatenariasApoyoConCruzLineas(ByRef apoyo As CApoyo, Optional ByVal inmediato As Boolean = True)
            'Si no se está en modo Datos de Vano, se calculan los cruzamientos con líneas de M.T.
            If Not MConfiguracionEjecutable.General.EsModoDatosVano Then
                Dim cruzLineasCrearApoyo As New List(Of CDatosTmpCruzLineas)

                'Barrido de cruzamientos de todos los equipos
                For Each cruzamiento As CCruzMadre In MConfiguracionEjecutable.General.GetListadoCruzamientos
                    ' Only crossings of type Linea, TDT and LineaBT are collected, each with its X
                    ' range for the quick reject.
                    Dim distMin, distMax As Double
                    Select Case cruzamiento.GetTipoCruzamiento
                        Case CGlobales.EnumTipoCruzMadre.Linea, CGlobales.EnumTipoCruzMadre.TDT, CGlobales.EnumTipoCruzMadre.LineaBT
                            Me.CalcularDistanciasMinimasYMaximasCruzLineas(cruzamiento, distMin, distMax)
                            cruzLineasCrearApoyo.Add(New CDatosTmpCruzLineas(cruzamiento, distMin, distMax))
                    End Select
                Next

                ' When no line-type crossing exists, no span is tested or recoloured.
                If cruzLineasCrearApoyo.Count > 0 Then
                    'Se comprueba si el cruzamiento afecta a la catenaria IZQ del apoyo
                    If apoyo.CantidadDeCatenariasIZQ = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables Then
                        'Se recupera la primera catenaria a la izquierda del apoyo
                        If Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetPrimeraCatenariaALaIZQ, cruzLineasCrearApoyo) Is Nothing AndAlso Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetUltimaCatenariaALaIZQ, cruzLineasCrearApoyo) Is Nothing Then
                        Else
                            'Si alguna de las catenarias tiene afección con algún cruzamiento con líneas
                            For Each cat As CCatenaria In apoyo.GetCatenariasIZQ
                                'Se calcula si las catenarias colisionan con cruzamientos con líneas
                                If Not cat Is Nothing AndAlso Not CalcularInterseccionCatenariaConCruzLineas(cat, cruzLineasCrearApoyo) Is Nothing Then
                                    ' This routine only ever turns spans red. It never restores
                                    ' the colour of a span that no longer crosses.
                                    Me.CambiarColorEntidadCatenaria(cat, CGlobales.EnumColoresCAD.Rojo, inmediato)
                                    ' An ID of -1 means the span has no drawing entity, so
                                    ' visibility is not set for it.
                                    If inmediato AndAlso cat.GetIDGUI <> -1 Then
                                        GUI.EntityPutVisible(cat.GetIDGUI, True)
                                    End If
                                End If
                            Next
                        End If
                    End If
                    'Se comprueba si el cruzamiento afecta a la catenaria DER del apoyo
                    If apoyo.CantidadDeCatenariasDER = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables Then
                        'Se recupera la primera catenaria a la derecha del apoyo
                        If Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetPrimeraCatenariaALaDER, cruzLineasCrearApoyo) Is Nothing AndAlso Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetUltimaCatenariaALaDER, cruzLineasCrearApoyo) Is Nothing Then
                        Else
                            'Si alguna de las catenarias tiene afección con algún cruzamiento con líneas
                            For Each cat As CCatenaria In apoyo.GetCatenariasDER
                                'Se calcula si las catenarias colisionan con cruzamientos con líneas
                                If Not cat Is Nothing AndAlso Not CalcularInterseccionCatenariaConCruzLineas(cat, cruzLineasCrearApoyo) Is Nothing Then
                                    Me.CambiarColorEntidadCatenaria(cat, CGlobales.EnumColoresCAD.Rojo, inmediato)
                                    If inmediato AndAlso cat.GetIDGUI <> -1 Then
                                        GUI.EntityPutVisible(cat.GetIDGUI, True)
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        End Sub

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Calcula las catenarias de todos los apoyos del perfil que intersectan con cruzamientos con líneas de M.T.
        '   ENTRADAS:   inmediato   -> Indica si el cambio es inmediato
        '   SALIDAS:    
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Sub CalcularInterseccionCatenariasApoyosConCruzLineas(Optional ByVal inmediato As Boolean = True)
            'Si no se está en modo Datos de Vano, se calculan los cruzamientos con líneas de M.T.
            If Not MConfiguracionEjecutable.General.EsModoDatosVano Then
                Dim cruzLineasCrearApoyo As New List(Of CDatosTmpCruzLineas)

                'Barrido de cruzamientos de todos los equipos
                For Each cruzamiento As CCruzMadre In MConfiguracionEjecutable.General.GetListadoCruzamientos
                    Dim distMin, distMax As Double
                    Select Case cruzamiento.GetTipoCruzamiento
                        Case CGlobales.EnumTipoCruzMadre.Linea, CGlobales.EnumTipoCruzMadre.TDT, CGlobales.EnumTipoCruzMadre.LineaBT
                            Me.CalcularDistanciasMinimasYMaximasCruzLineas(cruzamiento, distMin, distMax)
                            cruzLineasCrearApoyo.Add(New CDatosTmpCruzLineas(cruzamiento, distMin, distMax))
                    End Select
                Next

                If cruzLineasCrearApoyo.Count > 0 Then
                    Dim apoyo As CApoyo = Nothing
                    'Barrido en todos los apoyos del perfil
                    For i As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                        apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(i)

                        'Se comprueba si el cruzamiento afecta a la catenaria DER del apoyo
                        If apoyo.CantidadDeCatenariasDER = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables Then
                            'Se recupera la primera catenaria a la derecha del apoyo
                            If Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetCatenariaDER(-2), cruzLineasCrearApoyo) Is Nothing AndAlso _
                            Me.CalcularInterseccionCatenariaConCruzLineas(apoyo.GetCatenariasDER()(apoyo.GetCatenariasDER.Count() - 1), cruzLineasCrearApoyo) Is Nothing Then
                            Else
                                'Si alguna de las catenarias tiene afección con algún cruzamiento con líneas
                                For Each cat As CCatenaria In apoyo.GetCatenariasDER
                                    'Se calcula si las catenarias colisionan con cruzamientos con líneas
                                    If Not cat Is Nothing AndAlso Not CalcularInterseccionCatenariaConCruzLineas(cat, cruzLineasCrearApoyo) Is Nothing Then
                                        Me.CambiarColorEntidadCatenaria(cat, CGlobales.EnumColoresCAD.Rojo, inmediato)
                                        If inmediato AndAlso cat.GetIDGUI <> -1 Then
                                            GUI.EntityPutVisible(cat.GetIDGUI, True)
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            End If
        End Sub

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Comprueba las distancias de las catenarias del perfil al suelo, para el apoyo Friende(Par)
        '              y sus contiguos (Impar - 1 y Impar + 1)
        '   ENTRADAS:   posApoyo                -> Posición del apoyo par
        '               inmediato               -> Indica si la comprobación es inmediata
        '   SALIDAS:    Boolean                 -> Devuelve TRUE si las catenarias cumplen la distancia
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Friend Function ComprobarDistanciasCatenariasSueloEnApoyo(ByVal posApoyo As Integer, Optional ByVal inmediato As Boolean = True) As Boolean
            Dim todoOK As Boolean = True
            'Si no se está en modo Datos de Vano, se calcula si las catenarias cumplen las distancia a Suelo
            If Not MConfiguracionEjecutable.General.EsModoDatosVano Then
                Dim apoyoEncima As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo) 'Apoyo sobre el que se está pinchando para moverlo
                Dim ptoColisionTemp As New CPunto                                                       'Punto de colisión temporal para poder obtener la altura mínima
                ' One minimum is shared by all spans on both sides, so it ends as the lowest value
                ' found over the whole support.
                Dim distMinima As Double = Double.MaxValue                                              'Distancia mínima que tiene que haber entre las catenarias y el suelo
                Dim nodoAInsertar As Integer = 0                                                        'Posicion donde quedará insertado el nodo

                ' Unlike MoverApoyoModoNormal, this rebuilds the shared node list from scratch and
                ' leaves the support node inserted. A later move therefore starts from this list
                ' unless PrepararPolilineasAntesdeMover is called again.
                If apoyoEncima.GetCatenariaIZQ(-2) IsNot Nothing OrElse apoyoEncima.GetCatenariaDER(-2) IsNot Nothing Then
                    'Inicialmente se inserta el nodo del apoyo seleccionado en el listado de nodos
                    ListaNodosDetectarColision.Clear()
                    CalcularNodosTramoApoyo(posApoyo, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno(), True)
                    InsertarNodoApoyoSinoExisteEnListaEnPosX(ListaNodosDetectarColision, apoyoEncima, nodoAInsertar)

                    'Se obtienen las catenarias del apoyo encima
                    'REALIZAR BARRIDO PARA CADA TRAMO
                    For Each tramo As CCatenaria In apoyoEncima.GetCatenariasIZQ
                        If Not tramo Is Nothing Then
                            ' The left spans are checked against nodes up to the support node, and
                            ' the right spans against the nodes from it to the end.
                            If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(tramo, ListaNodosDetectarColision, 0, nodoAInsertar, distMinima, ptoColisionTemp, 0.0) Then
                                Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.Rojo, inmediato)
                                If inmediato Then
                                    GUI.EntityPutVisible(tramo.GetIDGUI, True)
                                End If
                                todoOK = False
                            Else
                                ' A span that now clears the ground loses any red colour, whatever
                                ' made it red. This includes a red set by the crossing-line check,
                                ' so that check has to run after this one for its marks to
                                ' survive.
                                If tramo.GetColor = CGlobales.EnumColoresCAD.Rojo Then
                                    If tramo.GetEsKMinima Then
                                        Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.CompuestoPCurvasCaten, inmediato)
                                    Else
                                        Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.PuntoDeApoyo, inmediato)
                                    End If
                                End If
                            End If
                        End If
                    Next

                    For Each tramo As CCatenaria In apoyoEncima.GetCatenariasDER
                        If Not tramo Is Nothing Then
                            If DetectarColisionYCalcularAlturaMinimaCatenariaEnTramo(tramo, ListaNodosDetectarColision, nodoAInsertar, ListaNodosDetectarColision.Count - 1, distMinima, ptoColisionTemp, 0.0) Then
                                Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.Rojo, inmediato)
                                If inmediato Then
                                    GUI.EntityPutVisible(tramo.GetIDGUI, True)
                                End If
                                todoOK = False
                            Else
                                If tramo.GetColor = CGlobales.EnumColoresCAD.Rojo Then
                                    If tramo.GetEsKMinima Then
                                        Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.CompuestoPCurvasCaten, inmediato)
                                    Else
                                        Me.CambiarColorEntidadCatenaria(tramo, CGlobales.EnumColoresCAD.PuntoDeApoyo, inmediato)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
            Return todoOK
        End Function

#End Region

#Region "Funciones de Comprobaciones"
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' DESCRIPCION: Calcula las distancias mínima y máxima de la cruz en el eje X
        '   ENTRADAS:   cruz                    -> Cruzamiento a estudiar
        '               distMin                 -> Distancia mínima (por referencia)
        '               distMax                 -> Distancia máxima (por referencia)
        '   SALIDAS:    Una vez obtenidas las distancias se
        '               calculará si existe colisión con otros elementos
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Private Sub CalcularDistanciasMinimasYMaximasCruzLineas(ByRef cruz As Object, ByRef distMin As Double, ByRef distMax As Double)
            ' The starting values are the extremes, so any point sets both limits. For points at X
            ' 40, 75 and 60, the range is 40 to 75.
            distMin = Double.MaxValue
            distMax = Double.MinValue

            For Each pto As CPunto In cruz.GetEntidadPolilineaPerfil.GetListaPuntos
                If pto.GetX < distMin Then
                    distMin = pto.GetX
                End If
                If pto.GetX > distMax Then
                    distMax = pto.GetX
                End If
            Next
        End Sub

#End Region

    End Class
End Module
