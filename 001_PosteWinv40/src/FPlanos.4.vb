' Handles mouse clicks on the profile and plan drawing views and the toolbar buttons of the plans
' form, routing each click by the current work mode held in modoTrabajo. Buttons only switch
' modes; the real work happens on the next mouse-down in the profile view, where multi-step
' catenary insertion, support insertion, deletion, moving and crossing editing run. Moving a
' support or placing a catenary in tangent mode is split between MouseDown and MouseUp: the down
' handler stores the support index in posicionApoyoPerfil and the start point in
' puntoInicialMoverApoyoPerfil, and the up handler uses them and then resets them. Once a route is
' closed, the insertion modes return to Ninguno, complete span data and compute the cantones.
' Redraw and reset rebuild or clear both the profile and the plan.
Option Compare Text

Partial Public Class FPlanos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts the click to real coordinates, then branches on the mouse button: 1 runs the action
    ''' of the current work mode, 2 cancels crossing editing or drops back to Ninguno, and 4 only
    ''' synchronises the plans at the clicked distance. For buttons 1 and 2 it reports 1 back to the
    ''' drawing control once handling is done.
    ''' </summary>
    Public Sub PerfilGUI_MouseDownEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseDownEvent) Handles PerfilGUI.MouseDownEvent

        ' Declared Static, but both values are reassigned at the top of every call, so a click
        ' never uses coordinates left over from an earlier one.
        Static coordXReal As Double = 0
        Static coordZReal As Double = 0
        Dim idApoyo As Integer
        Dim distanciaEntreApoyos As Double
        Dim apoyo As CApoyo

        ' The X value is compared further down against 0 and GetLongitudTrazado, so it is the
        ' distance along the route; Z is the height in the profile.
        coordXReal = CoordenadaXReal(e.xdwg)
        coordZReal = CoordenadaZReal(e.ydwg)

        Select Case e.button
            Case 1 ' Botón izquierdo del ratón pusado
                ' Skipped while the user is choosing a direction, so the click on a support that
                ' sets the direction does not also resynchronise the plans.
                If seleccionarSentidoEnInsertarCatenaria = False Then
                    SincronizarPlanos(coordXReal, False) 'debe ir justo poner para que sincronice y luego cambie de modo trabajo
                End If

                Select Case modoTrabajo
                    Case EModoTrabajo.InsertarCatenariaVanoApoyoAlturaConstante
                        ' A single click runs the whole process in this mode: pick the section,
                        ' ask for the span length, then insert. If the click is not on a valid
                        ' section, nothing changes and the mode stays active.
                        If Perfil.SeleccionarTramoEnInsertarCatenaria(coordXReal) = True Then
                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con vanos constantes y alturas aprox.: Indicar distancia de los vanos.")

                            distanciaEntreApoyos = Perfil.GetDistanciaEntreApoyo()

                            ' The dialog receives the minimum support distance and the current
                            ' distance between supports. Cancel leaves the mode; OK inserts
                            ' catenaries with the chosen span.
                            If FDistanciaVano.ShowDialog(General.GetDatosGenerales.GetDistMinApoyos(), distanciaEntreApoyos) = System.Windows.Forms.DialogResult.OK Then
                                Perfil.InsertarCatenariasVanoApoyoAlturaConstante(FDistanciaVano.GetDistanciaVano)

                                Perfil.ComprobarDistanciasCatenariasApoyos(True)

                                ' On a closed route the insertion is finished: span data is
                                ' completed on every support and the cantones are computed.
                                ' Otherwise the mode is set again so the next open section can be
                                ' handled.
                                If Perfil.GetTrazadoCerrado() = True Then
                                    CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                    FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                    Perfil.CompletarDatosEnVanosYNEnTodosApoyos()
                                    General.CalcularCantones()
                                Else
                                    CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaVanoApoyoAlturaConstante)
                                End If
                            Else
                                CambiarModoTrabajo(EModoTrabajo.Ninguno)
                            End If
                        End If
                    ' These four modes form a three-click state machine driven by two flags. With
                    ' seleccionarTramo True, the click picks the section and sets the flags to
                    ' False/True. With seleccionarSentido True, the click on a support sets the
                    ' direction and clears that flag at the end. With both flags False, the click
                    ' places the catenary (manual) or starts the tangent drag.
                    Case EModoTrabajo.InsertarCatenariaModoManual, EModoTrabajo.InsertarCatenariaModoTangente, EModoTrabajo.InsertarCatenariaVanoConstante, EModoTrabajo.InsertarCatenariaApoyoAlturaConstante
                        If seleccionarTramoEnInsertarCatenaria = True Then 'se ejecuta la primera vez
                            If Perfil.SeleccionarTramoEnInsertarCatenaria(coordXReal) = True Then
                                seleccionarTramoEnInsertarCatenaria = False
                                seleccionarSentidoEnInsertarCatenaria = True
                                Select Case modoTrabajo
                                    Case EModoTrabajo.InsertarCatenariaModoManual
                                        FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo manual: Indicar sentido")
                                    Case EModoTrabajo.InsertarCatenariaModoTangente
                                        FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo tangente: Indicar sentido")
                                    Case EModoTrabajo.InsertarCatenariaVanoConstante
                                        FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con vanos constantes: Indicar sentido")
                                    Case EModoTrabajo.InsertarCatenariaApoyoAlturaConstante
                                        FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con apoyos de altura constante: Indicar sentido")
                                End Select
                            End If
                        ElseIf seleccionarSentidoEnInsertarCatenaria = True Then
                            ' Returns Nothing when the cursor is not over a support. The direction
                            ' flag then stays set, so the user can simply click again.
                            apoyo = Perfil.EsApoyoIDGUI(PerfilGUI.GetEntityByCursor)

                            If apoyo Is Nothing = False Then
                                If Perfil.SeleccionarSentidoEnInsertarCatenaria(apoyo) = True Then
                                    Select Case modoTrabajo
                                        Case EModoTrabajo.InsertarCatenariaModoManual
                                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo manual: Cerrar tramo")
                                            ' Manual mode creates a floating catenary at the
                                            ' click's drawing coordinates. The next click, handled
                                            ' in the final branch below, fixes it in place.
                                            Perfil.CrearYDibujarCatenariaAPosicionar(General.GetKElegida(), 1000, 101, e.xdwg, e.ydwg)
                                        Case EModoTrabajo.InsertarCatenariaModoTangente
                                            ' Tangent mode only updates the status text here.
                                            ' Placement starts on the next mouse-down and is
                                            ' finished by the mouse-up handler.
                                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenaria modo tangente: Cerrar tramo (Mantener botón pulsado dentro del tramo)")
                                        Case EModoTrabajo.InsertarCatenariaVanoConstante
                                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con vanos constantes: Indicar distancia de los vanos.")

                                            distanciaEntreApoyos = Perfil.GetDistanciaEntreApoyo()

                                            ' Same flow as the single-click constant-span mode
                                            ' above, except that the section and direction were
                                            ' already chosen by the two earlier clicks.
                                            If FDistanciaVano.ShowDialog(General.GetDatosGenerales.GetDistMinApoyos(), distanciaEntreApoyos) = System.Windows.Forms.DialogResult.OK Then
                                                Perfil.InsertarCatenariasVanoConstante(FDistanciaVano.GetDistanciaVano)

                                                Perfil.ComprobarDistanciasCatenariasApoyos(True)
                                                If Perfil.GetTrazadoCerrado() = True Then
                                                    CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                                    FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                                    Perfil.CompletarDatosEnVanosYNEnTodosApoyos()
                                                    General.CalcularCantones()
                                                Else
                                                    CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaVanoConstante)
                                                End If
                                            Else
                                                CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                            End If

                                        Case EModoTrabajo.InsertarCatenariaApoyoAlturaConstante
                                            FControladorMDI.AsignarTextoBarraEstado("Insertar catenarias con apoyos de altura constante: Indicar altura de los apoyos. ")
                                            ' The minimum conductor-to-ground distance is passed
                                            ' to the dialog as its lower limit, and 200 is passed
                                            ' as its second argument.
                                            If FAlturaApoyo.ShowDialog(General.GetParametrosDeCalculo().GetDistMinCondTerreno(), 200) = System.Windows.Forms.DialogResult.OK Then
                                                FControladorMDI.AsignarTextoBarraEstado("Calculando. Espere ...")

                                                ' If the insertion fails, the mode is set again so
                                                ' the user can retry without leaving it.
                                                If Perfil.InsertarCatenariasApoyoAlturaConstante(FAlturaApoyo.GetAlturaApoyo()) = True Then
                                                    Perfil.ComprobarDistanciasCatenariasApoyos(True)

                                                    If Perfil.GetTrazadoCerrado() = True Then
                                                        CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                                        FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                                        Perfil.CompletarDatosEnVanosYNEnTodosApoyos()
                                                        General.CalcularCantones()
                                                    Else
                                                        CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaApoyoAlturaConstante)
                                                    End If
                                                Else
                                                    CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaApoyoAlturaConstante)
                                                End If
                                            Else
                                                CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                            End If
                                    End Select

                                    ' Reached only when SeleccionarSentidoEnInsertarCatenaria
                                    ' succeeded, whichever mode ran. This moves manual and tangent
                                    ' mode on to their placement step.
                                    seleccionarSentidoEnInsertarCatenaria = False
                                End If
                            End If
                        Else

                            ' Third step: both flags are False, so this click acts on the catenary
                            ' being positioned.
                            Select Case modoTrabajo
                                Case EModoTrabajo.InsertarCatenariaModoManual
                                    If Perfil.GetCatenariaAPosicionar() Is Nothing = False Then
                                        ' If fixing fails, nothing changes and the same catenary
                                        ' remains to be placed on a later click.
                                        If Perfil.FijarCatenariaAPosicionarModoManual() = True Then
                                            If Perfil.GetTrazadoCerrado() = True Then
                                                CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                                FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                                Perfil.CompletarDatosEnVanosYNEnTodosApoyos()
                                                General.CalcularCantones()
                                            Else
                                                CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaModoManual)
                                            End If
                                        End If
                                    End If

                                Case EModoTrabajo.InsertarCatenariaModoTangente
                                    ' Returns the index of the support being dragged, or -1. The
                                    ' start point is stored only on success, and MouseUp later
                                    ' checks whether the section closes.
                                    posicionApoyoPerfil = Perfil.FijarCatenariaAPosicionarModoTangente(coordXReal, coordZReal)

                                    If posicionApoyoPerfil <> -1 Then
                                        puntoInicialMoverApoyoPerfil.SetX(coordXReal)
                                        puntoInicialMoverApoyoPerfil.SetZ(coordZReal)
                                    End If
                            End Select
                        End If
                    Case EModoTrabajo.InsertarApoyo
                        ' Returns the id of the new support, or a negative value if nothing was
                        ' inserted. On an open route the support is only inserted; the span,
                        ' canton and calculation updates below run only when the route is already
                        ' closed.
                        idApoyo = Perfil.InsertarApoyo(coordXReal, coordZReal, True, 25)

                        If idApoyo >= 0 Then
                            If Perfil.GetTrazadoCerrado = True Then
                                Perfil.ActualizarDatosVanosDelApoyo(idApoyo)

                                ' A canton is inserted only for a support whose function index is
                                ' above zero; a support with index 0 gets none.
                                If General.GetListadoApoyos(idApoyo).GetIndexFuncion() > 0 Then
                                    General.InsertarCanton(idApoyo, False)
                                End If

                                ' Refreshes the support indices stored in the cantones after the
                                ' insertion, then marks earlier results as out of date.
                                General.ActualizarIndicesApoyosEnCantones()
                                General.SetCalculosRealizados(False)

                                FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                            End If
                        End If
                    Case EModoTrabajo.EliminarApoyo
                        ' Deletion does not recompute the cantones straight away. It only flags
                        ' that they must be recalculated and that results are out of date.
                        If Perfil.VerificarIDGUIApoyoYEliminar(PerfilGUI.GetEntityByCursor()) = True Then
                            General.SetHayQueCalcularCantones(True)
                            General.SetCalculosRealizados(False)
                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                        End If

                    Case EModoTrabajo.EliminarCatenaria
                        If Perfil.VerificarIDGUICatenariaYEliminar(PerfilGUI.GetEntityByCursor()) = True Then
                            General.SetHayQueCalcularCantones(True)
                            General.SetCalculosRealizados(False)

                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                        End If

                    ' Both modes share the same start: find the support under the cursor, remove
                    ' its head and secondary catenaries plus any lateral heads that need it,
                    ' prepare the polylines, then make an initial zero-offset move. The start
                    ' point is kept until MouseUp resets it.
                    Case EModoTrabajo.MoverApoyoConCambioAltura, EModoTrabajo.MoverApoyoSinCambioAltura
                        posicionApoyoPerfil = Perfil.PosApoyoIDGUI(PerfilGUI.GetEntityByCursor())

                        If posicionApoyoPerfil <> -1 Then
                            apoyo = General.GetListadoApoyos(posicionApoyoPerfil)
                            Perfil.EliminarCabezaApoyoYCatenariasSecundarias(posicionApoyoPerfil, True)
                            Perfil.EliminarCabezaApoyosLateralesSiEsNecesario(posicionApoyoPerfil, False)


                            Perfil.PrepararPolilineasAntesdeMover(posicionApoyoPerfil)
                            ' AndAlso binds tighter than OrElse, so the test is (left catenary
                            ' exists AndAlso is TENDIDO_RETENIDO) OrElse (right catenary exists
                            ' AndAlso is TENDIDO_RETENIDO). Either side being such a catenary
                            ' selects the tangent-to-ground move instead of the normal one.
                            If apoyo.GetCatenariaIZQ(-2) Is Nothing = False AndAlso apoyo.GetCatenariaIZQ(-2).GetColor = EColorCatenaria.TENDIDO_RETENIDO OrElse apoyo.GetCatenariaDER(-2) Is Nothing = False AndAlso apoyo.GetCatenariaDER(-2).GetColor = EColorCatenaria.TENDIDO_RETENIDO Then
                                Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPerfil, 0, True, True)
                            Else
                                Perfil.MoverApoyoModoNormal(posicionApoyoPerfil, 0, 0, True)
                            End If

                            puntoInicialMoverApoyoPerfil.SetX(coordXReal)
                            puntoInicialMoverApoyoPerfil.SetZ(coordZReal)

                            General.SetCalculosRealizados(False)

                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                        End If

                    Case EModoTrabajo.MoverApoyoModoCatenariasTangente
                        posicionApoyoPerfil = Perfil.PosApoyoIDGUI(PerfilGUI.GetEntityByCursor())

                        If posicionApoyoPerfil <> -1 Then
                            Perfil.EliminarCabezaApoyoYCatenariasSecundarias(posicionApoyoPerfil, True)
                            Perfil.EliminarCabezaApoyosLateralesSiEsNecesario(posicionApoyoPerfil, False)

                            Perfil.PrepararPolilineasAntesdeMover(posicionApoyoPerfil)
                            ' If the tangent move is refused, -1 marks that no support is being
                            ' moved. Results are still marked out of date either way.
                            If Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPerfil, 0, True, True) = True Then
                                puntoInicialMoverApoyoPerfil.SetX(coordXReal)
                                puntoInicialMoverApoyoPerfil.SetZ(coordZReal)
                            Else
                                posicionApoyoPerfil = -1
                            End If

                            General.SetCalculosRealizados(False)

                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                        End If

                    Case EModoTrabajo.MoverApoyoModoValorDado
                        posicionApoyoPerfil = Perfil.PosApoyoIDGUI(PerfilGUI.GetEntityByCursor())

                        If posicionApoyoPerfil <> -1 Then

                            ' The dialog supplies horizontal and vertical offsets. If both are 0,
                            ' nothing is moved.
                            If FMoverApoyo.ShowDialog(posicionApoyoPerfil) = System.Windows.Forms.DialogResult.OK Then
                                If FMoverApoyo.GetDesplazamientoHorizontal <> 0 OrElse FMoverApoyo.GetDesplazamientoVertical <> 0 Then
                                    Perfil.PrepararPolilineasAntesdeMover(posicionApoyoPerfil)
                                    ' Unlike the drag modes, the move is tried first and the heads
                                    ' and secondary catenaries are removed only when it succeeds.
                                    ' A False result is reported to the user as a breach of the
                                    ' regulatory distances.
                                    If Perfil.MoverApoyoModoNormal(posicionApoyoPerfil, FMoverApoyo.GetDesplazamientoHorizontal, FMoverApoyo.GetDesplazamientoVertical, False) = True Then
                                        Perfil.EliminarCabezaApoyoYCatenariasSecundarias(posicionApoyoPerfil, True)
                                        Perfil.EliminarCabezaApoyosLateralesSiEsNecesario(posicionApoyoPerfil, False)

                                        If Perfil.GetTrazadoCerrado() = True Then
                                            General.SetCalculosRealizados(False)

                                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                            Perfil.ActualizarDatosVanosDelApoyo(posicionApoyoPerfil)
                                        End If
                                    Else
                                        MsgBox("El apoyo a mover no respeta las distancias reglamentarias, se volverá a la posición anterior.", MsgBoxStyle.Critical, "Error en distancias.")
                                    End If
                                End If
                            End If
                        End If
                    Case EModoTrabajo.IntroducirPuntoEnDistanciasRespectoOrigen
                        ' Clamps the click to the route. For example, on a 500 m route a click at
                        ' -3 becomes 0 and one at 520 becomes 500.
                        If coordXReal < 0 Then
                            coordXReal = 0
                        ElseIf coordXReal > Perfil.GetLongitudTrazado() Then
                            coordXReal = Perfil.GetLongitudTrazado()
                        End If

                        ' Both bounds are strict. With limits 100 and 200, a click at 150 is
                        ' accepted, while 100 or 200 exactly is rejected.
                        If coordXReal > valorMinimoDistOrigen And coordXReal < valorMaximoDistOrigen Then
                            distPuntoOrigenEntidadSeleccionadaTmp = coordXReal
                            RestaurarCondicionesEditCruzamiento()
                        Else
                            ' OK keeps the mode active so the user can click again; Cancel leaves
                            ' crossing editing without storing a distance.
                            If MsgBox(String.Format("El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). Distancia actual de {2} (m). ¿ Volver a intentarlo ?", valorMinimoDistOrigen, valorMaximoDistOrigen, Math.Round(coordXReal, 2)), MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Error en distancia respecto al origen") = MsgBoxResult.Cancel Then
                                RestaurarCondicionesEditCruzamiento()
                            End If
                        End If

                    Case EModoTrabajo.SeleccionarCruzamientoCopiar
                        SeleccionarCruzamientoACopiar(False)

                    Case EModoTrabajo.Ninguno
                        ' Outside any work mode, a left click shows a tooltip with the data of the
                        ' support under the cursor.
                        PopUpApoyo.SetToolTip(PerfilGUI, Perfil.VerificarYObtenerTextoPopupApoyo(Perfil.PosApoyoIDGUI(PerfilGUI.GetEntityByCursor))) ' SACAR PopUp (muestra info. del apoyo seleccionado en el Perfil)
                End Select

                PerfilGUI.SetReturnInt(1)
            Case 2
                Select Case modoTrabajo
                    ' In the crossing-editing modes, right-click drops any crossing picked for
                    ' copying before restoring the edit state. In every other mode it just returns
                    ' to Ninguno.
                    Case EModoTrabajo.EditarDistanciaRespectoOrigen, EModoTrabajo.IntroducirPuntoEnDistanciasRespectoOrigen, EModoTrabajo.SeleccionarCruzamientoCopiar
                        cruzSeleccionadoACopiar = Nothing
                        RestaurarCondicionesEditCruzamiento()
                    Case Else
                        CambiarModoTrabajo(EModoTrabajo.Ninguno)
                End Select

                PerfilGUI.SetReturnInt(1)
            Case 4 'middle button
                SincronizarPlanos(coordXReal, False)
        End Select

    End Sub

    ''' <summary>
    ''' Picks the crossing under the cursor in the plan or the profile view. It is accepted only if
    ''' it has the same type as tipoCruzSeleccionarEntidad. If nothing is under the cursor, nothing
    ''' happens and the mode stays active.
    ''' </summary>
    Private Sub SeleccionarCruzamientoACopiar(Optional ByVal esPlanta As Boolean = False)
        If esPlanta = True Then
            cruzSeleccionadoACopiar = GetCruzamientoIDGUIPlanta(PlantaGUI.GetEntityByCursor())
        Else
            cruzSeleccionadoACopiar = GetCruzamientoIDGUIPerfil(PerfilGUI.GetEntityByCursor())
        End If

        If cruzSeleccionadoACopiar Is Nothing = False Then
            If cruzSeleccionadoACopiar.GetTipoCruzamiento() = tipoCruzSeleccionarEntidad Then
                RestaurarCondicionesEditCruzamiento()
            Else
                ' Builds the type name shown to the user by cutting off the last six characters,
                ' which is the length of "__ptw_".
                MsgBox(String.Format("Se ha de seleccionar un cruzamiento del mismo tipo ({0}).", TIPOS_CRUZAMIENTOS(tipoCruzSeleccionarEntidad).Substring(0, TIPOS_CRUZAMIENTOS(tipoCruzSeleccionarEntidad).Length - "__ptw_".Length)), MsgBoxStyle.Critical, "Cruzamientos no coincidentes ...")
            End If
        End If
    End Sub

    Private Sub BSeleccionarArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeleccionarArea.Click
        planoSeleccionado.Execute(106)
    End Sub

    Private Sub BBorrarReplanteo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrarReplanteo.Click
        ' Only on confirmation does it switch to BorrarReplanteo, flag the cantones for
        ' recalculation and re-enable the manual-mode buttons. Declining returns to Ninguno.
        If MsgBox("Esta acción eliminará todo el replanteo de apoyos" & vbNewLine & "introducido hasta el momento." & vbNewLine & "¿Seguro que deseas continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            CambiarModoTrabajo(EModoTrabajo.BorrarReplanteo)
            General.SetHayQueCalcularCantones(True)
            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
            HabilitarONoBotonesModoManual(True)
        Else
            CambiarModoTrabajo(EModoTrabajo.Ninguno)
        End If
    End Sub

    Private Sub BBorrarCatenaria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarCatenaria.Click
        CambiarModoTrabajo(EModoTrabajo.EliminarCatenaria)
    End Sub

    Private Sub BInsertarApoyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarApoyo.Click
        CambiarModoTrabajo(EModoTrabajo.InsertarApoyo)
    End Sub

    Private Sub BEliminarApoyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEliminarApoyo.Click
        CambiarModoTrabajo(EModoTrabajo.EliminarApoyo)
    End Sub

    Private Sub BMoverApoyoConCambioDeAltura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMoverApoyoConCambioDeAltura.Click
        CambiarModoTrabajo(EModoTrabajo.MoverApoyoConCambioAltura)
    End Sub

    Private Sub BMoverApoyoSinCambioDeAltura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMoverApoyoSinCambioDeAltura.Click
        CambiarModoTrabajo(EModoTrabajo.MoverApoyoSinCambioAltura)
    End Sub

    ''' <summary>
    ''' Ends the drag started in MouseDown. For the move modes it refreshes the span data of the
    ''' moved support when the route is closed. For tangent insertion it checks whether the section
    ''' closes. In both cases it clears the shared index and start point.
    ''' </summary>
    Private Sub PerfilGUI_MouseUpEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseUpEvent) Handles PerfilGUI.MouseUpEvent
        Select Case e.button
            Case 1 'Botón izquierdo, más habitual
                Select Case modoTrabajo
                    Case EModoTrabajo.MoverApoyoSinCambioAltura, EModoTrabajo.MoverApoyoConCambioAltura, EModoTrabajo.MoverApoyoModoCatenariasTangente
                        If Perfil.GetTrazadoCerrado() = True Then
                            Perfil.ActualizarDatosVanosDelApoyo(posicionApoyoPerfil)
                        End If

                        posicionApoyoPerfil = -1
                        puntoInicialMoverApoyoPerfil.ReseteaValores()
                    Case EModoTrabajo.InsertarCatenariaModoTangente
                        ' Only acts if MouseDown actually started a tangent placement; -1 means
                        ' the click did not hit a valid start.
                        If posicionApoyoPerfil <> -1 Then
                            If Perfil.ComprobarSiCerrarTramoEnInsertarCatenariaModoTangente(posicionApoyoPerfil) = True Then
                                If Perfil.GetTrazadoCerrado() = True Then
                                    CambiarModoTrabajo(EModoTrabajo.Ninguno)
                                    FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                    Perfil.CompletarDatosEnVanosYNEnTodosApoyos()
                                    General.CalcularCantones()
                                Else
                                    CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaModoTangente)
                                End If
                            End If

                            posicionApoyoPerfil = -1
                            puntoInicialMoverApoyoPerfil.ReseteaValores()
                        End If
                End Select
        End Select

        ' Runs after every mouse-up, whatever the button or mode, so supports and catenaries
        ' always end up drawn above the rest.
        Perfil.ApoyosYCatenariasEnPrimerPlano()
    End Sub

    ''' <summary>
    ''' Redraws the plan and then the profile, advancing the progress bar to 15, 70, 90 and 100. It
    ''' then rotates the plan to the route's angle at distance 0 and synchronises both views at the
    ''' route start.
    ''' </summary>
    Private Sub BRedibujarPlanos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRedibujarPlanos.Click

        FControladorMDI.VisibilidadProgresoBarraEstado(True)

        ' Cleared before redrawing, so no node from an earlier drawing is carried into the new
        ' one.
        nodoPerfilDeAnguloIZQTMP = Nothing

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_REDIBUJANDO(0), 15)

        Planta.Redibujar()

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_REDIBUJANDO(1), 70)

        Perfil.ReDibujar(True)

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_REDIBUJANDO(2), 90)

        Planta.GirarPlanta(Perfil.AnguloAPartirDeDistancia(0, Nothing))
        SincronizarPlanos(0, False)

        FControladorMDI.AsignarProgresoBarraProgreso(PASOS_REDIBUJANDO(3), 100)

        FControladorMDI.VisibilidadProgresoBarraEstado(False)
    End Sub

    Private Sub BCambiarColorPlanta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCambiarColorPlanta.Click
        Planta.CambiarColoresEntidadesPlanta()
    End Sub

    ''' <summary>
    ''' Plan-view counterpart of the profile mouse-up, for the two modes handled here. It uses its
    ''' own state, posicionApoyoPlanta and CoordenadaXEnMoverApoyoPlanta, which are separate from
    ''' the profile's.
    ''' </summary>
    Private Sub PlantaGUI_MouseUpEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseUpEvent) Handles PlantaGUI.MouseUpEvent
        Select Case modoTrabajo
            Case EModoTrabajo.MoverApoyoModoCatenariasTangente, EModoTrabajo.MoverApoyoSinCambioAltura
                CoordenadaXEnMoverApoyoPlanta = 0

                If Perfil.GetTrazadoCerrado() = True Then
                    Perfil.ActualizarDatosVanosDelApoyo(posicionApoyoPlanta)
                End If

                posicionApoyoPlanta = -1

                Perfil.ApoyosYCatenariasEnPrimerPlano()
        End Select
    End Sub

    Private Sub BMoverApoyoModoTangente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMoverApoyoModoTangente.Click
        CambiarModoTrabajo(EModoTrabajo.MoverApoyoModoCatenariasTangente)
    End Sub

    ''' <summary>
    ''' Rebuilds an empty profile in order: delete the route, create the basic structure, then
    ''' recalculate its variables before the view is updated. It then clears the plan, sets the
    ''' data-entry mode to none, re-enables the manual buttons and returns to Ninguno before
    ''' refreshing both views.
    ''' </summary>
    Public Sub Resetear()

        GetPerfil.EliminarTrazado()
        GetPerfil.CrearEstructuraBasica()
        GetPerfil.ReCalcularVar()

        PerfilGUI.Update()

        GetPlanta.EliminarTodaLaPlanta()

        General.SetModoEntradaDatos(EModoEntradaDatos.MODO_NINGUNO)
        HabilitarONoBotonesModoManual(True)

        CambiarModoTrabajo(EModoTrabajo.Ninguno)

        PlantaGUI.Update()

        Planos.Refresh()
    End Sub

End Class
