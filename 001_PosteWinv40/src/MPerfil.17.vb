' Builds one new support inside a span in tangent mode, between the supports whose list indices
' sit in the shared fields posApoyoIZQTramoInsertarCatenaria and
' posApoyoDERTramoInsertarCatenaria. FijarCatenariaAPosicionarModoTangente turns a picked point
' into a support with two fresh catenaries, may add a temporary virtual support 1000 units further
' on, and fits the catenaries tangent to the terrain, returning the support's index or -1.
' ComprobarSiCerrarTramoEnInsertarCatenariaModoTangente then raises neighbouring supports, removes
' the virtual support if the flag seHaCreadoApoyoVirtualModoTangente is set, or offers to close
' the span with the remaining catenary. Both methods shift the two shared indices so they keep
' marking the ends of the part of the span still open, and sentidoDerechaInsertarCatenaria picks
' which side each step works on.
Option Compare Text

Imports MConstantes.ElementosMenu
Imports MConstantes
Imports MConfiguracionEjecutable
Imports MGestionDatos
Imports System.Math
Imports MFuncionesGenericas
Imports MConstantesMensajesUsuario
Imports PosteWin_v4._0.FormRotarCrucetasApoyo
Imports MConstantes.CapasSIG

Partial Module MPerfil

#Region "CPerfil"

    Partial Friend Class CPerfil

        ''' <summary>
        ''' Settles the support at posicionApoyo after a tangent insertion and returns True only
        ''' when the user accepts closing the span with its far catenary; the right and left
        ''' branches mirror each other.
        ''' </summary>
        Friend Function ComprobarSiCerrarTramoEnInsertarCatenariaModoTangente(posicionApoyo As Integer) As Boolean

            ' Needs supports at posicionApoyo - 1 and posicionApoyo + 1, so the new support must
            ' not be the first or last in the list.
            Dim apoyoAux, apoyoDelectado, apoyoAux1 As MClases_Genericas.CApoyo : apoyoAux = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo - 1)
            apoyoDelectado = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo)
            apoyoAux1 = MConfiguracionEjecutable.General.GetListadoApoyos(posicionApoyo + 1)
            Dim punto, puntoColision As MClases_Genericas.CPunto : Dim catenariaAux, catenariaAux1 As MClases_Genericas.CCatenaria : Dim alturaMinima, alturaMinimaApoyoAux1 As Double : alturaMinima = 0.0
            Dim cerrarRecorridoPorCatenaria As Boolean = False

            ' Working rightwards, the already fixed side is the left neighbour and the side that
            ' may close is the right neighbour; the Else branch swaps the roles.
            If sentidoDerechaInsertarCatenaria Then

                ' Height the left neighbour needs to hold the left catenary's end, e.g. end Z
                ' 112.5 over ground Z 100 gives 12.5.
                alturaMinima = apoyoDelectado.GetCatenariaIZQ.GetXMinIZQ.GetZ - apoyoAux.GetPrimerNodo.GetZ

                ' A neighbour with no catenary on its own left side can change height without
                ' refitting any other catenary.
                If apoyoAux.GetCatenariaIZQ Is Nothing Then

                    ModificarAlturaApoyoNOMODCatenarias(apoyoAux, alturaMinima)


                    RedibujarDenominacionApoyoGUI(apoyoAux)

                ElseIf apoyoAux.GetAltura < alturaMinima Then

                    ' The neighbour is too short, so after raising it its own left catenary to the
                    ' support before it is refitted and the minimum heights are redrawn from that
                    ' neighbour.
                    ModificarAlturaApoyoNOMODCatenarias(apoyoAux, alturaMinima)

                    RedibujarDenominacionApoyoGUI(apoyoAux)

                    ModificarCatenariaIZQApoyoDER(apoyoAux.GetCatenariaIZQ, MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria - 1), apoyoAux)


                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo - 1, True, True, Nothing)


                Else

                    ' The neighbour is tall enough, so only the new support's left catenary is
                    ' refitted to it.
                    ModificarCatenariaIZQApoyoDER(apoyoDelectado.GetCatenariaIZQ, apoyoAux, apoyoDelectado)

                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, True, True, Nothing)

                End If

                ' The closing offer is made only when no virtual support was added; with one, the
                ' Else branch removes it instead.
                If Not seHaCreadoApoyoVirtualModoTangente Then

                    ' Where the right catenary meets the right neighbour at its maximum height; no
                    ' point means no closing offer.
                    puntoColision = PuntoColisionCatenariaConApoyoAlturaMaxima(apoyoAux1, apoyoDelectado.GetCatenariaDER)

                    If Not puntoColision Is Nothing Then

                        If apoyoAux1.GetCatenariaDER Is Nothing Then
                            alturaMinima = puntoColision.GetZ - apoyoAux1.GetPrimerNodo.GetZ
                        Else
                            ' A neighbour that already carries a right catenary is never lowered,
                            ' so its current height wins when larger.
                            alturaMinima = MaxDouble(puntoColision.GetZ - apoyoAux1.GetPrimerNodo.GetZ, apoyoAux1.GetAltura)
                        End If

                        ' Same height range that FijarCatenariaAPosicionarModoTangente accepts for
                        ' a new support.
                        If alturaMinima >= MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno() And alturaMinima <= 200 Then

                            ' The prompt shows the closing height rounded to two decimals; only
                            ' Yes sets the result to True.
                            If MsgBox(String.Format("¿ Deseas cerrar el tramo ( apoyo cierre de {0} m. ) ? ", Math.Round(alturaMinima, 2)), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                                cerrarRecorridoPorCatenaria = True
                            End If

                        End If
                    End If

                    If cerrarRecorridoPorCatenaria Then

                        catenariaAux = apoyoDelectado.GetCatenariaDER

                        ' The closing height is taken again from the catenary's right end point,
                        ' not from the collision point used for the prompt.
                        alturaMinima = catenariaAux.GetXMaxDER.GetZ - apoyoAux1.GetPrimerNodo.GetZ

                        If apoyoAux1.GetCatenariaDER Is Nothing Then

                            ModificarAlturaApoyoNOMODCatenarias(apoyoAux1, alturaMinima)
                            RedibujarDenominacionApoyoGUI(apoyoAux1)

                        ElseIf apoyoAux1.GetAltura < alturaMinima Then

                            ' Here the neighbour has catenaries on both sides, so the index-based
                            ' variant is used, which takes the catenaries into account while
                            ' changing the height.
                            ModificarAlturaApoyoSIMODCatenarias(posApoyoDERTramoInsertarCatenaria, alturaMinima)

                        Else

                            ModificarCatenariaIZQApoyoDER(catenariaAux, apoyoDelectado, apoyoAux1)

                        End If

                        ' Links the closing catenary to the neighbour, so both supports now share
                        ' it.
                        apoyoAux1.SetCatenariaIZQ(catenariaAux)

                        CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, False, True, Nothing)

                        ' Brings supports and catenaries to the front of the drawing after the
                        ' redraws above.
                        ApoyosYCatenariasEnPrimerPlano()

                    Else

                        ' Without closing, the catenary to the right end is discarded and both
                        ' supports lose their reference to it.
                        EliminarCatenaria(apoyoDelectado.GetCatenariaDER)
                        apoyoDelectado.SetCatenariaDER(Nothing)
                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria).SetCatenariaIZQ(Nothing)

                        ' The new support becomes the left end of the span still open.
                        posApoyoIZQTramoInsertarCatenaria = posApoyoIZQTramoInsertarCatenaria + 1

                    End If

                Else

                    ' Example: left end i, right end i+1; the new support went to i+1 and the
                    ' virtual one to i+2, pushing the right end to i+3. Deleting index i+2 returns
                    ' the right end to i+2, which the index already holds, and the new support at
                    ' i+1 becomes the left end.
                    EliminarApoyo(posApoyoDERTramoInsertarCatenaria)
                    posApoyoIZQTramoInsertarCatenaria = posApoyoIZQTramoInsertarCatenaria + 1
                    seHaCreadoApoyoVirtualModoTangente = False


                End If

            Else


                ' Mirror of the rightwards case: the right neighbour must reach the Z of the right
                ' catenary's end point.
                alturaMinima = apoyoDelectado.GetCatenariaDER.GetXMaxDER.GetZ - apoyoAux1.GetPrimerNodo.GetZ

                If apoyoAux1.GetCatenariaDER Is Nothing Then

                    ModificarAlturaApoyoNOMODCatenarias(apoyoAux1, alturaMinima)


                    RedibujarDenominacionApoyoGUI(apoyoAux1)

                ElseIf apoyoAux1.GetAltura < alturaMinima Then

                    ModificarAlturaApoyoNOMODCatenarias(apoyoAux1, alturaMinima)

                    RedibujarDenominacionApoyoGUI(apoyoAux1)

                    ' The too-short right neighbour's own right catenary is refitted to the
                    ' support after it.
                    ModificarCatenariaDERApoyoIZQ(apoyoAux1.GetCatenariaDER, apoyoAux1, MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria + 1))


                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo + 1, False, True, Nothing)


                Else

                    ModificarCatenariaIZQApoyoDER(apoyoDelectado.GetCatenariaDER, apoyoDelectado, apoyoAux1)

                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo + 1, True, True, Nothing)

                End If

                If Not seHaCreadoApoyoVirtualModoTangente Then


                    ' Closing is now tested on the left side, against the left neighbour and the
                    ' left catenary.
                    puntoColision = PuntoColisionCatenariaConApoyoAlturaMaxima(apoyoAux, apoyoDelectado.GetCatenariaIZQ)

                    If Not puntoColision Is Nothing Then

                        If apoyoAux.GetCatenariaIZQ Is Nothing Then
                            alturaMinima = puntoColision.GetZ - apoyoAux.GetPrimerNodo.GetZ
                        Else
                            alturaMinima = MaxDouble(puntoColision.GetZ - apoyoAux.GetPrimerNodo.GetZ, apoyoAux.GetAltura)
                        End If

                        If alturaMinima >= MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno() And alturaMinima <= 200 Then

                            If MsgBox(String.Format("¿ Deseas cerrar el tramo ( apoyo cierre de {0} m. ) ? ", Math.Round(alturaMinima, 2)), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                                cerrarRecorridoPorCatenaria = True
                            End If

                        End If
                    End If

                    If cerrarRecorridoPorCatenaria Then

                        catenariaAux1 = apoyoDelectado.GetCatenariaIZQ

                        alturaMinima = catenariaAux1.GetXMinIZQ.GetZ - apoyoAux.GetPrimerNodo.GetZ

                        If apoyoAux.GetCatenariaIZQ Is Nothing Then

                            ModificarAlturaApoyoNOMODCatenarias(apoyoAux, alturaMinima)
                            RedibujarDenominacionApoyoGUI(apoyoAux)

                        ElseIf apoyoAux.GetAltura < alturaMinima Then

                            ' Raises the left neighbour by index, with the variant that takes its
                            ' catenaries into account.
                            ModificarAlturaApoyoSIMODCatenarias(posApoyoIZQTramoInsertarCatenaria, alturaMinima)

                        Else

                            ModificarCatenariaIZQApoyoDER(catenariaAux1, apoyoAux, apoyoDelectado)

                        End If

                        ' Links the closing catenary to the left neighbour as its right catenary.
                        apoyoAux.SetCatenariaDER(catenariaAux1)

                        CalcularYDibujarAlturaMinimaCatenariasApoyo(posicionApoyo, True, True, Nothing)

                        ApoyosYCatenariasEnPrimerPlano()

                    Else

                        ' Without closing, the left catenary is discarded and the new support
                        ' becomes the right end of the open span.
                        EliminarCatenaria(apoyoDelectado.GetCatenariaIZQ)
                        apoyoDelectado.SetCatenariaIZQ(Nothing)
                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).SetCatenariaDER(Nothing)

                        posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria - 1

                    End If

                Else

                    ' Example: left end i, right end i+1; the new support is at i+2 behind the
                    ' virtual one at i+1, with the indices at i+1 and i+3. Deleting i+1 and
                    ' subtracting 1 and 2 leaves the left end at i and the new support, now at
                    ' i+1, as the right end.
                    EliminarApoyo(posicionApoyo - 1)
                    posApoyoIZQTramoInsertarCatenaria = posApoyoIZQTramoInsertarCatenaria - 1
                    posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria - 2
                    seHaCreadoApoyoVirtualModoTangente = False


                End If

            End If

            ' False also covers the virtual-support case, where no closing is offered.
            Return cerrarRecorridoPorCatenaria

        End Function

        ''' <summary>
        ''' Tries to create a support under the point (xPos, zPos) and returns its list index, or -1
        ''' when the point is rejected or the tangent catenaries cannot be fitted, in which case
        ''' every insertion made here is undone.
        ''' </summary>
        Friend Function FijarCatenariaAPosicionarModoTangente(ByVal xPos As Double, ByVal zPos As Double) As Integer

            ' -1 is returned for any rejected point.
            Dim pos As Integer : pos = -1
            Dim apoyoIZQCatenaria, apoyoDERCatenaria As MClases_Genericas.CApoyo : Dim distMinApoyos, factorDistMinApoyo As Double


            apoyoIZQCatenaria = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria)
            apoyoDERCatenaria = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria)

            distMinApoyos = MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos()

            ' The point must stay more than the minimum support spacing from both span ends and
            ' within 1000 of the end it grows from, e.g. rightwards from a left end at X 0 with
            ' spacing 50, X 60 passes and X 1001 fails.
            If (sentidoDerechaInsertarCatenaria AndAlso xPos > apoyoIZQCatenaria.GetPrimerNodo.GetX() + distMinApoyos AndAlso
                xPos < apoyoIZQCatenaria.GetPrimerNodo.GetX + 1000 AndAlso
                xPos < apoyoDERCatenaria.GetPrimerNodo.GetX - distMinApoyos) OrElse
                (sentidoDerechaInsertarCatenaria = False AndAlso xPos < apoyoDERCatenaria.GetPrimerNodo.GetX - distMinApoyos AndAlso
                xPos > apoyoDERCatenaria.GetPrimerNodo.GetX - 1000 AndAlso
                xPos > apoyoIZQCatenaria.GetPrimerNodo.GetX + distMinApoyos) Then

                Dim puntoBase, puntoSobreTerreno As MClases_Genericas.CPunto : Dim apoyoAux1, apoyoVirtual As MClases_Genericas.CApoyo : Dim distAltBase As Double


                ' Ground point at xPos; the height of the support is the picked Z above it.
                puntoBase = CalcularPuntoDistanciaOrigen(xPos, New MClases_Genericas.CPunto())

                distAltBase = zPos - puntoBase.GetZ : apoyoVirtual = Nothing

                ' Heights below the terrain clearance or above 200 are rejected with nothing
                ' inserted.
                If (distAltBase >= MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno() And distAltBase <= 200) Then

                    ' The new support goes right after the left end, so the right end moves up one
                    ' index.
                    apoyoAux1 = CrearEInsertarApoyo(puntoBase, distAltBase, posApoyoIZQTramoInsertarCatenaria + 1, False)
                    posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria + 1

                    ' First of two preferred catenaries: this one joins the new support to the end
                    ' it grows from.
                    catenariaAPosicionar = New MClases_Genericas.CCatenaria

                    catenariaAPosicionar.SetEsPreferente(True)

                    If sentidoDerechaInsertarCatenaria Then


                        ' If the right end lies more than 1000 beyond the new support, a virtual
                        ' support of clearance height is put 1000 to its right.
                        If MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria).GetPrimerNodo.GetX - puntoBase.GetX > 1000 Then

                            seHaCreadoApoyoVirtualModoTangente = True
                            puntoSobreTerreno = CalcularPuntoDistanciaOrigen(puntoBase.GetX + 1000, New MClases_Genericas.CPunto())
                            ' Inserted at the right end's index without moving that index, so the
                            ' index now names the virtual support and the real right end sits one
                            ' place behind it.
                            apoyoVirtual = CrearEInsertarApoyo(puntoSobreTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno(), posApoyoDERTramoInsertarCatenaria, False)
                        Else
                            seHaCreadoApoyoVirtualModoTangente = False

                        End If

                        ' The picked point becomes the right end point of the catenary coming from
                        ' the left end.
                        catenariaAPosicionar.SetXMaxDER(New MClases_Genericas.CPunto(xPos, 0.0, zPos))

                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).SetCatenariaDER(catenariaAPosicionar)

                        apoyoAux1.SetCatenariaIZQ(catenariaAPosicionar)

                        ' Second catenary from the new support to the right end, or to the virtual
                        ' support when one was added.
                        catenariaAPosicionar = New MClases_Genericas.CCatenaria

                        catenariaAPosicionar.SetEsPreferente(True)

                        apoyoAux1.SetCatenariaDER(catenariaAPosicionar)

                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria).SetCatenariaIZQ(catenariaAPosicionar)


                    Else

                        If puntoBase.GetX - MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).GetPrimerNodo.GetX > 1000 Then

                            seHaCreadoApoyoVirtualModoTangente = True
                            puntoSobreTerreno = CalcularPuntoDistanciaOrigen(puntoBase.GetX - 1000, New MClases_Genericas.CPunto())
                            ' The virtual support goes before the new support, so both shared
                            ' indices move up one; the left index then names the virtual support.
                            apoyoVirtual = CrearEInsertarApoyo(puntoSobreTerreno, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno(), posApoyoIZQTramoInsertarCatenaria + 1, False)
                            posApoyoIZQTramoInsertarCatenaria = posApoyoIZQTramoInsertarCatenaria + 1
                            posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria + 1
                        Else
                            seHaCreadoApoyoVirtualModoTangente = False

                        End If

                        ' The picked point becomes the left end point of the catenary coming from
                        ' the right end.
                        catenariaAPosicionar.SetXMinIZQ(New MClases_Genericas.CPunto(xPos, 0.0, zPos))

                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoDERTramoInsertarCatenaria).SetCatenariaIZQ(catenariaAPosicionar)

                        apoyoAux1.SetCatenariaDER(catenariaAPosicionar)

                        catenariaAPosicionar = New MClases_Genericas.CCatenaria

                        catenariaAPosicionar.SetEsPreferente(True)

                        apoyoAux1.SetCatenariaIZQ(catenariaAPosicionar)

                        MConfiguracionEjecutable.General.GetListadoApoyos(posApoyoIZQTramoInsertarCatenaria).SetCatenariaDER(catenariaAPosicionar)

                    End If

                    ' Nodes near the new support are gathered with the terrain clearance and its
                    ' catenaries are refitted tangent to the terrain; only success keeps the
                    ' support.
                    If CalcularCatenariasTangenteAlTerreno(posApoyoIZQTramoInsertarCatenaria + 1, CalcularNodosTramoApoyo(posApoyoIZQTramoInsertarCatenaria + 1, ListaNodosDetectarColision, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno(), True), sentidoDerechaInsertarCatenaria, True) Then

                        DibujarApoyo(apoyoAux1, True, True, , True)

                        ' Also valid leftwards, where the new support sits right after the virtual
                        ' one.
                        pos = posApoyoIZQTramoInsertarCatenaria + 1

                        CalcularYDibujarAlturaMinimaCatenariasApoyo(pos, True, True, Nothing)

                    ElseIf seHaCreadoApoyoVirtualModoTangente Then

                        ' The virtual support is taken straight out of the list, unlike the new
                        ' support, which goes through EliminarApoyo.
                        MConfiguracionEjecutable.General.GetListadoApoyos.Remove(apoyoVirtual)

                        If sentidoDerechaInsertarCatenaria Then

                            ' The right index drops to the new support's slot, which the real
                            ' right end refills once EliminarApoyo removes the new support.
                            posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria - 1
                        Else

                            posApoyoIZQTramoInsertarCatenaria = posApoyoIZQTramoInsertarCatenaria - 1
                            ' Same shift as the virtual-support cleanup in
                            ' ComprobarSiCerrarTramoEnInsertarCatenariaModoTangente: the left
                            ' index returns to the original left end.
                            posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria - 2

                        End If

                        seHaCreadoApoyoVirtualModoTangente = False

                        EliminarApoyo(posApoyoIZQTramoInsertarCatenaria + 1)

                    Else

                        ' With no virtual support, only the increment made at insertion is undone
                        ' before the new support is deleted.
                        posApoyoDERTramoInsertarCatenaria = posApoyoDERTramoInsertarCatenaria - 1

                        EliminarApoyo(posApoyoIZQTramoInsertarCatenaria + 1)

                    End If

                    ' Both catenaries are already held by the supports or discarded, so the shared
                    ' field is cleared.
                    catenariaAPosicionar = Nothing

                End If

            End If

            Return pos

        End Function

    End Class

#End Region


End Module
