' Builds and removes the drawn head of each support (apoyo) in the profile, and recomputes the
' cable spans (catenarias) that hang from it. Supports are looked up by position in the shared
' list in MConfiguracionEjecutable.General. The left spans of a support are matched to the right
' spans of the support before it through the support's GetVectorAbaniqueo mapping. Head builders
' turn the support's dimensions into polylines, store them on the support and draw them only when
' representar is set. Callers that rebuild a support run EliminarCabezaApoyo, then
' CrearYDibujarCabezaApoyo, then CrearTodasCatenarias, so the old GUI entities are erased before
' the new ones are drawn.
Imports System.Drawing.Color
Imports System.Math
Imports MapWinGIS
Imports System.Data.OleDb

Partial Module MPerfil
    Partial Friend Class CPerfil

        ''' <summary>
        ''' Obtiene el nivel máximo de los puntos cables que tiene un apoyo
        ''' </summary>
        Friend Function NivelMaximoPuntosCableApoyo(ByRef apoyo As CApoyo) As Integer

            ' Starting at -1 means a support with no cable points returns -1. Otherwise the loop
            ' returns the largest GetNivel, so levels 0, 2 and 1 give 2.
            Dim nMax As Integer = -1
            Dim pc As CPuntoCable
            For Each pc In apoyo.GetVectorPuntosCable
                If pc.GetNivel > nMax Then
                    nMax = pc.GetNivel
                End If
            Next
            Return nMax
        End Function

        ''' <summary>
        ''' Crea todas las catenarias de un apoyo
        ''' </summary>
        ''' <param name="catIZQ">Indica si se deben crear las catenarias izquierdas</param>
        Public Sub CrearTodasCatenarias(ByVal posApoyo As Integer, _
                                        ByVal catIZQ As Boolean, _
                                        ByVal catDer As Boolean, _
                                        Optional ByVal representar As Boolean = True, _
                                        Optional ByVal representarEnPlanta As Boolean = True)
            Dim apoyoAnterior As CApoyo
            Dim apoyo As CApoyo
            Dim apoyoPosterior As CApoyo
            Dim catenAnterior As CCatenaria
            Dim catenPosterior As CCatenaria
            Dim puntoFijoAnteriorCatenPpal As CPuntoCable = Nothing

            ' posApoyo must be a valid index into the support list, because the neighbours at
            ' posApoyo - 1 and posApoyo + 1 are derived from it.
            apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)
            apoyoPosterior = Nothing
            apoyoAnterior = Nothing
            catenPosterior = Nothing
            catenAnterior = Nothing

            Dim puntoImaginarioAnterior As New CPunto
            Dim puntoImaginarioPosterior As New CPunto
            Dim c, pc As Integer
            Dim cantidadCateIZQ, cantidadCateDER As Integer

            'Al comienzo se supone que no hay preferente.
            Dim cate As CCatenaria

            ' The last support has no next support, so apoyoPosterior stays Nothing and the whole
            ' right-span block below is skipped for it.
            If posApoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then
                apoyoPosterior = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1)
            End If

            ' The first support has no previous support, so apoyoAnterior stays Nothing and the
            ' left-span block is skipped.
            If posApoyo > 0 Then
                apoyoAnterior = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1)
            End If


            ' Left spans end at this support, so their right end (SetXMaxDER) is moved to the X
            ' and Z of this support's second node.
            If catIZQ AndAlso apoyoAnterior IsNot Nothing Then
                puntoImaginarioAnterior.SetX(apoyo.GetSegundoNodo.GetX)
                puntoImaginarioAnterior.SetZ(apoyo.GetSegundoNodo.GetZ)
                cantidadCateIZQ = apoyo.CantidadDeCatenariasIZQ
                ' When the number of left spans equals the total cable count from the general
                ' data, every cable has its own span and each one is updated separately. Otherwise
                ' only the main span kept at index -2 is adjusted.
                If cantidadCateIZQ = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables Then
                    'Todas las catenarias han sido dibujadas.
                    For pc = 0 To apoyo.GetVectorPuntosCable.Count - 1
                        If apoyo.GetCatenariasIZQ(pc) IsNot Nothing Then
                            'Si existe catenaria IZQ
                            catenPosterior = apoyo.GetCatenariaIZQ(pc)
                            apoyoAnterior.GetCatenariaDER(Array.IndexOf(apoyoAnterior.GetVectorAbaniqueo, pc))
                            catenPosterior.SetXMaxDER(puntoImaginarioAnterior.GetX, puntoImaginarioAnterior.GetZ)
                            ' The height increment that IncrementarAlturaPuntoCable returns for
                            ' this cable point is applied to the span's right end. The span is
                            ' redrawn only if representar is True.
                            IncrementarAlturaDerechaCatenaria(catenPosterior, IncrementarAlturaPuntoCable(apoyo, apoyo.GetVectorPuntosCable(pc)), representar)
                        Else
                            ' A cable point without a left span has its slot explicitly set to
                            ' Nothing.
                            apoyo.SetCatenariaIZQ(Nothing, pc)
                        End If

                    Next
                Else
                    'Todavía no han sido dibujadas todas las catenarias
                    If apoyo.GetCatenariaIZQ(-2) IsNot Nothing AndAlso apoyo.GetCatenariaIZQ(-2).GetIDGUI <> -1 Then
                        catenPosterior = apoyo.GetCatenariaIZQ(-2)
                        catenPosterior.SetXMaxDER(puntoImaginarioAnterior.GetX, puntoImaginarioAnterior.GetZ)
                        IncrementarAlturaDerechaCatenaria(catenPosterior, 0, representar)
                    End If
                End If
            End If


            ' For right spans, puntoImaginarioPosterior holds this support's second node, which
            ' becomes the left end. puntoImaginarioAnterior is reused to hold the next support's
            ' second node, which becomes the right end, so the variable names are the reverse of
            ' their roles here.
            If catDer AndAlso apoyoPosterior IsNot Nothing Then
                puntoImaginarioPosterior.SetX(apoyo.GetSegundoNodo.GetX)
                puntoImaginarioPosterior.SetZ(apoyo.GetSegundoNodo.GetZ)
                puntoImaginarioAnterior.SetX(apoyoPosterior.GetSegundoNodo.GetX)
                puntoImaginarioAnterior.SetZ(apoyoPosterior.GetSegundoNodo.GetZ)
                cantidadCateDER = apoyo.CantidadDeCatenariasDER
                If cantidadCateDER = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables Then
                    'Todas las catenarias han sido dibujadas
                    For pc = 0 To apoyo.GetVectorPuntosCable.Count - 1
                        ' GetVectorAbaniqueo(pc) gives the index of the cable point on the next
                        ' support that cable point pc continues to. A value of -1 means the cable
                        ' does not continue, and the right slot is cleared.
                        If apoyo.GetVectorAbaniqueo(pc) <> -1 Then
                            catenAnterior = apoyo.GetCatenariasDER(pc)
                            If catenAnterior Is Nothing Then
                                ' A missing secondary span is built from the main span at index -2
                                ' with ClonarParaCatenariaSecundaria.
                                catenAnterior = apoyo.GetCatenariaDER(-2).ClonarParaCatenariaSecundaria(apoyo.GetCatenariaDER(pc))
                            End If
                            catenAnterior.SetXMinIZQ(puntoImaginarioPosterior.GetX, puntoImaginarioPosterior.GetZ)
                            ' Both ends are raised separately. The left end uses this support's
                            ' point pc, and the right end uses the next support's mapped point.
                            ' For example, if the abaniqueo entry at 1 is 3, then the right end
                            ' takes the increment of the next support's cable point 3.
                            IncrementarAlturaIzquierdaCatenaria(catenAnterior, IncrementarAlturaPuntoCable(apoyo, apoyo.GetVectorPuntosCable(pc)), representar)
                            catenAnterior.SetXMaxDER(puntoImaginarioAnterior.GetX, puntoImaginarioAnterior.GetZ)
                            IncrementarAlturaDerechaCatenaria(catenAnterior, IncrementarAlturaPuntoCable(apoyoPosterior, apoyoPosterior.GetVectorPuntosCable(apoyo.GetVectorAbaniqueo(pc))), representar)
                        Else
                            apoyo.SetCatenariaDER(Nothing, pc)
                        End If
                    Next
                Else
                    'Todavía no han sido dibujadas todas las catenarias
                    If apoyo.GetCatenariaDER(-2) IsNot Nothing AndAlso apoyo.GetCatenariaDER(-2).GetIDGUI <> -1 Then
                        catenAnterior = apoyo.GetCatenariaDER(-2)
                        catenAnterior.SetXMinIZQ(puntoImaginarioPosterior.GetX, puntoImaginarioPosterior.GetZ)
                        IncrementarAlturaIzquierdaCatenaria(catenAnterior, 0, representar)
                    End If
                End If
            End If


            ' The plan view is refreshed only for supports that have a head. The previous
            ' support's right spans are redrawn as well, because they end at this support.
            If apoyo.GetCabezaApoyo IsNot Nothing AndAlso representarEnPlanta Then
                FPlanos.GetPlanta.EliminarCatenariasApoyo(posApoyo, True, True, True)
                FPlanos.GetPlanta.RedibujarApoyoGUI(posApoyo)
                FPlanos.GetPlanta.DibujarCatenariasDerechasDelApoyo(posApoyo)
                'Si hay apoyo anterior, entonces hay que borrar las catenarias DER del apoyo anterior 
                ' y volverlas a dibujar, porque sino quedará mal dibujado.
                If posApoyo > 0 Then
                    FPlanos.GetPlanta.DibujarCatenariasDerechasDelApoyo(posApoyo - 1)
                End If
            End If
        End Sub

        Friend Sub CrearOActualizarCabezaYTodasCatenariasEnApoyo(ByVal posApoyo As Integer, _
                                                                ByVal catIZQ As Boolean, _
                                                                ByVal catDER As Boolean, _
                                                                Optional ByVal representar As Boolean = True, _
                                                                Optional ByVal representarEnPlanta As Boolean = True)


            ' The order matters here. The old head polylines are erased from the GUI before new
            ' ones are created, because CrearYDibujarCabezaApoyo only empties the support's list
            ' and erases nothing. The spans are rebuilt last.
            Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)

            EliminarCabezaApoyo(apoyo)
            CrearYDibujarCabezaApoyo(apoyo)
            CrearTodasCatenarias(posApoyo, catIZQ, catDER, representar, representarEnPlanta)

        End Sub

        ''' <summary>
        ''' Every support's head and label are rebuilt, with a single GUI.Update at the end instead
        ''' of one refresh per support.
        ''' </summary>
        Friend Sub RedibujarCabezaTodosApoyos()
            For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                EliminarCabezaApoyo(apoyo)
                CrearYDibujarCabezaApoyo(apoyo)
                RedibujarDenominacionApoyoGUI(apoyo, False)
            Next
            GUI.Update()
        End Sub

        Friend Sub EliminarCabezaApoyoYCatenariasSecundariasTodosApoyos(Optional ByVal inmediato As Boolean = True)

            ' Each per-support call uses its default inmediato = False, so the screen is refreshed
            ' at most once, after the loop.
            For i = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
                EliminarCabezaApoyoYCatenariasSecundarias(i)
            Next
            If inmediato Then
                GUI.Update()
            End If
        End Sub

        Friend Sub EliminarCabezaApoyoTodosApoyos()
            For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                EliminarCabezaApoyo(apoyo)
            Next
            GUI.Update()
        End Sub

        ''' <summary>
        ''' The label is redrawn after removal, with True, whether or not the GUI was refreshed.
        ''' </summary>
        Friend Sub EliminarCabezaApoyoYCatenariasSecundarias(ByVal posApoyo As Integer, Optional ByVal inmediato As Boolean = False)
            Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)

            EliminarCabezaApoyo(apoyo)
            EliminarCatenariasSecundarias(posApoyo, True, True)

            If inmediato Then
                GUI.Update()
            End If
            RedibujarDenominacionApoyoGUI(apoyo, True)

        End Sub

        ''' <summary>
        ''' Every support rebuilds its mounting cable points from the predominant circuit and
        ''' crossarm indexes in the general data.
        ''' </summary>
        Public Sub CrearPuntosCablesMontajeEnApoyos()
            For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                apoyo.CrearPuntosCablesMontaje(MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexCircuitoPredominante, MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexCrucetaPredominante)
            Next
        End Sub

        ''' <summary>
        ''' Elimina las catenarias secundarias.
        ''' </summary>
        Friend Sub EliminarCatenariasSecundarias(ByVal posApoyo As Integer, _
                                                ByVal eliminarCatenariasIZQ As Boolean, _
                                                ByVal eliminarCatenariasDER As Boolean, _
                                                Optional ByVal inmediato As Boolean = False)
            Dim i As Integer
            Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)
            Dim apoyoAnterior As CApoyo
            Dim apoyoPosterior As CApoyo
            Dim catenSustituyente As CCatenaria = Nothing

            ' The plan-view entities for the chosen sides are removed first. The profile spans and
            ' their links are cleared below.
            FPlanos.GetPlanta.EliminarCatenariasApoyo(posApoyo, eliminarCatenariasIZQ, eliminarCatenariasDER, True)

            ' Because this uses And rather than AndAlso, GetCatenariaIZQ(-2) is evaluated even
            ' when the left side is not being removed. Spans marked preferente are kept.
            If apoyo.GetCatenariaIZQ(-2) IsNot Nothing And eliminarCatenariasIZQ Then
                apoyoAnterior = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo - 1)
                For i = 0 To apoyo.GetCatenariasIZQ.Count - 1
                    If apoyo.GetCatenariaIZQ(i) IsNot Nothing AndAlso Not apoyo.GetCatenariaIZQ(i).GetEsPreferente Then
                        EliminarCatenaria(apoyo.GetCatenariaIZQ(i), False)
                        apoyo.SetCatenariaIZQ(Nothing, i)
                        ' The matching right slot on the previous support is found by reverse
                        ' lookup. For example, if the previous support's abaniqueo is {0, 2, 1}
                        ' and i is 2, then slot 1 is cleared.
                        apoyoAnterior.SetCatenariaDER(Nothing, Array.IndexOf(apoyoAnterior.GetVectorAbaniqueo, i))
                    End If
                Next
            End If
            If apoyo.GetCatenariaDER(-2) IsNot Nothing And eliminarCatenariasDER Then
                apoyoPosterior = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo + 1)
                For i = 0 To apoyo.GetCatenariasDER.Count - 1
                    If apoyo.GetCatenariaDER(i) IsNot Nothing AndAlso Not apoyo.GetCatenariaDER(i).GetEsPreferente Then
                        EliminarCatenaria(apoyo.GetCatenariaDER(i), False)
                        apoyo.SetCatenariaDER(Nothing, i)
                        ' Here the lookup goes forward: this support's abaniqueo entry i gives the
                        ' left slot to clear on the next support.
                        apoyoPosterior.SetCatenariaIZQ(Nothing, apoyo.GetVectorAbaniqueo(i))
                    End If
                Next
            End If
            If inmediato Then
                GUI.Update()
            End If
        End Sub

        Friend Sub EliminarCabezaApoyo(ByRef apoyo As CApoyo, Optional ByVal inmediato As Boolean = False)

            ' This condition is equivalent to IsNot Nothing. Polylines whose ID is -1 were never
            ' drawn, so they are not erased. The list is emptied afterwards in either case.
            If apoyo.GetCabezaApoyo Is Nothing = False Then

                For Each pol As CPolilinea In apoyo.GetCabezaApoyo
                    If pol.GetID() <> -1 Then
                        GUI.EntityErase(pol.GetID, -1)
                    End If
                Next
                If inmediato Then GUI.Update()
                apoyo.VaciarPolilineasCabezaApoyo()
            End If
        End Sub



        Friend Sub CrearYDibujarCabezaApoyo(ByRef apoyo As CApoyo, Optional ByVal representar As Boolean = True)

            ' The list is emptied without erasing GUI entities, so callers must call
            ' EliminarCabezaApoyo first to avoid leaving drawn polylines on screen.
            apoyo.VaciarPolilineasCabezaApoyo()
            ' The head is built when cantones are not being calculated. Otherwise it is built only
            ' if one side already has a span for every cable.
            If MConfiguracionEjecutable.General.GetHayQueCalcularCantones = False OrElse (apoyo.CantidadDeCatenariasIZQ = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables OrElse apoyo.CantidadDeCatenariasDER = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables) Then
                ' The crossarm type is the position of the support's armado text in
                ' CRUCETA_PREDOMINANTE. Any index that matches none of the MCruceta constants
                ' falls through to the generic builder.
                Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, apoyo.GetTextArmado)
                    Case MCruceta.Tresbolillo
                        CrearYDibujarCabezaTresbolillo(apoyo, representar)
                    Case MCruceta.Montaje0
                        CrearYDibujarCabezaMontaje0(apoyo, representar)
                    Case MCruceta.Montaje1
                        CrearYDibujarCabezaMontaje1(apoyo, representar)
                    Case MCruceta.BovedaHorizontal
                        CrearYDibujarCabezaBovedaHorizontal(apoyo, representar)
                    Case MCruceta.BovedaTriangulo
                        CrearYDibujarCabezaBovedaTriangulo(apoyo, representar)
                    Case MCruceta.Bandera
                        CrearYDibujarCabezaBandera(apoyo, representar)
                    Case MCruceta.DobleCircuito
                        CrearYDibujarCabezaDobleCircuito(apoyo, representar)
                    Case MCruceta.Danubio
                        CrearYDibujarCabezaDanubio(apoyo, representar)
                    Case MCruceta.Portico_1_Nivel
                        CrearYDibujarCabezaPort1Nivel(apoyo, representar)
                    Case MCruceta.Portico_2_Niveles
                        CrearYDibujarCabezaPort2Niveles(apoyo, representar)
                    Case Else
                        CrearYDibujarCabezaOtrosCasos(apoyo, representar)
                End Select
            End If

        End Sub

        Private Sub CrearYDibujarCabezaOtrosCasos(ByRef apoyo As CApoyo, Optional ByVal representar As Boolean = True)
            Dim pcAux As CPunto
            ' vectorPCO holds clones of the cable points, so reordering them does not change the
            ' support's own array.
            Dim vectorPCO(apoyo.GetVectorPuntosCable.Length - 1) As CPuntoCable
            Dim pFijoPrincipal, puntoaux, pTierra, pCruceta As CPunto
            pCruceta = Nothing
            pTierra = Nothing

            Dim pol As New CPolilinea("[LWPOLYLINE]")

            For i As Integer = 0 To apoyo.GetVectorPuntosCable.Length - 1
                vectorPCO(i) = apoyo.GetVectorPuntosCable(i).Clonar
            Next

            Dim indexPuntoMasAlto As Double
            Dim j As Integer

            ' This is a selection sort that moves the smallest GetY to the front, so Y values 3,
            ' 1, 2 become 1, 2, 3.
            For i As Integer = 0 To apoyo.GetVectorPuntosCable.Length - 2
                indexPuntoMasAlto = i
                For j = i + 1 To apoyo.GetVectorPuntosCable.Length - 1
                    If vectorPCO(j).GetY < vectorPCO(indexPuntoMasAlto).GetY Then
                        'Metemos el más alto arriba de tot
                        indexPuntoMasAlto = j
                    End If
                Next
                If i <> indexPuntoMasAlto Then
                    Dim pcTemporal As CPuntoCable = vectorPCO(i)
                    vectorPCO(i) = vectorPCO(indexPuntoMasAlto)
                    vectorPCO(indexPuntoMasAlto) = pcTemporal
                End If
            Next


            ' The head starts from point 1 of the support's drawn entity.
            puntoaux = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar()
            ' On suspension supports, the fixed point is raised above the support point by the
            ' suspension insulator length of the first cable point's conductor. That conductor is
            ' taken from the previous span if a left main span exists, otherwise from the next
            ' span. On all other supports the fixed point is the support point itself.
            If apoyo.GetIndexFuncion = MFuncionApoyo.Suspension Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    pFijoPrincipal = New CPunto(puntoaux.GetX(), 0.0, puntoaux.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension().GetLongitud())
                Else
                    pFijoPrincipal = New CPunto(puntoaux.GetX(), 0.0, puntoaux.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension().GetLongitud())
                End If
                pol.InsertarPunto(puntoaux)
                pol.InsertarPunto(pFijoPrincipal)
                pcAux = pFijoPrincipal.Clonar
            Else
                pol.InsertarPunto(puntoaux)
                pcAux = puntoaux.Clonar
                pFijoPrincipal = puntoaux
            End If

            ' Each cable point adds one segment. The crossarm point lies on the vertical through
            ' pcAux, at the fixed point's Z plus the point's GetY.
            For Each pc As CPuntoCable In apoyo.GetVectorPuntosCable
                pCruceta = New CPunto(pcAux.GetX(), 0.0, pFijoPrincipal.GetZ() + pc.GetY())
                pol.InsertarPunto(pCruceta)

                If apoyo.EsApoyoEspecial Then
                    Select Case pc.GetCamposApoyoEspecial.GetPosCruceta
                        Case MPosCrucetaApoyoEspecial.Izquierda
                            ' A left arm goes out by GetX and drops by GetX times sin 15°. For
                            ' example, X = 1.5 gives a drop of about 0.388. A right arm on a
                            ' special support stays level.
                            pTierra = New CPunto(pCruceta.GetX() - pc.GetX(), 0.0, pCruceta.GetZ() - pc.GetX() * Sin(15 * PI / 180))
                        Case MPosCrucetaApoyoEspecial.Derecha
                            pTierra = New CPunto(pCruceta.GetX() + pc.GetX(), 0.0, pCruceta.GetZ())
                    End Select
                Else
                    pTierra = New CPunto(pCruceta.GetX() - pc.GetX(), 0.0, pCruceta.GetZ() - pc.GetX() * Sin(15 * PI / 180))
                End If
                If pTierra IsNot Nothing Then pol.InsertarPunto(pTierra)


                ' Every segment polyline gets the support's color and a 0.4 line thickness, and is
                ' stored on the support even when representar is False.
                pol.SetColor(apoyo.GetEntidadApoyo.GetColor())
                pol.SetGrosorLinea(0.4)
                apoyo.InsertarPolilineaCabezaApoyo(pol)
                If representar Then DibujarEntidad(pol, False)

                ' The next polyline starts at this crossarm point, so the segments chain up the
                ' mast from one cable point to the next.
                pcAux = pCruceta.Clonar
                pol = New CPolilinea("[LWPOLYLINE]")
                pol.InsertarPunto(pCruceta)

            Next

        End Sub

        Public Sub ResetearApoyosElegidosTodosApoyos()
            For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
                ' Every support has its chosen supports reset, with True passed to each call.
                apoyo.ResetearApoyosElegidos(True)
            Next
        End Sub



        Private Sub CrearYDibujarCabezaTresbolillo(ByRef apoyo As CApoyo, Optional ByVal representar As Boolean = True)

            Dim pol As New CPolilinea("[LWPOLYLINE]")
            Dim puntoaux As New CPunto
            Dim pFijoPrincipal As New CPunto
            Dim p_cruceta As New CPunto
            Dim p_laderoPuntoSuperior As New CPunto
            Dim p_tierra As New CPunto
            Dim p_ladero As New CPunto
            Dim p_puntasCruceta As New CPunto
            Dim pDisposPoste As New CPunto
            Dim index As Integer


            ' index mirrors every horizontal offset: -1 for right-facing supports and +1
            ' otherwise.
            If apoyo.GetIndexSentido = MSentidoApoyo.Derecha Then
                index = -1
            Else
                index = 1
            End If

            ' The fixed point is derived the same way as in CrearYDibujarCabezaOtrosCasos. Here
            ' the non-suspension case stores a clone of the support point.
            puntoaux = apoyo.GetEntidadApoyo.GetListaPuntos(1).Clonar()
            If apoyo.GetIndexFuncion = MFuncionApoyo.Suspension Then
                If apoyo.GetCatenariaIZQ(-2) IsNot Nothing Then
                    pFijoPrincipal = New CPunto(puntoaux.GetX(), 0.0, puntoaux.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorAnterior()).GetAisladorSuspension().GetLongitud())
                Else
                    pFijoPrincipal = New CPunto(puntoaux.GetX(), 0.0, puntoaux.GetZ() + MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(apoyo.GetVectorPuntosCable()(0).GetPosConductorPosterior()).GetAisladorSuspension().GetLongitud())
                End If

            Else
                pFijoPrincipal = puntoaux.Clonar
            End If
            ' The upper side point sits C to the side opposite index and drops by C times sin 15°.
            ' For example, index 1 and C = 1.0 give X - 1.0 and Z - 0.259.
            p_laderoPuntoSuperior = New CPunto(pFijoPrincipal.GetX() - index * apoyo.GetC(), 0.0, pFijoPrincipal.GetZ() - index * apoyo.GetC() * Sin(15 * PI / 180))
            ' The crossarm point is B above the fixed point, and the side point (p_ladero) is a
            ' further B above that.
            p_cruceta = New CPunto(pFijoPrincipal.GetX(), 0.0, pFijoPrincipal.GetZ() + apoyo.GetB())
            p_ladero = New CPunto(p_cruceta.GetX(), 0.0, p_cruceta.GetZ() + apoyo.GetB())
            ' The crossarm tip goes G toward the index side, with Z changed by index times G times
            ' sin 15°.
            p_puntasCruceta = New CPunto(p_cruceta.GetX() + index * apoyo.GetG(), 0.0, p_cruceta.GetZ() + index * apoyo.GetG() * Sin(15 * PI / 180))
            ' The earth point goes A to the side opposite index, measured from the upper side
            ' point.
            p_tierra = New CPunto(p_ladero.GetX() - index * apoyo.GetA(), 0.0, p_ladero.GetZ() - index * apoyo.GetA() * Sin(15 * PI / 180))
            ' The post top, H above the side point, is only computed when earth cables are
            ' expected. Otherwise pDisposPoste stays a default point that is never drawn.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra() > 0 Then pDisposPoste = New CPunto(p_ladero.GetX(), 0.0, p_ladero.GetZ() + apoyo.GetH())

            ' The first polyline runs from the support point through the fixed point to the upper
            ' side point.
            pol.InsertarPunto(puntoaux)
            pol.InsertarPunto(pFijoPrincipal)
            pol.InsertarPunto(p_laderoPuntoSuperior)
            pol.SetColor(apoyo.GetEntidadApoyo.GetColor())
            pol.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(pol)
            If representar Then DibujarEntidad(pol, False)

            ' The second polyline runs from the fixed point through the crossarm to its tip.
            pol = New CPolilinea("[LWPOLYLINE]")
            pol.InsertarPunto(pFijoPrincipal)
            pol.InsertarPunto(p_cruceta)
            pol.InsertarPunto(p_puntasCruceta)
            pol.SetColor(apoyo.GetEntidadApoyo.GetColor())
            pol.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(pol)
            If representar Then DibujarEntidad(pol, False)

            ' The third polyline runs from the crossarm up to the side point and then out to the
            ' earth point.
            pol = New CPolilinea("[LWPOLYLINE]")
            pol.InsertarPunto(p_cruceta)
            pol.InsertarPunto(p_ladero)
            pol.InsertarPunto(p_tierra)
            pol.SetColor(apoyo.GetEntidadApoyo.GetColor())
            pol.SetGrosorLinea(0.4)
            apoyo.InsertarPolilineaCabezaApoyo(pol)
            If representar Then DibujarEntidad(pol, False)

            ' The fourth polyline, the earth-wire post, is added under the same earth-cable
            ' condition used to compute pDisposPoste.
            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
                pol = New CPolilinea("[LWPOLYLINE]")
                pol.InsertarPunto(p_ladero)
                pol.InsertarPunto(pDisposPoste)
                pol.SetColor(apoyo.GetEntidadApoyo.GetColor())
                pol.SetGrosorLinea(0.4)
                apoyo.InsertarPolilineaCabezaApoyo(pol)
                If representar Then DibujarEntidad(pol, False)
            End If



        End Sub



    End Class

End Module
