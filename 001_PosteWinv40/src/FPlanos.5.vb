' Implements part of the plans form: double-click editing of supports and crossings in the plan
' and profile views, a consistency report between supports and their spans, the catenary-constant
' dialog, and distance-scale correction after a measurement. A double-click in mode Ninguno first
' asks the view for a support position; -1 sends the click on to a crossing lookup by graphic
' entity ID. An edited support goes through ActualizarApoyosTrasEditarlos, which recalculates and
' redraws it and its neighbours. A crossing is copied into temporary borders before its editor
' opens. The handlers share the form's modoTrabajo and planoSeleccionado and the ah field.
Option Compare Text

Imports AxVECAD_OCXLib
Imports MClases_Genericas

Partial Public Class FPlanos
    Inherits System.Windows.Forms.Form

#Region "ATRIBUTOS"
    ''' <summary>
    ''' Length of the last measured segment, set in Snap_Distance and used there to rescale the
    ''' selected view's distance scale.
    ''' </summary>
    Private ah As Double
#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Builds three text reports (support coordinates, right-hand span ends, and a conclusion
    ''' listing mismatches) and shows them in FPruebaControlErrores1; every comparison uses the same
    ''' small tolerance.
    ''' </summary>
    Private Sub BSeguridad_Click(sender As System.Object, e As System.EventArgs)
        Dim antMin As Double
        Dim contCat, contAp, contApSinCat As Integer
        Dim objCateDer, objCateIzq As CCatenaria
        Dim punSus As CApoyo
        Dim cadenaPruebaApoyos As String = ""
        Dim cadenaPruebaVanos As String = ""
        Dim cadenaConclusion As String = ""

        objCateDer = Nothing
        objCateIzq = Nothing

        contAp = 0
        contCat = 0
        contApSinCat = 0
        ' Tolerance for every coordinate and height comparison below; values within plus or minus
        ' 0.0001 count as equal.
        antMin = 0.0001

        ' Leaves any active interaction mode before the check runs.
        CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)

        cadenaPruebaApoyos += "         APOYOS" & vbNewLine
        cadenaPruebaApoyos += "**********************************" & vbNewLine

        cadenaPruebaVanos += "  VANOS (Derecha del apoyo)" & vbNewLine
        cadenaPruebaVanos += "**********************************" & vbNewLine

        contAp = 0
        contCat = 0
        contApSinCat = 0


        ' The support list is fetched again on each pass and on each access inside the loop; index
        ' i is the support's position in that list and appears in every report line.
        For i As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1
            punSus = MConfiguracionEjecutable.General.GetListadoApoyos().Item(i)
            cadenaPruebaApoyos += "Index: " & i & vbNewLine
            cadenaPruebaApoyos += "punSus.GetPrimerNodo.GetX: " & punSus.GetPrimerNodo.GetX & vbNewLine
            cadenaPruebaApoyos += "punSus.GetPrimerNodo.GetZ: " & punSus.GetPrimerNodo.GetZ & vbNewLine
            cadenaPruebaApoyos += "punSus.GetAltura: " & punSus.GetAltura & vbNewLine
            cadenaPruebaApoyos += "punSus.GetSegundoNodo.GetX: " & punSus.GetSegundoNodo.GetX & vbNewLine
            cadenaPruebaApoyos += "punSus.GetSegundoNodo.GetZ: " & punSus.GetSegundoNodo.GetZ & vbNewLine
            cadenaPruebaApoyos += "**********************************" & vbNewLine

            ' CONCATENAR CATENARIA DERECHA con apoyo
            If punSus.GetCatenariaDER(-2) IsNot Nothing Then
                ' objCateDer is reassigned only when the support has a right catenary, and the
                ' later check on it is guarded by the same condition, so it never uses a span from
                ' an earlier support.
                objCateDer = punSus.GetCatenariaDER(-2)

                cadenaPruebaVanos += "vano derecho del apoyo con index " & i & vbNewLine
                cadenaPruebaVanos += vbNewLine
                cadenaPruebaVanos += "objCateDer.GetXMinIZQ.GetX: " & objCateDer.GetXMinIZQ.GetX & vbNewLine
                cadenaPruebaVanos += "objCateDer.GetXMinIZQ.GetZ: " & objCateDer.GetXMinIZQ.GetZ & vbNewLine
                cadenaPruebaVanos += "objCateDer.GetPuntoOrigen.GetX: " & objCateDer.GetPuntoOrigen.GetX & vbNewLine
                cadenaPruebaVanos += "objCateDer.GetPuntoOrigen.GetZ: " & objCateDer.GetPuntoOrigen.GetZ & vbNewLine
                cadenaPruebaVanos += "objCateDer.GetXMaxDER.GetX: " & objCateDer.GetXMaxDER.GetX & vbNewLine
                cadenaPruebaVanos += "objCateDer.GetXMaxDER.GetZ: " & objCateDer.GetXMaxDER.GetZ & vbNewLine
                cadenaPruebaVanos += vbNewLine
                cadenaPruebaVanos += "**********************************" & vbNewLine

                contCat += 1
            End If

            ' CONCATENAR CATENARIA IZQUIERDA con apoyo
            If punSus.GetCatenariaIZQ(-2) IsNot Nothing Then
                objCateIzq = punSus.GetCatenariaIZQ(-2)
                ' Counts supports that have a left catenary; the final summary reports this figure
                ' as the number of left spans.
                contApSinCat += 1
            End If

            ' CALCULAR LA ULTIMA ALTURA DEL LISTADO
            If punSus.GetSegundoNodo.GetZ - punSus.GetPrimerNodo.GetZ < (punSus.GetAltura - antMin) Or punSus.GetSegundoNodo.GetZ - punSus.GetPrimerNodo.GetZ > (punSus.GetAltura + antMin) Then
                contAp += 1
                cadenaConclusion += contAp & "- La altura del apoyo con index " & i & " no coindicen" & vbNewLine
            End If

            ' CALCULAR CATENARIA derecha ULTIMA
            If punSus.GetCatenariaDER(-2) IsNot Nothing Then

                ' CALCULAR que coincida X e Z
                If punSus.GetSegundoNodo.GetX < (objCateDer.GetXMinIZQ.GetX - antMin) Or punSus.GetSegundoNodo.GetX > (objCateDer.GetXMinIZQ.GetX + antMin) Or punSus.GetSegundoNodo.GetZ < (objCateDer.GetXMinIZQ.GetZ - antMin) Or punSus.GetSegundoNodo.GetZ > (objCateDer.GetXMinIZQ.GetZ + antMin) Then
                    ' The support's second node must coincide in X and Z with the left end point
                    ' of its right span; each failing coordinate pair adds one numbered error
                    ' line.
                    contAp += 1
                    cadenaConclusion += contAp & "- La catenaria derecha del apoyo con index " & i & " no coinciden en la colisión." & vbNewLine
                End If
            End If

            ' CALCULAR CATENARIA Izq ULTIMA
            If punSus.GetCatenariaIZQ(-2) IsNot Nothing Then

                ' CALCULAR que coincida X e Z
                If punSus.GetSegundoNodo.GetX < (objCateIzq.GetXMaxDER.GetX - antMin) Or punSus.GetSegundoNodo.GetX > (objCateIzq.GetXMaxDER.GetX + antMin) Or punSus.GetSegundoNodo.GetZ < (objCateIzq.GetXMaxDER.GetZ - antMin) Or punSus.GetSegundoNodo.GetZ > (objCateIzq.GetXMaxDER.GetZ + antMin) Then
                    ' Same check against the right end point of the left span; objCateIzq was set
                    ' in this iteration under the same condition.
                    contAp += 1
                    cadenaConclusion += contAp & "- La catenaria izquierda del apoyo con index " & i & "  no coinciden en la colisión." & vbNewLine
                End If
            End If
        Next
        ' contAp counts errors, not supports, so one support can add up to three; with none, the
        ' accumulated text is replaced by a success message.
        If contAp = 0 Then
            cadenaConclusion = "CONCLUSIÓN: OK. TODO UN ÉXITO!." & vbNewLine & "****** " & contCat & " vanos a la derecha y " & contApSinCat & " vanos a la izquierda detectados. ******"
        Else
            cadenaConclusion = "CONCLUSIÓN: " & contAp & " ERRORES DETECTADOS!. SUPERVISAR..." & vbNewLine & vbNewLine & cadenaConclusion & vbNewLine & "****** " & contCat & " vanos a la derecha y " & contApSinCat & " vanos a la izquierda detectados. ******"

        End If

        FPruebaControlErrores1.Show(cadenaPruebaApoyos, cadenaPruebaVanos, cadenaConclusion)
    End Sub

    ''' <summary>
    ''' Opens the NL or standard catenary-constant dialog depending on the configuration mode; after
    ''' OK during manual catenary insertion, the catenary being positioned is reset so it reflects
    ''' the new values.
    ''' </summary>
    Private Sub BKCatenaria_Click(sender As System.Object, e As System.EventArgs) Handles BKCatenaria.Click
        Dim auxResult As Windows.Forms.DialogResult

        If MConfiguracionEjecutable.General.EsModoNL Then
            auxResult = FKCatenaria_NL.ShowDialog
        Else
            auxResult = FKCatenaria.ShowDialog
        End If

        If auxResult = Windows.Forms.DialogResult.OK AndAlso modoTrabajo = MClases_Genericas.EModoTrabajo.InsertarCatenariaModoManual Then
            Perfil.RestablecerCatenariaAPosicionar()
        End If
    End Sub

    Private Sub PlantaGUI_MouseDblClk(sender As System.Object, e As AxVECAD_OCXLib._DVecadEvents_MouseDblClkEvent) Handles PlantaGUI.MouseDblClk
        Select Case modoTrabajo

            Case MClases_Genericas.EModoTrabajo.SeleccionarCruzamientoACopiar
                SeleccionarCruzamientoACopiar(True)

            Case MClases_Genericas.EModoTrabajo.Ninguno
                Dim posEnListaApoyos As Integer

                ' PosApoyoIDGUI returns -1 when the entity under the cursor is not a support,
                ' which routes the click to the crossing lookup.
                posEnListaApoyos = Me.Planta.PosApoyoIDGUI(PlantaGUI.GetEntityByCursor)

                If posEnListaApoyos <> -1 Then
                    ' Si es un apoyo normal entramos a editar de una en una sus características
                    If FEditarApoyo.ShowDialog(posEnListaApoyos) = DialogResult.OK Then
                        ActualizarApoyosTrasEditarlos(FEditarApoyo.GetListadoApoyosModificados)
                    End If
                Else
                    ' SI SE TRATA DE UN CRUZAMIENTO
                    EditarCruzamientoSeleccionado(GetCruzamientoIDGUIPlanta(PlantaGUI.GetEntityByCursor))
                End If
        End Select
        ' The return value is set on every path, including modes that the Select does not handle.
        Me.PlantaGUI.SetReturnInt(1)
    End Sub

#End Region

#Region "MÉTODOS"
    ''' <summary>
    ''' Finds the crossing whose profile polyline or hatch has the given entity ID, or whose profile
    ''' circles match it for types 0, 1, 5 and 6. Items are late-bound as Object. Returns Nothing
    ''' when nothing matches, in which case EditarCruzamientoSeleccionado does nothing.
    ''' </summary>
    Friend Function GetCruzamientoIDGUIPerfil(ByVal IDGUICruz As Integer) As CCruzMadre
        For Each itemCruz As Object In MConfiguracionEjecutable.General.GetListadoCruzamientos()
            If itemCruz.GetEntidadPolilineaPerfil.GetID = IDGUICruz _
                OrElse itemCruz.GetEntidadPolilineaPerfil.GetIDHATCH = IDGUICruz Then
                Return itemCruz
            End If

            ' Si se trata de un circulo
            Select Case itemCruz.GetTipoCruzamiento
                Case 0, 1, 5, 6
                    For Each itemCirculo As MClases_Genericas.CCirculo In itemCruz.GetListadoEntidadesCirculosPerfil
                        If itemCirculo.GetID = IDGUICruz Then Return itemCruz
                    Next
            End Select
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Plan-view counterpart: crossings without a first border are skipped, and the second border
    ''' is matched only for types 2, 3, 4, 5 and 8 and only when it exists.
    ''' </summary>
    Friend Function GetCruzamientoIDGUIPlanta(ByVal IDGUICruz As Integer) As CCruzMadre
        For Each itemCruz As Object In MConfiguracionEjecutable.General.GetListadoCruzamientos()
            If Not itemCruz.GetEntidadBorder1 Is Nothing Then
                If itemCruz.GetEntidadBorder1.GetID = IDGUICruz Then Return itemCruz

                Select Case itemCruz.GetTipoCruzamiento
                    Case 2, 3, 4, 5, 8
                        If itemCruz.GetEntidadBorder2() IsNot Nothing AndAlso itemCruz.GetEntidadBorder2.GetID = IDGUICruz Then Return itemCruz
                End Select
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Before the crossing editor opens, it closes the child windows, resets the work mode and
    ''' disables this form. It then fills the crossing's temporary borders and shows the editor with
    ''' the plan length and the names of all other crossings. The form stays disabled when this
    ''' method returns.
    ''' </summary>
    Private Sub EditarCruzamientoSeleccionado(ByRef cruzSeleccionado As MClases_Genericas.CCruzMadre)
        If Not cruzSeleccionado Is Nothing Then
            ' Cerrar todas las ventanas hijas del app
            FControladorMDI.CerrarTodasLasVentanas()
            CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.Ninguno)

            Me.Enabled = False
            CargarEstructurasTemporalesEnCruzamiento(cruzSeleccionado)
            FEditarCruzamiento.Show(cruzSeleccionado, GetPlanta.GetLongitudTrazadoPlanta, GetDenominacionCruzamientos(cruzSeleccionado.GetID), True)
        End If
    End Sub

    ''' <summary>
    ''' Applies edited supports in two passes over the same keys, which are positions in the global
    ''' support list. The first pass copies every edit and adjusts cantons. The second recalculates
    ''' and redraws each support and its left neighbour, so it runs only after all types and span
    ''' data are updated.
    ''' </summary>
    Public Sub ActualizarApoyosTrasEditarlos(ByRef listadoApoyosModificados As SortedList(Of Integer, CApoyo))
        Dim punSus As CApoyo = Nothing
        Dim antTipo, nuevoTipo, contApsRecalculados, numTotalApoyos As Integer
        Dim trazadoCerrado As Boolean
        Dim anchoBarraProgreso, actValBarraProgreso As Double

        trazadoCerrado = Perfil.GetTrazadoCerrado()
        numTotalApoyos = listadoApoyosModificados.Count
        ' Progress step per support, e.g. 4 modified supports advance the bar by 25 each, ending
        ' at 100.
        anchoBarraProgreso = 100 / numTotalApoyos
        actValBarraProgreso = 0
        contApsRecalculados = 0

        FControladorMDI.CerrarTodasLasVentanas()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        FControladorMDI.VisibilidadProgresoBarraEstado(True)


        ' Primer bloque para que coincidan los tipos de apoyos para evitar problemas de recálculos.
        For Each index As Integer In listadoApoyosModificados.Keys
            punSus = MConfiguracionEjecutable.General.GetListadoApoyos().Item(index)
            antTipo = punSus.GetIndexFuncion

            ' Copies the edited values into the live support object in the global list; antTipo
            ' was read before this so the function change can be detected.
            listadoApoyosModificados.Item(index).Clonar(punSus, True)

            '--- MODOS DE GESTIÓN ---
            If trazadoCerrado Then
                ' DE P a T
                nuevoTipo = punSus.GetIndexFuncion
                ' With a closed layout, a support whose function index changes away from 0 gets a
                ' canton inserted at its position, and one changing to 0 has its canton removed.
                If antTipo = 0 AndAlso nuevoTipo <> 0 Then
                    MConfiguracionEjecutable.General.InsertarCanton(index, True)
                ElseIf antTipo <> 0 AndAlso nuevoTipo = 0 Then
                    MConfiguracionEjecutable.General.EliminarCanton(index)
                End If
            End If
            '------------------------

            Perfil.ActualizarDatosVanosDelApoyo(index)
        Next

        ' Bloque que correcto que realiza los recálculos sobre los apoyos oportunos
        For Each index As Integer In listadoApoyosModificados.Keys
            ' The support is re-read because the first pass may have changed the list's contents
            ' through canton insertion or removal.
            punSus = MConfiguracionEjecutable.General.GetListadoApoyos().Item(index)
            actValBarraProgreso += anchoBarraProgreso
            contApsRecalculados += 1

            FControladorMDI.AsignarProgresoBarraProgreso(String.Format("Actualizando apoyo {0} ({1} de {2})", punSus.GetDenominacion, contApsRecalculados, numTotalApoyos), actValBarraProgreso)
            Perfil.ActualizarConductoresEnApoyosLaterales(index)
            ' The preferred catenary and maximum constant are recalculated for both spans touching
            ' the support: the one owned by the previous support and its own right span.
            Perfil.ActualizarCatenariaPreferenteYKMaximaEnApoyo(index - 1, False, False)
            Perfil.ActualizarCatenariaPreferenteYKMaximaEnApoyo(index, False, False)

            ' The previous support is redrawn as well because it shares the span on this support's
            ' left.
            If index > 0 Then Perfil.ActualizarApoyoGUI(index - 1, False, True, True, False)
            Perfil.ActualizarApoyoGUI(index, True, True, True, True)

            If index > 0 Then Perfil.ActualizarDistMinCatenariaDerechaApoyo(index - 1, True, True)
            Perfil.ActualizarDistMinCatenariaDerechaApoyo(index, True, True)
            ' Ground clearance and crossing-line intersections are checked only after the minimum
            ' distances of both adjoining spans are refreshed.
            Perfil.ComprobarDistanciasCatenariasSueloEnApoyo(index, True)
            Perfil.CalcularInterseccionCatenariasApoyoConCruzLineas(punSus, True)
        Next

        FControladorMDI.AsignarProgresoBarraProgreso("", 100)
        ' Brings supports and catenaries back on top after the redraws.
        Perfil.ApoyosYCatenariasEnPrimerPlano()

        ' Large batches, more than 10 supports, trigger a full regeneration of the plans.
        If listadoApoyosModificados.Count > 10 Then Me.RegenerarPlanos()

        ' Marks the project's calculations as outdated so menu state reflects that results must be
        ' recomputed.
        MConfiguracionEjecutable.General.SetCalculosRealizados(False)
        FControladorMDI.ComprobarHabilitacionBotonesMenuApp()
        FControladorMDI.VisibilidadProgresoBarraEstado(False)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub HabilitarONOBarraHerramientas(Optional ByVal habil As Boolean = True)
        Me.BarraHerramientasPlanos.Enabled = habil
    End Sub
#End Region

    ''' <summary>
    ''' Profile-view version of the plan double-click: support positions come from Perfil and
    ''' crossings are matched by their profile entities.
    ''' </summary>
    Private Sub PerfilGUI_MouseDblClk(sender As Object, e As AxVECAD_OCXLib._DVecadEvents_MouseDblClkEvent) Handles PerfilGUI.MouseDblClk
        Select Case modoTrabajo

            Case MClases_Genericas.EModoTrabajo.SeleccionarCruzamientoACopiar
                SeleccionarCruzamientoACopiar(False)

            Case MClases_Genericas.EModoTrabajo.Ninguno
                Dim posEnListaApoyos As Integer

                posEnListaApoyos = Me.Perfil.PosApoyoIDGUI(PerfilGUI.GetEntityByCursor)

                If posEnListaApoyos <> -1 Then
                    ' Si es un apoyo normal entramos a editar de una en una sus características
                    If FEditarApoyo.ShowDialog(posEnListaApoyos) = DialogResult.OK Then
                        ActualizarApoyosTrasEditarlos(FEditarApoyo.GetListadoApoyosModificados)
                    End If
                Else
                    ' SI SE TRATA DE UN CRUZAMIENTO 
                    EditarCruzamientoSeleccionado(GetCruzamientoIDGUIPerfil(PerfilGUI.GetEntityByCursor))
                End If
        End Select
        Me.PerfilGUI.SetReturnInt(1)
    End Sub


    ''' <summary>
    ''' Refills the crossing's temporary border lists with new CPunto instances built from the
    ''' entity points, so the editor works on separate point objects. Crossings of type 9 are left
    ''' untouched. The second border is copied only for types 2, 3, 4, 5 and 8 when it exists.
    ''' </summary>
    Private Sub CargarEstructurasTemporalesEnCruzamiento(ByRef cruzamiento As Object)
        If cruzamiento.GetTipoCruzamiento <> 9 Then
            cruzamiento.GetBorder1Tmp.clear()
            For Each punSus As MClases_Genericas.CPunto In cruzamiento.GetEntidadBorder1.GetListaPuntos
                cruzamiento.InsertarNodoEnBorde1(New MClases_Genericas.CPunto(punSus.GetX, punSus.GetY, punSus.GetZ))
            Next

            Select Case cruzamiento.GetTipoCruzamiento
                Case 2, 3, 4, 5, 8
                    If cruzamiento.GetEntidadBorder2 IsNot Nothing Then
                        cruzamiento.GetBorder2Tmp.Clear()
                        For Each punSus As MClases_Genericas.CPunto In cruzamiento.GetEntidadBorder2.GetListaPuntos
                            cruzamiento.InsertarNodoEnBorde2(New MClases_Genericas.CPunto(punSus.GetX, punSus.GetY, punSus.GetZ))
                        Next
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns trimmed names of all crossings except the one with IDAExcluir; the default -1 keeps
    ''' every crossing whose ID is not -1.
    ''' </summary>
    Private Function GetDenominacionCruzamientos(Optional ByVal IDAExcluir As Integer = -1) As List(Of String)
        Dim lista As New List(Of String)
        For Each itemCruz As CCruzMadre In MConfiguracionEjecutable.General.GetListadoCruzamientos
            If itemCruz.GetID <> IDAExcluir Then lista.Add(Trim(itemCruz.GetDenominacion))
        Next
        Return lista
    End Function

    Private Sub BMoverManual_Click(sender As System.Object, e As System.EventArgs) Handles BMoverApoyoModoManual.Click
        ' Only switches the work mode; moving the support happens in whatever handles that mode.
        CambiarModoTrabajo(MClases_Genericas.EModoTrabajo.MoverApoyoManualmente)
    End Sub

    Private Sub FPlanos_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs the fade-out effect as the form closes.
        FormFade(Me, "out")
    End Sub

    Private Sub BMedirDistancia_Click(sender As System.Object, e As System.EventArgs) Handles BMedirDistancia.Click
        planoSeleccionado.Execute(952)
    End Sub

    ''' <summary>
    ''' Recomputes the measured segment length and rescales the selected view's distance scale by
    ''' the ratio of that length to the distance the control reported. In the profile view the
    ''' vertical difference is divided by 4 first. For example, x from 0 to 30 and y from 0 to 160
    ''' in the profile gives dy 40 and ah 50; with e.dist 100 the scale is halved.
    ''' </summary>
    Private Sub Snap_Distance(sender As Object, e As AxVECAD_OCXLib._DVecadEvents_DistanceEvent) Handles PlantaGUI.Distance, PerfilGUI.Distance
        If planoSeleccionado Is PerfilGUI Then
            ah = Math.Sqrt((Math.Pow(e.x2 - e.x1, 2) + Math.Pow(((e.y2 / 4) - (e.y1 / 4)), 2)))
        Else
            ah = Math.Sqrt((Math.Pow(e.x2 - e.x1, 2) + Math.Pow(((e.y2 / 1) - (e.y1 / 1)), 2)))
        End If
        ' A zero reported distance leaves the scale unchanged and avoids dividing by zero.
        If e.dist <> 0 Then planoSeleccionado.PutDistScale(planoSeleccionado.GetDistScale * ah / e.dist)
    End Sub

    Private Sub BZoomMouse_Click(sender As System.Object, e As System.EventArgs) Handles BZoomMouse.Click
        planoSeleccionado.Execute(107)
    End Sub

    Private Sub BSnapToEndPoint_Click(sender As System.Object, e As System.EventArgs) Handles BSnapToEndPoint.Click
        planoSeleccionado.Execute(402)
    End Sub

End Class
