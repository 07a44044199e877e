' Draws and edits an elevation profile in a CAD view through GUI calls: it places crossing labels,
' recolours supports and their crossarms, erases and redraws catenary curves, and evaluates
' catenary heights with z = zOrig + K·(cosh((x − xOrig)/K) − 1), including a Newton-Raphson search
' for where two catenaries cross. Most methods read the shared support list in
' MConfiguracionEjecutable.General, change the model objects first and then mirror the change in
' the GUI, treating an entity ID of −1 as not drawn. Flags such as inmediato, representar and
' dibujar let callers skip drawing or defer GUI.Update, so several edits can share one refresh.
' Inserting a catenary is a two-step sequence: SeleccionarTramoEnInsertarCatenaria leaves the
' span's support positions in shared fields, and SeleccionarSentidoEnInsertarCatenaria then reads
' those fields.
Partial Module MPerfil
    Friend Partial Class CPerfil

#Region "-----------------------------------------------------------M Cruzamientos"
        ''' <summary>
        ''' Returns the crossing's label text. If the crossing already has one attached, that object
        ''' is reused and repositioned rather than duplicated; otherwise a new one is created with
        ''' "[MTEXT]" and attached through SetDenominacionGUI. In both cases the text is refreshed
        ''' from GetDenominacion, the colour is set and a position is chosen along the crossing's
        ''' profile polyline according to the crossing type.
        ''' </summary>
        Public Function CrearPosicionarDenominacionCruzamiento(ByRef cruzamiento As MClases_Genericas.CCruzMadre) As MClases_Genericas.CMTexto
            Dim listaPuntos As List(Of MClases_Genericas.CPunto)
            Dim punto As MClases_Genericas.CPunto
            Dim texto As MClases_Genericas.CMTexto = Nothing


            If cruzamiento.GetDenominacionGUI Is Nothing Then
                texto = New MClases_Genericas.CMTexto("[MTEXT]", cruzamiento.GetDenominacion)

                cruzamiento.SetDenominacionGUI(texto)

            Else
                texto = cruzamiento.GetDenominacionGUI
                texto.SetTexto(cruzamiento.GetDenominacion)
            End If

            texto.SetColor(248)

            ' The anchor comes from the crossing's polyline points. An empty list makes the index
            ' lookup in every branch throw.
            listaPuntos = cruzamiento.GetEntidadPolilineaPerfil.GetListaPuntos

            punto = New MClases_Genericas.CPunto

            ' Each index expression uses "/", which yields a Double that is converted to an
            ' Integer index with round-half-to-even. For example, Count 10 gives 10/3 = 3.33, so
            ' index 3, and Count 7 gives 7/2 = 3.5, so index 4.
            Select Case cruzamiento.GetTipoCruzamiento()
                Case 0 ' Carretera
                    ' Type 0 anchors a third of the way along the point list. The point is cloned,
                    ' so adding 1 to X moves only the label anchor and not the polyline vertex.
                    punto = listaPuntos(listaPuntos.Count / 3).Clonar()
                    punto.SetX(punto.GetX + 1)
                    texto.SetAlineacion(3) 'justificado
                Case 5 'ferrocarril cremallera
                    ' Type 5 anchors three quarters of the way along, clamped to the last index.
                    ' Count 8 gives 4 + 2 = 6. Count 1 gives CInt(0.75) = 1, which is clamped to
                    ' 0.
                    punto = listaPuntos(Math.Min(CInt(listaPuntos.Count / 2 + listaPuntos.Count / 4), listaPuntos.Count - 1)).Clonar()
                    punto.SetX(punto.GetX + 1)
                    texto.SetAlineacion(3) 'justificado 

                Case 1, 6 'Ferrocarril y Ferrocarril electrificado
                    ' Types 1 and 6 anchor at the middle point. For example, Count 6 gives index
                    ' 3, again cloned and shifted 1 in X.
                    punto = listaPuntos(listaPuntos.Count / 2).Clonar()
                    punto.SetX(punto.GetX + 1)
                    texto.SetAlineacion(3) 'justificado 
                ' Any other type uses the fresh point built above and sets only its X and Z, to
                ' the midpoint between the first point and the middle point. For example, first
                ' (0, 10) and middle (40, 30) give (20, 20).
                Case Else
                    texto.SetAlineacion(4)
                    punto.SetX((listaPuntos.First.GetX + listaPuntos(listaPuntos.Count / 2).GetX) / 2)
                    punto.SetZ((listaPuntos.First.GetZ + listaPuntos(listaPuntos.Count / 2).GetZ) / 2)

            End Select

            texto.SetPosicion(punto)

            Return texto
        End Function

#End Region


        ''' <summary> Devuelve una lista de puntos con su posición invertida </summary>

        Friend Function InvertirListaPuntos(ByVal listaPuntos As List(Of MClases_Genericas.CPunto)) As List(Of MClases_Genericas.CPunto)
            Dim punto As MClases_Genericas.CPunto
            Dim resultado As New List(Of MClases_Genericas.CPunto)

            ' Each point is inserted at the front of a new list, so [A, B, C] becomes [C, B, A].
            ' The input list is only iterated, and an empty input gives an empty result.
            For Each punto In listaPuntos
                resultado.Insert(0, punto)
            Next

            Return resultado
        End Function

#Region "---------------------------------------------------Representar entidades de cruzamientos en GUI"
        ''' <summary>
        ''' Rebuilds every crossing's GUI entities. The existing ones are erased first without a
        ''' refresh, then recreated by passing Nothing instead of a list. A single GUI.Update
        ''' follows only when inmediato is True, so callers batching several changes can pass False.
        ''' </summary>
        Friend Sub ReCargarEntidadesCruzamientos(Optional ByVal inmediato As Boolean = True)
            EliminarEntidadesCruzamientosEnGUI(False)

            CrearEntidadesCruzamientos(Nothing, False)

            If inmediato Then
                GUI.Update()
            End If

        End Sub


        ''' <summary>
        ''' Single-crossing variant: it erases that crossing's entities and recreates them by
        ''' wrapping the crossing in a one-element list. Unlike ReCargarEntidadesCruzamientos it
        ''' never calls GUI.Update, so the caller must refresh the view.
        ''' </summary>
        Friend Sub ReCargarEntidadesCruzamiento(ByRef cruzamiento As MClases_Genericas.CCruzMadre)
            Dim cruzamientoAReCargar As List(Of MClases_Genericas.CCruzMadre)

            EliminarEntidadesCruzamientoEnGUI(cruzamiento, False)

            cruzamientoAReCargar = New List(Of MClases_Genericas.CCruzMadre)
            cruzamientoAReCargar.Add(cruzamiento)
            CrearEntidadesCruzamientos(cruzamientoAReCargar, False)

        End Sub
#End Region


        ''' <summary>
        ''' Tells whether the catenary passes below a reference height 200 units above the Z of the
        ''' support's first node, evaluated at that node's X. Only support X values between the
        ''' catenary's XMinIZQ and XMaxDER are tested; outside that span the result is False.
        ''' </summary>
        Private Function DetectarColisionCatenariaConApoyoAlturaMaxima(ByRef apoyo As MClases_Genericas.CApoyo, ByRef catenaria As MClases_Genericas.CCatenaria) As Boolean
            Dim alturaApoyo As Double

            Dim xApoyo As Double
            Dim zApoyo As Double

            Dim xOrigCatenaria As Double
            Dim zOrigCatenaria As Double
            Dim alturaCatenariaEnPosApoyo As Double

            xApoyo = apoyo.GetPrimerNodo().GetX()
            zApoyo = apoyo.GetPrimerNodo().GetZ()
            alturaApoyo = zApoyo + 200

            xOrigCatenaria = catenaria.GetPuntoOrigen().GetX()
            zOrigCatenaria = catenaria.GetPuntoOrigen().GetZ()

            'Miramos si el apoyo está entre el tramo de la catenaria y podemos rtabajar con el
            If xApoyo >= catenaria.GetXMinIZQ().GetX() And xApoyo <= catenaria.GetXMaxDER().GetX() Then

                'Si la catenaria en ese punto está por debajo de la altura del apoyo devuelve que SI colisiona
                alturaCatenariaEnPosApoyo = zOrigCatenaria + catenaria.GetKMinima() * (Math.Cosh((xApoyo - xOrigCatenaria) / catenaria.GetKMinima()) - 1)
                ' The height comes from the catenary equation. With K = 1000, origin (0, 10) and a
                ' support at x = 100, z ≈ 10 + 1000·(cosh 0.1 − 1) ≈ 15.0. That is below a
                ' reference of 0 + 200, so the result is True.
                If alturaCatenariaEnPosApoyo < alturaApoyo Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Returns the catenary point at the support's X, with Y = 0 and Z from the same cosh
        ''' formula. It returns Nothing when DetectarColisionCatenariaConApoyoAlturaMaxima reports
        ''' no collision, so one call gives both the test and the point.
        ''' </summary>
        Friend Function PuntoColisionCatenariaConApoyoAlturaMaxima(ByRef apoyo As MClases_Genericas.CApoyo, ByRef catenaria As MClases_Genericas.CCatenaria) As MClases_Genericas.CPunto
            If DetectarColisionCatenariaConApoyoAlturaMaxima(apoyo, catenaria) = False Then
                Return Nothing
            Else
                Return New MClases_Genericas.CPunto(apoyo.GetPrimerNodo().GetX, 0, catenaria.GetPuntoOrigen().GetZ() + catenaria.GetKMinima() * (Math.Cosh((apoyo.GetPrimerNodo().GetX - catenaria.GetPuntoOrigen().GetX) / catenaria.GetKMinima()) - 1))
            End If
        End Function

        ''' <summary> Calcula por Newton-Raphson el punto en que se cruzan dos catenarias </summary>
        Public Function PuntoColisionEntreCatenarias(ByRef catenaria1 As MClases_Genericas.CCatenaria, ByRef catenaria2 As MClases_Genericas.CCatenaria) As MClases_Genericas.CPunto
            Dim xNueva As Double
            Dim diferencia, funcion, derivada As Double
            Dim iteraciones As Integer
            Dim k1, k2 As Double
            Dim maxIteraciones As Integer
            Dim xOrig1, xOrig2, x, zOrig1, zOrig2 As Double

            ' Equal origin X values are rejected. The search starts at the midpoint of the two
            ' origins; if they coincide, both sinh terms there are zero and the first Newton step
            ' would divide by zero.
            If catenaria1.GetPuntoOrigen().GetX() = catenaria2.GetPuntoOrigen().GetX() Then
                Return Nothing
            Else
                iteraciones = 0
                ' diferencia starts above the 0.01 tolerance so that the loop runs at least once.
                diferencia = 1000
                xOrig1 = catenaria1.GetPuntoOrigen().GetX()
                zOrig1 = catenaria1.GetPuntoOrigen().GetZ()
                k1 = catenaria1.GetKMinima()
                xOrig2 = catenaria2.GetPuntoOrigen().GetX()
                zOrig2 = catenaria2.GetPuntoOrigen().GetZ()
                k2 = catenaria2.GetKMinima()
                x = (xOrig1 + xOrig2) / 2
                maxIteraciones = 500

                While diferencia > 0.01 AndAlso iteraciones < maxIteraciones
                    ' funcion is zero where both curves have the same height. Equating zOrig1 +
                    ' k1(cosh u1 − 1) with zOrig2 + k2(cosh u2 − 1) gives k2·cosh u2 − k1·cosh u1
                    ' = zOrig1 − zOrig2 − (k1 − k2). derivada is its exact derivative, because
                    ' d/dx[k·cosh((x − x0)/k)] = sinh((x − x0)/k).
                    funcion = k2 * Math.Cosh((x - xOrig2) / k2) - k1 * Math.Cosh((x - xOrig1) / k1) - (zOrig1 - zOrig2 - (k1 - k2))
                    derivada = Math.Sinh((x - xOrig2) / k2) - Math.Sinh((x - xOrig1) / k1)
                    xNueva = x - funcion / derivada
                    ' Convergence is judged by step size only. The loop ends when a step moves x
                    ' by 0.01 or less, or after 500 steps.
                    diferencia = Math.Abs(xNueva - x)
                    x = xNueva
                    iteraciones = iteraciones + 1
                End While

                ' Reaching exactly 500 iterations is reported as no crossing, whatever the size of
                ' the last step.
                If iteraciones = maxIteraciones Then
                    Return Nothing
                Else
                    ' The crossing uses the X of the last step, with Y = 0. Its Z is the second
                    ' catenary's origin Z plus CalcularEjeZ evaluated at X relative to that
                    ' origin.
                    Return New MClases_Genericas.CPunto(xNueva, 0, catenaria2.GetPuntoOrigen().GetZ() + catenaria2.CalcularEjeZ(xNueva - catenaria2.GetPuntoOrigen().GetX()))
                End If
            End If
        End Function


        ''' <summary> Modifica la altura del apoyo, dibuja los cambios y los actualiza en GUI.(No modifica las catenarias que lleguen y salgan de ese apoyo) </summary>
        Private Sub ModificarAlturaApoyoNOMODCatenarias(ByRef apoyo As MClases_Genericas.CApoyo, ByVal nuevaAltura As Double, Optional ByVal representar As Boolean = True)
            ' The attached catenaries are left as they are. When representar is False the support
            ' changes only in the model.
            apoyo.SetAltura(nuevaAltura, False)


            ' When drawing, only vertex 1 of the support polyline is moved, to the scaled second
            ' node, and vertex 0 keeps its position. The label is then redrawn without its own
            ' refresh, and a single GUI.Update follows.
            If representar Then

                'Actualizo el tramo del Apoyo en GUI
                GUI.PlinePutVer(apoyo.GetEntidadApoyo.GetID, 1, MFuncionesGenericas.CoordenadaXSegunEscala(apoyo.GetSegundoNodo().GetX), MFuncionesGenericas.CoordenadaZSegunEscala(apoyo.GetSegundoNodo().GetZ()), 0)

                'Actualizamos la denominacion
                RedibujarDenominacionApoyoGUI(apoyo, False)

                'Actualizo en GUI
                GUI.Update()
            End If
        End Sub


        ''' <summary> Modifica la altura del apoyo, y dibuja las catenarias adyacentes al punto,con una altura modificada.
        ''' Tambien se calcula las nuevas alturasmínimas para ese apoyo. </summary>
        Friend Sub ModificarAlturaApoyoSIMODCatenarias(ByVal posApoyo As Integer, ByVal nuevaAltura As Double, Optional ByVal representar As Boolean = True, Optional ByVal calcularAlturaMinima As Boolean = True)
            Dim apoyoAModificar As MClases_Genericas.CApoyo

            'Altura anterior del apoyo
            apoyoAModificar = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo)
            ' The increment is taken before SetAltura changes the height. For example, a height of
            ' 20 raised to 23 gives 3, which is the amount used to shift a catenary that is being
            ' positioned.
            Dim incrementoNuevaAltura = nuevaAltura - apoyoAModificar.GetAltura

            apoyoAModificar.SetAltura(nuevaAltura, False)


            ' A left catenary other than the one held in catenariaAPosicionar is refitted between
            ' the previous support and this one. The catenary being positioned is instead shifted
            ' vertically by the increment.
            If apoyoAModificar.GetCatenariaIZQ(-2) IsNot Nothing Then
                If apoyoAModificar.GetCatenariaIZQ(-2) IsNot catenariaAPosicionar Then
                    ModificarCatenariaIZQApoyoDER(apoyoAModificar.GetCatenariaIZQ(-2), MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo - 1), apoyoAModificar, representar)
                Else
                    DesplazarCatenariaPosicionada(apoyoAModificar.GetCatenariaIZQ(-2), 0, incrementoNuevaAltura, True)
                End If
            End If

            ' The same rule applies on the right side, where refitting spans this support and the
            ' next one.
            If apoyoAModificar.GetCatenariaDER(-2) IsNot Nothing Then
                If apoyoAModificar.GetCatenariaDER(-2) IsNot catenariaAPosicionar Then
                    'Las catenarias inmediatas anterior y posterior al PosApoyo'
                    ModificarCatenariaDERApoyoIZQ(apoyoAModificar.GetCatenariaDER(-2), apoyoAModificar, MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo + 1), representar)
                Else
                    DesplazarCatenariaPosicionada(apoyoAModificar.GetCatenariaDER(-2), 0, incrementoNuevaAltura, True)
                End If
            End If

            ' Drawing pushes the entity colour and both scaled support vertices, redraws the
            ' label, and refreshes once.
            If representar Then
                'Actualizo el tramo del Apoyo en GUI.
                GUI.EntityPutColor(apoyoAModificar.GetEntidadApoyo().GetID(), apoyoAModificar.GetEntidadApoyo().GetColor())
                GUI.PlinePutVer(apoyoAModificar.GetEntidadApoyo().GetID(), 0, MFuncionesGenericas.CoordenadaXSegunEscala(apoyoAModificar.GetPrimerNodo().GetX()), MFuncionesGenericas.CoordenadaZSegunEscala(apoyoAModificar.GetPrimerNodo().GetZ()), 0)
                GUI.PlinePutVer(apoyoAModificar.GetEntidadApoyo().GetID(), 1, MFuncionesGenericas.CoordenadaXSegunEscala(apoyoAModificar.GetSegundoNodo().GetX()), MFuncionesGenericas.CoordenadaZSegunEscala(apoyoAModificar.GetSegundoNodo().GetZ()), 0)

                RedibujarDenominacionApoyoGUI(apoyoAModificar, False)

                GUI.Update()
            End If

            ' With calcularAlturaMinima, CalcularYDibujarAlturaMinimaCatenariasApoyo handles the
            ' rest. Otherwise only the K text of each attached catenary with non-zero KMinima is
            ' refreshed: it is created first if missing and drawn as a new entity while its ID is
            ' −1.
            If calcularAlturaMinima Then
                CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyo, True, True, Nothing, 0, representar)
            Else
                If apoyoAModificar.GetCatenariaIZQ(-2) IsNot Nothing Then
                    If apoyoAModificar.GetCatenariaIZQ(-2).GetKMinima() <> 0 Then
                        If apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria Is Nothing Then apoyoAModificar.GetCatenariaIZQ(-2).CrearOActualizarTextoKCatenaria()
                        ' On the left side, an already drawn K text gets its string and scaled
                        ' position written straight to its GUI entity.
                        If apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetID() = -1 Then
                            DibujarEntidad(apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria(), False)
                        Else
                            GUI.MTextPutText(apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetID(), apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetTexto())
                            GUI.MTextPutPoint(apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetID(), MFuncionesGenericas.CoordenadaXSegunEscala(apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetPosicion.GetX()), MFuncionesGenericas.CoordenadaZSegunEscala(apoyoAModificar.GetCatenariaIZQ(-2).GetTextoKCatenaria.GetPosicion.GetZ()), 0)
                        End If
                    End If
                End If
                If apoyoAModificar.GetCatenariaDER(-2) IsNot Nothing Then
                    If apoyoAModificar.GetCatenariaDER(-2).GetKMinima() <> 0 Then
                        If apoyoAModificar.GetCatenariaDER(-2).GetTextoKCatenaria() Is Nothing Then apoyoAModificar.GetCatenariaDER(-2).CrearOActualizarTextoKCatenaria()
                        ' On the right side, an already drawn K text is recomputed and then moved
                        ' through ModificaPosicion, using GetPosicionTextoKCatenaria on its
                        ' current position instead of direct GUI calls.
                        If apoyoAModificar.GetCatenariaDER(-2).GetTextoKCatenaria.GetID() = -1 Then
                            DibujarEntidad(apoyoAModificar.GetCatenariaDER(-2).GetTextoKCatenaria(), False)
                        Else
                            apoyoAModificar.GetCatenariaDER(-2).CrearOActualizarTextoKCatenaria()
                            apoyoAModificar.GetCatenariaDER(-2).GetTextoKCatenaria.ModificaPosicion(apoyoAModificar.GetCatenariaDER(-2).GetPosicionTextoKCatenaria(apoyoAModificar.GetCatenariaDER(-2).GetTextoKCatenaria.GetPosicion()))
                        End If
                    End If
                End If
            End If


        End Sub


        ''' <summary>
        ''' Recomputes the support colour with EstablecerColorApoyo. Only when the support entity is
        ''' drawn (ID ≠ −1) is that colour pushed to the GUI and copied to each crossarm polyline of
        ''' the head; otherwise the crossarms are left untouched.
        ''' </summary>
        Private Sub RecolorearApoyo(ByRef apoyo As MClases_Genericas.CApoyo, Optional ByVal inmediato As Boolean = False)
            Dim color As Integer
            Dim crucetaApoyo As MClases_Genericas.CPolilinea

            apoyo.EstablecerColorApoyo()

            If apoyo.GetEntidadApoyo().GetID() <> -1 Then

                GUI.EntityPutColor(apoyo.GetEntidadApoyo().GetID(), apoyo.GetEntidadApoyo().GetColor())

                If apoyo.GetCabezaApoyo IsNot Nothing Then
                    color = apoyo.GetEntidadApoyo().GetColor()
                    For Each crucetaApoyo In apoyo.GetCabezaApoyo()
                        ' Each crossarm takes the colour in the model even if it is not drawn;
                        ' only drawn crossarms (ID ≠ −1) get a GUI call.
                        crucetaApoyo.SetColor(color)
                        If crucetaApoyo.GetID() <> -1 Then
                            GUI.EntityPutColor(crucetaApoyo.GetID(), color)
                        End If
                    Next crucetaApoyo
                End If

                ' The refresh is off by default so that the loops below can refresh once for all
                ' supports.
                If inmediato Then GUI.Update()

            End If
        End Sub
        ''' <summary>
        ''' Rereads each support's function index from the NL types-and-functions table, at the
        ''' support's own type index. When establecerColor is set, all supports are then recoloured,
        ''' refreshing only if inmediato is True.
        ''' </summary>
        Friend Sub ActualizarFuncionApoyosTrasCambiarTiposFuncionesNL(Optional ByVal establecerColor As Boolean = False, Optional ByVal inmediato As Boolean = False)
            Dim apoyo As MClases_Genericas.CApoyo

            For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
                apoyo.SetIndexFuncion(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(apoyo.GetIndexTipoYFuncionApoyoNL()).GetFuncion)
            Next

            If establecerColor Then EstablecerColorApoyos(inmediato)

        End Sub
        ''' <summary>
        ''' Recolours every support in the shared list and, by default, refreshes once at the end.
        ''' </summary>
        Friend Sub EstablecerColorApoyos(Optional ByVal inmediato As Boolean = True)
            Dim apoyo As MClases_Genericas.CApoyo

            For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
                RecolorearApoyo(apoyo)
            Next

            If inmediato Then GUI.Update()
        End Sub
        ''' <summary>
        ''' Runs the same loop as EstablecerColorApoyos; only the default of inmediato differs. Here
        ''' it is False, which leaves the refresh to the caller.
        ''' </summary>
        Friend Sub ReColorearApoyos(Optional ByVal inmediato As Boolean = False)
            Dim apoyo As MClases_Genericas.CApoyo

            For Each apoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
                RecolorearApoyo(apoyo)
            Next

            If inmediato Then GUI.Update()
        End Sub
#Region "----------------------------------------------------------ELIMINAR ENTIDADES GUI"
        ''' <summary>
        ''' Erases the catenary curve, its minimum-height line with that line's text, and its K
        ''' text. Each is erased only if it exists and has a GUI ID other than −1. A Nothing
        ''' catenary erases nothing but still refreshes when inmediato is True.
        ''' </summary>
        Friend Sub EliminarCatenariaGUI(ByRef catenaria As MClases_Genericas.CCatenaria, Optional ByVal inmediato As Boolean = True)
            If Not catenaria Is Nothing Then

                If catenaria.GetIDGUI() <> -1 Then
                    GUI.EntityErase(catenaria.GetIDGUI(), -1)

                End If

                If Not catenaria.GetLineaAlturaMinima() Is Nothing Then
                    ' The minimum-height text is erased whenever its line is drawn; the text's own
                    ' ID is not checked separately.
                    If catenaria.GetLineaAlturaMinima.GetID() <> -1 Then
                        GUI.EntityErase(catenaria.GetLineaAlturaMinima().GetID(), -1)
                        GUI.EntityErase(catenaria.GetTextoAlturaMinima().GetID(), -1)
                    End If
                End If

                If Not catenaria.GetTextoKCatenaria() Is Nothing Then
                    If catenaria.GetTextoKCatenaria.GetID <> -1 Then
                        GUI.EntityErase(catenaria.GetTextoKCatenaria.GetID(), -1)

                    End If

                End If

            End If

            If inmediato Then GUI.Update()
        End Sub

#End Region

        Friend Sub RedibujarApoyoYCatenariaPrimaria(ByRef apoyo As MClases_Genericas.CApoyo)
            ' Erases the drawn GetCatenariaIZQ(-2) and GetCatenariaDER(-2) curves, moves both
            ' support vertices to their scaled node positions, and redraws both catenaries. The
            ' comment and the label are then redrawn, each with True.
            If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                If apoyo.GetCatenariaIZQ(-2).GetIDGUI() <> -1 Then

                    GUI.EntityErase(apoyo.GetCatenariaIZQ(-2).GetIDGUI(), -1)
                End If
            End If

            If apoyo.GetCatenariaDER(-2) IsNot Nothing Then
                If apoyo.GetCatenariaDER(-2).GetIDGUI() <> -1 Then

                    GUI.EntityErase(apoyo.GetCatenariaDER(-2).GetIDGUI(), -1)
                End If
            End If

            GUI.PlinePutVer(apoyo.GetEntidadApoyo().GetID(), 0, MFuncionesGenericas.CoordenadaXSegunEscala(apoyo.GetPrimerNodo().GetX()), MFuncionesGenericas.CoordenadaZSegunEscala(apoyo.GetPrimerNodo().GetZ()), 0)
            GUI.PlinePutVer(apoyo.GetEntidadApoyo().GetID(), 1, MFuncionesGenericas.CoordenadaXSegunEscala(apoyo.GetSegundoNodo().GetX()), MFuncionesGenericas.CoordenadaZSegunEscala(apoyo.GetSegundoNodo().GetZ()), 0)
            DibujarCatenaria(apoyo.GetCatenariaIZQ(-2), False, True)
            DibujarCatenaria(apoyo.GetCatenariaDER(-2), False, True)

            'Redibujo el comentario del apoyo
            RedibujarComentarioApoyoGUI(apoyo, True)

            RedibujarDenominacionApoyoGUI(apoyo, True)
        End Sub

        ''' <summary> Modifica la posición del punto X mínimo izquierdo y dibuja el resultado</summary>
        Private Sub ModificarPuntoXMinIZQCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByRef puntoXMinIZQ As MClases_Genericas.CPunto)

            ' The curve is erased before the endpoint changes and redrawn afterwards. Unlike
            ' IncrementarAlturaIzquierdaCatenaria, no origin recalculation is called here.
            EliminarCatenaria(catenaria, True)
            catenaria.SetXMinIZQ(puntoXMinIZQ.GetX(), puntoXMinIZQ.GetZ())
            DibujarCatenaria(catenaria, False, True)

        End Sub


        ''' <summary> Modifica la posición del punto X máximo derecho y dibuja el resultado</summary>     
        Private Sub ModificarPuntoXMaxDERCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByRef puntoXMaxIZQ As MClases_Genericas.CPunto)
            ' Same erase, set and redraw order for the right endpoint, again without recalculating
            ' the origin.
            EliminarCatenaria(catenaria, True)
            catenaria.SetXMaxDER(puntoXMaxIZQ.GetX(), puntoXMaxIZQ.GetZ())
            DibujarCatenaria(catenaria, False, True)
        End Sub

#Region "Cosas Nuevas" 'IMPORTANTE

        ''' <summary>
        ''' Raises the left endpoint for a positive incIZQ or lowers it for a negative one, keeping
        ''' its X, then recomputes the origin. For example, Z 30 with incIZQ −2 becomes 28. Erasing
        ''' and redrawing happen only with dibujar, but the K text is always created or
        ''' repositioned, with dibujar passed on.
        ''' </summary>
        Private Sub IncrementarAlturaIzquierdaCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByVal incIZQ As Double, Optional ByVal dibujar As Boolean = False)
            If catenaria IsNot Nothing Then
                If dibujar Then EliminarCatenaria(catenaria, False)
                catenaria.SetXMinIZQ(catenaria.GetXMinIZQ().GetX(), catenaria.GetXMinIZQ().GetZ() + incIZQ)
                catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)
                If dibujar Then DibujarCatenaria(catenaria, False, True)
                CrearOModificarPosicionTextoKCatenaria(catenaria, dibujar)
            End If
        End Sub

        'Chapuza para eliminar entre dos apoyos si no existen catenarias ya gráficas
        Friend Function ExistenCatenariasVisibles()
            Dim apoyoi As MClases_Genericas.CApoyo
            Dim resultado As Boolean = False
            Dim i As Integer = 0

            ' Returns True if any support has a left or right catenary that is not Nothing and has
            ' a GUI ID other than −1; an empty support list gives False. Exit For leaves only the
            ' inner loop, so the outer loop still visits every support.
            For Each apoyoi In MConfiguracionEjecutable.General.GetListadoApoyos()

                For Each catenaria As MClases_Genericas.CCatenaria In apoyoi.GetCatenariasIZQ()
                    If Not (catenaria Is Nothing OrElse catenaria.GetIDGUI = -1) Then
                        resultado = True
                        Exit For
                    End If
                Next

                For Each catenaria As MClases_Genericas.CCatenaria In apoyoi.GetCatenariasDER()
                    If Not (catenaria Is Nothing OrElse catenaria.GetIDGUI = -1) Then
                        resultado = True
                        Exit For
                    End If
                Next
            Next


            Return resultado
        End Function


        ''' <summary> Esta funcion modifica los puntos de la catenaria entre el apoyoIZQ y el apoyoDER, redibujándola en la GUI de CAD</summary>
        Private Sub ModificarCatenariaIZQApoyoDER(ByRef catenaria As MClases_Genericas.CCatenaria, ByRef apoyoIZQ As MClases_Genericas.CApoyo, ByRef apoyoDER As MClases_Genericas.CApoyo, Optional ByVal dibujar As Boolean = True)
            Dim distanciaXMinMax As Double
            Dim x2 As Double
            Dim k As Double
            Dim trozoK As Double

            ' Refits the catenary to the span between the two supports. When dibujar is set the
            ' curve is erased first; then the endpoints are set to each support's second node, the
            ' origin is recomputed and the curve is redrawn. A Nothing catenary is ignored.
            If catenaria IsNot Nothing Then

                If dibujar Then EliminarCatenaria(catenaria, True)

                distanciaXMinMax = apoyoDER.GetPrimerNodo().GetX() - apoyoIZQ.GetPrimerNodo().GetX()

                trozoK = catenaria.GetKMinima()
                k = trozoK * MFuncionesGenericas.ArcoSenoHiperbolico((apoyoDER.GetSegundoNodo().GetZ() - apoyoIZQ.GetSegundoNodo().GetZ()) / (2 * trozoK) * (1 / Math.Sinh(distanciaXMinMax / (2 * trozoK))))
                x2 = k - distanciaXMinMax / 2

                catenaria.SetXMinIZQ(apoyoIZQ.GetSegundoNodo().GetX(), apoyoIZQ.GetSegundoNodo().GetZ())
                catenaria.SetXMaxDER(apoyoDER.GetSegundoNodo().GetX(), apoyoDER.GetSegundoNodo().GetZ())

                ' The origin is recalculated only after both endpoints are in place.
                catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                If dibujar Then DibujarCatenaria(catenaria, False, True)

            End If

        End Sub

        ''' <summary> Incrementa la altura(positivo sube,negativo baja) de la posición XMaxDER de la catenaria y la dibuja </summary>
        Private Sub IncrementarAlturaDerechaCatenaria(ByRef catenaria As MClases_Genericas.CCatenaria, ByVal incDer As Double, Optional ByVal dibujar As Boolean = False)
            ' Right-end counterpart of IncrementarAlturaIzquierdaCatenaria: only the Z of XMaxDER
            ' changes. For example, Z 40 with incDer 1.5 becomes 41.5; the origin is then
            ' recomputed and the K text updated.
            If catenaria IsNot Nothing Then
                If dibujar Then EliminarCatenaria(catenaria, False)
                catenaria.SetXMaxDER(catenaria.GetXMaxDER().GetX(), catenaria.GetXMaxDER().GetZ() + incDer)

                catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                If dibujar Then DibujarCatenaria(catenaria, False, True)
                CrearOModificarPosicionTextoKCatenaria(catenaria, dibujar)
            End If
        End Sub
        ''' <summary> Esta funcion modifica los puntos de la catenaria entre el apoyoIZQ y el apoyoDER, redibujándola en la GUI de CAD</summary>
        Private Sub ModificarCatenariaDERApoyoIZQ(ByRef catenaria As MClases_Genericas.CCatenaria, ByRef apoyoIZQ As MClases_Genericas.CApoyo, ByRef apoyoDER As MClases_Genericas.CApoyo, Optional ByVal dibujar As Boolean = True)
            Dim distanciaXMinMax As Double
            Dim x1 As Double
            Dim k As Double
            Dim trozoK As Double

            ' Sets the same endpoints from the same supports as ModificarCatenariaIZQApoyoDER,
            ' with the same erase, recalculate and redraw order.
            If catenaria IsNot Nothing Then
                If dibujar Then EliminarCatenaria(catenaria, True)
                distanciaXMinMax = apoyoDER.GetPrimerNodo().GetX() - apoyoIZQ.GetPrimerNodo().GetX()

                trozoK = catenaria.GetKMinima()
                k = trozoK * MFuncionesGenericas.ArcoSenoHiperbolico((apoyoDER.GetSegundoNodo().GetZ() - apoyoIZQ.GetSegundoNodo().GetZ()) / (2 * trozoK) * (1 / Math.Sinh(distanciaXMinMax / (2 * trozoK))))
                x1 = k + distanciaXMinMax / 2

                catenaria.SetXMinIZQ(apoyoIZQ.GetSegundoNodo().GetX(), apoyoIZQ.GetSegundoNodo().GetZ())
                catenaria.SetXMaxDER(apoyoDER.GetSegundoNodo().GetX(), apoyoDER.GetSegundoNodo().GetZ())

                catenaria.CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(False)

                If dibujar Then DibujarCatenaria(catenaria, False, True)

            End If
        End Sub
#End Region
        ''' <summary>  Verifica si la posición del apoyo entre la posción X de los apoyos IZQ y DER no viola lo establecido 
        ''' (la distancia minima altura para las hipótesis de la Catenaria)</summary>
        Private Function VerificarDistanciaMinimaEntreApoyos(ByRef apoyoIZQ As MClases_Genericas.CApoyo, ByVal xDist As Double, ByRef apoyoDER As MClases_Genericas.CApoyo) As Boolean


            ' Returns True only when xDist keeps the minimum support distance from both
            ' neighbours, bounds included. With a left X of 0, a right X of 300 and a minimum of
            ' 50, xDist from 50 to 250 passes. Supports less than twice the minimum apart accept
            ' no xDist at all.
            If (xDist >= (apoyoIZQ.GetPrimerNodo().GetX() + MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos) And (xDist <= (apoyoDER.GetPrimerNodo().GetX() - MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos))) Then
                Return True
            Else
                Return False

            End If
        End Function

        ''' <summary> Indica si el trazado esta cerrado o no </summary>
        Friend Function GetTrazadoCerrado() As Boolean
            ' The route counts as closed when the profile has more than one entry and every
            ' support except the last has a right catenary; the walk stops at the first gap. If
            ' the profile has more than one entry but the support list is empty, the loop never
            ' runs and True is returned.
            Dim esTrazadoCerrado As Boolean = True
            Dim i As Integer = 0

            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
                While esTrazadoCerrado And i < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                    If MConfiguracionEjecutable.General.GetListadoApoyos().Item(i).GetCatenariaDER(-2) Is Nothing Then
                        esTrazadoCerrado = False
                    Else
                        i = i + 1
                    End If
                End While
            Else
                esTrazadoCerrado = False
            End If

            Return esTrazadoCerrado
        End Function

        Friend Function SeleccionarTramoEnInsertarCatenaria(ByVal posX As Double) As Boolean

            ' When ObtenerPosicionApoyosLaterales succeeds, posApoyoIZQTramoInsertarCatenaria and
            ' posApoyoDERTramoInsertarCatenaria are used as the span's supports.
            ' SeleccionarSentidoEnInsertarCatenaria reads the same fields, so it must run after
            ' this method.
            If ObtenerPosicionApoyosLaterales(posX, posApoyoIZQTramoInsertarCatenaria, posApoyoDERTramoInsertarCatenaria) Then
                ' A span whose left support already has a right catenary is rejected with a
                ' message.
                If MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria).GetCatenariaDER(-2) Is Nothing Then
                    'Elimina las cabezas y catenarias secundarias de los apoyos del tramo seleccionado para evitar errores en catenarias secundarias, no se debe hacer como catenarias primarias
                    EliminarCabezaApoyoYCatenariasSecundarias(posApoyoIZQTramoInsertarCatenaria, False)
                    EliminarCabezaApoyoYCatenariasSecundarias(posApoyoDERTramoInsertarCatenaria, False)
                    ' The clean-up calls pass False.
                    EliminarCabezaApoyosLateralesSiEsNecesario(posApoyoIZQTramoInsertarCatenaria, False)
                    EliminarCabezaApoyosLateralesSiEsNecesario(posApoyoDERTramoInsertarCatenaria, False)

                    Return True
                Else
                    MsgBox("El tramo seleccionado ya ha sido cerrado.", MsgBoxStyle.Critical, "Error en seleccionar tramo")
                    Return False
                End If
            Else
                Return False
            End If
        End Function

        Friend Function SeleccionarSentidoEnInsertarCatenaria(ByRef apoyo As MClases_Genericas.CApoyo) As Boolean
            ' Sets the insertion direction from whichever end of the selected span was picked: the
            ' left support means rightward (True), the right support leftward (False). Any other
            ' support sets esPrimeraCatenariaEnTramo to False and leaves the direction as it was.
            If MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoIZQTramoInsertarCatenaria).Equals(apoyo) Then
                sentidoDerechaInsertarCatenaria = True
                esPrimeraCatenariaEnTramo = True
            ElseIf MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyoDERTramoInsertarCatenaria).Equals(apoyo) Then
                sentidoDerechaInsertarCatenaria = False
                esPrimeraCatenariaEnTramo = True
            Else
                esPrimeraCatenariaEnTramo = False
            End If

            Return esPrimeraCatenariaEnTramo
        End Function
        Friend Function VerificarIDGUICatenariaYEliminar(ByVal IDGUI As Integer) As Boolean
            Dim catenaria As MClases_Genericas.CCatenaria

            ' Only a catenary returned by ObtenerIDGUICatenariaPrimaria for this ID is deleted.
            ' True means one was found and EliminarCatenariaSeleccionada was called.
            catenaria = ObtenerIDGUICatenariaPrimaria(IDGUI)
            If catenaria IsNot Nothing Then
                EliminarCatenariaSeleccionada(catenaria)

                Return True
            Else
                Return False
            End If
        End Function

        Friend Function VerificarIDGUIApoyoYEliminar(ByVal IDGUI As Integer) As Boolean
            Dim resultado As Boolean = False
            Dim posApoyo As Integer = PosApoyoIDGUI(IDGUI)

            ' If PosApoyoIDGUI returns −1, or the support is EsDeAngulo, nothing is deleted and
            ' False is returned. Otherwise EliminarApoyo runs with True.
            If posApoyo <> -1 Then
                If Not MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo).EsDeAngulo Then
                    EliminarApoyo(posApoyo, True)
                    resultado = True
                End If
            End If

            Return resultado
        End Function
    End Class
End Module
