Option Compare Text

Partial Module MPerfil
    Partial Class CPerfil

#Region "Atributos"
        ''' <summary>
        ''' -1 means no route polyline is currently drawn.
        ''' </summary>
        Private TrazaID As Integer = -1 'Id de la polilinea que esta en pantalla
        Private lineasVerticalesID As New List(Of Integer) 'lista de las lineasverticales que representan los apoyos del perfil
        Private lineaDistMinCondTerrenoID As Integer = -1 'Id de la linea que representa la distancia minima del conductor al suelo
        Private catenariaAPosicionar As CCatenaria = Nothing 'Catenaria que se esta creando mediante el raton
        Private longitudTrazadoPerfil As Double = 0d 'Longitud del perfil en milimetros
        Private cotaMinima As Double = 0d 'Cota minima del trazado en metros
        Private bolaPerfil As CCirculo = Nothing
        Private posApoyoIZQTramoInsertarCatenaria As Integer = -1 'Posicion del apoyo izq del tramo (donde es estacion) donde se esta dibujando la catenaria
        Private posApoyoDERTramoInsertarCatenaria As Integer = -1 'Posicion del apoyo der del tramo (donde es estacion) donde se esta dibujando la catenaria
        Private sentidoDerechaInsertarCatenaria As Boolean = False 'Sentido que lleva la catenaria que se esta dibujando
        Private esPrimeraCatenariaEnTramo As Boolean = False
        Private posUltimoApoyoCatenariaInsertada As Integer = -1
        Private ListaNodosDetectarColision As New List(Of CPunto)
        Private seHaCreadoApoyoVirtualModoTangente As Boolean = False
        Private listadoEntidadesCruzamientos As New List(Of CEntidadBase)
        Private primerNudoTmp As New CPunto
#End Region

        Sub New(ByRef guiCAD As AxVECAD_OCXLib.AxVecad)
            GUI = guiCAD
            ' Set before the basic structure is created, so the route drawn at start-up uses
            ' continuous lines.
            guiCAD.SetCurLinetypeByName("Continuous")
            CrearEstructuraBasica()
        End Sub

        Friend Sub CrearEstructuraBasica()

            CrearPuntoInicial()
            DibujarPerfil(True)
        End Sub

        Friend Sub CrearPuntoInicial()
            InsertarPuntoTopografico(New CPuntoTopografico("Punto Origen", New CPunto(0, 0, 0)), -1)
        End Sub

        Friend Function GetLongitudTrazado() As Double
            Return longitudTrazadoPerfil
        End Function


        Friend Function GetCatenariaAPosicionar() As CCatenaria
            Return catenariaAPosicionar
        End Function


#Region "Estado Actual Perfil"
        Friend Function CantidadPuntosTopograficos() As Integer
            Return General.GetTrazadoPerfil.Count
        End Function

        Friend Function GetDistanciaEntreApoyo(posApoyoIzq As Integer, posApoyoDer As Integer)
            ' Uses the absolute X difference, so the order of the two positions does not matter.
            ' Poles at X = 120 and X = 80 give 40.
            Return Math.Abs(General.GetListadoApoyos(posApoyoIzq).GetPrimerNodo.GetX - General.GetListadoApoyos(posApoyoDer).GetPrimerNodo.GetX)
        End Function

        Friend Function GetDistanciaEntreApoyo()
            Return GetDistanciaEntreApoyo(posApoyoIZQTramoInsertarCatenaria, posApoyoDERTramoInsertarCatenaria)
        End Function

#End Region

#Region "Eliminar Elementos"

        Friend Sub EliminarTrazado()
            ' The catenary being placed is erased before the poles, because its cleanup reads the
            ' pole list.
            EliminarCatenariaAPosicionar()
            EliminarDistMinCondTerreno()
            EliminarBolaPerfil()
            EliminarEntidadesCruzamientosEnGUI(False)
            EliminarApoyos()
            EliminarTraza()
            EliminarLineasVerticales()
            GUI.Update()
            GUI.Refresh()

            ' With the route already cleared, Count is 0, so the stored length keeps its previous
            ' value.
            ReCalcularVar()
        End Sub

        Friend Sub ReCalcularVar()
            'Inicializo los parametros basicos
            sentidoDerechaInsertarCatenaria = False

            catenariaAPosicionar = Nothing

            ' The length is taken as the X of the last profile point.
            If General.GetTrazadoPerfil.Count > 0 Then
                longitudTrazadoPerfil = General.GetTrazadoPerfil.Last.GetCoordenadas.GetX
            End If
        End Sub

        Friend Sub EliminarCatenariaAPosicionar(Optional inmediato As Boolean = False)
            'Elimino la catenaria que se esta dibujando con la raton
            If catenariaAPosicionar IsNot Nothing Then
                EliminarCatenaria(catenariaAPosicionar, True)
                catenariaAPosicionar = Nothing
            End If


            If posUltimoApoyoCatenariaInsertada <> -1 Then

                'Si la catenaria insertada tiene solo un apoyo, tambien eliminar la catenaria que inserto en el otro apoyo (apoyo virtual ->
                '                                               comprueba que la otra cara del virtual tambien tenga catenaria insertada y la elimina)
                If posUltimoApoyoCatenariaInsertada >= 0 And posUltimoApoyoCatenariaInsertada <= General.GetListadoApoyos.Count - 1 Then

                    ' Removes a catenary left on only one side of the last pole used, when the
                    ' neighbouring pole has no catenary on the facing side.
                    If General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).GetCatenariaIZQ(-2) IsNot Nothing AndAlso General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada - 1).GetCatenariaDER(-2) Is Nothing Then
                        EliminarCatenaria(General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).GetCatenariaIZQ(-2), True)
                        General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).SetCatenariaIZQ(Nothing, 0)

                    End If

                    If General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).GetCatenariaDER(-2) IsNot Nothing AndAlso General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada + 1).GetCatenariaIZQ(-2) Is Nothing Then
                        EliminarCatenaria(General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).GetCatenariaDER(-2), True)
                        General.GetListadoApoyos(posUltimoApoyoCatenariaInsertada).SetCatenariaDER(Nothing, 0)
                    End If

                End If



                ' -1 means no pole is pending, so the next call skips this block.
                posUltimoApoyoCatenariaInsertada = -1
            End If

        End Sub

        Private Sub EliminarTraza()
            If TrazaID <> -1 Then 'Si la traza se esta dibujando, la elimino
                GUI.EntityErase(TrazaID)
                TrazaID = -1
            End If
            GUI.Update()
            General.GetTrazadoPerfil.Clear()
        End Sub

        Private Sub EliminarDistMinCondTerreno(Optional inmediato As Boolean = False)
            If lineaDistMinCondTerrenoID <> -1 Then
                GUI.EntityErase(lineaDistMinCondTerrenoID)
                lineaDistMinCondTerrenoID = -1
                ' The vertex buffer is only cleared and the view only refreshed when an immediate
                ' update is requested.
                If inmediato = True Then
                    GUI.ClearVertices()
                    GUI.Update()
                End If
            End If
        End Sub

        Private Sub EliminarBolaPerfil()
            If bolaPerfil IsNot Nothing AndAlso bolaPerfil.GetID <> -1 Then
                GUI.EntityErase(bolaPerfil.GetID)
                bolaPerfil.VaciaEntidad()
                bolaPerfil = Nothing
            End If
        End Sub


        Public Sub ApoyosYCatenariasEnPrimerPlano()

            For Each Apoyo In General.GetListadoApoyos

                If Apoyo.GetEntidadApoyo.GetID <> -1 Then
                    ' A zero displacement leaves the geometry where it is. Only entities with an
                    ' id other than -1, meaning drawn, are moved.
                    GUI.EntityMove(Apoyo.GetEntidadApoyo.GetID, 0, 0, 0)

                    If Apoyo.GetCabezaApoyo IsNot Nothing Then

                        For Each LineaCabeza In Apoyo.GetCabezaApoyo
                            If LineaCabeza.GetID <> -1 Then GUI.EntityMove(LineaCabeza.GetID, 0, 0, 0)
                        Next

                    End If
                End If

                For Each Catenaria In Apoyo.GetCatenariasDER
                    If Catenaria IsNot Nothing AndAlso Catenaria.GetIDGUI <> -1 Then
                        GUI.EntityMove(Catenaria.GetIDGUI, 0, 0, 0)

                        If Not Catenaria.GetTextoKCatenaria Is Nothing AndAlso Catenaria.GetTextoKCatenaria.GetID <> -1 Then GUI.EntityMove(Catenaria.GetTextoKCatenaria.GetID, 0, 0, 0)

                    End If
                Next
            Next

            If FPlanos.GetPlanta IsNot Nothing Then
            End If


        End Sub


        Private Sub EliminarLineasVerticales()
            'Elimino todas las lineas verticales dibujadas en el perfil, que representan los apoyos
            Try
                ' Ids equal to -1 were never drawn. Any failure while erasing is ignored, and the
                ' id list is cleared afterwards either way.
                For Each id In lineasVerticalesID
                    If id <> -1 Then
                        GUI.EntityErase(id)
                    End If
                Next
            Catch
            End Try
            GUI.Update()
            GUI.Refresh()
            lineasVerticalesID.Clear()
        End Sub


        Public Sub RestablecerCatenariaAPosicionar()

            'Restablece la catenaria a posicionar, la elimino y la creo de nuevo en la posicion del click derecho
            If Not catenariaAPosicionar Is Nothing Then
                EliminarCatenaria(catenariaAPosicionar)
                ' The origin is read after the erase; its X and Z give the position where the
                ' catenary is created again.
                Dim punto As CPunto = catenariaAPosicionar.GetPuntoOrigen.clonar
                CrearYDibujarCatenariaAPosicionar(General.GetKElegida, 1000, 101, punto.GetX, punto.GetZ)
            End If

        End Sub

        Public Sub EliminarDistMinCatenaria(ByRef catenaria As CCatenaria, Optional inmediato As Boolean = False)
            'Si catenaria tiene la linea con la distancia minima al suelo dibujado, lo elimino
            If Not catenaria.GetLineaAlturaMinima Is Nothing AndAlso catenaria.GetLineaAlturaMinima.GetID <> -1 Then
                GUI.EntityErase(catenaria.GetLineaAlturaMinima.GetID)
                catenaria.SetLineaAlturaMinima(Nothing)
            End If

            If Not catenaria.GetTextoAlturaMinima Is Nothing AndAlso catenaria.GetTextoAlturaMinima.GetID <> -1 Then
                GUI.EntityErase(catenaria.GetTextoAlturaMinima.GetID)
                catenaria.SetTextoAlturaMinima(Nothing)
            End If

            If inmediato = True Then GUI.Update()

        End Sub

        Private Sub EliminarCatenaria(ByRef catenaria As CCatenaria, Optional inmediato As Boolean = False)
            'Si catenaria no existe no tiene entidadGUI en la GUI por lo que salgo

            If catenaria Is Nothing OrElse catenaria.GetIDGUI = -1 Then Exit Sub

            GUI.EntityErase(catenaria.GetIDGUI)
            EliminarDistMinCatenaria(catenaria)

            If Not catenaria.GetTextoKCatenaria Is Nothing AndAlso catenaria.GetTextoKCatenaria.GetID <> -1 Then
                GUI.EntityErase(catenaria.GetTextoKCatenaria.GetID)
                catenaria.SetTextoKCatenaria(Nothing)
            End If

            If inmediato = True Then
                GUI.Update()
            End If

            ' Marks the catenary as not drawn, so a repeated call exits at the first check.
            catenaria.SetIDGUI(-1)

        End Sub

        Private Sub EliminarApoyos()
            ' Count is read once, before the loop, so deleting position 0 on each pass empties the
            ' list from the front. Clear then leaves it empty in any case.
            For i = 0 To General.GetListadoApoyos.Count - 1
                EliminarApoyo(0, True)
            Next
            General.GetListadoApoyos.Clear()
        End Sub
#End Region

        Friend Sub RepararApoyosDeAngulo(listaEntidadesTrazaPlanta As List(Of CEntidadBase))
            Dim PuntoAnterior As CPunto = Nothing
            Dim anguloActual As Double = 0d
            Dim anguloAnterior As Double = 0d
            Dim encontradoSegmentoConAnguloLigeramenteSuperior As Boolean = False
            Dim DistRegistro As Double = 0
            Dim angulo As Double
            ' The first entity must be the route polyline; any other type throws an
            ' InvalidCastException.
            Dim listaNodosTraza = DirectCast(listaEntidadesTrazaPlanta(0), CPolilinea).GetListaPuntos
            Dim ListaPuntosActualizados As New List(Of CPuntoTopografico)
            ' Every deviation angle is reset first, so points not reached by the walk below end
            ' with 0.
            For Each p In General.GetTrazadoPerfil
                p.SetAnguloSexagDesvio(0.0)
            Next
            Dim PuntoTopografico As CPuntoTopografico = Nothing
            Dim posActual As Double = 0.0

            For i = 0 To listaNodosTraza.Count - 2
                'Voy sacando el angulo entre los dos nodos y mientras, acumulo la distancia. Cuando encuentro uno mayor que el anterior voy a esta zona
                Dim nodo1 As CPunto = listaNodosTraza(i)
                Dim nodo2 As CPunto = listaNodosTraza(i + 1)
                ' Rounded to 5 decimals so the differences and the pi bounds below work at the
                ' same precision.
                anguloActual = Math.Round(CalcularAnguloEntre2NodoRadDesvio(nodo1, nodo2, True), 5)

                If Not PuntoTopografico Is Nothing Then
                    ' Distance only starts accumulating once the first point has been matched.
                    ' PuntoAnterior only changes on a match, so each step adds the length from the
                    ' last matched node to nodo1.
                    DistRegistro += CalcularLongitudSegmento(PuntoAnterior, nodo1, True)
                End If


                ' Scans profile points from posActual with a tolerance of 0.001 on X. An existing
                ' point at the accumulated distance is reused. Reaching the first point beyond
                ' that distance means a new point is interpolated just before it. DistRegistro
                ' starts at 0, so the first profile point must lie within 0.001 of X = 0, as the
                ' origin point does; otherwise the insertion branch reads position posActual - 1 =
                ' -1.
                Do While Not encontradoSegmentoConAnguloLigeramenteSuperior AndAlso posActual < General.GetTrazadoPerfil.Count
                    If DistRegistro >= General.GetTrazadoPerfil(posActual).GetCoordenadas.GetX - 0.001 And DistRegistro <= General.GetTrazadoPerfil(posActual).GetCoordenadas.GetX + 0.001 Then
                        encontradoSegmentoConAnguloLigeramenteSuperior = True
                    ElseIf General.GetTrazadoPerfil(posActual).GetCoordenadas.GetX + 0.001 > DistRegistro Then

                        ' The new point is named after the point count before insertion, e.g. 5
                        ' points gives "5". The angle passed here is replaced below by the
                        ' normalised value in degrees.
                        Dim PuntoNuevi As New CPuntoTopografico(CStr(General.GetTrazadoPerfil.Count), InterpolarEntreNodos(General.GetTrazadoPerfil(posActual - 1).GetCoordenadas, CalcularAnguloEntre2NodoRadDesvio(General.GetTrazadoPerfil(posActual - 1).GetCoordenadas, General.GetTrazadoPerfil(posActual).GetCoordenadas, False), DistRegistro), anguloActual - anguloAnterior, General.GetTrazadoPerfil(posActual - 1).GetNivelContaminacion)

                        InsertarPuntoTopografico(PuntoNuevi, posActual)

                        encontradoSegmentoConAnguloLigeramenteSuperior = True
                    Else
                        posActual += 1
                    End If
                Loop

                ' posActual is not advanced after a match, so the next segment's scan starts again
                ' from this same point.
                If encontradoSegmentoConAnguloLigeramenteSuperior Then
                    'Puntos topograficos existentes en el perfil
                    'El punto topografico tiene que tener de coordenada x la distancia a la que esta el apoyo (esta en el segmento entre nodos actual) y el angulo es la resta de angulos del anterial
                    '                                (no hay que sumar nada porque el angulo se va sumando en los diferentes planos)
                    PuntoTopografico = General.GetTrazadoPerfil(posActual)

                    ' Wraps the angle difference into the range -pi to pi, using pi rounded to 5
                    ' decimals like the segment angles. Example: 3.0 - (-3.0) = 6.0 > 3.14159, so
                    ' 6.0 - 6.28318 = -0.28318 rad.
                    angulo = anguloActual - anguloAnterior
                    If angulo < -Math.Round(Math.PI, 5) Then
                        angulo += 2 * Math.Round(Math.PI, 5)
                    ElseIf angulo > Math.Round(Math.PI, 5) Then
                        angulo -= 2 * Math.Round(Math.PI, 5)
                    End If
                    PuntoTopografico.SetAnguloSexagDesvio(RadianesAGrados(angulo, True))
                    ListaPuntosActualizados.Add(PuntoTopografico)

                    anguloAnterior = anguloActual
                    encontradoSegmentoConAnguloLigeramenteSuperior = False
                    PuntoAnterior = nodo1
                End If
            Next


            '---------------------- Aqui cambiar los puntos topograficos a los que le he metido el angulo


            ListaPuntosActualizados.Add(General.GetTrazadoPerfil.Last)


            ' Clears old links first, so a pole with no nearby point ends up with none.
            For Each apoyo In General.GetListadoApoyos
                apoyo.SetPunTopExistenteTrazado(Nothing)
            Next

            For Each apoyo In General.GetListadoApoyos
                For Each punTop In ListaPuntosActualizados
                    ' Links poles with a wider tolerance (0.1) than point matching (0.001). If
                    ' several points fall in range, the last one in the list wins.
                    If punTop.GetCoordenadas.GetX - 0.1 <= apoyo.GetPrimerNodo.GetX AndAlso apoyo.GetPrimerNodo.GetX <= punTop.GetCoordenadas.GetX + 0.1 Then
                        apoyo.SetPunTopExistenteTrazado(punTop)
                    End If
                Next
            Next

        End Sub

    End Class
End Module
