' Builds and maintains the supports along a line profile, working on two shared lists in
' MConfiguracionEjecutable.General: the profile trace of topographic points (X is distance along
' the line, Z is elevation) and the list of supports. Supports come from one of three sources: a
' plan polyline, from whose direction changes they are derived; vertices loaded from a SIG plan;
' or a "[APOYOS]" text section. Any support that falls between profile vertices gets a new
' interpolated profile point. PasarACoordReales stores primerNudoTmp, which
' ObteneryCrearApoyosAutocad later uses to convert file X values, so the conversion has to run
' first. The remaining routines renumber supports and points, look up supports and catenaries by
' GUI id, and redraw heads, catenaries and minimum-height lines.
Option Compare Text

Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPerfil
    Partial Class CPerfil

#Region "ATRIBUTOS"

#End Region

#Region "CONSTRUCTORES Y DESTRUCTORES"
#End Region

#Region "FUNCIONES PUBLICAS"

        ''' <summary>
        ''' With no entities, it either registers an empty entity list under the trace layer (when
        ''' the profile already has more than one point) or builds the basic structure. With exactly
        ''' one entity, each polyline node is matched to a profile vertex by accumulated plan
        ''' distance. Supports are placed at the first node, at every node where the direction
        ''' changes, and at the last profile point. With more than one entity, nothing happens.
        ''' </summary>
        Friend Sub ObtenerAngulosYApoyosCorrespondientes(ByVal listaEntidadesTrazaPlanta As List(Of CEntidadBase))
            Dim listaNodos As List(Of CPunto)
            Dim nodo1Tmp As CPunto, nodo2Tmp As CPunto
            Dim ultimoPuntoTopograficoTmp As CPuntoTopografico = Nothing
            Dim ultimoNodoAux As CPunto = Nothing
            Dim anguloRadianesTmp As Double, anguloRadianesPuntoAntTmp As Double = 0, anguloRadianesDesvioTmp As Double
            Dim distacumulada As Double = 0, indiceVert As Double = 0
            Dim seInsertoPuntoTopografico As Boolean = False

            If listaEntidadesTrazaPlanta Is Nothing Then
                If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 1 Then
                    MConfiguracionEjecutable.General.GetListadoCapasPlanta.Add(MConfiguracionEjecutable.General.GetNombreCapaTrazado, New List(Of CEntidadBase))
                Else
                    CrearEstructuraBasica()
                End If
            ElseIf listaEntidadesTrazaPlanta.Count = 1 Then
                ' CType throws if the single entity is not a CPolilinea.
                listaNodos = CType(listaEntidadesTrazaPlanta(0), CPolilinea).GetListaPuntos
                For i = 0 To listaNodos.Count - 2
                    nodo1Tmp = listaNodos(i)
                    nodo2Tmp = listaNodos(i + 1)
                    ' Rounding to 5 decimals makes segments with the same direction give exactly
                    ' equal angles, so the "<> 0" test below does not fire on floating-point
                    ' noise.
                    anguloRadianesTmp = Math.Round(CalcularAnguloEntre2NodoRadDesvio(nodo1Tmp, nodo2Tmp, True), 5)
                    ' Skipped until a first point has been matched, so the first node sits at
                    ' distance 0. After that, the distance is measured from the node of the last
                    ' matched point (ultimoNodoAux).
                    If Not ultimoPuntoTopograficoTmp Is Nothing Then
                        distacumulada += CalcularLongitudSegmento(ultimoNodoAux, nodo1Tmp, True)
                    End If

                    ' indiceVert is never reset between segments. Profile vertices are consumed in
                    ' order, which assumes both the polyline nodes and the profile X values
                    ' increase along the line.
                    Do While Not seInsertoPuntoTopografico AndAlso indiceVert < MConfiguracionEjecutable.General.GetTrazadoPerfil.Count
                        ' Matches within ±0.001. For example, an accumulated distance of 120.0005
                        ' matches a vertex at X = 120.
                        If distacumulada >= MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert)).GetCoordenadas.GetX - 0.001 AndAlso _
                            distacumulada <= MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert)).GetCoordenadas.GetX + 0.001 Then
                            seInsertoPuntoTopografico = True
                        Else

                            ' The current vertex lies beyond the accumulated distance, so no
                            ' vertex exists there. A new point is inserted at indiceVert, between
                            ' indiceVert-1 and indiceVert, with its Z taken on the slope joining
                            ' those two vertices. It copies the earlier vertex's contamination
                            ' level and is named after the current point count. After the insert,
                            ' indiceVert indexes the new point.
                            If MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert)).GetCoordenadas.GetX + 0.001 > distacumulada Then
                                InsertarPuntoTopografico(New CPuntoTopografico(CStr(MConfiguracionEjecutable.General.GetTrazadoPerfil.Count), _
                                                                               InterpolarEntreNodos( _
                                                                               MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert - 1)).GetCoordenadas, _
                                                                               CalcularAnguloEntre2NodoRadDesvio( _
                                                                                    MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert - 1)).GetCoordenadas, _
                                                                                    MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert)).GetCoordenadas, _
                                                                               False), _
                                                                               distacumulada), anguloRadianesTmp - anguloRadianesPuntoAntTmp, _
                                                                               MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert - 1)).GetNivelContaminacion), CInt(indiceVert))

                                seInsertoPuntoTopografico = True
                            Else
                                ' The vertex lies before the accumulated distance, so the loop
                                ' moves on to the next one.
                                indiceVert += 1
                            End If
                        End If
                    Loop


                    If seInsertoPuntoTopografico Then
                        ' Either the matched vertex or the point just inserted, since both sit at
                        ' indiceVert.
                        ultimoPuntoTopograficoTmp = MConfiguracionEjecutable.General.GetTrazadoPerfil()(CInt(indiceVert))
                        anguloRadianesDesvioTmp = anguloRadianesTmp - anguloRadianesPuntoAntTmp
                        ' Wraps the deviation into the range −π to π (π rounded to 5 decimals).
                        ' For example, a current angle of 3.0 and a previous one of −3.0 give 6.0,
                        ' which becomes 6.0 − 6.28318 = −0.28318 rad.
                        If anguloRadianesDesvioTmp < -Math.Round(Math.PI, 5) Then
                            anguloRadianesDesvioTmp += 2 * Math.Round(Math.PI, 5)
                        ElseIf anguloRadianesDesvioTmp > Math.Round(Math.PI, 5) Then
                            anguloRadianesDesvioTmp -= 2 * Math.Round(Math.PI, 5)
                        End If
                        ultimoPuntoTopograficoTmp.SetAnguloSexagDesvio(RadianesAGrados(anguloRadianesDesvioTmp, True))
                        ' The first node gets the True-flagged support, the same flag the final
                        ' point gets at the end of this method.
                        If i = 0 Then
                            CrearEInsertarApoyo(New CPunto(ultimoPuntoTopograficoTmp.GetCoordenadas.GetX, ultimoPuntoTopograficoTmp.GetCoordenadas.GetY, ultimoPuntoTopograficoTmp.GetCoordenadas.GetZ), 25, -1, True, ultimoPuntoTopograficoTmp, False)
                        Else
                            ' Tests the raw difference before wrapping; a straight run of equal
                            ' angles creates no support.
                            If anguloRadianesTmp - anguloRadianesPuntoAntTmp <> 0 Then
                                CrearEInsertarApoyo(New CPunto(ultimoPuntoTopograficoTmp.GetCoordenadas.GetX, ultimoPuntoTopograficoTmp.GetCoordenadas.GetY, ultimoPuntoTopograficoTmp.GetCoordenadas.GetZ), 25, -1, False, ultimoPuntoTopograficoTmp, False)
                            End If
                        End If
                        ' Resets state for the next segment, and keeps nodo1 as the base for the
                        ' next distance measurement.
                        anguloRadianesPuntoAntTmp = anguloRadianesTmp
                        seInsertoPuntoTopografico = False
                        ultimoNodoAux = nodo1Tmp
                    End If

                Next

                ' The last profile point always gets a support; this indexing throws if the trace
                ' is empty.
                ultimoPuntoTopograficoTmp = MConfiguracionEjecutable.General.GetTrazadoPerfil()(MConfiguracionEjecutable.General.GetTrazadoPerfil().Count - 1)
                CrearEInsertarApoyo(New CPunto(ultimoPuntoTopograficoTmp.GetCoordenadas.GetX, ultimoPuntoTopograficoTmp.GetCoordenadas.GetY, ultimoPuntoTopograficoTmp.GetCoordenadas.GetZ), 25, -1, True, ultimoPuntoTopograficoTmp, False)
            Else
                'Grupo de entidades
            End If
        End Sub
        ''' <summary>
        ''' The first and last vertices get True-flagged supports. Inner vertices get one only when
        ''' their deviation Mod 360 is nonzero, so 0, 360 and −360 are skipped. A single-vertex
        ''' trace is both First and Last and gets one support.
        ''' </summary>
        Public Sub CrearApoyosTrasCargarPlanoSIG()
            For Each vertice In MConfiguracionEjecutable.General.GetTrazadoPerfil
                If vertice Is MConfiguracionEjecutable.General.GetTrazadoPerfil.First OrElse vertice Is MConfiguracionEjecutable.General.GetTrazadoPerfil.Last Then
                    CrearEInsertarApoyo(New CPunto(vertice.GetCoordenadas.GetX, vertice.GetCoordenadas.GetY, vertice.GetCoordenadas.GetZ), 25, -1, True, vertice, False)
                ElseIf vertice.GetAnguloSexagDesvio Mod 360 <> 0 Then
                    CrearEInsertarApoyo(New CPunto(vertice.GetCoordenadas.GetX, vertice.GetCoordenadas.GetY, vertice.GetCoordenadas.GetZ), 25, -1, False, vertice, False)
                End If
            Next
        End Sub
        ''' <summary>
        ''' Reads the support count, then one "x|height" line per support. It converts X to profile
        ''' distance and attaches each support to an existing support, an existing vertex or a new
        ''' interpolated vertex. It then chains adjacent supports with shared catenaries. The return
        ''' value is True when at least one support was read.
        ''' </summary>
        Friend Function ObteneryCrearApoyosAutocad(ByVal archivo As IO.StreamReader) As Boolean
            Dim numeroApoyos As Integer
            Dim coordenadasXApoyos() As Double = Nothing
            Dim alturasApoyos() As Double = Nothing
            Dim ultimoApoyo As CApoyo = Nothing
            Dim catenaria As CCatenaria
            Dim tokens3() As String, i As Integer, j As Integer
            Dim apoyoTmp As CApoyo
            ' CargarEntidadesDesdeAIPP (MPlanta.7) ends the plan on the "[APOYOS]" line and has read it.
            Dim textaux As String = "[APOYOS]"
            Dim textaux2 As String
            Dim puntoTopoTmp As CPuntoTopografico
            Dim consistenciaPerfil As Boolean
            ' textaux holds the section header already consumed by the caller, so this branch runs
            ' whenever the method is called.
            If StrComp(textaux, "[APOYOS]", CompareMethod.Text) = 0 Then
                consistenciaPerfil = True

                'numero apoyos
                textaux2 = archivo.ReadLine
                numeroApoyos = CInt(textaux2)
                ' The upper bound is count−1, so each array holds count elements; a count of 0
                ' leaves them empty.
                ReDim coordenadasXApoyos(numeroApoyos - 1)
                ReDim alturasApoyos(numeroApoyos - 1)

                'leer nodos
                For i = 0 To numeroApoyos - 1
                    ' Dots become commas before CDbl, which parses with the current culture.
                    tokens3 = Split(archivo.ReadLine.Replace(".", ","), "|")
                    coordenadasXApoyos(i) = CDbl(tokens3(0))
                    alturasApoyos(i) = CDbl(tokens3(1))
                Next

                'restar primero y escalar
                For i = 0 To numeroApoyos - 1
                    ' Applies the same transform PasarACoordReales uses for profile X. For
                    ' example, x = 1500, first node X = 500 and XEscalaCAD = 500 give
                    ' (1500−500)·0.5 = 500.
                    coordenadasXApoyos(i) = (coordenadasXApoyos(i) - primerNudoTmp.GetX) * (XEscalaCAD / 1000)
                Next

                For i = 0 To numeroApoyos - 1
                    j = 0
                    Dim encontrado As Boolean = False
                    Do While Not encontrado AndAlso j <= MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                        ' Both sides are rounded to whole units with Math.Round's default
                        ' midpoint-to-even rule. So 12.4 and 12.0 both give 12; 12.5 gives 12 and
                        ' 13.5 gives 14.
                        If Math.Round(coordenadasXApoyos(i), 0) = Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos()(j).GetDistanciaOrigen) Then 'Consideramos que no hay dos apoyos a menos de 1 metro.
                            encontrado = True
                            apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos()(j)
                            ' Height is the larger of the file value and the minimum
                            ' conductor–ground distance. For example, a minimum of 7 and a file
                            ' height of 6 set 7.
                            apoyoTmp.SetAltura(If(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno > alturasApoyos(i), MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno, alturasApoyos(i)), False)
                        End If
                        j += 1
                    Loop

                    j = 0
                    If Not encontrado Then
                        Do While Not encontrado AndAlso j <= MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1
                            If Math.Round(coordenadasXApoyos(i), 0) = Math.Round(MConfiguracionEjecutable.General.GetTrazadoPerfil()(j).GetCoordenadas.GetX, 0) Then
                                encontrado = True

                                puntoTopoTmp = MConfiguracionEjecutable.General.GetTrazadoPerfil()(j)
                                ' Because "And" evaluates both sides, InsertarApoyo is still
                                ' attempted after an earlier failure. A negative result marks the
                                ' profile as inconsistent.
                                consistenciaPerfil = consistenciaPerfil And (InsertarApoyo(puntoTopoTmp.GetCoordenadas.GetX, puntoTopoTmp.GetCoordenadas.GetZ, False, alturasApoyos(i)) >= 0)
                            End If
                            j += 1
                        Loop

                        If Not encontrado Then 'si todavia no lo ha encontrado, se trata de un apoyo adicional, lo insertarmos en el perfil
                            Dim puntoTmp As CPunto
                            Dim posVtx As Integer = 0
                            j = 0

                            ' Finds the first vertex whose X is at or past the support, so the new
                            ' point goes between posVtx−1 and posVtx.
                            Do Until coordenadasXApoyos(i) <= MConfiguracionEjecutable.General.GetTrazadoPerfil()(j).GetCoordenadas.GetX
                                posVtx += 1
                                j += 1
                            Loop

                            puntoTmp = New CPunto
                            puntoTmp.SetX(coordenadasXApoyos(i))
                            Dim x1Tmp As Double = MConfiguracionEjecutable.General.GetTrazadoPerfil(posVtx - 1).GetCoordenadas.GetX
                            Dim x2Tmp As Double = MConfiguracionEjecutable.General.GetTrazadoPerfil(posVtx).GetCoordenadas.GetX
                            Dim z1Tmp As Double = MConfiguracionEjecutable.General.GetTrazadoPerfil(posVtx - 1).GetCoordenadas.GetZ
                            Dim z2Tmp As Double = MConfiguracionEjecutable.General.GetTrazadoPerfil(posVtx).GetCoordenadas.GetZ
                            ' Linear interpolation. For example, x1=100, z1=10, x2=200, z2=20 and
                            ' x=150 give Z=15.
                            puntoTmp.SetZ(z1Tmp + (z2Tmp - z1Tmp) * (coordenadasXApoyos(i) - x1Tmp) / (x2Tmp - x1Tmp))
                            puntoTopoTmp = MConfiguracionEjecutable.General.GetTrazadoPerfil(MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1)

                            ' The profile point is added only if the support was accepted. It gets
                            ' deviation 0 and the earlier vertex's contamination level, and is
                            ' inserted at posVtx to keep the trace ordered by X.
                            If InsertarApoyo(puntoTmp.GetX, puntoTmp.GetZ, False, alturasApoyos(i)) >= 0 Then
                                InsertarPuntoTopografico(New CPuntoTopografico(CStr((MConfiguracionEjecutable.General.GetTrazadoPerfil.Count)), puntoTmp, 0, _
                                                                               MConfiguracionEjecutable.General.GetTrazadoPerfil(posVtx - 1).GetNivelContaminacion), posVtx)
                            Else
                                consistenciaPerfil = False
                            End If

                        End If
                    End If
                    ultimoApoyo = MConfiguracionEjecutable.General.GetListadoApoyos().Last

                Next

                'Insertamos catenarias
                If numeroApoyos > 0 Then
                    ' Covers every support in the list, not only those read from the file. Each
                    ' new preferred catenary object is shared as the right of support j−1 and the
                    ' left of support j.
                    For j = 1 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                        apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos(j - 1)
                        catenaria = New CCatenaria(0)
                        catenaria.SetEsPreferente(True)

                        apoyoTmp.SetCatenariaDER(catenaria, 0)
                        MConfiguracionEjecutable.General.GetListadoApoyos(j).SetCatenariaIZQ(catenaria, 0)
                    Next

                    ' A single warning covers every rejected support.
                    If Not consistenciaPerfil Then
                        MsgBox("Algunos apoyos no ha podido insertarse porque no respetan la distancia mínima con los laterales.", MsgBoxStyle.Exclamation, "")
                    End If

                    RenumerarApoyos(True)
                End If
            End If
            ' Runs even when no supports were read.
            RenumerarPuntosTopograficos()
            ' Returns False when the count is 0 or missing. Profile points are still renumbered.
            Return (numeroApoyos > 0)
        End Function

        ''' <summary>
        ''' Names supports "1".."n" in list order, and redraws each label when redibujar is set.
        ''' </summary>
        Public Sub RenumerarApoyos(Optional ByVal redibujar As Boolean = False, Optional ByVal inmediato As Boolean = False)
            Dim apoyoTmp As CApoyo = Nothing
            For i = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                MConfiguracionEjecutable.General.GetListadoApoyos(i).SetDenominacion(CStr(i + 1))
                If redibujar Then RedibujarDenominacionApoyoGUI(MConfiguracionEjecutable.General.GetListadoApoyos(i), inmediato)
            Next
        End Sub

        ''' <summary>
        ''' Scans each support's right catenaries, skipping Nothing entries, for the given GUI id.
        ''' On a match it returns that support's GetCatenariaDER(−2), not the matched entry. It
        ''' returns Nothing if no catenary matches.
        ''' </summary>
        Friend Function ObtenerIDGUICatenariaPrimaria(ByVal IDGUICatenaria As Integer) As CCatenaria
            Dim catenaria As CCatenaria = Nothing
            If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then
                Dim i As Integer = 0
                Dim apoyoTmp As CApoyo = Nothing
                Dim j As Integer = 0
                Do While catenaria Is Nothing AndAlso i < MConfiguracionEjecutable.General.GetListadoApoyos.Count
                    apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                    j = 0
                    Do While catenaria Is Nothing AndAlso j < apoyoTmp.GetCatenariasDER.Count
                        If Not apoyoTmp.GetCatenariaDER(j) Is Nothing Then
                            If apoyoTmp.GetCatenariaDER(j).GetIDGUI = IDGUICatenaria Then
                                catenaria = apoyoTmp.GetCatenariaDER(-2)
                            Else
                                j += 1
                            End If
                        Else
                            j += 1
                        End If
                    Loop
                    i += 1
                Loop
            End If
            Return catenaria
        End Function
        ''' <summary>
        ''' Matches either the support's own entity id or any entity id in its head. It returns the
        ''' support's index, or −1 when nothing matches.
        ''' </summary>
        Friend Function PosApoyoIDGUI(ByVal IDGUIApoyo As Integer) As Integer
            Dim encontrado As Boolean = False
            Dim i As Integer = 0, j As Integer = 0
            Dim apoyoTmp As CApoyo = Nothing
            Do While Not encontrado AndAlso i < MConfiguracionEjecutable.General.GetListadoApoyos.Count
                apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                If apoyoTmp.GetEntidadApoyo.GetID = IDGUIApoyo Then
                    encontrado = True
                Else
                    If apoyoTmp.GetCabezaApoyo IsNot Nothing Then
                        j = 0
                        Do While Not encontrado AndAlso j < apoyoTmp.GetCabezaApoyo.Count
                            If apoyoTmp.GetCabezaApoyo()(j).GetID = IDGUIApoyo Then
                                encontrado = True
                            Else
                                j += 1
                            End If
                        Loop
                    End If
                    ' i advances only when the id was not found, so the returned index points at
                    ' the matching support.
                    If Not encontrado Then i += 1
                End If
            Loop
            Return If(encontrado, i, -1)
        End Function
        ''' <summary>
        ''' Checks only the support body's entity id, not head entities, and returns Nothing when no
        ''' support matches.
        ''' </summary>
        Friend Function EsApoyoIDGUI(ByVal IDGUIApoyo As Integer) As CApoyo
            Dim apoyoTmp As CApoyo = Nothing
            If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then
                Dim i As Integer = 0
                Do While apoyoTmp Is Nothing And i < MConfiguracionEjecutable.General.GetListadoApoyos.Count
                    If MConfiguracionEjecutable.General.GetListadoApoyos()(i).GetEntidadApoyo.GetID = IDGUIApoyo Then
                        apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos()(i)
                    Else
                        i += 1
                    End If
                Loop
            End If
            Return apoyoTmp
        End Function
#End Region

#Region "FUNCIONES PRIVADAS"

        ''' <summary>
        ''' Returns the point at X = distancia on the straight line through nodo with slope
        ''' tan(angle). For example, nodo X=100, Z=50, slope 0.1 and distancia 120 give Z=52. Y is
        ''' always 0.
        ''' </summary>
        Private Function InterpolarEntreNodos(ByRef nodo As CPunto, ByVal anguloRadianes As Double, ByVal distancia As Double) As CPunto
            Return New CPunto(distancia, 0, nodo.GetZ + (distancia - nodo.GetX) * Math.Tan(anguloRadianes))
        End Function

        Private Sub VerificarSentidoTrazaPerfil()
            ' If the first point has a larger X than the last, Reverse is called on the trace and
            ' points are renamed so "Punto Origen" follows the new first point.
            If MConfiguracionEjecutable.General.GetTrazadoPerfil()(0).GetCoordenadas.GetX > MConfiguracionEjecutable.General.GetTrazadoPerfil()(MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1).GetCoordenadas.GetX Then
                MConfiguracionEjecutable.General.GetTrazadoPerfil.Reverse()
                RenumerarPuntosTopograficos()
            End If
        End Sub

        ''' <summary>
        ''' The first point is "Punto Origen" and the others take i+1, so naming continues at "2";
        ''' no point is named "1".
        ''' </summary>
        Public Sub RenumerarPuntosTopograficos()
            If MConfiguracionEjecutable.General.GetTrazadoPerfil.Count > 0 Then
                MConfiguracionEjecutable.General.GetTrazadoPerfil.First.SetDenominacion("Punto Origen")
                For i = 1 To MConfiguracionEjecutable.General.GetTrazadoPerfil.Count - 1
                    MConfiguracionEjecutable.General.GetTrazadoPerfil(i).SetDenominacion(CStr(i + 1))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Returns 0 when there are no supports.
        ''' </summary>
        Friend Function GetCotaPrimerApoyo() As Double
            If MConfiguracionEjecutable.General.GetListadoApoyos.Count <> 0 Then
                Return MConfiguracionEjecutable.General.GetListadoApoyos(0).GetCota
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Converts drawing coordinates into real ones. X = (X − X0)·XEscalaCAD/1000, and Z = (Z −
        ''' Z0)·ZEscalaCAD/1000 + first support elevation. For example, Z=30, Z0=10, ZEscalaCAD=2000
        ''' and an elevation of 100 give 140. Each point also gets a zone index: 0 in NL mode,
        ''' otherwise the position of its zone text in ZONAS_COTA (−1 if absent).
        ''' </summary>
        Friend Sub PasarACoordReales()
            ' The first point's values are copied into a new CPunto before the loop overwrites
            ' that point's own coordinates. Later points are therefore still measured from the
            ' original origin.
            Dim primerNudo As New CPunto(MConfiguracionEjecutable.General.GetTrazadoPerfil(0).GetCoordenadas.GetX, 0, MConfiguracionEjecutable.General.GetTrazadoPerfil(0).GetCoordenadas.GetZ)
            Dim cotaPrimerApoyoTmp As Double = GetCotaPrimerApoyo()
            Dim zTmp As Double

            primerNudoTmp = primerNudo
            For Each nodo In MConfiguracionEjecutable.General.GetTrazadoPerfil()
                nodo.GetCoordenadas.SetX((nodo.GetCoordenadas.GetX - primerNudo.GetX) * (XEscalaCAD / 1000))
                zTmp = nodo.GetCoordenadas.GetZ - primerNudo.GetZ
                zTmp *= ZEscalaCAD / 1000
                nodo.GetCoordenadas.SetZ(zTmp + cotaPrimerApoyoTmp)
                nodo.SetIndexZona(If(MConfiguracionEjecutable.General.EsModoNL, 0, Array.IndexOf(MConfiguracion.ZONAS_COTA, MFuncionesGenericas.CalcularTextoZonaSegunCota(zTmp + cotaPrimerApoyoTmp))))
            Next
        End Sub

        ''' <summary>
        ''' A negative pos appends to the trace; otherwise the point is inserted at pos and later
        ''' points shift up by one.
        ''' </summary>
        Friend Sub InsertarPuntoTopografico(ByRef puntoTopografico As CPuntoTopografico, Optional ByVal pos As Integer = -1)
            If pos < 0 Then
                MConfiguracionEjecutable.General.GetTrazadoPerfil.Add(puntoTopografico)
            Else
                MConfiguracionEjecutable.General.GetTrazadoPerfil.Insert(pos, puntoTopografico)
            End If
        End Sub

        ''' <summary>
        ''' First erases the drawn minimum-height lines (id ≠ −1) of non-preferred right catenaries.
        ''' Then, if catenary −2 exists and is either drawn (IDGUI ≠ −1) or forzarVisible is set, it
        ''' computes the span's nodes and draws its minimum height.
        ''' </summary>
        Public Sub ActualizarDistMinCatenariaDerechaApoyo(ByVal posapoyo As Integer, ByVal forzarVisible As Boolean, Optional ByVal inmediato As Boolean = False)
            Dim listaNodosCat As New List(Of CPunto)
            Dim posX As Integer = 0
            Dim apoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posapoyo)
            For Each catDER In apoyoTmp.GetCatenariasDER
                If Not catDER Is Nothing AndAlso Not catDER.GetEsPreferente AndAlso Not catDER.GetLineaAlturaMinima Is Nothing AndAlso catDER.GetLineaAlturaMinima.GetID <> -1 Then EliminarDistMinCatenaria(catDER, False)
            Next
            If Not apoyoTmp.GetCatenariaDER(-2) Is Nothing AndAlso Not (apoyoTmp.GetCatenariaDER(-2).GetIDGUI = -1 AndAlso Not forzarVisible) Then
                InsertarNodoApoyoSinoExisteEnListaEnPosX(CalcularNodosTramoApoyo(posapoyo, listaNodosCat, 0, False), apoyoTmp, posX)
                CalcularYDibujarAlturaMinimaCatenariasApoyo(posapoyo, False, True, listaNodosCat, posX, inmediato)
            End If
        End Sub
        Public Sub ActualizarDistMinCatenariaDerechaTodosapoyos(ByVal forzarVisible As Boolean, Optional ByVal inmediato As Boolean = True)
            ' Stops at Count−2 because the last support has no right span. Each call draws without
            ' an immediate update, and a single GUI.Update follows at the end.
            For i = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 2
                ActualizarDistMinCatenariaDerechaApoyo(i, forzarVisible)
            Next
            If inmediato Then GUI.Update()
        End Sub


        ''' <summary>
        ''' Recomputes the preferred catenary and maximum K for all supports first, then rebuilds
        ''' each support's catenaries and minimum-height lines. The previous support's right-side K
        ''' texts are repositioned only after the current support is rebuilt. Heads and labels come
        ''' next, followed by distance checks, crossing intersections and a final redraw.
        ''' </summary>
        Friend Sub RedibujarTrasCalcularKCatenarias()
            Dim apoyoTmp As CApoyo = Nothing, apoyoIzqTmp As CApoyo = Nothing

            My.Forms.FPlanos.GetPerfil.ActualizarCatenariaPreferenteYKMaximaTodosApoyos(False, False)

            For i = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                apoyoTmp = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                CrearTodasCatenarias(i, True, True, False, True)
                ActualizarDistMinCatenariaDerechaApoyo(i, True, False)
                If Not apoyoIzqTmp Is Nothing Then
                    For j = 0 To apoyoIzqTmp.GetCatenariasDER.Count - 1
                        CrearOModificarPosicionTextoKCatenaria(apoyoIzqTmp.GetCatenariaDER(j), True)
                    Next
                End If
                CrearYDibujarCabezaApoyo(apoyoTmp, False)
                apoyoTmp.CrearOActualizarPosicionTextoDenominacionGUI()
                apoyoIzqTmp = apoyoTmp
            Next
            ComprobarDistanciasCatenariasApoyos(False)
            CalcularInterseccionCatenariasApoyosConCruzLineas(True)
            ReDibujar(True)
        End Sub

        ''' <summary>
        ''' Reapplies the current height without modifying catenaries, then rebuilds the head and
        ''' the requested catenary sides. Label, comment and color are refreshed last, with
        ''' representar controlling immediate display.
        ''' </summary>
        Friend Sub ActualizarApoyoGUI(ByVal posApoyo As Integer, ByVal catIZQ As Boolean, ByVal catDER As Boolean, Optional ByVal representar As Boolean = True, Optional ByVal representarEnPlanta As Boolean = True)
            Dim apoyoTmp As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)
            ModificarAlturaApoyoNOMODCatenarias(apoyoTmp, apoyoTmp.GetAltura, representar)
            CrearOActualizarCabezaYTodasCatenariasEnApoyo(posApoyo, catIZQ, catDER, representar, representarEnPlanta)
            RedibujarDenominacionApoyoGUI(apoyoTmp, representar)
            RedibujarComentarioApoyoGUI(apoyoTmp, representar)
            RecolorearApoyo(apoyoTmp, representar)
        End Sub
        ''' <summary>
        ''' Updates every support without individual display, then redraws once.
        ''' </summary>
        Friend Sub CrearOActualizarCabezaYCatenariasTodosApoyos()
            For i = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                ActualizarApoyoGUI(i, True, True, False, True)
            Next
            ReDibujar(False)
        End Sub

        Friend Sub EliminarComentarioApoyo(ByRef apoyo As CApoyo, Optional ByVal inmediato As Boolean = True)
            ' Acts only on a drawn comment (id ≠ −1). Clearing the reference afterwards makes a
            ' second call do nothing.
            If Not apoyo.GetComentarioGUI Is Nothing AndAlso apoyo.GetComentarioGUI.GetID <> -1 Then
                GUI.EntityErase(apoyo.GetComentarioGUI.GetID, -1)
                If inmediato Then GUI.Update()
                apoyo.SetComentarioGUI(Nothing)
            End If
        End Sub


#End Region

    End Class
End Module
