' Option Compare Text makes string comparisons in this file ignore case. The code drives two
' linked drawing controls, a profile and a plan view, and routes mouse, keyboard and button input
' according to the shared modoTrabajo field. Mouse-down records which support is grabbed and where
' the drag starts. Mouse-move then applies only the change since the last stored point to that
' support through Perfil. Crossing selection runs in three steps: a Preparar method sets the
' limits and the mode, a plan click computes nodes and a distance, and
' RestaurarCondicionesEditCruzamiento returns those results to FControladorMDI. Other members set
' which toolbar buttons are enabled, regenerate crossings with a progress bar, and keep the plan
' rotated and shifted to match the profile position.
Option Compare Text

Partial Public Class FPlanos
    Inherits System.Windows.Forms.Form

#Region "Métodos asociados al evento MouseMove"

    Private Sub PerfilGUI_MouseMoveEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseMoveEvent) Handles PerfilGUI.MouseMoveEvent
        ' Events without a valid drawing coordinate are ignored completely. Otherwise NaN would
        ' reach the stored real coordinates and the deltas computed from them.
        If Double.IsNaN(e.xdwg) = False AndAlso Double.IsNaN(e.ydwg) = False Then
            Coordenada_X_REAL_Planos = CoordenadaXReal(e.xdwg)
            Coordenada_Z_REAL_Planos = CoordenadaZReal(e.ydwg)
            ' Records which control the pointer is over. The plan handler sets the same field, so
            ' it always names the control that last reported movement.
            controlEncimaRaton = PerfilGUI
            Select Case modoTrabajo
                Case EModoTrabajo.InsertarCatenariaModoManual
                    Perfil.DesplazarCatenariaAPosicionar(e.xdwg, e.ydwg)
                Case EModoTrabajo.InsertarCatenariaModoTangente
                    If (posicionApoyoPerfil <> -1) Then
                        ' Drags work by deltas. The support moves by the difference between the
                        ' current real point and the last stored point, and then the current point
                        ' is stored. Example: stored X 100.0 and mouse at 100.5 moves the support
                        ' by 0.5 and stores 100.5, so a repeat event at 100.5 does nothing. A
                        ' value of -1 in posicionApoyoPerfil means no support is being dragged.
                        If (puntoInicialMoverApoyoPerfil.GetX() <> Coordenada_X_REAL_Planos) Or (puntoInicialMoverApoyoPerfil.GetZ() <> Coordenada_Z_REAL_Planos) Then
                            Perfil.MoverApoyoEnInsertarCatenariaModoTangente(posicionApoyoPerfil, Coordenada_X_REAL_Planos - puntoInicialMoverApoyoPerfil.GetX(), Coordenada_Z_REAL_Planos - puntoInicialMoverApoyoPerfil.GetZ())
                            puntoInicialMoverApoyoPerfil.SetX(Coordenada_X_REAL_Planos)
                            puntoInicialMoverApoyoPerfil.SetZ(Coordenada_Z_REAL_Planos)
                        End If
                    End If
                ' Manual mode passes both the horizontal and the vertical delta, so the support
                ' follows the pointer freely.
                Case EModoTrabajo.MoverApoyoModoManual ' mover apoyos en modo manual
                    If (posicionApoyoPerfil <> -1) Then
                        If (puntoInicialMoverApoyoPerfil.GetX() <> Coordenada_X_REAL_Planos) Or (puntoInicialMoverApoyoPerfil.GetZ() <> Coordenada_Z_REAL_Planos) Then
                            Perfil.MoverApoyoModoNormal(posicionApoyoPerfil, Coordenada_X_REAL_Planos - puntoInicialMoverApoyoPerfil.GetX(), Coordenada_Z_REAL_Planos - puntoInicialMoverApoyoPerfil.GetZ(), False)
                            puntoInicialMoverApoyoPerfil.SetX(Coordenada_X_REAL_Planos)
                            puntoInicialMoverApoyoPerfil.SetZ(Coordenada_Z_REAL_Planos)
                        End If
                    End If
                ' Normal mode moves horizontally only. The vertical delta is always 0.0 and only a
                ' change in X triggers a move, but Z is still stored.
                Case EModoTrabajo.MoverApoyoModoNormal
                    If (posicionApoyoPerfil <> -1) Then
                        If (puntoInicialMoverApoyoPerfil.GetX() <> Coordenada_X_REAL_Planos) Then
                            Perfil.MoverApoyoModoNormal(posicionApoyoPerfil, Coordenada_X_REAL_Planos - puntoInicialMoverApoyoPerfil.GetX(), 0.0, False)
                            puntoInicialMoverApoyoPerfil.SetX(Coordenada_X_REAL_Planos)
                            puntoInicialMoverApoyoPerfil.SetZ(Coordenada_Z_REAL_Planos)
                        End If
                    End If
                Case EModoTrabajo.MoverApoyoConCambioAlturaNormal
                    If (posicionApoyoPerfil <> -1) Then
                        If (puntoInicialMoverApoyoPerfil.GetX() <> Coordenada_X_REAL_Planos) Then
                            ' Same horizontal-only test as normal mode, but the move keeps the
                            ' catenaries tangent to the terrain and reports whether it succeeded.
                            If Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPerfil, Coordenada_X_REAL_Planos - puntoInicialMoverApoyoPerfil.GetX(), False, True) = True Then
                                puntoInicialMoverApoyoPerfil.SetX(Coordenada_X_REAL_Planos)
                                puntoInicialMoverApoyoPerfil.SetZ(Coordenada_Z_REAL_Planos)
                            Else
                                ' A failed move sets the position to -1. Later move events in this
                                ' gesture then skip the drag, and the stored point is left
                                ' unchanged.
                                posicionApoyoPerfil = -1
                            End If
                        End If
                    End If

            End Select

            ' The trace markers in both views follow the raw drawing X on every valid move,
            ' whatever the mode.
            Perfil.MoverBolaTrazaPerfil(e.xdwg)
            Planta.MoverBolaTrazaPlanta(e.xdwg)
        End If
    End Sub

    ''' <summary>
    ''' The plan tracks X only and has no NaN check. It uses its own support index and starting X,
    ''' both set by PlantaGUI_MouseDownEvent, but the moves themselves still go through Perfil.
    ''' </summary>
    Private Sub PlantaGUI_MouseMoveEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseMoveEvent) Handles PlantaGUI.MouseMoveEvent
        Coordenada_X_Real_Planta = CoordenadaXReal(e.xdwg)
        controlEncimaRaton = PlantaGUI

        Select Case modoTrabajo
            Case EModoTrabajo.MoverApoyoModoNormal
                If posicionApoyoPlanta <> -1 And CoordenadaXEnMoverApoyoPlanta <> Coordenada_X_Real_Planta Then
                    Perfil.MoverApoyoModoNormal(posicionApoyoPlanta, Coordenada_X_Real_Planta - CoordenadaXEnMoverApoyoPlanta, 0.0, False)
                    CoordenadaXEnMoverApoyoPlanta = Coordenada_X_Real_Planta
                End If
            Case EModoTrabajo.MoverApoyoConCambioAlturaNormal
                If posicionApoyoPlanta <> -1 And CoordenadaXEnMoverApoyoPlanta <> Coordenada_X_Real_Planta Then
                    ' Unlike the profile handler, a failed move here leaves the index set and the
                    ' stored X unchanged. The next event retries with the accumulated delta.
                    ' Example: stored 50, a failed move at 52, then a mouse at 53 tries a delta of
                    ' 3.
                    If Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPlanta, Coordenada_X_Real_Planta - CoordenadaXEnMoverApoyoPlanta, False, True) = True Then
                        CoordenadaXEnMoverApoyoPlanta = Coordenada_X_Real_Planta
                    End If
                End If
        End Select

    End Sub

#End Region

#Region "Métodos asociados al evento EntSelect() de los GUI's"

    ''' <summary>
    ''' One handler serves both controls. Any entity selection is cleared at once through the
    ''' sender, so a selection never persists in either view.
    ''' </summary>
    Private Sub PlanosGUI_EntSelect(ByVal planoGUI As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_EntSelectEvent) Handles PlantaGUI.EntSelect, PerfilGUI.EntSelect
        planoGUI.SelClear()
    End Sub

    Public Sub DeseleccionarTodo()
        PerfilGUI.SelClear()
        PlantaGUI.SelClear()
    End Sub


#End Region

#Region "Métodos asociados al evento Click de los botones"

#Region "Botones modo inserción catenarias"

    ''' <summary>
    ''' Each insertion-mode button calls CambiarModoTrabajo only when its mode is not already
    ''' active. Clicking the active mode's button therefore changes nothing.
    ''' </summary>
    Private Sub BInsertarCatenariasModoA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarCatenariasModoA.Click
        If modoTrabajo <> EModoTrabajo.InsertarCatenariaModoManual Then
            CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaModoManual)
        End If
    End Sub

    Private Sub BInsertarCatenariasModoB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarCatenariasModoB.Click
        If modoTrabajo <> EModoTrabajo.InsertarCatenariaModoTangente Then
            CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaModoTangente)
        End If
    End Sub

    Private Sub BInsertarCatenariasVanoConstante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarVanoConstante.Click
        If modoTrabajo <> EModoTrabajo.InsertarCatenariaVanoConstante Then
            CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaVanoConstante)
        End If
    End Sub

    Private Sub BInsertarCatenariasAlturaConstante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarAlturaConstante.Click
        If modoTrabajo <> EModoTrabajo.InsertarCatenariaApoyoAlturaConstante Then
            CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaApoyoAlturaConstante)
        End If
    End Sub

    Private Sub BInsertarCatenariasVanoAlturaConstante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarVanoAlturaConstante.Click
        If modoTrabajo <> EModoTrabajo.InsertarCatenariaVanoApoyoAlturaConstante Then
            CambiarModoTrabajo(EModoTrabajo.InsertarCatenariaVanoApoyoAlturaConstante)
        End If
    End Sub

#End Region

#Region "Cruzamiento"

    ''' <summary>
    ''' Ctrl+Z cancels whichever crossing selection is active. For plan-line selection the node list
    ''' is emptied first, so the controller receives an empty list.
    ''' </summary>
    Private Sub FPlanos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control AndAlso e.KeyCode = Keys.Z Then
            Select Case modoTrabajo
                Case EModoTrabajo.SeleccionarLineaEnPlanta
                    listaNodosTmpEntidadSeleccionada.Clear()
                    RestaurarCondicionesEditCruzamiento()
                Case EModoTrabajo.SeleccionarDistanciaEnPerfil, EModoTrabajo.SeleccionarCruzamientoACopiar
                    RestaurarCondicionesEditCruzamiento()
            End Select
        End If
        ' Every key press is marked handled, not only Ctrl+Z.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The limits are rounded to two decimals so they match the rounded distance that
    ''' ObtenerNodosEntidadEnPlanta compares against them. Focus moves to the plan, where the clicks
    ''' are processed.
    ''' </summary>
    Friend Sub PrepararCondicionesSeleccionarEntidadEnPlanta(ByVal tipoCruz As Integer, ByVal valorMinimoDistOrigen As Double, ByVal valorMaximoDistOrigen As Double)
        Me.valorMinimoDistOrigen = Math.Round(valorMinimoDistOrigen, 2)
        Me.valorMaximoDistOrigen = Math.Round(valorMaximoDistOrigen, 2)
        tipoCruzSeleccionarEntidad = tipoCruz
        modoTrabajo = EModoTrabajo.SeleccionarLineaEnPlanta
        PlantaGUI.Select()
    End Sub

    Friend Sub PrepararCondicionesSeleccionarPuntoEnPerfil(ByVal valorMinimoDistOrigen As Double, ByVal valorMaximoDistOrigen As Double)
        Me.valorMinimoDistOrigen = Math.Round(valorMinimoDistOrigen, 2)
        Me.valorMaximoDistOrigen = Math.Round(valorMaximoDistOrigen, 2)
        ' -1 marks distance and width as not yet picked. That value is what the controller
        ' receives if the user cancels.
        distPuntoOrigenEntidadSeleccionadaTmp = -1
        anchuraEntidadSeleccionadaTmp = -1
        modoTrabajo = EModoTrabajo.SeleccionarDistanciaEnPerfil
        PerfilGUI.Select()
    End Sub

    Friend Sub PrepararCondicionesSeleccionarCruzamiento(ByVal tipoCruzamiento As Integer)
        tipoCruzSeleccionarEntidad = tipoCruzamiento
        ' Cleared so that a cancelled selection hands Nothing back to the controller.
        cruzSeleccionadoACopiar = Nothing
        modoTrabajo = EModoTrabajo.SeleccionarCruzamientoACopiar
        PerfilGUI.Select()
    End Sub

    ''' <summary>
    ''' The previous mode is saved and the mode is set to Ninguno before the controller is called,
    ''' so the form is idle while the controller runs. The saved mode decides which results are
    ''' handed back. For any other mode only the reset to Ninguno happens.
    ''' </summary>
    Friend Sub RestaurarCondicionesEditCruzamiento()
        Dim modoTrabajoAntTemp As EModoTrabajo = modoTrabajo
        modoTrabajo = EModoTrabajo.Ninguno
        Select Case modoTrabajoAntTemp
            Case EModoTrabajo.SeleccionarLineaEnPlanta
                FControladorMDI.RestauraCondicionesSeleccionarEntidadEnPlanta(listaNodosTmpEntidadSeleccionada, distPuntoOrigenEntidadSeleccionadaTmp, anchuraEntidadSeleccionadaTmp)
            Case EModoTrabajo.SeleccionarDistanciaEnPerfil
                FControladorMDI.RestauraCondicionesSeleccionarPuntoEnPerfil(distPuntoOrigenEntidadSeleccionadaTmp)
            Case EModoTrabajo.SeleccionarCruzamientoACopiar
                FControladorMDI.RestauraCondicionesSeleccionarCruzamientoACopiar(cruzSeleccionadoACopiar)
        End Select
    End Sub

    Private Sub ObtenerNodosEntidadEnPlanta()
        Dim idEnt As Integer = PlantaGUI.GetEntityByCursor()
        ' An id of 0, or an entity not eligible for crossing, does nothing. The mode stays the
        ' same, so the user can simply click again.
        If idEnt <> 0 AndAlso Planta.EsEntidadSeleccionableParaCruzamiento(idEnt) Then
            If Planta.ObtenerNodosPolilineaOLinea(idEnt, listaNodosTmpEntidadSeleccionada) Then
                ' Distances from the origin for each point where the selected entity meets the
                ' plan trace, according to the error message used when the list is empty.
                Dim lstDistPtoOrigenTemp As List(Of Double) = Planta.CalcularListaDistPuntoOrigen(listaNodosTmpEntidadSeleccionada, Nothing)

                If lstDistPtoOrigenTemp.Count = 0 Then
                    ' OK keeps the selection mode active for another try. Cancel empties the nodes
                    ' and ends the selection.
                    If MsgBox("No se ha detectado ningún punto de colisión con el trazado de la planta. ¿ Volver a intentarlo ?", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "Error en distancia respecto al origen") = MsgBoxResult.Cancel Then
                        listaNodosTmpEntidadSeleccionada.Clear()
                        RestaurarCondicionesEditCruzamiento()
                    End If

                Else
                    ' With several intersection points the user picks one in a dialog. Cancelling
                    ' that dialog ends the selection without a distance check.
                    If lstDistPtoOrigenTemp.Count > 1 Then
                        If FSeleccionarPuntoColision.ShowDialog(lstDistPtoOrigenTemp) = Windows.Forms.DialogResult.OK Then
                            distPuntoOrigenEntidadSeleccionadaTmp = FSeleccionarPuntoColision.GetDistPuntoColisionSeleccionado()
                        Else
                            listaNodosTmpEntidadSeleccionada.Clear()
                            RestaurarCondicionesEditCruzamiento()
                            Exit Sub
                        End If
                    Else
                        distPuntoOrigenEntidadSeleccionadaTmp = lstDistPtoOrigenTemp.First()
                    End If

                    ' Rounding to two decimals matches the precision of the stored limits.
                    Dim distPtoOrigenRoundTemp As Double = Math.Round(distPuntoOrigenEntidadSeleccionadaTmp, 2)

                    ' Both bounds are exclusive. Example: limits 10.00 and 20.00 with a distance
                    ' of 10.004, which rounds to 10.00, fail the check and show the retry prompt.
                    If distPtoOrigenRoundTemp > valorMinimoDistOrigen And distPtoOrigenRoundTemp < valorMaximoDistOrigen Then
                        ' Success returns the nodes and the distance. The width field is not set
                        ' on this path, so the controller gets whatever value it already holds.
                        RestaurarCondicionesEditCruzamiento()

                    ElseIf MsgBox(String.Format("El rango de la distancia respecto al origen para este borde ha de estar comprendido entre {0} y {1} (m). Distancia actual de {2} (m). ¿ Volver a intentarlo ?", valorMinimoDistOrigen, valorMaximoDistOrigen, distPtoOrigenRoundTemp), MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "Error en distancia respecto al origen") = MsgBoxResult.Cancel Then
                        listaNodosTmpEntidadSeleccionada.Clear()
                        RestaurarCondicionesEditCruzamiento()

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Building variant: one call yields both the distance from the origin and the building width.
    ''' No range check against the stored limits is made.
    ''' </summary>
    Private Sub ObtenerNodosEntidadEnPlantaEdificio()
        Dim idEnt As Integer = PlantaGUI.GetEntityByCursor()
        If idEnt <> 0 AndAlso Planta.EsEntidadSeleccionableParaCruzamiento(idEnt) Then
            If Planta.ObtenerNodosPolilineaOLinea(idEnt, listaNodosTmpEntidadSeleccionada) Then

                If Planta.CalcularDistanciaPuntoOrigenYAnchuraEdificio(listaNodosTmpEntidadSeleccionada, distPuntoOrigenEntidadSeleccionadaTmp, anchuraEntidadSeleccionadaTmp) Then
                    RestaurarCondicionesEditCruzamiento()

                ElseIf MsgBox("No se ha detectado ningún punto de colisión con el trazado de la planta. ¿ Volver a intentarlo ?", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "Error en distancia respecto al origen") = MsgBoxResult.Cancel Then
                    listaNodosTmpEntidadSeleccionada.Clear()
                    RestaurarCondicionesEditCruzamiento()
                End If
            End If
        End If
    End Sub

#End Region

    Private Sub PlantaGUI_MouseDownEvent(ByVal sender As Object, ByVal e As AxVECAD_OCXLib._DVecadEvents_MouseDownEvent) Handles PlantaGUI.MouseDownEvent
        Dim apoyControl As MClases_Genericas.CApoyo

        Select Case e.button
            Case 1 ' Botón izquierdo del ratón

                Select Case modoTrabajo
                    Case EModoTrabajo.MoverApoyoModoNormal, EModoTrabajo.MoverApoyoConCambioAlturaNormal
                        ' The entity under the cursor is converted to an index into the support
                        ' list. -1 means no support was hit.
                        posicionApoyoPlanta = Planta.PosApoyoIDGUI(PlantaGUI.GetEntityByCursor())

                        If posicionApoyoPlanta <> -1 Then
                            ' The support object is taken before its head and secondary catenaries
                            ' are removed, so the catenary checks below read it directly.
                            apoyControl = General.GetListadoApoyos()(posicionApoyoPlanta)
                            Perfil.EliminarCabezaApoyoYCatenariasSecundarias(posicionApoyoPlanta, True)
                            ' Eliminando variables auxiliares del apoyo eliminado
                            Perfil.EliminarCabezaApoyosLateralesSiEsNecesario(posicionApoyoPlanta, False)

                            ' The plan is realigned to the support's first node before the drag
                            ' starts.
                            SincronizarPlanos(General.GetListadoApoyos()(posicionApoyoPlanta).GetPrimerNodo.GetX)

                            ' Starting X for the deltas that PlantaGUI_MouseMoveEvent applies.
                            CoordenadaXEnMoverApoyoPlanta = CoordenadaXReal(e.xdwg)
                            Perfil.PrepararPolilineasAntesdeMover(posicionApoyoPlanta)

                            ' The left catenary at index -2 is checked first, and the right one
                            ' only when there is no left one. If the chosen catenary has color 1,
                            ' a zero-length tangent move runs at once with the flags that the
                            ' mouse-move calls pass as False.
                            If apoyControl.GetCatenariaIZQ(-2) IsNot Nothing Then
                                If apoyControl.GetCatenariaIZQ(-2).GetColor() = 1 Then
                                    Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPlanta, 0.0, True, True)
                                End If
                            ElseIf apoyControl.GetCatenariaDER(-2) IsNot Nothing Then
                                If apoyControl.GetCatenariaDER(-2).GetColor() = 1 Then
                                    Perfil.MoverApoyoConCatenariasTangentesAlTerreno(posicionApoyoPlanta, 0.0, True, True)
                                End If
                            End If
                            ' Editing a support invalidates earlier calculations, so the flag is
                            ' cleared and the menu buttons are re-evaluated.
                            General.SetCalculosRealizados(False)
                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                        End If

                    Case EModoTrabajo.MoverApoyoConCambioAlturaLibre
                        posicionApoyoPlanta = Planta.PosApoyoIDGUI(PlantaGUI.GetEntityByCursor())
                        If posicionApoyoPlanta <> -1 Then
                            ' Free mode takes the offsets from a dialog instead of dragging.
                            ' Nothing is moved when both offsets are zero.
                            If FMoverApoyo.ShowDialog(posicionApoyoPlanta) = Windows.Forms.DialogResult.OK Then
                                If FMoverApoyo.GetDesplazamientoHorizontal() <> 0.0 Or FMoverApoyo.GetDesplazamientoVertical() <> 0.0 Then
                                    Perfil.PrepararPolilineasAntesdeMover(posicionApoyoPlanta)
                                    If Perfil.MoverApoyoModoNormal(posicionApoyoPlanta, FMoverApoyo.GetDesplazamientoHorizontal(), FMoverApoyo.GetDesplazamientoVertical(), False) = True Then
                                        Perfil.EliminarCabezaApoyoYCatenariasSecundarias(posicionApoyoPlanta, True)
                                        Perfil.EliminarCabezaApoyosLateralesSiEsNecesario(posicionApoyoPlanta, False)
                                        ' Calculation flags and span data are refreshed only when
                                        ' the profile trace is closed.
                                        If Perfil.GetTrazadoCerrado() = True Then
                                            General.SetCalculosRealizados(False)
                                            FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
                                            Perfil.ActualizarDatosVanosDelApoyo(posicionApoyoPlanta)
                                        End If
                                    Else
                                        ' The move was refused, and the message tells the user the
                                        ' support returns to its earlier position.
                                        MsgBox("El apoyo a mover no respeta las distancias reglamentarias, se volverá a la posición anterior.", MsgBoxStyle.Critical, "Error en posición de cables.")
                                    End If
                                End If
                            End If
                        End If

                    Case EModoTrabajo.SeleccionarLineaEnPlanta
                        ' Building crossings need a width as well as a distance, so they use the
                        ' separate routine.
                        If tipoCruzSeleccionarEntidad <> ECruzamientos.EdificioEnTierra Then
                            ObtenerNodosEntidadEnPlanta()

                        Else
                            ObtenerNodosEntidadEnPlantaEdificio()
                        End If

                    Case EModoTrabajo.SeleccionarCruzamientoACopiar
                        SeleccionarCruzamientoACopiar(True)

                    Case EModoTrabajo.Ninguno
                        ' With no active mode, a left click shows the support popup text for the
                        ' entity under the cursor as a tooltip.
                        PopUpApoyo.SetToolTip(PlantaGUI, Perfil.VerificarYObtenerTextoPopupApoyo(Planta.PosApoyoIDGUI(PlantaGUI.GetEntityByCursor())))

                End Select
                PlantaGUI.SetReturnInt(1)
            ' A right click cancels any crossing selection and reports it to the controller. In
            ' every other mode it returns to Ninguno through CambiarModoTrabajo.
            Case 2 ' Botón derecho del ratón
                Select Case modoTrabajo
                    Case EModoTrabajo.SeleccionarLineaEnPlanta, EModoTrabajo.SeleccionarDistanciaEnPerfil, EModoTrabajo.SeleccionarCruzamientoACopiar
                        If modoTrabajo = EModoTrabajo.SeleccionarLineaEnPlanta Then
                            listaNodosTmpEntidadSeleccionada.Clear()
                        End If
                        ' Cleared for all three selection modes, so the copy selection always
                        ' hands back Nothing after a right click.
                        cruzSeleccionadoACopiar = Nothing
                        RestaurarCondicionesEditCruzamiento()
                    Case Else
                        CambiarModoTrabajo(EModoTrabajo.Ninguno)
                End Select
                PlantaGUI.SetReturnInt(1)

        End Select 'Select Case e.button

    End Sub

#End Region

#Region "Métodos y Funciones varios"

    ''' <summary>
    ''' Moves the active and inactive indicator images between the two panels and remembers which
    ''' view has focus.
    ''' </summary>
    Private Sub PerfilGUI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerfilGUI.Enter
        ImagenControlActivado.Parent = PanelImagenActivoPerfil
        ImagenControlDesActivado.Parent = PanelImagenActivoPlanta
        planoSeleccionado = PerfilGUI
    End Sub

    Private Sub PlantaGUI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlantaGUI.Enter
        ImagenControlActivado.Parent = PanelImagenActivoPlanta
        ImagenControlDesActivado.Parent = PanelImagenActivoPerfil
        planoSeleccionado = PlantaGUI
    End Sub

    Private Sub BInvertirTextoPlanta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInvertirTextoPlanta.Click
        Planta.InvertirTexto()
    End Sub

    ''' <summary>
    ''' Esta función dibuja el perfil
    ''' </summary>
    Friend Sub DibujarPerfil()
        Perfil.ReDibujar(True)
    End Sub

    Friend Sub SetVisibleBarraHerramientasPlanos(ByVal visible As Boolean)
        BarraHerramientasPlanos.Visible = visible
    End Sub

    Friend Sub ActualizarCruzamientosEnGUI()
        ' The progress values are random within rising bands, for example 10 to 19 for the first
        ' step, because Random.Next excludes its upper bound. The bar only advances and does not
        ' measure the work.
        Dim rnd As New Random

        Cursor.Current = Cursors.WaitCursor
        FControladorMDI.VisibilidadProgresoBarraEstado(True)
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(0), rnd.Next(10, 20))

        ' The views are regenerated before the crossing entities are reloaded and again after the
        ' distance checks, so the final redraw shows the checked state.
        RegenerarPlanos()
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(1), rnd.Next(20, 40))

        Planta.ReCargarEntidadesCruzamientos(True)
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(2), rnd.Next(40, 60))

        Perfil.ReCargarEntidadesCruzamientos(True)
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(3), rnd.Next(60, 80))

        Perfil.ComprobarDistanciasCatenariasApoyos(True)
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(4), rnd.Next(80, 100))

        RegenerarPlanos()
        FControladorMDI.AsignarProgresoBarraProgreso(MMensajes.PASOS_CREANDO_CRUZAMIENTOS(5), 100)

        Cursor.Current = Cursors.Default
        FControladorMDI.VisibilidadProgresoBarraEstado(False)
    End Sub

    ''' <summary>
    ''' Single-crossing update for both views, with no progress bar.
    ''' </summary>
    Friend Sub ActualizarCruzamientoEnGUI(ByRef cruzamiento As MClases_Genericas.CCruzMadre)
        Planta.ReCargarEntidadesCruzamiento(cruzamiento)
        Perfil.ReCargarEntidadesCruzamiento(cruzamiento)
        RegenerarPlanos()
    End Sub

    ''' <summary>
    ''' Enables or disables the measuring button and all snap buttons together.
    ''' </summary>
    Public Sub HabilitarONoSnap(Optional ByVal habil As Boolean = True)
        BMedirDistancia.Enabled = habil
        BSnapToCenter.Enabled = habil
        BSnapToEndPoint.Enabled = habil
        BSnapToIntersection.Enabled = habil
        BSnapToMidPoint.Enabled = habil
        BSnapToNearest.Enabled = habil
        BSnapToNone.Enabled = habil
        BSnapToPerpendicular.Enabled = habil
        BSnapToTangent.Enabled = habil
    End Sub

    ''' <summary>
    ''' When disabling, the invert-text button is turned back on after HabilitarONoBotonesModoManual
    ''' has switched it off, so it stays usable in crossing mode.
    ''' </summary>
    Public Sub HabilitarONoBotonesModoCruzamiento(Optional ByVal habil As Boolean = True)
        HabilitarONoBotonesModoManual(habil)
        BZoomMouse.Enabled = habil
        If habil = False Then
            BInvertirTextoPlanta.Enabled = True
        End If
    End Sub

    Public Sub HabilitarONoBotonesModoManual(Optional ByVal habil As Boolean = True)
        ' When enabling in span-data mode, or in CAD-with-supports mode before calculations exist,
        ' only the support-moving buttons come on. Insertion and deletion stay off, and the
        ' move-without-height-change button follows the CAD-with-supports flag.
        If habil = True AndAlso (General.EsModoDatosVano() = True OrElse (General.EsModoDatosCADConApoyos = True AndAlso General.GetCalculosRealizadosEnCadConApoyos() = False)) Then
            BInsertarCatenariasModoA.Enabled = False
            BInsertarCatenariasModoB.Enabled = False
            BInsertarAlturaConstante.Enabled = False
            BInsertarVanoConstante.Enabled = False
            BInsertarVanoAlturaConstante.Enabled = False
            BEliminarCatenaria.Enabled = False
            BBorrarReplanteo.Enabled = False
            BKCatenaria.Enabled = False
            BInsertarApoyo.Enabled = False
            BEliminarApoyo.Enabled = False
            BMoverApoyoModoTangente.Enabled = False
            BInvertirTextoPlanta.Enabled = False
            BMoverApoyoConCambioDeAltura.Enabled = True
            BMoverApoyoModoManual.Enabled = True
            BMoverApoyoSinCambioDeAltura.Enabled = General.EsModoDatosCADConApoyos

        Else
            BInsertarCatenariasModoA.Enabled = habil
            BInsertarCatenariasModoB.Enabled = habil
            BInsertarAlturaConstante.Enabled = habil
            BInsertarVanoConstante.Enabled = habil
            BInsertarVanoAlturaConstante.Enabled = habil
            BEliminarCatenaria.Enabled = habil
            BBorrarReplanteo.Enabled = habil
            BKCatenaria.Enabled = habil
            BInsertarApoyo.Enabled = habil
            BEliminarApoyo.Enabled = habil
            BMoverApoyoSinCambioDeAltura.Enabled = habil
            BMoverApoyoModoTangente.Enabled = habil
            BInvertirTextoPlanta.Enabled = habil
            BMoverApoyoConCambioDeAltura.Enabled = habil
            BMoverApoyoModoManual.Enabled = habil
        End If

        ' The snap buttons follow habil even in the restricted branch above.
        HabilitarONoSnap(habil)
    End Sub

    ''' <summary>
    ''' Función que actualiza las coordenadas de la bola en la barra de estado
    ''' </summary>
    Public Sub ActualizarCoordenadasBolaEnBarraEstado(ByVal posX As Double, ByVal posY As Double)
        ' Only idle mode and profile-distance selection write to the status bar. Any other mode
        ' leaves the current text in place.
        If modoTrabajo = EModoTrabajo.Ninguno Then
            FControladorMDI.AsignarTextoBarraEstado(String.Format("X: {0} " & vbTab & "Y: {1}", Math.Round(posX, 2), Math.Round(posY, 2)))

        ElseIf modoTrabajo = EModoTrabajo.SeleccionarDistanciaEnPerfil Then
            FControladorMDI.AsignarTextoBarraEstado(String.Format("Seleccionar distancia en perfil{0}. Pulsar CTRL + Z  o botón derecho del ratón para cancelar la operación.", String.Format(". Distancia respecto al origen: {0} (m)", Math.Round(posX, 2))))
        End If
    End Sub


    Public Sub SincronizarPlanos(ByVal xreal As Double, Optional ByVal forzar As Boolean = False)

        ' Static, so the profile node from the previous call survives between calls and can be
        ' compared with the cached node.
        Static nodoPerfil As MClases_Genericas.CPunto = Nothing
        Dim angulo As Double

        ' Does nothing unless a plan exists and the controller reports the views as synchronized.
        If Planta.ExistePlanta AndAlso FControladorMDI.GetPlanosSincronizados() Then
            ' nodoPerfil is passed in together with the real X, and the returned angle is used to
            ' rotate the plan.
            angulo = Perfil.AnguloAPartirDeDistancia(xreal, nodoPerfil)

            ' Forcing clears the cached node, so the comparison below fails and a full realignment
            ' happens.
            If forzar Then
                nodoPerfilDeAnguloIZQTMP = Nothing
                Planta.RecalcularVar()
            End If

            ' Reference comparison: the plan is rotated, shifted and redrawn only when the node
            ' object differs from the one last used. Repeated positions on the same node skip the
            ' regeneration.
            If nodoPerfil IsNot nodoPerfilDeAnguloIZQTMP Then
                Planta.GirarPlanta(angulo)
                Planta.DesplazarPlanta(nodoPerfil)
                RegenerarPlanos()

                ' Reads the first trace polyline's vertex at the node for X, which supplies the Y
                ' used to centre the plan view. The horizontal limits are taken from the profile
                ' view.
                PlantaGUI.PlineGetVer(Planta.GetTrazadoPlanta()(0).GetID(), Planta.PosNodoAPartirDeXReal(xreal), posNodoPorIDGUIPosicion, YCentradoViewPlanta, posNodoIDVecad)
                PlantaGUI.ViewRect(leftViewPerfil, YCentradoViewPlanta, rightViewPerfil, YCentradoViewPlanta)
                nodoPerfilDeAnguloIZQTMP = nodoPerfil
                ' Caches the node and the scaled Z that centres the profile view for later use.
                ZCentradoViewPerfil = CoordenadaZSegunEscala(nodoPerfilDeAnguloIZQTMP.GetZ())
            End If
        End If
    End Sub

#End Region

End Class
