' Drives the crossing-edit form: the selected crossing type picks its picture, the type-specific
' controls, the fields checked for errors, and whether a second border polyline is used. The
' selection-change handler points shared alias fields (Lanchura, TBAnchuraCruz, CBAnchura,
' TBAnchuraCruzEnTrazado) at the controls of the chosen type. The grid and checkbox handlers and
' the distance routine then work only through those aliases. The distance routine turns the nodes
' typed into the two border grids into distances from the route origin, an angle, a width along
' the route, and the lower and upper bounds kept in valorMinimoDistOrigen and
' valorMaximoDistOrigen.
Option Compare Text
Imports MPlanta
Imports System.Data.SqlClient
Imports MClases_Genericas.CAuxiliarBD

Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

#Region "Métodos"

    ''' <summary>
    ''' The index order 0–9 used here is the same one that ExistenErrores, the type selection
    ''' handler and VisibilidadPolilinea2 switch on, so reordering the combo items means changing
    ''' all of them.
    ''' </summary>
    Public Sub ActualizarImagenCruzamiento()
        Dim tipoStr As String = ""
        Select Case CBTiposCruzamiento.SelectedIndex
            Case 0
                tipoStr = "Alta_tensión"
            Case 1
                tipoStr = "Baja_tensión"
            Case 2
                tipoStr = "Carretera"
            Case 3
                tipoStr = "Camino"
            Case 4
                tipoStr = "Tren_no_electrificado"
            Case 5
                tipoStr = "Tren_electrificado"
            Case 6
                tipoStr = "Teleférico"
            Case 7
                tipoStr = "Edificio"
            Case 8
                tipoStr = "Río"
            Case 9
                tipoStr = "Genérico"
        End Select
        PBImagenCruzamiento.Image = recursosImagenes.GetObject(tipoStr)
    End Sub

#Region "Determinar visibilidad de D*T"

    ''' <summary>
    ''' Returns True if the error provider holds a message for any common label, or for any label
    ''' tied to the selected crossing type.
    ''' </summary>
    Private Function ExistenErrores() As Boolean
        If ControlErrores.GetError(LDenominacion) <> "" OrElse ControlErrores.GetError(LDGVBorder1) <> "" OrElse ControlErrores.GetError(LDGVBorder2) <> "" _
            OrElse ControlErrores.GetError(LDistMinHor) <> "" OrElse ControlErrores.GetError(LDistMinVert) <> "" Then
            Return True
        Else
            Select Case CBTiposCruzamiento.SelectedIndex
                Case 0 'Cruz_aereo
                    If ControlErrores.GetError(LMaxSepCondEjeApoyoLinElect) = "" AndAlso ControlErrores.GetError(LAlturaMinimaExistenteLinElect) = "" _
                            AndAlso ControlErrores.GetError(LAlturaMaximaExistenteLinElect) = "" Then
                        ' The ground-wire checks apply only when cable type index 0 is chosen, and
                        ' the separation error counts only when the up-down text compares
                        ' numerically equal to 2 earth cables.
                        If CBTipoCableLineaExistenteLinElect.SelectedIndex = 0 Then
                            If (DUDNumeroCablesTierraLinElect.Text = 2 AndAlso ControlErrores.GetError(LSeparacionEjeCableTierraLinElect) <> "") _
                                OrElse (ControlErrores.GetError(LDistMinVertHiloTierraLinElect) <> "") Then
                                Return True
                            End If
                        End If
                        Return False
                    Else
                        Return True
                    End If
                Case 1 'Cruz_cable_tele
                    If ControlErrores.GetError(LAlturaMaxLinTelecomunicacion) = "" AndAlso ControlErrores.GetError(LAlturaMinLinTelecomunicacion) = "" Then
                        Return False
                    Else
                        Return True
                    End If
                Case 5 'Cruz_ferro_elect
                    If ControlErrores.GetError(LAlturaMaxFerroElectrificado) = "" AndAlso ControlErrores.GetError(LAnchuraFerroElectrificado) = "" Then
                        Return False
                    Else
                        Return True
                    End If
                Case 6 'Cruz_funicular
                    If ControlErrores.GetError(LAlturaMaxTeleferico) = "" AndAlso ControlErrores.GetError(LAlturaMinTeleferico) = "" Then
                        Return False
                    Else
                        Return True
                    End If
                Case 7 'Cruz_edificio
                    If ControlErrores.GetError(LAnchuraEdificio) = "" And ControlErrores.GetError(LAlturaMaximaBajoLineaEdificio) = "" Then
                        Return False
                    Else
                        Return True
                    End If
                Case 9 'Cruz_gen
                    If ControlErrores.GetError(LAnchuraCruzGen) = "" Then
                        Return False
                    Else
                        Return True
                    End If
                ' Covers indices 2, 3, 4 and 8, which have no branch of their own; it relies on
                ' Lanchura pointing at that type's width label, as set by the type selection
                ' handler.
                Case Else
                    If ControlErrores.GetError(Lanchura) = "" Then
                        Return False
                    Else
                        Return True
                    End If
            End Select

        End If
    End Function
#End Region 'Fin del método
#Region "Edición de DataGridViews"


    ''' <summary>
    ''' Stops at the first cell whose value is not numeric and returns False; a grid with no rows
    ''' counts as valid.
    ''' </summary>
    Private Function ValidarTuplasEnDGV(ByVal dgv As DataGridView)
        Dim filaDGV As DataGridViewRow
        Dim valida As Boolean = True
        Dim celdaDGV As DataGridViewCell
        For Each filaDGV In dgv.Rows
            For Each celdaDGV In filaDGV.Cells
                If Not IsNumeric(celdaDGV.Value()) Then
                    valida = False
                    Exit For
                End If
            Next
            If Not valida Then Exit For
        Next
        Return valida
    End Function

    ''' <summary>
    ''' After a cell edit in manual mode, this revalidates both grids and recomputes origin distance
    ''' and angle, or the building's distance and width, then refreshes the grid error marks.
    ''' </summary>
    Private Sub ActualizarTrasModificarEnDGV(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Commits the pending cell value so the numeric check and node lists below see the edited
        ' value.
        DGVBorderActual.EndEdit()
        ' Nothing is recomputed while the cancel button has focus, outside manual entry, or while
        ' a node is being deleted.
        If Not BCancelar.Focused AndAlso RBManual.Checked AndAlso Not eliminandoNodo Then
            If ValidarTuplasEnDGV(DGVBorder1) AndAlso ValidarTuplasEnDGV(DGVBorder2) Then
                If CBTiposCruzamiento.SelectedIndex <> 7 Then ' Cruz_edificio
                    CalcularDistanciaAlPuntoOrigenYAngulo(DGVBorderActual)
                    If DGVBorderActual Is DGVBorder1 AndAlso Not TBAnchuraCruz Is Nothing _
                                    AndAlso CBAnchura.Checked() Then
                        ' With the width box ticked, border 2 is derived from border 1, so editing
                        ' border 1 regenerates it.
                        ActualizarBorder2Automatico()
                    End If
                Else ' Cruz_edificio
                    ' Fills listaNodosBorder, which the two planta calls below read.
                    ObtenerNodosBorderEnLista(DSBorder1)
                    ' On success, the distance is read back from TBDistOrigen.Text and becomes
                    ' both the border-1 distance and the lower bound.
                    If FPlanos.GetPlanta().CalcularDistanciaPuntoOrigenYAnchuraEdificio(listaNodosBorder, _
                                            TBDistOrigen.Text, TBAnchuraCruzEnTrazado.Text) Then
                        FAnguloLinea.TBAngulo.Text = FPlanos.GetPlanta.CalcularAnguloListaNodosConTrazado(listaNodosBorder)
                        distOrigenBorder1 = TBDistOrigen.Text
                        valorMinimoDistOrigen = TBDistOrigen.Text
                    Else
                        ' -1 marks border 1 as having no valid distance, the same value the
                        ' distance routine checks for.
                        distOrigenBorder1 = -1
                        valorMinimoDistOrigen = 0
                        FAnguloLinea.TBAngulo.Text = 0
                    End If
                End If
            Else
                ' Any non-numeric cell invalidates only the border being edited; the other border
                ' keeps its distance.
                TBDistOrigen.Text = 0
                If DGVBorderActual Is DGVBorder1 Then
                    distOrigenBorder1 = -1
                Else
                    distOrigenBorder2 = -1
                End If
                FAnguloLinea.TBAngulo.Text = 0
            End If
            ComprobarErroresEnDGV()
        End If
        ' Reopens edit mode on the current cell after the EndEdit above; False leaves its text
        ' unselected.
        DGVBorderActual.BeginEdit(False)
    End Sub


#End Region

#Region "Funciones de uso común entre varios tipos de de cruzamientos"


    ''' <summary>
    ''' The sender is read late-bound, so this handler works for whichever type's width checkbox it
    ''' is attached to.
    ''' </summary>
    Private Sub CBAnchura_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CBool(sender.Checked) Then
            TBAnchuraCruz.Enabled = True
            If Not cruzamiento Is Nothing AndAlso cruzamiento.GetAnchuraCruz >= 0 Then
                TBAnchuraCruz.Text = cruzamiento.GetAnchuraCruz()
            Else
                TBAnchuraCruz.Text = ""
            End If

            ' A fixed width makes border 2 derived from border 1, so its grid, and in selection
            ' mode its pick button, are locked before it is rebuilt.
            PermitirONoEdicionEnDGV(DGVBorder2, False)
            If RBSeleccionar.Checked Then BSeleccionarPolilinea2.Enabled = False

            ActualizarBorder2Automatico()
        Else
            TBAnchuraCruz.Enabled = False
            TBAnchuraCruz.Text = ""
        End If

        ' Once unticked, border 2 is again entered the way the current mode uses: by picking a
        ' polyline or by typing in its grid.
        If Not sender.Checked And RBSeleccionar.Checked Then
            BSeleccionarPolilinea2.Enabled = True
        ElseIf Not sender.Checked And RBManual.Checked Then
            PermitirONoEdicionEnDGV(DGVBorder2, True)
        End If
        ComprobarErroresEnCamposParticulares()

    End Sub


    ''' <summary>
    ''' Repoints the alias controls at the new type and restores or recomputes origin distance and
    ''' widths from the cached values. It then re-fires the active mode button and reruns the error
    ''' checks, all with handlers detached.
    ''' </summary>
    Private Sub CBTiposCruzamiento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTiposCruzamiento.SelectedIndexChanged
        Dim cbAnchuraChecked As Boolean = False  '1er GBAnchura

        Dim distPuntoOrigen As Double
        '----------------------------
        EliminarEventosNoNecesarios()
        ' Handlers were detached just above so the text changes below don't re-enter them; they
        ' are attached again at the end. The old checkbox state is taken before CBAnchura is
        ' repointed, so it carries over to the new type.
        If Not CBAnchura Is Nothing Then cbAnchuraChecked = CBAnchura.Checked

        VisibilidadCampos(CBTiposCruzamiento.SelectedIndex)

        Select Case CBTiposCruzamiento.SelectedIndex
            ' These types have no free width box; CBAnchura is left pointing at the previous
            ' type's checkbox.
            Case 0, 1, 6 'Cruz_aereo
                Lanchura = Nothing
                TBAnchuraCruz = Nothing
                TBAnchuraCruzEnTrazado = Nothing
            Case 2 'Cruz_carretera
                Lanchura = LAnchuraCarretera
                TBAnchuraCruz = TBAnchuraCarretera
                CBAnchura = CBAnchuraCarretera
                TBDistOrigen.Text = distPuntoOrigenTmpCruz
                TBAnchuraCruzEnTrazado = TBAnchuraCarreteraEnTrazado
            Case 3 'Cruz_camino
                Lanchura = LAnchuraCanada
                TBAnchuraCruz = TBAnchuraCanada
                CBAnchura = CBAnchuraCanada
                TBAnchuraCruzEnTrazado = TBAnchuraCanadaEnTrazado
            Case 4 'Cruz_ferro_no_elect
                Lanchura = LAnchuraFerroNOElectificado
                TBAnchuraCruz = TBAnchuraFerroNOElectrificado
                CBAnchura = CBAnchuraFerroNOElectrificado
                TBAnchuraCruzEnTrazado = TBAnchuraFerroNOElectrificadoEnTrazado
            Case 5 'Cruz_ferro_elect
                Lanchura = LAnchuraFerroElectrificado
                TBAnchuraCruz = TBAnchuraFerroElectrificado
                CBAnchura = CBAnchuraFerroElectrificado
                TBAnchuraCruzEnTrazado = TBAnchuraFerroElectrificadoEnTrazado
            Case 7 'Cruz_edificio 
                Lanchura = LAnchuraEdificio
                TBAnchuraCruzEnTrazado = TBAnchuraEdificioEnTrazado
                TBAnchuraCruz = Nothing
                ' The building's distance and width are computed from border 1 once per
                ' recalculation request, then cached. While editing, the cache takes the current
                ' boxes; otherwise the boxes are restored from the cache.
                If recalcularPuntoOrigenTmpCruzEdificio Then
                    FPlanos.GetPlanta.CalcularDistanciaPuntoOrigenYAnchuraEdificio(ObtenerNodosBorderEnLista(DSBorder1), TBDistOrigen.Text, _
                                            TBAnchuraCruzEnTrazado.Text)
                    distPuntoOrigenTmpCruzEdificio = TBDistOrigen.Text
                    contenidoAnchuraTmpCruzEdificio = TBAnchuraCruzEnTrazado.Text
                    recalcularPuntoOrigenTmpCruzEdificio = False
                Else
                    If esCasoEdicionCruzamiento Then
                        distPuntoOrigenTmpCruzEdificio = TBDistOrigen.Text
                        contenidoAnchuraTmpCruzEdificio = TBAnchuraCruzEnTrazado.Text
                    Else
                        TBDistOrigen.Text = distPuntoOrigenTmpCruzEdificio
                        TBAnchuraCruzEnTrazado.Text = contenidoAnchuraTmpCruzEdificio
                    End If
                End If

            Case 8 'Cruz_rio
                Lanchura = LAnchuraRio
                TBAnchuraCruz = TBAnchuraRio
                CBAnchura = CBAnchuraRio

                TBAnchuraCruzEnTrazado = TBAnchuraRioEnTrazado
            Case 9 'cruz_gen
                Lanchura = LAnchuraCruzGen
                TBAnchuraCruzEnTrazado = TBAnchuraEnTrazadoCruzGen
                TBAnchuraCruz = Nothing

                ' The cached generic distance is loaded only once per recalculation request;
                ' afterwards the box keeps whatever it holds.
                If recalcularPuntoOrigenTmpCruzGen Then
                    recalcularPuntoOrigenTmpCruzGen = False
                    TBDistOrigen.Text = distPuntoOrigenTmpCruzGen
                End If

                TBAnchuraCruzEnTrazado.Text = contenidoAnchuraTmpCruzGen
                ' Both point boxes are filled from the origin distance and the cached generic
                ' width.
                TBPrimerPuntoCruzGen.Text = CDbl(TBDistOrigen.Text)
                TBSegundoPuntoCruzGen.Text = TBDistOrigen.Text + contenidoAnchuraTmpCruzGen

                ' Afterwards RBManual is always checked: the block runs unless both buttons are
                ' already checked, in which case RBManual already is.
                If Not RBManual.Checked Or Not RBSeleccionar.Checked Then
                    RBManual.Checked = True
                End If
        End Select

        ActualizarImagenCruzamiento()
        ' Building and generic types handled their distance above, so only the other types use the
        ' shared cache here.
        If CBTiposCruzamiento.SelectedIndex <> 9 And CBTiposCruzamiento.SelectedIndex <> 7 Then
            If recalcularPuntoOrigenTmpCruz Then
                distPuntoOrigen = FPlanos.GetPlanta().CalcularDistPuntoOrigen(ObtenerNodosBorderEnLista(DSBorder1), Nothing)
                ' A failed calculation, for example -1, is shown as 0.
                TBDistOrigen.Text = If(distPuntoOrigen >= 0, distPuntoOrigen, 0)
                distPuntoOrigenTmpCruz = TBDistOrigen.Text
                recalcularPuntoOrigenTmpCruz = False
            Else
                If Not esCasoEdicionCruzamiento Then
                    TBDistOrigen.Text = distPuntoOrigenTmpCruz
                End If

            End If
            ' Only types with a free width box get the remembered check state and the cached
            ' width, and only a non-negative cached width is shown.
            If Not TBAnchuraCruz Is Nothing Then
                If Not CBAnchura Is Nothing Then CBAnchura.Checked = cbAnchuraChecked
                If contenidoAnchuraTmpCruz >= 0 AndAlso CBAnchura.Checked Then
                    TBAnchuraCruz.Text = contenidoAnchuraTmpCruz
                Else
                    TBAnchuraCruz.Text = ""
                End If
            End If

            If Not TBAnchuraCruzEnTrazado Is Nothing Then
                TBAnchuraCruzEnTrazado.Text = contenidoAnchuraEnTrazadoTmpCruz

            End If
        End If

        ' Unchecking then rechecking forces a CheckedChanged event even if the button was already
        ' on, so mode setup reruns for the new type.
        If Not rbActivado Is Nothing Then
            rbActivado.Checked = False
            rbActivado.Checked = True
        End If



        ComprobarErroresEnCamposParticulares()
        ComprobarErroresEnDGV()

        VisibilidadPolilinea2(CBTiposCruzamiento.SelectedIndex)
        HabilitarEventosNecesarios()
    End Sub
    ''' <summary>
    ''' Types 0, 1, 6 and 7 use a single border, so the second grid, its navigator and its pick
    ''' button are hidden. Otherwise the pick button shows only in selection mode.
    ''' </summary>
    Private Sub VisibilidadPolilinea2(ByVal tipo As Integer)
        Select Case tipo
            Case 0, 1, 6, 7 'Cruz_aereo, cruz_cable_tele, cruz_funicular, cruz_edificio
                DGVBorder2.Visible = False
                BSeleccionarPolilinea2.Visible = False
                NavegadorBorder2.Visible = False
            Case Else
                DGVBorder2.Visible = True
                If RBSeleccionar.Checked Then
                    BSeleccionarPolilinea2.Visible = True
                Else

                    BSeleccionarPolilinea2.Visible = False
                End If
                NavegadorBorder2.Visible = True
        End Select


    End Sub
    ''' <summary>
    ''' Returns False only for border 2, when its distance can't be computed or falls before border
    ''' 1. Border 1 failures are signalled through distOrigenBorder1 = -1 instead.
    ''' </summary>
    Private Function CalcularDistanciaAlPuntoOrigenYAngulo(ByRef dgvBorder As DataGridView) As Boolean
        Dim distanciaCorrecta As Boolean = True
        If dgvBorder Is DGVBorder1 Then

            ' More than one row is needed before the node list is passed to the planta
            ' calculations.
            If dgvBorder.RowCount > 1 Then
                ObtenerNodosBorderEnLista(DSBorder1)
                If Not CBTiposCruzamiento.SelectedIndex = 7 Then 'Cruz_edificio
                    distOrigenBorder1 = FPlanos.GetPlanta().CalcularDistPuntoOrigen(listaNodosBorder, Nothing)
                    If distOrigenBorder1 <> -1 Then
                        ' The lower bound takes the border-1 distance only while it stays below
                        ' the upper bound; for example, 12.345 rounds to 12.35, which is accepted
                        ' if the maximum is 50.
                        If Math.Round(distOrigenBorder1, 2) < valorMaximoDistOrigen Then
                            valorMinimoDistOrigen = distOrigenBorder1
                        Else
                            valorMinimoDistOrigen = 0
                        End If
                        FAnguloLinea.TBAngulo.Text = FPlanos.GetPlanta.CalcularAnguloListaNodosConTrazado(listaNodosBorder)
                        If Not TBAnchuraCruz Is Nothing Then
                            ' The width along the route is the gap between borders; for example,
                            ' 12.5 and 20 give 7.5. A negative gap shows 0 and clears an unticked
                            ' free width.
                            If distOrigenBorder2 >= distOrigenBorder1 Then
                                TBAnchuraCruzEnTrazado.Text = distOrigenBorder2 - distOrigenBorder1 

                            Else
                                TBAnchuraCruzEnTrazado.Text = 0
                                If Not CBAnchura.Checked Then
                                    TBAnchuraCruz.Text = ""
                                End If
                            End If
                        End If
                    Else
                        valorMinimoDistOrigen = 0
                        FAnguloLinea.TBAngulo.Text = 0
                        If Not TBAnchuraCruz Is Nothing Then
                            TBAnchuraCruzEnTrazado.Text = 0
                            If Not CBAnchura.Checked Then
                                TBAnchuraCruz.Text = ""
                            End If
                        End If
                    End If

                    ' In line mode the origin distance box is left as the user set it.
                    If Not RBLinea.Checked Then
                        TBDistOrigen.Text = If(distOrigenBorder1 >= 0, distOrigenBorder1, 0)
                    End If
                Else 'Edificio
                    If (FPlanos.GetPlanta.CalcularDistanciaPuntoOrigenYAnchuraEdificio(listaNodosBorder, _
                                TBDistOrigen.Text, _
                                TBAnchuraCruz.Text)) Then
                        distOrigenBorder1 = TBDistOrigen.Text
                        valorMinimoDistOrigen = distOrigenBorder1

                    Else
                        distOrigenBorder1 = -1
                        valorMinimoDistOrigen = 0
                        FAnguloLinea.TBAngulo.Text = 0
                    End If
                End If

            Else
                ' With too few rows, every value tied to border 1 is reset to 0 rather than -1.
                TBDistOrigen.Text = 0
                If Not TBAnchuraCruz Is Nothing Then
                    TBAnchuraCruzEnTrazado.Text = 0
                    If Not CBAnchura.Checked Then
                        TBAnchuraCruz.Text = ""
                    End If
                End If
                valorMinimoDistOrigen = 0
                distOrigenBorder1 = 0
                FAnguloLinea.TBAngulo.Text = 0
            End If
        Else
            If dgvBorder.RowCount > 1 Then
                distOrigenBorder2 = FPlanos.GetPlanta().CalcularDistPuntoOrigen(ObtenerNodosBorderEnLista(DSBorder2), Nothing)
                If distOrigenBorder2 <> -1 Then
                    ' A border 2 that starts before border 1 is rejected, and the bounds and width
                    ' are left unchanged.
                    If distOrigenBorder2 < distOrigenBorder1 Then
                        distanciaCorrecta = False
                    Else
                        ' The upper bound becomes the border-2 distance only if it exceeds the
                        ' lower bound; otherwise it falls back to the plan length rounded to 2
                        ' decimals.
                        If distOrigenBorder2 > valorMinimoDistOrigen Then
                            valorMaximoDistOrigen = distOrigenBorder2
                        Else
                            valorMaximoDistOrigen = Math.Round(longitudPlanta, 2)
                        End If
                        If Not TBAnchuraCruz Is Nothing Then
                            If distOrigenBorder2 >= distOrigenBorder1 Then
                                TBAnchuraCruzEnTrazado.Text = distOrigenBorder2 - distOrigenBorder1

                            Else
                                TBAnchuraCruzEnTrazado.Text = 0
                                If Not CBAnchura.Checked Then
                                    TBAnchuraCruz.Text = ""
                                End If
                            End If
                        End If
                    End If


                Else
                    ' An uncomputable border 2 leaves the upper bound at the full plan length.
                    valorMaximoDistOrigen = longitudPlanta
                    If Not TBAnchuraCruz Is Nothing Then
                        TBAnchuraCruzEnTrazado.Text = 0
                        If Not CBAnchura.Checked Then
                            TBAnchuraCruz.Text = ""
                        End If
                    End If
                    distanciaCorrecta = False
                End If
            Else
                ' Without enough border-2 nodes, the second edge is taken as the end of the plan,
                ' so the range spans to the plan length.
                valorMaximoDistOrigen = longitudPlanta
                distOrigenBorder2 = longitudPlanta

                If Not TBAnchuraCruz Is Nothing AndAlso Not CBAnchura.Checked Then

                    TBAnchuraCruz.Text = ""
                    TBAnchuraCruzEnTrazado.Text = 0
                End If
            End If

        End If
        Return distanciaCorrecta

    End Function

#End Region

#End Region 'Fin métodos

End Class
