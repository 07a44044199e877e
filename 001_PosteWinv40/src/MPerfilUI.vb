' Draws and loads a terrain profile for a power-line design. It draws the terrain trace, vertical
' reference lines, a minimum-clearance line, the supports with their labels and catenaries, and a
' catenary that is being positioned interactively, all through the shared GUI drawing object.
' Points are kept in real coordinates and converted with
' CoordenadaXSegunEscala/CoordenadaZSegunEscala when drawn, with the profile's Z on the drawing's
' vertical axis. Most drawing routines take an inmediato or dibujar flag, so DibujarPerfil can add
' every entity first and update the view once. Loading reads a [USUARIO] section and then a
' [PERFIL] section from one reader, in that order, into the global trazado list.
Option Compare Text

Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas


Partial Module MPerfil

    Partial Class CPerfil

#Region "Declaraciones globales internas en GUI"
#End Region

#Region "Métodos para dibujar y redibujar elementos del perfil"

        ''' <summary>
        ''' Makes sure the node list has a node at the support's X, and reports through
        ''' posNodoInsertado where that node sits. Angle supports never get a new node. When a node
        ''' is inserted, the list needs at least two nodes, because the new point is taken on the
        ''' line through two neighbours.
        ''' </summary>
        Private Function InsertarNodoApoyoSinoExisteEnListaEnPosX(ByRef ListaNodosTramoApoyo As List(Of CPunto),
                                                            ByRef apoyo As CApoyo,
                                                            ByRef posNodoInsertado As Integer) As Boolean
            Dim nuevoNodo As CPunto
            Dim m, n As Double

            ' Scans to the first node whose X is not below the support's X, stopping at the last
            ' index. For nodes at X 0, 10 and 20 and a support at 15, the scan stops at 2.
            posNodoInsertado = 0
            While ListaNodosTramoApoyo(posNodoInsertado).GetX() < apoyo.GetPrimerNodo().GetX() And
                  posNodoInsertado < ListaNodosTramoApoyo.Count - 1
                posNodoInsertado = posNodoInsertado + 1
            End While

            If Not apoyo.EsDeAngulo() Then
                'Antes de introducir el apoyo tengo que comprobar que el apoyo esta entre algún nodo que forma
                'el perfil. Si no, tendré que introducir un nuevo nodo en esa posición y de esa manera ajustar
                'el tamaño del perfil para que empiece y acabe en el mismo punto del terreno.
                ' A node already at the support's X is used as it is: nothing is inserted, so False
                ' tells the callers there is no node of theirs to remove afterwards.
                If ListaNodosTramoApoyo(posNodoInsertado).GetX() = apoyo.GetPrimerNodo().GetX() Then Return False
                ' A support before the first node still needs two nodes for the line, so nodes 0
                ' and 1 are used and the point is extrapolated.
                If posNodoInsertado = 0 Then posNodoInsertado = posNodoInsertado + 1
                nuevoNodo = Nothing
                CalcularFormulaRecta(ListaNodosTramoApoyo.Item(posNodoInsertado - 1),
                                            ListaNodosTramoApoyo.Item(posNodoInsertado), m, n, False)
                ' The new node lies on the straight line through the two bracketing nodes at the
                ' support's X. It is inserted in X order, and True is returned whenever a node was
                ' inserted.
                nuevoNodo = ObtenerPuntoDeLaRecta(m, n, apoyo.GetPrimerNodo().GetX(), New CPunto, False)
                ' The scan only stops on a smaller X at the last node, so the support lies past
                ' the end. The position moves one step so the node is appended. For a support at
                ' 25 with nodes at 10 and 20, the line through them is extended and the node goes
                ' last.
                If ListaNodosTramoApoyo(posNodoInsertado).GetX() < apoyo.GetPrimerNodo().GetX() Then posNodoInsertado += 1
                ListaNodosTramoApoyo.Insert(posNodoInsertado, nuevoNodo)
                Return True
            Else '...si es de ángulo no hago nada, ya que si no hay nodo en el perfil, no introduzco el apoyo.
                Return False
            End If
        End Function

        ''' <summary>
        ''' Redraws only when the trace has at least two points, wiping every drawn entity before
        ''' drawing everything again.
        ''' </summary>
        Friend Sub ReDibujar(Optional ByVal zoomTodo As Boolean = True)
            'Compruebo que existe un perfil trazado.
            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
                EliminarTodoEnGUI()
                DibujarPerfil(zoomTodo)
            End If
        End Sub

        ''' <summary>
        ''' The crossing-entity list is emptied together with the drawing so it holds nothing from
        ''' the previous drawing.
        ''' </summary>
        Private Sub EliminarTodoEnGUI()
            GUI.Purge(0)
            Me.listadoEntidadesCruzamientos.Clear()
        End Sub

        Private Sub DibujarTrazaPerfil(Optional ByVal inmediato As Boolean = True)
            Dim puntoOrigen As CPunto
            Dim punto As CPunto
            Dim CotaMin As Double
            Dim CotaSubSuelo As Double

            puntoOrigen = MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas()
            punto = puntoOrigen

            ' Clears any pending vertices first, so the polygon holds only the terrain points and
            ' the two subsoil corners.
            GUI.ClearVertices()
            CotaMin = puntoOrigen.GetZ()
            For Each topografico As CPuntoTopografico In MConfiguracionEjecutable.General.GetTrazadoPerfil
                punto = topografico.GetCoordenadas()
                If punto.GetZ() < CotaMin Then
                    CotaMin = punto.GetZ()
                End If
                'Dibujo el perfil.
                GUI.AddVertex(CoordenadaXSegunEscala(punto.GetX()), CoordenadaZSegunEscala(punto.GetZ()), punto.GetY())
            Next

            ' This reduces to CotaMin - 20: with a lowest terrain Z of 100 the subsoil line lies
            ' at 80. Using the lowest Z keeps the polygon bottom under every terrain point.
            CotaSubSuelo = punto.GetZ() - (punto.GetZ() - CotaMin) - 20
            'Dibujo una polilinea que simula la cota de subsuelo.
            GUI.AddVertex(CoordenadaXSegunEscala(punto.GetX()), CoordenadaZSegunEscala(CotaSubSuelo), punto.GetY())
            ' The corners under the last and then the first point close the polygon back towards
            ' the start, in reverse X order.
            GUI.AddVertex(CoordenadaXSegunEscala(puntoOrigen.GetX()),
                          CoordenadaZSegunEscala(CotaSubSuelo),
                          puntoOrigen.GetY())

            ' The polygon ID is kept in TrazaID so the trace can be found again later.
            Me.TrazaID = GUI.AddPolygon(32, -1)
            GUI.EntityPutBordColor(Me.TrazaID, 248)
            GUI.PlinePutWidth(Me.TrazaID, 0.4)
            'Dibujo las lineas verticales.
            Me.DibujarLineasVerticales(CotaSubSuelo)
            GUI.ClearVertices()
            If inmediato Then
                GUI.Update()
            End If
        End Sub

        ''' <summary>
        ''' Recomputes the profile variables first, then adds every entity without updating and
        ''' updates the view once near the end. A one-point trace is drawn as a single point
        ''' instead.
        ''' </summary>
        Private Sub DibujarPerfil(Optional ByVal zoomTodo As Boolean = True)
            Dim puntoUnico As CPunto

            ReCalcularVar()
            If Me.CantidadPuntosTopograficos > 0 Then
                'Dibujo el perfil.
                If Me.CantidadPuntosTopograficos > 1 Then
                    ' The draw order sets the default stacking. ApoyosYCatenariasEnPrimerPlano
                    ' runs after the update to bring supports and catenaries to the front.
                    CrearBolaPerfil()
                    DibujarDistMinCondTerreno(False)
                    DibujarApoyos(False)
                    Me.DibujarTrazaPerfil(True)
                    CrearEntidadesCruzamientos(Nothing, False)
                    DibujarEntidad(Me.bolaPerfil, False)
                Else
                    ' The single point is placed at its X and Z as stored, without the scale
                    ' conversion used by the other entities.
                    puntoUnico = MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas()
                    Me.TrazaID = GUI.AddPoint(puntoUnico.GetX(), puntoUnico.GetZ(), 0)
                    GUI.EntityPutColor(Me.TrazaID, 248)
                End If
                GUI.ClearVertices()
            End If
            If zoomTodo Then
                FPlanos.ZoomTodo(GUI)
            End If
            GUI.Update()
            Me.ApoyosYCatenariasEnPrimerPlano()
            GUI.Refresh()
        End Sub

        ''' <summary>
        ''' Draws one line per interior point, from the terrain down to the subsoil level, and keeps
        ''' the IDs in lineasVerticalesID. That list is emptied first so it only holds the current
        ''' lines.
        ''' </summary>
        Private Sub DibujarLineasVerticales(ByVal cotaSubSuelo As Double)
            Dim CoordTop As CPunto

            Me.lineasVerticalesID.Clear()
            GUI.ClearVertices()
            ' The first and last points are skipped because the polygon's own side edges already
            ' join them to the subsoil. With two points, no line is drawn.
            For i As Integer = 1 To CantidadPuntosTopograficos() - 2
                CoordTop = MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(i).GetCoordenadas()
                Me.lineasVerticalesID.Add(GUI.AddLine(CoordenadaXSegunEscala(CoordTop.GetX()),
                                                      CoordenadaZSegunEscala(CoordTop.GetZ()), CoordTop.GetY(),
                                                      CoordenadaXSegunEscala(CoordTop.GetX()),
                                                      CoordenadaZSegunEscala(cotaSubSuelo), CoordTop.GetY()))
                GUI.EntityPutColor(Me.lineasVerticalesID.Last, 248)
                GUI.ClearVertices()
            Next
        End Sub

        ''' <summary>
        ''' Draws a dashed polyline following the terrain, raised by the minimum conductor-to-ground
        ''' distance. With Z 100 and a distance of 7, the vertex sits at scaled Z 107.
        ''' </summary>
        Private Sub DibujarDistMinCondTerreno(Optional ByVal dibujar As Boolean = False)
            Dim distMinCondTerreno As Object
            Dim coordTop As CPuntoTopografico

            If (MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1) Then
                distMinCondTerreno = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
                GUI.ClearVertices()
                ' The dashed linetype is set only around this polyline. It is restored to
                ' "Continuous" afterwards so later entities are not drawn dashed.
                GUI.SetCurLinetypeByName("TRAZOSX2")
                For Each coordTop In MConfiguracionEjecutable.General.GetTrazadoPerfil
                    GUI.AddVertex(CoordenadaXSegunEscala(coordTop.GetCoordenadas().GetX()),
                              CoordenadaZSegunEscala(coordTop.GetCoordenadas().GetZ() + distMinCondTerreno), 0)
                Next
                Me.lineaDistMinCondTerrenoID = GUI.AddPolyline(0, 0)
                GUI.EntityPutColor(Me.lineaDistMinCondTerrenoID, 1)
                GUI.SetCurLinetypeByName("Continuous")
                If dibujar Then
                    GUI.Update()
                End If
            Else
                ' -1 marks that there is no clearance line in the drawing, as happens for traces
                ' with fewer than two points.
                Me.lineaDistMinCondTerrenoID = -1
            End If
        End Sub

        ''' <summary>
        ''' Replaces the clearance line after the distance changes, then rechecks catenary
        ''' clearances and crossings. Those later calls run with True, so the view is updated there
        ''' rather than by DibujarDistMinCondTerreno.
        ''' </summary>
        Friend Sub ReDibujarDisMinConTerreno()
            Me.EliminarDistMinCondTerreno(True)
            Me.DibujarDistMinCondTerreno()
            ComprobarDistanciasCatenariasApoyos(True)
            CalcularInterseccionCatenariasApoyosConCruzLineas(True)
        End Sub

        ''' <summary>
        ''' Raises any support shorter than the minimum ground distance to exactly that distance.
        ''' With a distance of 7, a support of height 6 becomes 7 and one of 8 is unchanged.
        ''' </summary>
        Private Sub ComprobarYSubirApoyosAlturaMinima()
            For i As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                If MConfiguracionEjecutable.General.GetListadoApoyos.Item(i).GetAltura() < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then
                    ModificarAlturaApoyoSIMODCatenarias(i, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, True, True)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Draws one support and everything attached to it without updating in between, then
        ''' updates once if inmediato is set. A Nothing support draws nothing.
        ''' </summary>
        Private Sub DibujarApoyo(ByRef apoyo As CApoyo,
                                 ByVal dibujarCatenariaIZQ As Boolean, ByVal dibujarCatenariaDER As Boolean,
                                 Optional ByVal conDetalles As Boolean = False, Optional ByVal inmediato As Boolean = True)
            Dim pline As CPolilinea
            Dim catenaria As CCatenaria

            If apoyo IsNot Nothing Then
                'Dibujo el apoyo.
                DibujarEntidad(apoyo.GetEntidadApoyo(), False)
                If apoyo.GetDenominacionGUI IsNot Nothing Then
                    DibujarEntidad(apoyo.GetDenominacionGUI(), False)
                End If
                ' The flag's two outlines and two fills are drawn only when its text exists, so
                ' all five are expected to exist together.
                If apoyo.GetBanderaTextoGUI IsNot Nothing Then
                    DibujarEntidad(apoyo.GetBanderaTextoGUI(), False)
                    DibujarEntidad(apoyo.GetBandera1PerfilGUI(), False)
                    DibujarEntidad(apoyo.GetBandera1RellenoGUI(), False)
                    DibujarEntidad(apoyo.GetBandera2PerfilGUI(), False)
                    DibujarEntidad(apoyo.GetBandera2RellenoGUI(), False)
                End If

                'Dibujo la cabeza del apoyo.
                If apoyo.GetCabezaApoyo IsNot Nothing Then
                    For Each pline In apoyo.GetCabezaApoyo
                        DibujarEntidad(pline, False)
                    Next
                End If

                'Dibujo la catenaria izquierda que tiene el apoyo.
                If dibujarCatenariaIZQ Then
                    For Each catenaria In apoyo.GetCatenariasIZQ
                        DibujarCatenaria(catenaria, conDetalles, False)
                    Next
                End If
                'Dibujo la catenaria derecha que tiene el apoyo.
                If dibujarCatenariaDER Then
                    ' Each support may hold several catenaries per side, and all of them are
                    ' drawn.
                    For Each catenaria In apoyo.GetCatenariasDER
                        DibujarCatenaria(catenaria, conDetalles, False)
                    Next
                End If
                ' The comment is drawn last of the support's parts, before the optional update.
                DibujarComentarioApoyo(apoyo, False)
                If inmediato Then
                    GUI.Update()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Keeps the comment entity in line with the comment text. A new entity (ID -1) is drawn,
        ''' and an existing one has its text and position rewritten. Empty text removes the comment
        ''' instead.
        ''' </summary>
        Private Sub RedibujarComentarioApoyoGUI(ByRef apoyo As CApoyo, Optional ByVal inmediato As Boolean = True)
            If apoyo.GetComentarioGUI IsNot Nothing Then
                If Not String.IsNullOrEmpty(apoyo.GetComentario) Then
                    apoyo.CrearOActualizarPosicionTextoComentarioGUI()
                    If apoyo.GetComentarioGUI.GetID = -1 Then
                        DibujarEntidad(apoyo.GetComentarioGUI(), False)
                        If inmediato Then
                            GUI.Update()
                        End If
                    Else
                        ' An existing comment is changed in the drawing only when inmediato is
                        ' True; otherwise only its stored position is recalculated.
                        If inmediato Then
                            GUI.MTextPutText(apoyo.GetComentarioGUI.GetID(), apoyo.GetComentarioGUI.GetTexto())
                            GUI.MTextPutPoint(apoyo.GetComentarioGUI.GetID(),
                                              CoordenadaXSegunEscala(apoyo.GetComentarioGUI.GetPosicion.GetX()),
                                              CoordenadaZSegunEscala(apoyo.GetComentarioGUI.GetPosicion.GetZ()), 0)
                        End If
                    End If
                Else
                    EliminarComentarioApoyo(apoyo, inmediato)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Updates the denomination text and moves the flag parts by the same amount the text
        ''' moved, so the flag stays attached to it.
        ''' </summary>
        Private Sub RedibujarDenominacionApoyoGUI(ByRef apoyo As CApoyo, Optional ByVal inmediato As Boolean = True)
            ' Static, so these coordinates keep their values from one call to the next.
            Static x_ini, y_ini, z_ini As Double
            Static x_fin, y_fin, z_fin As Double

            If apoyo.GetDenominacionGUI IsNot Nothing Then
                If Not String.IsNullOrEmpty(apoyo.GetDenominacion) Then
                    apoyo.CrearOActualizarPosicionTextoDenominacionGUI()
                    If apoyo.GetDenominacionGUI.GetID = -1 Then
                        DibujarEntidad(apoyo.GetDenominacionGUI(), False)
                    Else
                        ' The text's insertion point is read before and after it is rewritten and
                        ' moved, to measure the move.
                        GUI.MTextGetPoint(apoyo.GetDenominacionGUI.GetID(), x_ini, y_ini, z_ini)
                        GUI.MTextPutText(apoyo.GetDenominacionGUI.GetID(), apoyo.GetDenominacionGUI.GetTexto())
                        GUI.MTextPutPoint(apoyo.GetDenominacionGUI.GetID(), CoordenadaXSegunEscala(apoyo.GetDenominacionGUI.GetPosicion.GetX()), CoordenadaZSegunEscala(apoyo.GetDenominacionGUI.GetPosicion.GetZ()), 0)
                        GUI.MTextGetPoint(apoyo.GetDenominacionGUI.GetID(), x_fin, y_fin, z_fin)
                        ' The start values now hold old minus new. With an old X of 10 and a new X
                        ' of 14 this gives -4, and the flags are moved by +4.
                        x_ini -= x_fin
                        y_ini -= y_fin
                        z_ini -= z_fin
                    End If
                    If apoyo.GetBanderaTextoGUI IsNot Nothing Then
                        If apoyo.GetBanderaTextoGUI.GetID = -1 Then
                            DibujarEntidad(apoyo.GetBanderaTextoGUI(), False)
                            DibujarEntidad(apoyo.GetBandera1PerfilGUI(), False)
                            DibujarEntidad(apoyo.GetBandera1RellenoGUI(), False)
                            DibujarEntidad(apoyo.GetBandera2PerfilGUI(), False)
                            DibujarEntidad(apoyo.GetBandera2RellenoGUI(), False)
                        Else
                            ' The five flag parts are selected together so one SelMove shifts them
                            ' all, then the selection is cleared.
                            GUI.SelectEntity(apoyo.GetBanderaTextoGUI.GetID(), -1)
                            GUI.SelectEntity(apoyo.GetBandera1PerfilGUI.GetID(), -1)
                            GUI.SelectEntity(apoyo.GetBandera1RellenoGUI.GetID(), -1)
                            GUI.SelectEntity(apoyo.GetBandera2PerfilGUI.GetID(), -1)
                            GUI.SelectEntity(apoyo.GetBandera2RellenoGUI.GetID(), -1)
                            GUI.SelMove(-x_ini, -y_ini, -z_ini)
                            GUI.SelClear()
                        End If
                    End If
                    If inmediato Then
                        GUI.Update()
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Draws every support without left catenaries, with right catenaries and details, using
        ''' the caller's inmediato flag for each support.
        ''' </summary>
        Private Sub DibujarApoyos(Optional ByVal inmediato As Boolean = True)
            Dim apoyo As CApoyo
            For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                DibujarApoyo(apoyo, False, True, True, inmediato)
            Next
        End Sub

        ''' <summary>
        ''' The view is updated even when no catenary is being positioned.
        ''' </summary>
        Friend Sub VisibilidadCatenariaAPosicionar(ByVal visible As Boolean)
            If Not Me.catenariaAPosicionar Is Nothing Then
                GUI.EntityPutVisible(Me.catenariaAPosicionar.GetIDGUI(), visible)
            End If
            GUI.Update()
        End Sub

        ''' <summary>
        ''' Builds the catenary the user is about to place, with its vertex at Xv, Zv and parameter
        ''' k, marks it as preferred and draws it immediately.
        ''' </summary>
        Friend Sub CrearYDibujarCatenariaAPosicionar(ByVal k As Double,
                                                     ByVal vano As Double, ByVal numNodos As Integer, ByVal Xv As Double, ByVal Zv As Double)
            Me.catenariaAPosicionar = New CCatenaria(Xv, Zv, k, 1000)
            Me.catenariaAPosicionar.SetEsPreferente(True) 'True rojo, False Verde.
            DibujarCatenaria(Me.catenariaAPosicionar, False, True)
        End Sub

        ''' <summary>
        ''' xPos and zPos are in drawing coordinates. The entity is moved by their difference from
        ''' the current scaled origin, then the origin is stored back in real coordinates.
        ''' </summary>
        Friend Sub DesplazarCatenariaAPosicionar(ByVal xPos As Double, ByVal zPos As Double)
            If Not Me.catenariaAPosicionar Is Nothing Then
                GUI.EntityMove(Me.catenariaAPosicionar.GetIDGUI(),
                               xPos - MFuncionesGenericas.CoordenadaXSegunEscala(Me.catenariaAPosicionar.GetPuntoOrigen.GetX()),
                               zPos - MFuncionesGenericas.CoordenadaZSegunEscala(Me.catenariaAPosicionar.GetPuntoOrigen.GetZ()), 0)
                GUI.Update()
                ' The origin must change after the move, because the move's offset is computed
                ' from the old origin.
                Me.catenariaAPosicionar.SetPuntoOrigen(MFuncionesGenericas.CoordenadaXReal(xPos), MFuncionesGenericas.CoordenadaZReal(zPos), True)
            End If
        End Sub

        ''' <summary>
        ''' The distances are in real units. The catenary's origin always changes, and only the
        ''' drawn entity depends on representar.
        ''' </summary>
        Friend Sub DesplazarCatenariaPosicionada(ByRef catenaria As CCatenaria, ByVal distX As Double, ByVal distZ As Double, Optional ByVal representar As Boolean = True)
            catenaria.SetPuntoOrigen(catenaria.GetPuntoOrigen().GetX() + distX, catenaria.GetPuntoOrigen().GetZ() + distZ, True)
            If representar Then
                ' Only the offsets are scaled, because the entity is moved relative to where it
                ' already is.
                GUI.EntityMove(catenaria.GetIDGUI(), MFuncionesGenericas.CoordenadaXSegunEscala(distX), MFuncionesGenericas.CoordenadaZSegunEscala(distZ), 0)
                GUI.Update()
            End If
        End Sub

        ''' <summary>
        ''' Finds the point halfway along the trace's length, measured from the trace origin.
        ''' </summary>
        Friend Function ObtenerPuntoMedioDelTrazado() As CPunto
            Dim puntoMedio As New CPunto
            CalcularPuntoDistanciaOrigen(Me.longitudTrazadoPerfil / 2, puntoMedio)
            Return puntoMedio
        End Function

        ''' <summary>
        ''' Writes the terrain point at a distance along X into punto and returns that same object.
        ''' Distances at or before the first X, or at or beyond the trace length, give the first or
        ''' last point.
        ''' </summary>
        Private Function CalcularPuntoDistanciaOrigen(ByVal distPuntoOrigen As Double, ByRef punto As CPunto) As CPunto
            Dim nodo1 As CPunto
            Dim nodo2 As CPunto
            Dim i As Integer

            'Compruebo que el punto que me indican está dentro del rango del perfil, y si no, devuelvo los limites.
            If distPuntoOrigen <= MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas.GetX() Then
                punto.SetX(MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas.GetX())
                punto.SetZ(MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas.GetZ())
            ElseIf distPuntoOrigen >= Me.longitudTrazadoPerfil Then
                punto.SetX(MConfiguracionEjecutable.General.GetTrazadoPerfil.Last.GetCoordenadas.GetX())
                punto.SetZ(MConfiguracionEjecutable.General.GetTrazadoPerfil.Last.GetCoordenadas.GetZ())
            Else
                ' For nodes at X 0, 50 and 120 and a distance of 80, the scan stops at index 2,
                ' and the point is interpolated between 50 and 120.
                i = 1
                While MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(i).GetCoordenadas.GetX() < distPuntoOrigen
                    'Recorro el trazado hasta encontrar el primer nodo que es mayor al punto que me indican.
                    i += 1
                End While
                'Recupero los 2 nodos que encierran al punto.
                nodo1 = MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(i - 1).GetCoordenadas()
                nodo2 = MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(i).GetCoordenadas()
                InterpolarEntre2NodosEnPerfil(nodo1, nodo2, distPuntoOrigen, punto)
            End If
            Return punto
        End Function

#End Region

#Region "Métodos para leer/grabar ficheros"

        ''' <summary>
        ''' Reads the [USUARIO] header and one "X|Z" line of drawing scales. It returns False
        ''' without reading further when the header is missing.
        ''' </summary>
        Private Function CargarDatosConfigUsuario(ByRef archivo As IO.StreamReader) As Boolean
            Dim buffer As String
            Dim trozos() As String

            'Inicio la primera lectura del fichero donde se almacena el trazado del perfil.
            buffer = archivo.ReadLine()
            ' With CompareMethod.Text the header match ignores case, so "[usuario]" is accepted
            ' too.
            If StrComp(buffer, "[USUARIO]", CompareMethod.Text) = 0 Then
                'Compruebo que estoy leyendo "USUARIO".
                buffer = archivo.ReadLine().Replace(".", ",")
                ' The line's dots were turned into commas before the implicit string-to-number
                ' conversions, which follow the current culture's decimal separator. "1.5|10"
                ' gives the parts "1,5" and "10".
                trozos = Split(buffer, "|")
                MClases_Genericas.XEscalaCAD = trozos(0)
                MClases_Genericas.ZEscalaCAD = trozos(1)
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Reads [PERFIL], a point count and then count lines of "X|Z", appending each as a
        ''' topographic point with Y = 0. It returns False if the header is missing or the count is
        ''' below 2.
        ''' </summary>
        Private Function CargarTraza(ByRef archivo As IO.StreamReader) As Boolean
            Dim buffer As String
            Dim trozos() As String
            Dim topografico As CPuntoTopografico
            Dim nPuntosTopograficos As Integer
            Dim indice As Integer
            Dim punto As MClases_Genericas.CPunto

            'Compruebo que estoy leyendo "PERFIL".
            buffer = archivo.ReadLine()
            If StrComp(buffer, "[PERFIL]", CompareMethod.Text) = 0 Then
                'Inicio a leer el perfil.
                buffer = archivo.ReadLine()
                ' The count line is converted implicitly from text to an Integer.
                nPuntosTopograficos = buffer
                If nPuntosTopograficos > 1 Then
                    'Obtengo el primer punto topografico de la traza.
                    buffer = archivo.ReadLine().Replace(".", ",")
                    trozos = Split(buffer, "|")
                    ' The first point is always kept, named "Punto Origen", and starts the running
                    ' minimum Z in cotaMinima.
                    punto = New MClases_Genericas.CPunto(trozos(0), 0, trozos(1))
                    topografico = New MClases_Genericas.CPuntoTopografico("Punto Origen", punto)
                    Me.InsertarPuntoTopografico(topografico, -1)
                    Me.cotaMinima = trozos(1)
                    'Compruebo que el segundo punto no es igual a la primera coordenada.
                    indice = 2
                    ' Reads the remaining count minus one lines. Each point is compared with the
                    ' last one inserted, and a repeat is skipped without taking a number.
                    For j As Integer = 1 To nPuntosTopograficos - 1
                        buffer = archivo.ReadLine().Replace(".", ",")
                        trozos = Split(buffer, "|")
                        punto = New MClases_Genericas.CPunto(trozos(0), 0, trozos(1))
                        If Not punto.SonIguales(MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1).GetCoordenadas) Then
                            ' Kept points are named "2", "3" and so on. With a repeated second
                            ' line, the third line becomes "2".
                            topografico = New MClases_Genericas.CPuntoTopografico(indice.ToString, punto)
                            Me.InsertarPuntoTopografico(topografico, -1)
                            If trozos(1) < Me.cotaMinima Then
                                Me.cotaMinima = trozos(1)
                            End If
                            indice += 1
                        End If
                    Next
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Clears the current trace, then reads the user section and the trace from the same reader
        ''' in file order. Only when both succeed is the trace oriented, converted and measured.
        ''' </summary>
        Friend Function CargarPerfilAIPP(ByRef archivo As IO.StreamReader) As Boolean
            Dim estaCargado As Boolean = False

            'Elimino todo el perfil actual.
            Me.EliminarTrazado()
            If CargarDatosConfigUsuario(archivo) Then
                If CargarTraza(archivo) Then
                    'Compruebo el sentido del perfil y obtengo las coordenadas reales.
                    VerificarSentidoTrazaPerfil()
                    ' The trace is oriented and converted before the ball is created and the
                    ' length is taken, so both use the final coordinates.
                    PasarACoordReales()
                    CrearBolaPerfil()
                    ' The length is last X minus first X. Points at X 0 and X 350 give a length of
                    ' 350.
                    Me.longitudTrazadoPerfil = MConfiguracionEjecutable.General.GetTrazadoPerfil.Last.GetCoordenadas.GetX() - MConfiguracionEjecutable.General.GetTrazadoPerfil.First.GetCoordenadas.GetX()
                    estaCargado = True
                End If
            End If
            Return estaCargado
        End Function

#End Region

    End Class

End Module
