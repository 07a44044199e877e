' Builds and updates the plan view of the route, which is kept as polylines in a route layer of
' General's plan layers. Three rebuild routines each start by clearing the plan with
' EliminarTodaLaPlanta. When the profile has more than one point, they recreate the "Traza__ptw_"
' layer, fill it from profile data or from given plan points, and set longitudTrazadoPlanta.
' Helper queries count or fetch that layer, and a sort orders several route polylines from left to
' right. Two functions map text alignment codes into a 0–8 range, and a last routine registers
' block definitions with GUI.
Option Compare Text
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MConfiguracionEjecutable
Module MPlanta

    Partial Public Class CPlanta

        ''' <summary>
        ''' Returns horizontal plus three times the vertical band, where vertical 0 and 1 share the
        ''' first band: horizontal 1 with vertical 3 gives 1 + 6 = 7. The String arguments are
        ''' compared numerically with the integer cases, so "2" matches Case 2. Horizontal 3 to 5
        ''' are handled only with vertical 0.
        ''' </summary>
        Private Function ObtenerAlineacionTextoCAD(ByVal horizontalMode As String, ByVal verticalMode As String) As Integer
            Dim anguloAlineacion As Integer = -1
            Select Case horizontalMode
                Case 0
                    Select Case verticalMode
                        Case 0
                            anguloAlineacion = 0
                        Case 1
                            anguloAlineacion = 0
                        Case 2
                            anguloAlineacion = 3
                        Case 3
                            anguloAlineacion = 6
                    End Select
                Case 1
                    Select Case verticalMode
                        Case 0
                            anguloAlineacion = 1
                        Case 1
                            anguloAlineacion = 1
                        Case 2
                            anguloAlineacion = 4
                        Case 3
                            anguloAlineacion = 7
                    End Select
                Case 2
                    Select Case verticalMode
                        Case 0
                            anguloAlineacion = 2
                        Case 1
                            anguloAlineacion = 2
                        Case 2
                            anguloAlineacion = 5
                        Case 3
                            anguloAlineacion = 8
                    End Select
                Case 3
                    Select Case verticalMode
                        Case 0
                            Return 0
                    End Select
                Case 4
                    Select Case verticalMode
                        Case 0
                            anguloAlineacion = 4
                    End Select
                Case 5
                    Select Case verticalMode
                        Case 0
                            anguloAlineacion = 0
                    End Select
            End Select
            ' The -1 sentinel means no case matched; the caller then gets 0, as for horizontal 0
            ' with vertical 0.
            If (anguloAlineacion = -1) Then anguloAlineacion = 0
            Return anguloAlineacion
        End Function

        ''' <summary>
        ''' Reverses the order of the groups of three but keeps the position inside each group: 1–3
        ''' give 6–8, 4–6 give 3–5 and 7–9 give 0–2, so 4 becomes 3. Any other value falls back to
        ''' 6, as 1 does.
        ''' </summary>
        Private Function ObtenerAlineacionMTextoCAD(ByVal alineacion As Integer) As Integer
            Select Case alineacion
                Case 1
                    Return 6
                Case 2
                    Return 7
                Case 3
                    Return 8
                Case 4
                    Return 3
                Case 5
                    Return 4
                Case 6
                    Return 5
                Case 7
                    Return 0
                Case 8
                    Return 1
                Case 9
                    Return 2
                Case Else
                    Return 6
            End Select
        End Function

        ''' <summary>
        ''' Returns 0 when no route layer name is set, when the lookup gives Nothing, and when the
        ''' layer is empty.
        ''' </summary>
        Friend Function NumeroEntidadesEnCapaTrazaPlanta() As Integer
            If String.IsNullOrEmpty(General.GetNombreCapaTrazado) Then
                Return 0
            Else
                Dim listadoEntidadesTraza As List(Of CEntidadBase)
                listadoEntidadesTraza = DirectCast(General.GetListadoCapasPlanta(General.GetNombreCapaTrazado), List(Of CEntidadBase))
                If (listadoEntidadesTraza Is Nothing) Then
                    Return 0
                Else
                    Return listadoEntidadesTraza.Count
                End If
            End If
        End Function

        ''' <summary>
        ''' True only for exactly one entity; zero and several both give False.
        ''' </summary>
        Private Function EsUnicaPolilineaTrazaPlanta() As Boolean
            Return (NumeroEntidadesEnCapaTrazaPlanta() = 1)
        End Function

        ''' <summary>
        ''' Skips the empty-name and Nothing checks of NumeroEntidadesEnCapaTrazaPlanta, so a
        ''' Nothing lookup result is passed on.
        ''' </summary>
        Friend Function GetTrazadoPlanta() As List(Of CEntidadBase)
            Return DirectCast(General.GetListadoCapasPlanta(General.GetNombreCapaTrazado), List(Of CEntidadBase))
        End Function

        ''' <summary>
        ''' An existing but empty list still counts as a plan.
        ''' </summary>
        Friend Function ExistePlanta() As Boolean
            If General.GetListadoCapasPlanta(General.GetNombreCapaTrazado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' First reverses each polyline's point list when its first point lies farther from
        ''' puntoOrigen than its last, so each starts at the nearer end. Then, unless there is
        ''' exactly one polyline, a selection sort orders them by the X of their first point,
        ''' ascending.
        ''' </summary>
        Private Sub OrdenarSecuenciaTrazaPlanta()
            'Colocamos polilinea mas a la izquierda en primer lugar
            Dim listaPuntosPolilineaTraza As List(Of CPunto)
            Dim polilineaTraza As CPolilinea
            Dim puntoIzquierdaTraza1, puntoIzquierdaTraza2, polilineaPunto As CPolilinea
            Dim listadoEntidadesTraza As List(Of CEntidadBase)
            Dim indexPolilineaMASaIzquierda As Integer
            For Each polilineaTraza In General.GetListadoCapasPlanta(General.GetNombreCapaTrazado)
                listaPuntosPolilineaTraza = polilineaTraza.GetListaPuntos
                If MFuncionesGenericas.CalcularLongitudSegmento(puntoOrigen, listaPuntosPolilineaTraza(0), True) > MFuncionesGenericas.CalcularLongitudSegmento(puntoOrigen, listaPuntosPolilineaTraza(listaPuntosPolilineaTraza.Count - 1), True) Then
                    listaPuntosPolilineaTraza.Reverse()
                End If
            Next
            If Not EsUnicaPolilineaTrazaPlanta() Then
                listadoEntidadesTraza = DirectCast(General.GetListadoCapasPlanta(General.GetNombreCapaTrazado), List(Of CEntidadBase))
                ' For each slot, the inner loop finds the smallest starting X among the rest and
                ' swaps it in. Example: start X values 5, 2, 9 become 2, 5, 9.
                For i As Integer = 0 To listadoEntidadesTraza.Count - 2
                    puntoIzquierdaTraza1 = listadoEntidadesTraza(i)
                    puntoIzquierdaTraza2 = puntoIzquierdaTraza1
                    For j As Integer = i + 1 To listadoEntidadesTraza.Count - 1
                        If DirectCast(listadoEntidadesTraza(j), CPolilinea).GetListaPuntos(0).GetX() < puntoIzquierdaTraza2.GetListaPuntos(0).GetX() Then
                            puntoIzquierdaTraza2 = DirectCast(listadoEntidadesTraza(j), CPolilinea)
                            ' Set in the same pass in which puntoIzquierdaTraza2 changes, which is
                            ' the case that triggers the swap below.
                            indexPolilineaMASaIzquierda = j
                        End If
                    Next
                    If Not puntoIzquierdaTraza1.Equals(puntoIzquierdaTraza2) Then
                        polilineaPunto = puntoIzquierdaTraza1
                        listadoEntidadesTraza(i) = listadoEntidadesTraza(indexPolilineaMASaIzquierda)
                        listadoEntidadesTraza(indexPolilineaMASaIzquierda) = polilineaPunto
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Each profile point after the first adds a vertex at a distance equal to its X difference
        ''' from the previous point. Segments follow an angle that starts at the first point's
        ''' deviation. Example: X values 0, 100, 250 with deviations 10, 20, 0 give 100 at 10 and
        ''' then 150 at 30, and the length is 250. The view is redrawn even when no route is built.
        ''' </summary>
        Friend Sub ActualizarTrazadoPlantaTrasModListadoVanosOApoyos()
            EliminarTodaLaPlanta()
            If (General.GetTrazadoPerfil.Count > 1) Then
                General.SetNombreCapaTrazado("Traza__ptw_")
                General.GetListadoCapasPlanta.Add(General.GetNombreCapaTrazado, New List(Of CEntidadBase))
                Dim polilineaPlanta As New CPolilinea("[LWPOLYLINE]")
                Dim puntoTopograficoActual As CPuntoTopografico = Nothing
                Dim angulo As Double = General.GetTrazadoPerfil.First.GetAnguloSexagDesvio
                General.GetListadoCapasPlanta(General.GetNombreCapaTrazado).Add(polilineaPlanta)
                polilineaPlanta.InsertarPunto(New CPunto)
                For i As Integer = 1 To General.GetTrazadoPerfil.Count - 1
                    puntoTopograficoActual = General.GetTrazadoPerfil()(i)
                    polilineaPlanta.InsertarPunto(MFuncionesGenericas.CalcularNodoAPartirDeAnguloYDistancia(polilineaPlanta.GetListaPuntos.Last(),
                                                                                                   puntoTopograficoActual.GetCoordenadas().GetX -
                                                                                                   General.GetTrazadoPerfil()(i - 1).GetCoordenadas.GetX,
                                                                                                    angulo, True, Nothing))
                    ' Added after the vertex is placed, so a point's deviation turns the segment
                    ' leaving it.
                    angulo += puntoTopograficoActual.GetAnguloSexagDesvio()
                    longitudTrazadoPlanta = puntoTopograficoActual.GetCoordenadas.GetX - General.GetTrazadoPerfil.First.GetCoordenadas.GetX
                Next
                polilineaPlanta.SetColor(32)
                polilineaPlanta.SetCerrado(False)
                ' One support for each profile index, from 0 to Count - 1.
                For i As Integer = 1 To General.GetTrazadoPerfil.Count
                    InsertarApoyo(i - 1, False)
                Next
            End If
            Redibujar()
        End Sub

        ''' <summary>
        ''' Points whose deviation is a multiple of 360 add no vertex, except the last point.
        ''' Because puntoTopograficoAnterior is not advanced for them, their distance merges into
        ''' the next segment: X 0, 50, 120 with a middle deviation of 0 gives one 120 segment. No
        ''' supports are inserted. The length is the last X alone.
        ''' </summary>
        Friend Sub ActualizarTrazadoPlantaTrasIntroducirPuntosTopograficos()
            EliminarTodaLaPlanta()
            If (General.GetTrazadoPerfil.Count > 1) Then
                General.SetNombreCapaTrazado("Traza__ptw_")
                General.GetListadoCapasPlanta.Add(General.GetNombreCapaTrazado, New List(Of CEntidadBase))
                Dim polilineaPlanta As New CPolilinea("[LWPOLYLINE]")
                Dim puntoTopograficoAnterior As CPuntoTopografico, puntoTopograficoActual As CPuntoTopografico = Nothing
                puntoTopograficoAnterior = General.GetTrazadoPerfil.First
                Dim angulo As Double = General.GetTrazadoPerfil.First.GetAnguloSexagDesvio
                General.GetListadoCapasPlanta(General.GetNombreCapaTrazado).Add(polilineaPlanta)
                polilineaPlanta.InsertarPunto(New CPunto)
                For i As Integer = 1 To General.GetTrazadoPerfil.Count - 1
                    puntoTopograficoActual = General.GetTrazadoPerfil()(i)
                    If Not (puntoTopograficoActual.GetAnguloSexagDesvio Mod 360 = 0 _
                            AndAlso puntoTopograficoActual IsNot General.GetTrazadoPerfil.Last) Then
                        polilineaPlanta.InsertarPunto(MFuncionesGenericas.CalcularNodoAPartirDeAnguloYDistancia(polilineaPlanta.GetListaPuntos.Last(), puntoTopograficoActual.GetCoordenadas().GetX - puntoTopograficoAnterior.GetCoordenadas.GetX, angulo, True, Nothing))
                        angulo += puntoTopograficoActual.GetAnguloSexagDesvio()
                        puntoTopograficoAnterior = puntoTopograficoActual
                    End If
                Next
                longitudTrazadoPlanta = General.GetTrazadoPerfil.Last.GetCoordenadas().GetX
                polilineaPlanta.SetColor(32)
                polilineaPlanta.SetCerrado(False)
                Redibujar()
            End If
        End Sub

        ''' <summary>
        ''' Takes ready plan points instead of deriving vertices, but still takes the length from
        ''' the profile's first and last X. It then adds the crossing outlines.
        ''' </summary>
        Friend Sub ActualizarTrazadoPlantaTrasCargarPlanoSIG(ByRef listaPuntosPlanta As List(Of CPunto))
            EliminarTodaLaPlanta()
            If (General.GetTrazadoPerfil.Count > 1) Then
                General.SetNombreCapaTrazado("Traza__ptw_")
                General.GetListadoCapasPlanta.Add(General.GetNombreCapaTrazado, New List(Of CEntidadBase))
                Dim polilineaPlanta As New CPolilinea("[LWPOLYLINE]")
                General.GetListadoCapasPlanta(General.GetNombreCapaTrazado).Add(polilineaPlanta)
                polilineaPlanta.SetListaPuntos(listaPuntosPlanta)
                longitudTrazadoPlanta = General.GetTrazadoPerfil.Last.GetCoordenadas().GetX - General.GetTrazadoPerfil.First.GetCoordenadas.GetX
                polilineaPlanta.SetColor(32)
                polilineaPlanta.SetCerrado(False)
                ' Crossings are late bound, so their getters are resolved at run time. Type 9 is
                ' skipped. Every other type gets its first border, which is drawn and stored on a
                ' layer named by TIPOS_CRUZAMIENTOS; that layer is created on first use.
                For Each cruzamiento As Object In General.GetListadoCruzamientos
                    If cruzamiento.GetTipoCruzamiento <> 9 Then
                        If Not General.GetListadoCapasPlanta.Contains(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento)) Then
                            General.GetListadoCapasPlanta.Add(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento), New List(Of CEntidadBase))
                        End If
                        DibujarEntidad(cruzamiento.GetEntidadBorder1, TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento))
                        General.GetListadoCapasPlanta(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento)).Add(cruzamiento.GetEntidadBorder1)
                        Select Case (cruzamiento.GetTipoCruzamiento)
                            ' Only these types also add a second border.
                            Case 2, 3, 4, 5, 7, 8
                                DibujarEntidad(cruzamiento.GetEntidadBorder2, TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento))
                                General.GetListadoCapasPlanta(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento)).Add(cruzamiento.GetEntidadBorder2)
                        End Select
                    End If
                Next
                Redibujar()
            End If
        End Sub

        ''' <summary>
        ''' The ID that GUI returns is stored on each block before any entity is linked, because
        ''' BlockAddEntity needs it. An entity is linked only when DibujarEntidad returns True.
        ''' Purge(1) runs once, after all blocks.
        ''' </summary>
        Private Sub CrearBloquesEnGUI()
            If Not (General.GetListadoBloques Is Nothing) Then
                Dim bloque As CBloque
                For Each bloque In General.GetListadoBloques()
                    bloque.SetID(GUI.AddBlock(bloque.GetNombre(), bloque.GetOrigen().GetX(), bloque.GetOrigen().GetY(), bloque.GetOrigen().GetZ()))
                    Dim entidadCAD As CEntidadBase

                    For Each entidadCAD In bloque.GetListadoEntidadesBloque()
                        If (DibujarEntidad(entidadCAD, "0")) Then
                            GUI.BlockAddEntity(bloque.GetID(), entidadCAD.GetID())
                        End If
                    Next
                Next
                GUI.Purge(1)
            End If

        End Sub

    End Class

End Module
