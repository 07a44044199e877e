' Builds and edits the profile route from a user-edited table, then derives angles, draws entities
' and moves a marker ball along that route. When the program is in topographic-points mode or has
' no data, CargarTrazadoModUsuario rebuilds the whole route. In any other mode it only renames
' existing points and updates their zone and contamination level. The drawing helpers convert each
' entity's X and Z through the scale functions before passing them to the GUI. Crossing entities
' are kept in listadoEntidadesCruzamientos so the erase methods can find and remove them later.
' ObtenerNNodosElipse samples an ellipse arc into points for the caller's list.
Option Compare Text

Imports System.Math

Partial Module MPerfil
    Partial Class CPerfil



        ''' <summary>
        ''' Reads columns 0–5 of each row as name, distance increment, angle, elevation Z, zone and
        ''' contamination level.
        ''' </summary>
        Friend Sub CargarTrazadoModUsuario(ByRef DT As DataTable)

            ' These two modes rebuild the route from scratch; every other mode edits the current
            ' route point by point.
            If MConfiguracionEjecutable.General.EsModoDatosPuntosTopograficos() = True _
            OrElse MConfiguracionEjecutable.General.EsModoDatosNinguno() = True Then

                FPlanos.GetPerfil.EliminarTrazado()

                'revisar si esta vacia la tabla
                If DT.Rows.Count > 1 Then

                    ' A table with one row or none inserts no points, but the route is still
                    ' cleared and the rest of the refresh still runs.
                    Dim acumuladoDistancia As Double
                    Dim angulo As Double
                    For i As Int32 = 0 To DT.Rows.Count - 1

                        ' Column 1 holds the distance from the previous point, so X is a running
                        ' total: increments 0, 100 and 150 give X = 0, 100 and 250.
                        acumuladoDistancia += CDbl(DT.Rows(i).Item(1).ToString)

                        ' Angles entered in centesimal units are converted, so every stored angle
                        ' is sexagesimal.
                        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal = True Then
                            angulo = CDbl(DT.Rows(i).Item(2).ToString)
                        Else
                            angulo = CentASexag(CDbl(DT.Rows(i).Item(2).ToString))
                        End If

                        ' Without deviation angles the input is taken as the interior angle, so
                        ' 170 becomes a deviation of 10.
                        If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio = False Then
                            angulo = 180 - angulo
                        End If

                        ' Rounding to 5 decimals drops conversion noise before the angle is
                        ' stored.
                        angulo = Math.Round(angulo, 5)

                        ' Y is fixed at 0 because the profile lies in the X–Z plane; -1 is passed
                        ' as the insertion position.
                        Call InsertarPuntoTopografico(New MClases_Genericas.CPuntoTopografico(Trim(DT.Rows(i).Item(0).ToString), _
                                                                                               New MClases_Genericas.CPunto(acumuladoDistancia, 0, CDbl(DT.Rows(i).Item(3).ToString)), _
                                                                                               angulo, _
                                                                                               DT.Rows(i).Item(4).ToString, _
                                                                                               DT.Rows(i).Item(5).ToString), -1)
                    Next
                End If

                ' The plan view must be updated before the next step, because angles and supports
                ' are taken from the plan route.
                FPlanos.GetPlanta.ActualizarTrazadoPlantaTrasIntroducirPuntosTopograficos()

                Call ObtenerAngulosYApoyosCorrespondientes(FPlanos.GetPlanta.GetTrazadoPlanta)

                ' A rebuilt route makes any earlier canton and calculation results stale, so both
                ' flags are reset here.
                MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
                MConfiguracionEjecutable.General.SetCalculosRealizados(False)
                MConfiguracionEjecutable.General.SetModoEntradaDatos(MClases_Genericas.EModoEntradaDatos.MODO_PUNTOS_TOPOGRAFICOS)
                Call CrearOActualizarAnguloGUIApoyos()

                Call ReDibujar(True)

            Else

                ' Row i updates route item i, so the route must hold at least as many items as the
                ' table has rows.
                Dim hayQuePonerAvisoIndexZona As Boolean = False
                For i As Int32 = 0 To DT.Rows.Count - 1

                    With MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(i)
                        .SetDenominacion(Trim(DT.Rows(i).Item(0).ToString))

                        ' In NL mode the zone comes from the NL calculation parameters and no
                        ' warning is raised, because the flag is forced to False on every row.
                        If MConfiguracionEjecutable.General.EsModoNL Then
                            hayQuePonerAvisoIndexZona = False
                            .SetIndexZona(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetPosicionZonaNL(DT.Rows(i).Item(4).ToString))
                        Else
                            ' IndexOf returns -1 when the zone text is not in ZONAS_COTA; any row
                            ' whose index changes raises the warning.
                            If .GetIndexZona <> Array.IndexOf(MConfiguracion.ZONAS_COTA, DT.Rows(i).Item(4).ToString) Then
                                hayQuePonerAvisoIndexZona = True
                            End If
                            .SetIndexZona(Array.IndexOf(MConfiguracion.ZONAS_COTA, DT.Rows(i).Item(4).ToString))
                        End If

                        .SetNivelContaminacion(DT.Rows(i).Item(5).ToString)
                    End With

                Next

                ' The message appears only when cantons were not already flagged for
                ' recalculation, so the user is warned once.
                If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso hayQuePonerAvisoIndexZona = True Then
                    MConfiguracionEjecutable.General.SetHayQueCalcularCantones(True)
                    MsgBox("Se requiere verificar los cantones.", MsgBoxStyle.Information, "")
                End If

            End If

        End Sub


        ''' <summary>
        ''' Repositions the GUI flag of every support in the general list; it runs after the angles
        ''' have been recalculated.
        ''' </summary>
        Friend Sub CrearOActualizarAnguloGUIApoyos()

            For Each a As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                a.CrearOActualizarPosicionBanderaGUI()
            Next

        End Sub


        ''' <summary>
        ''' Returns the sum of the deviation angles of all route points up to the given distance,
        ''' and returns through nodo the coordinates of the last point that had a deviation.
        ''' </summary>
        Friend Function AnguloAPartirDeDistancia(ByVal distancia As Double, Optional ByRef nodo As MClases_Genericas.CPunto = Nothing) As Double

            Dim hemosSobrepasado As Boolean = False
            Dim contadorFor As Int32 = 0

            Dim ultimoObstaculoIndex As Int32 = 0, degreeTotal As Double = 0
            ' Zero or negative distances return the first point's own angle and coordinates
            ' without scanning.
            If distancia <= 0 Then
                nodo = MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetCoordenadas
                Return MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetAnguloSexagDesvio
            End If

            ' The scan stops before the last point, so that point's angle is never added.
            Do While hemosSobrepasado = False AndAlso contadorFor < MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1

                ' The scan stops at the first point beyond the distance, so a point exactly at the
                ' distance is included.
                If MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(contadorFor).GetCoordenadas.GetX() > distancia Then
                    hemosSobrepasado = True
                ElseIf MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(contadorFor).GetAnguloSexagDesvio() Mod 360 <> 0 Then
                    degreeTotal += MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(contadorFor).GetAnguloSexagDesvio()
                    ultimoObstaculoIndex = contadorFor
                End If

                contadorFor += 1
            Loop

            ' If no point had a deviation the index stays 0, so nodo falls back to the first
            ' point.
            nodo = MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(ultimoObstaculoIndex).GetCoordenadas
            Return degreeTotal

        End Function


        ''' <summary>
        ''' Moves the marker ball to the route point at the given on-screen distance from the origin
        ''' and shows its X and Z in the status bar.
        ''' </summary>
        Friend Sub MoverBolaTrazaPerfil(ByVal distanciaGUIPuntoOrigen As Double)

            ' Static keeps a single point object that is reused on each call instead of a new
            ' allocation per mouse move.
            Static nuevoCentro As New MClases_Genericas.CPunto
            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 AndAlso bolaPerfil IsNot Nothing Then

                Try
                    CalcularPuntoDistanciaOrigen(CoordenadaXReal(distanciaGUIPuntoOrigen), nuevoCentro)

                    ' EntityMove takes a displacement, so the move is the scaled difference
                    ' between the new centre and the stored one.
                    Call GUI.EntityMove(bolaPerfil.GetID, _
                                        CoordenadaXSegunEscala(nuevoCentro.GetX - bolaPerfil.GetCentro.GetX()), _
                                        CoordenadaZSegunEscala(nuevoCentro.GetZ - bolaPerfil.GetCentro.GetZ()), _
                                        0)

                    ' The stored centre must follow the drawn ball, or the next relative move
                    ' would start from the wrong place.
                    bolaPerfil.GetCentro.CopiarDe(nuevoCentro)

                    GUI.Update()
                    GUI.Refresh()

                    ' Any exception raised during the move is caught, and the call then ends
                    ' without further work.
                    FPlanos.ActualizarCoordenadasBolaEnBarraEstado(bolaPerfil.GetCentro.GetX, bolaPerfil.GetCentro.GetZ)
                Catch e As Exception

                End Try

            End If

        End Sub

        ''' <summary>
        ''' Sets the radius to three times the scale, the same factor CrearBolaPerfil uses, so the
        ''' ball keeps a constant size on screen when zooming.
        ''' </summary>
        Friend Sub CambiarEscalaBolaPerfil(ByVal escala As Double)

            If bolaPerfil IsNot Nothing Then

                Try

                    ' An ID of -1 means the ball has not been drawn yet, so there is no GUI arc to
                    ' resize.
                    If bolaPerfil.GetID <> -1 Then
                        GUI.ArcPutRadius(bolaPerfil.GetID, escala * 3)

                        GUI.Update()
                    End If

                Catch e As AccessViolationException

                End Try

            End If

        End Sub


        ''' <summary>
        ''' Creates the ball at the route's first point, or only moves it there if it already
        ''' exists; routes with fewer than two points are left untouched.
        ''' </summary>
        Private Sub CrearBolaPerfil()

            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
                If bolaPerfil Is Nothing Then
                    bolaPerfil = New MClases_Genericas.CCirculo("[CIRCLE]")

                    bolaPerfil.SetCentro(New MClases_Genericas.CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetCoordenadas.GetZ))
                    ' The radius comes from the current GUI scale, and color 2 with fill makes a
                    ' solid marker.
                    bolaPerfil.SetRadio(GUI.GetDistScale * 3)
                    bolaPerfil.SetColor(2)
                    bolaPerfil.SetRelleno(True)
                Else
                    bolaPerfil.SetCentro(New MClases_Genericas.CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil.Item(0).GetCoordenadas.GetZ))
                End If
            End If

        End Sub

        ''' <summary>
        ''' Sends one entity to the GUI by its type tag and stores the returned GUI ID on the
        ''' entity; with llevaHatch the hatch ID is stored as well.
        ''' </summary>
        Private Sub DibujarEntidad(ByRef entityPerfil As MClases_Genericas.CEntidadBase, Optional ByVal llevaHatch As Boolean = False)

            ' The GUI keeps a shared vertex buffer, which is cleared first so leftover vertices do
            ' not join this entity.
            GUI.ClearVertices()

            Select Case entityPerfil.GetTipo()

                Case "[PUNTO]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CPuntoGUI = CType(entityPerfil, MClases_Genericas.CPuntoGUI)
                    objetoDibujoPerfil.SetID(GUI.AddPoint(CoordenadaXSegunEscala(objetoDibujoPerfil.GetCoordenadas.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetCoordenadas.GetZ), 0))

                Case "[LWPOLYLINE]", "[POLYLINE]"

                    Dim objetoDibujoPerfil As MClases_Genericas.CPolilinea = CType(entityPerfil, MClases_Genericas.CPolilinea)
                    ' Vertices are queued in the buffer, and AddPolyline then uses them to build a
                    ' single entity.
                    For Each vertice As MClases_Genericas.CPunto In CType(entityPerfil, MClases_Genericas.CPolilinea).GetListaPuntos
                        GUI.AddVertex(CoordenadaXSegunEscala(vertice.GetX), CoordenadaZSegunEscala(vertice.GetZ), 0)
                    Next

                    objetoDibujoPerfil.SetID(GUI.AddPolyline(0, objetoDibujoPerfil.GetCerrado))

                    GUI.PlinePutWidth(objetoDibujoPerfil.GetID, objetoDibujoPerfil.GetGrosorLinea)
                    GUI.EntityPutFilled(objetoDibujoPerfil.GetID, objetoDibujoPerfil.GetConRelleno)

                Case "[LINE]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CLinea = CType(entityPerfil, MClases_Genericas.CLinea)
                    objetoDibujoPerfil.SetID(GUI.AddLine(CoordenadaXSegunEscala(objetoDibujoPerfil.GetPuntoInicial.GetX), _
                                          CoordenadaZSegunEscala(objetoDibujoPerfil.GetPuntoInicial.GetZ), _
                                          -1, _
                                        CoordenadaXSegunEscala(objetoDibujoPerfil.GetPuntoFinal.GetX), _
                                         CoordenadaZSegunEscala(objetoDibujoPerfil.GetPuntoFinal.GetZ), _
                                          0))

                Case "[ARC]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CArco = CType(entityPerfil, MClases_Genericas.CArco)
                    objetoDibujoPerfil.SetID(GUI.AddArcCSE(CoordenadaXSegunEscala(objetoDibujoPerfil.GetCentro.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetCentro.GetZ), 0, _
                                           CoordenadaXSegunEscala(objetoDibujoPerfil.GetPuntoInicio.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetPuntoInicio.GetZ), _
                                           CoordenadaXSegunEscala(objetoDibujoPerfil.GetPuntoFinal.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetPuntoFinal.GetZ), _
                                           -1))

                Case "[ELLIPSE]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CElipse = CType(entityPerfil, MClases_Genericas.CElipse)
                    objetoDibujoPerfil.SetID(GUI.AddEllipse(CoordenadaXSegunEscala(objetoDibujoPerfil.GetCentro.GetX), _
                                                            CoordenadaZSegunEscala(objetoDibujoPerfil.GetCentro.GetZ), 0, _
                                                            CoordenadaXSegunEscala(objetoDibujoPerfil.GetRadioHorizontal), _
                                                            CoordenadaZSegunEscala(objetoDibujoPerfil.GetRadioVertical), _
                                                            objetoDibujoPerfil.GetAnguloRotacion()))


                Case "[CIRCLE]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CCirculo = CType(entityPerfil, MClases_Genericas.CCirculo)
                    objetoDibujoPerfil.SetID(GUI.AddCircle(CoordenadaXSegunEscala(objetoDibujoPerfil.GetCentro.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetCentro.GetZ), 0, _
                                           objetoDibujoPerfil.GetRadio))
                    GUI.EntityPutFilled(objetoDibujoPerfil.GetID, CInt(objetoDibujoPerfil.GetRelleno()))

                Case "[TEXT]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CTexto = CType(entityPerfil, MClases_Genericas.CTexto)

                    objetoDibujoPerfil.SetID(GUI.AddText2(objetoDibujoPerfil.GetTexto, _
                                CoordenadaXSegunEscala(objetoDibujoPerfil.GetPosicion.GetX), _
                                CoordenadaZSegunEscala(objetoDibujoPerfil.GetPosicion.GetZ), _
                                0, _
                                0, _
                                CoordenadaZSegunEscala(objetoDibujoPerfil.GetAltoTexto), _
                  CoordenadaXSegunEscala(objetoDibujoPerfil.GetAnchoTexto), _
                            objetoDibujoPerfil.GetAnguloRotacion, _
                            objetoDibujoPerfil.GetAnguloObliquo))

                    GUI.TextPutAlign(objetoDibujoPerfil.GetID, objetoDibujoPerfil.GetAlineacion)

                Case "[MTEXT]"
                    Dim objetoDibujoPerfil As MClases_Genericas.CMTexto = CType(entityPerfil, MClases_Genericas.CMTexto)
                    objetoDibujoPerfil.SetID(GUI.AddMText(objetoDibujoPerfil.GetTexto, CoordenadaXSegunEscala(objetoDibujoPerfil.GetAnchoRectangulo), CoordenadaXSegunEscala(objetoDibujoPerfil.GetPosicion.GetX), CoordenadaZSegunEscala(objetoDibujoPerfil.GetPosicion.GetZ), 0, objetoDibujoPerfil.GetAlineacion, objetoDibujoPerfil.GetAnguloRotacion))

            End Select

            '------------------- Comprobación del Hatch -------------------
            If llevaHatch = True Then
                ' The hatch is drawn in color 1 with the ANSI31 pattern from Hatches.pat, and its
                ' ID is kept apart from the entity's ID.
                GUI.SetCurColor(1)
                entityPerfil.SetIDHATCH(GUI.AddHatch("Hatches.pat", "ANSI31", 50, 0))
            End If
            ' The entity's own color is applied after creation, whatever current color the hatch
            ' step set.
            GUI.EntityPutColor(entityPerfil.GetID, entityPerfil.GetColor)
            GUI.ClearVertices()

        End Sub


        ''' <summary>
        ''' Erases every crossing entity and its hatch from the GUI and empties the shared list;
        ''' with inmediato the GUI purge runs at once.
        ''' </summary>
        Private Sub EliminarEntidadesCruzamientosEnGUI(Optional ByVal inmediato As Boolean = False)

            For Each itemCruzamientos As MClases_Genericas.CEntidadBase In listadoEntidadesCruzamientos
                ' A hatch is erased only for an ID above 0, while the entity itself is erased for
                ' any ID other than -1.
                If itemCruzamientos.GetIDHATCH > 0 Then
                    GUI.EntityErase(itemCruzamientos.GetIDHATCH, -1)
                End If
                If itemCruzamientos.GetID <> -1 Then
                    GUI.EntityErase(itemCruzamientos.GetID, -1)
                End If
            Next
            listadoEntidadesCruzamientos.Clear()

            If inmediato = True Then
                GUI.Purge(3)
            End If

        End Sub

        ''' <summary>
        ''' The crossing is late-bound, so its members are looked up at run time. If it has no
        ''' profile polyline, nothing is erased, including its label and circles.
        ''' </summary>
        Private Sub EliminarEntidadesCruzamientoEnGUI(ByRef cruzamiento As Object, Optional ByVal inmediato As Boolean = False)

            Dim objPerfil As MClases_Genericas.CPolilinea = CType(cruzamiento.GetEntidadPolilineaPerfil, MClases_Genericas.CPolilinea)

            If objPerfil IsNot Nothing Then

                If objPerfil.GetIDHATCH > 0 Then
                    GUI.EntityErase(objPerfil.GetIDHATCH, -1)
                End If

                GUI.EntityErase(objPerfil.GetID, -1)

                ' The polyline is emptied and removed from the shared list, so the bulk erase will
                ' not try to erase it again.
                objPerfil.VaciaEntidad()
                listadoEntidadesCruzamientos.Remove(CType(objPerfil, MClases_Genericas.CEntidadBase))

                ' The crossing's name label is erased without checking its ID.
                GUI.EntityErase(cruzamiento.GetDenominacionGUI.GetID, -1)
                listadoEntidadesCruzamientos.Remove(cruzamiento.GetDenominacionGUI)

                ' Eliminar los círculos
                Dim tipoCruzamiento As Object = cruzamiento.GetTipoCruzamiento
                ' Only crossing types 0, 1, 5 and 6 have profile circles to remove.
                If tipoCruzamiento = 0 OrElse tipoCruzamiento = 1 OrElse tipoCruzamiento = 5 OrElse tipoCruzamiento = 6 Then
                    Dim pCirculo As MClases_Genericas.CCirculo
                    For Each pCirculo In cruzamiento.GetListadoEntidadesCirculosPerfil
                        If pCirculo.GetID <> -1 Then
                            GUI.EntityErase(pCirculo.GetID, -1)
                            listadoEntidadesCruzamientos.Remove(pCirculo)
                        End If

                        ' Circles with ID -1 were never drawn, so they stay in the list and are
                        ' only emptied.
                        pCirculo.VaciaEntidad()
                    Next
                End If


                If inmediato = True Then
                    GUI.Purge(3)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Sets up the circle, registers it both in the shared list and in the crossing, and then
        ''' draws it. These two registrations are what the erase methods rely on.
        ''' </summary>
        Private Sub InsertarYDibujarEntidadCirculoEnCruzamientos(ByRef cruz As Object, ByRef circulo As MClases_Genericas.CCirculo, ByRef centro As MClases_Genericas.CPunto, ByVal radio As Int32, ByVal color As Int32, Optional relleno As Boolean = True)

            Call circulo.SetCentro(centro)
            Call circulo.SetRadio(radio)
            Call circulo.SetColor(color)
            Call circulo.SetRelleno(relleno)

            Call listadoEntidadesCruzamientos.Add(circulo)
            Call cruz.InsertarEntidadCirculoPerfil(circulo)
            Call DibujarEntidad(circulo, False)

        End Sub

        ''' <summary>
        ''' Adds points along an ellipse arc to listaNodos, without clearing it. The cuadrante value
        ''' picks the arc: 1–4 for quarters, 12 for the upper half, 34 for the lower half; any other
        ''' value adds nothing.
        ''' </summary>
        Private Sub ObtenerNNodosElipse(ByVal radioHorizontal As Double, ByVal radioVertical As Double, ByVal numeroNodos As Int32, ByRef listaNodos As List(Of MClases_Genericas.CPunto), ByRef centro As MClases_Genericas.CPunto, ByVal cuadrante As Byte)

            'Ecuacion cuadrática de la elipse con el cual buscaremos las coordenadas X reales
            Dim a As Double = (radioHorizontal ^ 4) / (radioVertical ^ 2)
            ' Setting a = rh^4/rv^2 turns ((x-cx)/rh)^2 + ((z-cz)/rv)^2 = 1 into a quadratic in z.
            ' The '+' root gives the upper half of the ellipse and the '-' root the lower half.
            Dim b As Double = -2 * a * centro.GetZ
            Dim c As Double = (a * (centro.GetZ ^ 2)) - (radioHorizontal ^ 4)

            Dim incrementoCoordX, incrementoCoordZ As Double
            ' This margin stops an interior point from landing within 0.01 of the closing endpoint
            ' because of floating-point drift.
            Static valorGUI As Double = 0.01
            Dim rango1, rango2 As New MClases_Genericas.CPunto

            'Sus coordenadas X e Y reales y vertadaderas las calcularemos con la siguiente formula
            '[(x-centroX)/radioHorizontalReal]^2+[(x-centroY)/radioVertical]^2=1
            Dim coordXTemporal, coordZCalculada As Double
            Dim coordXCalculadaPosible1 As Double

            'Dependiendo del cuadrante, lo que hacemos es buscar los valores X de la parábola y luego calcularemos la Y
            Select Case cuadrante

                ' Quadrant 4 runs along the lower right arc, from the bottom point to the right
                ' point, with X rising.
                Case 4
                    rango1.SetX(centro.GetX)
                    rango1.SetZ(centro.GetZ - radioVertical)

                    rango2.SetX(centro.GetX + radioHorizontal)
                    rango2.SetZ(centro.GetZ)

                    'Todos los X reales posibles
                    listaNodos.Add(rango1)

                    ' The X span is split into numeroNodos steps, which gives about numeroNodos +
                    ' 1 points including both endpoints.
                    incrementoCoordX = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango1.GetX + incrementoCoordX

                    Do While coordXTemporal + valorGUI < rango2.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        ' The lower root gives z below the centre.
                        coordZCalculada = (-b - Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal += incrementoCoordX

                    Loop

                    listaNodos.Add(rango2)


                ' Quadrant 1 runs from the right point to the top point with X falling. With rh=2,
                ' rv=1, centre (0,0) and 4 nodes, it gives (2,0), (1.5,0.661), (1,0.866),
                ' (0.5,0.968), (0,1).
                Case 1
                    rango1.SetX(centro.GetX)
                    rango1.SetZ(centro.GetZ + radioVertical)

                    rango2.SetX(centro.GetX + radioHorizontal)
                    rango2.SetZ(centro.GetZ)

                    'Todos los X reales posibles
                    listaNodos.Add(rango2)

                    incrementoCoordZ = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango2.GetX - incrementoCoordZ

                    Do While coordXTemporal - valorGUI > rango1.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        ' The upper root gives z above the centre.
                        coordZCalculada = (-b + Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal -= incrementoCoordZ

                    Loop

                    listaNodos.Add(rango1)


                ' Quadrant 2 runs from the top point to the left point with X falling, along the
                ' upper left arc.
                Case 2
                    rango1.SetX(centro.GetX - radioHorizontal)
                    rango1.SetZ(centro.GetZ)

                    rango2.SetX(centro.GetX)
                    rango2.SetZ(centro.GetZ + radioVertical)

                    'Todos los X reales posibles
                    listaNodos.Add(rango2)

                    incrementoCoordX = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango2.GetX - incrementoCoordX

                    Do While coordXTemporal - valorGUI > rango1.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        coordZCalculada = (-b + Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal -= incrementoCoordX

                    Loop

                    listaNodos.Add(rango1)

                ' Quadrant 3 runs from the left point to the bottom point with X rising, along the
                ' lower left arc.
                Case 3
                    rango1.SetX(centro.GetX - radioHorizontal)
                    rango1.SetZ(centro.GetZ)
                    rango2.SetX(centro.GetX)
                    rango2.SetZ(centro.GetZ - radioVertical)

                    'Todos los X reales posibles
                    listaNodos.Add(rango1)

                    incrementoCoordX = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango1.GetX + incrementoCoordX

                    Do While coordXTemporal + valorGUI < rango2.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        coordZCalculada = (-b - Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal += incrementoCoordX

                    Loop

                    listaNodos.Add(rango2)

                ' Case 12 covers the whole upper half, from the right end to the left end, using
                ' the upper root.
                Case 12
                    rango1.SetX(centro.GetX - radioHorizontal)
                    rango1.SetZ(centro.GetZ)

                    rango2.SetX(centro.GetX + radioHorizontal)
                    rango2.SetZ(centro.GetZ)

                    'Todos los X reales posibles
                    listaNodos.Add(rango2)

                    incrementoCoordZ = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango2.GetX - incrementoCoordZ


                    Do While coordXTemporal - valorGUI > rango1.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        coordZCalculada = (-b + Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal -= incrementoCoordZ

                    Loop

                    listaNodos.Add(rango1)

                ' Case 34 covers the whole lower half, from the left end to the right end, using
                ' the lower root.
                Case 34
                    rango1.SetX(centro.GetX - radioHorizontal)
                    rango1.SetZ(centro.GetZ)

                    rango2.SetX(centro.GetX + radioHorizontal)
                    rango2.SetZ(centro.GetZ)

                    'Todos los X reales posibles
                    listaNodos.Add(rango1)

                    incrementoCoordZ = (rango2.GetX - rango1.GetX) / numeroNodos
                    coordXTemporal = rango1.GetX + incrementoCoordZ


                    Do While coordXTemporal + valorGUI < rango2.GetX

                        coordXCalculadaPosible1 = c + (radioHorizontal ^ 2) * ((coordXTemporal - centro.GetX) ^ 2)
                        coordZCalculada = (-b - Math.Sqrt(b ^ 2 - 4 * a * coordXCalculadaPosible1)) / (2 * a)
                        listaNodos.Add(New MClases_Genericas.CPunto(coordXTemporal, 0, coordZCalculada))
                        coordXTemporal += incrementoCoordZ

                    Loop

                    listaNodos.Add(rango2)

            End Select

        End Sub

    End Class

End Module
