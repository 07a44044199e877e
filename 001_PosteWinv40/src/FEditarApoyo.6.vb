' Copies the values edited on this support form back onto apoyoClonado, and reacts to changes in
' the function and arrangement combo boxes by rebuilding cable points, grids and buttons and then
' redrawing. Header fields go through GuardarBotonesYListasDesplegables, and grid rows go through
' GuardarPuntosCable. The change handlers call GuardarPuntosCable after the points have been
' rebuilt, so the clone matches the refreshed grids before the next support's fanning is updated.
' The methods share form state: apoyoClonado, posApoyo, apoyoSig, indexFuncionOTipoNL_OLD and
' maxPuntoCableApoyoSiguiente. Option Compare Text makes the file's string comparisons with =
' case-insensitive.
Option Compare Text

Imports MFuncionesGenericas
Imports System.Math
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MConfiguracionEjecutable

Partial Public Class FEditarApoyo
    Inherits Form


#Region "Metodos Publicos"


    ''' <summary>
    ''' Writes every header control onto apoyoClonado and always returns True. A non-numeric entry
    ''' in a box read with CDbl raises an exception there, and fields after it are not written.
    ''' </summary>
    Public Function GuardarBotonesYListasDesplegables() As Boolean

        ' With no catalogue support selected, the height comes from TBAlturaUtil. It is rewritten
        ' only if the stored useful height, rounded to 2 decimals, differs from the text or the
        ' function differs from the listed support at posApoyo.
        If Not apoyoClonado.GetHayApoyoSeleccionado Then
            If Not (Math.Round(apoyoClonado.GetAlturaUtil, 2) = CDbl(TBAlturaUtil.Text) AndAlso General.GetListadoApoyos.Item(posApoyo).GetIndexFuncion = apoyoClonado.GetIndexFuncion) Then
                ' For CRECIENTE the box holds the useful height, so the maximum suspension length
                ' is subtracted: 12.5 typed with GetLSuspMaxima 0.8 stores 11.7. Otherwise the
                ' text is passed as is through implicit conversion.
                apoyoClonado.SetAltura(If(apoyoClonado.GetIndexFuncion = CRECIENTE, CDbl(TBAlturaUtil.Text) - apoyoClonado.GetLSuspMaxima, TBAlturaUtil.Text))
            End If
        Else
            ' With a catalogue support selected, the height is taken from that row's "Altura
            ' Suelo_Cruceta" column minus the maximum suspension length, instead of from the text
            ' box.
            apoyoClonado.SetAltura(apoyoClonado.GetDataTableApoyosSeleccionados(apoyoClonado.GetIndexApoyoSeleccionado).Item("Altura Suelo_Cruceta") - apoyoClonado.GetLSuspMaxima, True)
            ActualizarAlturaSueloCrucetaYVMaxEnApoyoSeleccionado()
        End If
        apoyoClonado.SetDenominacion(Trim(TBDenominacion.Text))
        apoyoClonado.SetIndexKTerreno(CBKTerreno.SelectedIndex)
        ' Comparing the rounded value with the text keeps the precise stored value when the user
        ' did not edit the box. For example, 0.3333 is shown as 0.33 and is left untouched.
        If Not (Math.Round(apoyoClonado.GetAlfaTerreno, 2) = CDbl(TBAlfaTerreno.Text)) Then
            apoyoClonado.SetAlfaTerreno(CDbl(TBAlfaTerreno.Text))
        End If
        If Not (Math.Round(apoyoClonado.GetSigmaTerreno, 2) = CDbl(TBSigmaTerreno.Text)) Then
            apoyoClonado.SetSigmaTerreno(CDbl(TBSigmaTerreno.Text))
        End If
        ' NL mode stores a combined type and function position from the calculation parameters.
        ' Otherwise the function is an index into FUNCIONES_APOYOS, which is -1 when the text is
        ' not found, and a security index is stored too.
        If General.EsModoNL Then
            apoyoClonado.SetIndexTipoYFuncionApoyoNL(General.GetParametrosDeCalculo.GetPosicionTipoApoyoNL(CBFuncion.Text))
            apoyoClonado.SetCumplirAnguloProteccion(CBCumplirAngProteccion.Checked)
        Else
            apoyoClonado.SetIndexFuncion(Array.IndexOf(FUNCIONES_APOYOS, CBFuncion.Text))
            apoyoClonado.SetIndexSeguridad(CBSeguridad.SelectedIndex)
        End If
        apoyoClonado.SetIndexArmado(GetIndexArmado())
        apoyoClonado.SetComentario(Trim(RTBComentario.Text))
        ' Position of the voltage-dependent default head values. It supplies the defaults for A,
        ' C, G and H when their boxes are empty. B and J fall back to single constants.
        Dim posTipoApoyo As Integer = General.GetDatosGenerales.GetPosicionValoresPorDefectoCabezaSegunTension()
        If Not String.IsNullOrEmpty(TBA.Text) Then
            ' Same keep-if-unchanged rule, but rounding up: a stored 1.234 displays as 1.24.
            ' Typing 1.24 keeps 1.234, and any other value replaces it with the text.
            apoyoClonado.SetA(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetA, 2) <> CDbl(TBA.Text), TBA.Text, apoyoClonado.GetA))
        Else
            apoyoClonado.SetA(A_APOYO(posTipoApoyo))
        End If
        If Not String.IsNullOrEmpty(TBB.Text) Then
            apoyoClonado.SetB(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetB, 2) <> CDbl(TBB.Text), TBB.Text, apoyoClonado.GetB))
        Else
            apoyoClonado.SetB(B_APOYO)
        End If
        If Not String.IsNullOrEmpty(TBC.Text) Then
            apoyoClonado.SetC(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetC, 2) <> CDbl(TBC.Text), TBC.Text, apoyoClonado.GetC))
        Else
            apoyoClonado.SetC(C_APOYO(posTipoApoyo))
        End If
        If Not String.IsNullOrEmpty(TBG.Text) Then
            apoyoClonado.SetG(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetG, 2) <> CDbl(TBG.Text), TBG.Text, apoyoClonado.GetG))
        Else
            apoyoClonado.SetG(G_APOYO(posTipoApoyo))
        End If
        If Not String.IsNullOrEmpty(TBH.Text) Then
            apoyoClonado.SetH(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetH, 2) <> CDbl(TBH.Text), TBH.Text, apoyoClonado.GetH))
        Else
            apoyoClonado.SetH(H_APOYO(posTipoApoyo))
        End If
        If Not String.IsNullOrEmpty(TBJ.Text) Then
            apoyoClonado.SetJ(If(RedondeoHaciaArribaYConDecimales(apoyoClonado.GetJ, 2) <> CDbl(TBJ.Text), TBJ.Text, apoyoClonado.GetJ))
        Else
            apoyoClonado.SetJ(J_APOYO)
        End If
        ' This field is passed straight from the text, with no empty-box fallback.
        apoyoClonado.SetDistMinFases(TBDistMinFases.Text)
        apoyoClonado.SetIndexSentido(CBSentido.SelectedIndex)
        GuardarBotonesYListasDesplegables = True
    End Function
    ''' <summary>
    ''' Copies the cable-point grids onto the points of apoyoClonado. It does nothing while cantons
    ''' must be recalculated.
    ''' </summary>
    Public Sub GuardarPuntosCable()
        Dim APuntoCable As CPuntoCable = Nothing
        Dim RFilaDGVPuntosCable As DataGridViewRow = Nothing
        Dim RFilaDGVPuntosCableApoyoEspecial As DataGridViewRow = Nothing
        Dim RFilaDGVCoordPuntosCables As DataGridViewRow = Nothing
        Dim anguloAnterior As Double
        ' Commits a pending cell edit in the special grid so that the values read below include
        ' it.
        DGVPuntosCableEspeciales.EndEdit()
        If Not General.GetHayQueCalcularCantones Then
            apoyoClonado.SetAbaniqueoAutomatico(CBAbaniqueoAutomatico.Checked)
            ' Rows of DGVPuntosCable are guarded by a row count, but rows k of
            ' DGVCoordPuntosCables and of the special grid are read directly. Those grids must
            ' have a row for every point.
            For k = 0 To apoyoClonado.GetVectorPuntosCable.Length - 1
                APuntoCable = apoyoClonado.GetVectorPuntosCable(k)
                If k < DGVPuntosCable.Rows.Count Then
                    RFilaDGVPuntosCable = DGVPuntosCable.Rows(k)
                    APuntoCable.SetPosConductorAnterior(General.PosicionConductorEnLinea(RFilaDGVPuntosCable.Cells(1).Value))
                    APuntoCable.SetPosConductorPosterior(General.PosicionConductorEnLinea(RFilaDGVPuntosCable.Cells(2).Value))
                    Dim anguloPosterior As Double
                    If General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
                        ' Angle supports that are neither first nor last store cell 3 as an offset
                        ' from the bisector. A deviation of 30 with a cell value of 5 gives 20
                        ' posterior and 10 anterior. Other supports store anterior as minus
                        ' posterior, so 5 gives -5.
                        If Not (apoyoClonado.EsDeAngulo AndAlso Not posApoyo = 0 AndAlso Not posApoyo = General.GetListadoApoyos.Count - 1) Then
                            anguloPosterior = CDbl(RFilaDGVPuntosCable.Cells(3).Value)
                            anguloAnterior = -anguloPosterior
                        Else
                            anguloPosterior = apoyoClonado.GetAnguloSexDesvio / 2 + CDbl(RFilaDGVPuntosCable.Cells(3).Value)
                            anguloAnterior = apoyoClonado.GetAnguloSexDesvio / 2 - CDbl(RFilaDGVPuntosCable.Cells(3).Value)
                        End If
                    Else
                        ' Same split for centesimal display. The cell is first converted with
                        ' CentASexag, so the point always stores sexagesimal angles.
                        If Not (apoyoClonado.EsDeAngulo AndAlso Not posApoyo = 0 AndAlso Not posApoyo = General.GetListadoApoyos.Count - 1) Then
                            anguloPosterior = CentASexag(CDbl(RFilaDGVPuntosCable.Cells(3).Value))
                            anguloAnterior = -anguloPosterior
                        Else
                            anguloPosterior = apoyoClonado.GetAnguloSexDesvio / 2 + CentASexag(CDbl(RFilaDGVPuntosCable.Cells(3).Value))
                            anguloAnterior = apoyoClonado.GetAnguloSexDesvio / 2 - CentASexag(CDbl(RFilaDGVPuntosCable.Cells(3).Value))
                        End If
                    End If
                    APuntoCable.SetAnguloAnterior(anguloAnterior)
                    APuntoCable.SetAnguloPosterior(anguloPosterior)
                    ' Column 6 holds the counterweight.
                    APuntoCable.GetContraPeso.SetPeso(RFilaDGVPuntosCable.Cells(6).Value)
                End If
                RFilaDGVCoordPuntosCables = DGVCoordPuntosCables.Rows(k)
                APuntoCable.SetX(RFilaDGVCoordPuntosCables.Cells(1).Value)
                APuntoCable.SetY(RFilaDGVCoordPuntosCables.Cells(2).Value)

                If apoyoClonado.EsApoyoEspecial Then

                    RFilaDGVPuntosCableApoyoEspecial = DGVPuntosCableEspeciales.Rows(k)

                    ' Reuses the point's existing special fields object or creates one. Either way
                    ' it is attached again at the end of this branch.
                    Dim APuntoCableEspecial As CCamposPuntoCableApoyoEspecial
                    If Not APuntoCable.GetCamposApoyoEspecial Is Nothing Then
                        APuntoCableEspecial = APuntoCable.GetCamposApoyoEspecial
                    Else
                        APuntoCableEspecial = New CCamposPuntoCableApoyoEspecial
                    End If

                    APuntoCableEspecial.SetPosConductorAnterior(General.PosicionConductorEnLinea(RFilaDGVPuntosCableApoyoEspecial.Cells(1).Value))
                    APuntoCableEspecial.SetPosConductorPosterior(General.PosicionConductorEnLinea(RFilaDGVPuntosCableApoyoEspecial.Cells(2).Value))
                    APuntoCableEspecial.SetPosConductorDerivacion(General.PosicionConductorEnLinea(RFilaDGVPuntosCableApoyoEspecial.Cells(3).Value))
                    APuntoCableEspecial.SetVanoAnterior(RFilaDGVPuntosCableApoyoEspecial.Cells(4).Value)
                    APuntoCableEspecial.SetVanoPosterior(RFilaDGVPuntosCableApoyoEspecial.Cells(5).Value)
                    APuntoCableEspecial.SetVanoDerivacion(RFilaDGVPuntosCableApoyoEspecial.Cells(6).Value)

                    Dim anguloAnteriorSex As Double
                    Dim anguloPosteriorSex As Double
                    Dim anguloDerivacionSex As Double
                    ' Special-grid angles in columns 7 to 9 are also stored in sexagesimal,
                    ' converting them when the display is centesimal.
                    If Not General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
                        anguloAnteriorSex = CentASexag(RFilaDGVPuntosCableApoyoEspecial.Cells(7).Value)
                        anguloPosteriorSex = CentASexag(RFilaDGVPuntosCableApoyoEspecial.Cells(8).Value)
                        anguloDerivacionSex = CentASexag(RFilaDGVPuntosCableApoyoEspecial.Cells(9).Value)
                    Else
                        anguloAnteriorSex = RFilaDGVPuntosCableApoyoEspecial.Cells(7).Value
                        anguloPosteriorSex = RFilaDGVPuntosCableApoyoEspecial.Cells(8).Value
                        anguloDerivacionSex = RFilaDGVPuntosCableApoyoEspecial.Cells(9).Value
                    End If

                    APuntoCableEspecial.SetAnguloAnteriorSex(anguloAnteriorSex)
                    APuntoCableEspecial.SetAnguloPosteriorSex(anguloPosteriorSex)
                    APuntoCableEspecial.SetAnguloDerivacionSex(anguloDerivacionSex)

                    APuntoCableEspecial.SetDesnivelAnterior(RFilaDGVPuntosCableApoyoEspecial.Cells(10).Value)
                    APuntoCableEspecial.SetDesnivelPosterior(RFilaDGVPuntosCableApoyoEspecial.Cells(11).Value)
                    APuntoCableEspecial.SetDesnivelDerivacion(RFilaDGVPuntosCableApoyoEspecial.Cells(12).Value)

                    ' The grid shows levels starting at 1, and the point stores them starting at
                    ' 0: 2 becomes 1. Going through CDbl accepts a decimal string before
                    ' truncating to Integer.
                    APuntoCable.SetNivel(CInt(CDbl(RFilaDGVPuntosCableApoyoEspecial.Cells(13).Value) - 1))
                    ' Stores the crossarm as its position in MOV_CRUCETAS_APOYOS_ESPECIALES, which
                    ' is -1 when the cell text is not in the array.
                    APuntoCableEspecial.SetPosCruceta(Array.IndexOf(MOV_CRUCETAS_APOYOS_ESPECIALES, RFilaDGVPuntosCableApoyoEspecial.Cells(14).Value))

                    APuntoCable.SetCamposApoyoEspecial(APuntoCableEspecial)
                Else
                    ' A non-special support drops any special fields left from an earlier special
                    ' function.
                    APuntoCable.SetCamposApoyoEspecial(Nothing)
                End If
                If DGVAbaniqueoAutomatico.Rows.Count > k Then
                    ' Column 1 of the fanning grid is a point number starting at 1. It is stored
                    ' as an index starting at 0.
                    apoyoClonado.GetVectorAbaniqueo()(k) = DGVAbaniqueoAutomatico.Rows(k).Cells(1).Value - 1
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles a change of function. It adjusts the security list and the height text, stores the
    ''' new function, rebuilds points and grids, and refreshes the arrangement list when the
    ''' special-support state may have changed.
    ''' </summary>
    Private Sub ModificarFuncionApoyo(sender As Object, e As EventArgs)
        Dim indexFuncionNL_Nuevo As Integer
        ' In NL mode the remembered value is a type position, so it is mapped to its function.
        ' Otherwise the remembered value is already the function index.
        Dim indexFuncionNL_Antiguo As Integer = If(General.EsModoNL, General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexFuncionOTipoNL_OLD).GetFuncion, indexFuncionOTipoNL_OLD)
        Dim indexFuncionNuevo As Integer
        If General.EsModoNL Then
            indexFuncionNL_Nuevo = General.GetParametrosDeCalculo.GetPosicionTipoApoyoNL(CBFuncion.Text)
            indexFuncionNuevo = General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexFuncionNL_Nuevo).GetFuncion
        Else
            indexFuncionNuevo = Array.IndexOf(FUNCIONES_APOYOS, CBFuncion.Text)
        End If

        If Not General.EsModoNL Then
            ' Function 5 of FUNCIONES_APOYOS has no security class, so the list is emptied and
            ' disabled. Other functions refill it and reselect the previous security index, with
            ' -1 raised to 0.
            If CBFuncion.Text.Equals(FUNCIONES_APOYOS(5)) Then
                CBSeguridad.Text = ""
                CBSeguridad.Items.Clear()
                CBSeguridad.SelectedIndex = -1
                CBSeguridad.Enabled = False
            Else
                CBSeguridad.Enabled = True
                CBSeguridad.Text = ""
                CBSeguridad.Items.Clear()
                For Each s As String In SEGURIDAD_APOYOS
                    CBSeguridad.Items.Add(s)
                Next
                CBSeguridad.SelectedIndex = MaxDouble(Me.indexSeguridad_OLD, 0)
            End If
        End If
        ' Leaving function 0 removes the suspension length from the height text. Returning to
        ' function 0 sets the function first, so GetLSuspMaxima is evaluated for the new function
        ' before the length is added back. For example, 12 becomes 11.2 with a length of 0.8.
        If indexFuncionNL_Antiguo = 0 AndAlso indexFuncionNuevo <> 0 Then
            TBAlturaUtil.Text -= apoyoClonado.GetLSuspMaxima(False)
        ElseIf indexFuncionNL_Antiguo <> 0 AndAlso indexFuncionNuevo = 0 Then
            apoyoClonado.SetIndexFuncion(indexFuncionNuevo)
            TBAlturaUtil.Text += apoyoClonado.GetLSuspMaxima(False)
        End If
        If General.EsModoNL Then
            apoyoClonado.SetIndexTipoYFuncionApoyoNL(indexFuncionNL_Nuevo)
        Else
            apoyoClonado.SetIndexFuncion(indexFuncionNuevo)
        End If
        ' Points are adapted and grids refreshed before GuardarPuntosCable, so the stored points
        ' match the rebuilt grids before the next support's fanning is recalculated.
        AdaptarNumeroPuntosCables()
        SincronizarHabilBotonesABCGHConCoordenadas(True)
        ActualizarBotonesCargarGuardarCabeza()
        CalcularNEnApoyo()
        VisibilidadDGV()
        GuardarPuntosCable()
        ' A value of -1 means the next support has no cable points to fan towards.
        If maxPuntoCableApoyoSiguiente <> -1 Then
            apoyoSig.ActualizarAbaniqueoEnApoyoAnterior(apoyoClonado, False)
            ActualizarAbaniqueoEnDGV()
        End If

        ' The arrangement list depends on whether the support is special. It is rebuilt when the
        ' new or the old function is special: the NL type flag in NL mode, index 4 otherwise. The
        ' previous arrangement is kept if it still exists, otherwise the first item is selected.
        If (General.EsModoNL AndAlso (General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexFuncionNL_Nuevo).GetEsApoyoEspecial OrElse General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexFuncionOTipoNL_OLD).GetEsApoyoEspecial)) OrElse
            (Not General.EsModoNL AndAlso (indexFuncionNuevo = 4 OrElse indexFuncionNL_Antiguo = 4)) Then
            Dim armadoAnterior As String = CBArmado.Text
            ActualizarArmadosEnComboBox()
            Dim posArmado = CBArmado.FindStringExact(armadoAnterior)
            CBArmado.SelectedIndex = If(posArmado >= 0, posArmado, 0)
        End If

        Representar()
        ' Remembered in the same form that the first lines of this handler expect: a type position
        ' in NL mode, a function index otherwise.
        indexFuncionOTipoNL_OLD = If(General.EsModoNL, indexFuncionNL_Nuevo, indexFuncionNuevo)
        sender.focus()
    End Sub
    ''' <summary>
    ''' Fills the arrangement list from the number of phases minus 3. Three phases give items 0 to
    ''' 5, plus 6 to 9 for special supports. Six phases give 6 to 9, and nine phases give 10. Every
    ''' count ends with item 11, so any other phase count offers only that item.
    ''' </summary>
    Public Sub ActualizarArmadosEnComboBox()
        CBArmado.Items.Clear()
        Select Case General.GetDatosGenerales.GetNumFases - 3

            Case 0 'CREAR TIPOS DE CABEZA PARA n = 0

                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(0))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(1))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(2))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(3))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(4))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(5))
                If apoyoClonado.EsApoyoEspecial Then
                    CBArmado.Items.Add(CRUCETA_PREDOMINANTE(6))
                    CBArmado.Items.Add(CRUCETA_PREDOMINANTE(7))
                    CBArmado.Items.Add(CRUCETA_PREDOMINANTE(8))
                    CBArmado.Items.Add(CRUCETA_PREDOMINANTE(9))
                End If

            Case 3  'CREAR TIPOS DE CABEZA PARA n = 1

                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(6))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(7))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(8))
                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(9))

            Case 6   'CREAR TIPOS DE CABEZA PARA n = 2, esto es si el numero de fases fuera 9 que no se si tendria sentido

                CBArmado.Items.Add(CRUCETA_PREDOMINANTE(10))

        End Select
        CBArmado.Items.Add(CRUCETA_PREDOMINANTE(11)) 'Este ultimo siempre es el usuario, siempre va
    End Sub

    ''' <summary>
    ''' Handles a change of arrangement. The direction selector is shown only for the first
    ''' predominant circuit with arrangement 0 or 5 of CRUCETA_PREDOMINANTE.
    ''' </summary>
    Private Sub ModificarArmadoApoyo(sender As Object, e As EventArgs)
        If CBCircuitoPredominante.SelectedIndex = 0 Then
            Select Case Array.IndexOf(CRUCETA_PREDOMINANTE, CBArmado.Text)
                Case 0, 5
                    CBSentido.Visible = True
                    LSentido.Visible = True
                    CBSentido.SelectedIndex = apoyoClonado.GetIndexSentido
                Case Else
                    CBSentido.Visible = False
                    LSentido.Visible = False
            End Select
        Else
            CBSentido.Visible = False
            LSentido.Visible = False
        End If
        ' The index is set and the point count adapted before ActualizarArmadoYPuntosCables
        ' recomputes the points with the chosen direction. After that the grids are refreshed and
        ' written back.
        apoyoClonado.SetIndexArmado(GetIndexArmado())
        AdaptarNumeroPuntosCables()
        apoyoClonado.ActualizarArmadoYPuntosCables(GetIndexArmado(), CBSentido.SelectedIndex, False, False)
        ActualizarDGVCoordPuntosCables()
        SincronizarHabilBotonesABCGHConCoordenadas(True)
        ActualizarNivelesYCrucetasEnDGV()
        ActualizarBotonesCargarGuardarCabeza()
        ' Unlike the function handler, the next support's fanning is updated here only when
        ' automatic fanning is checked.
        If CBAbaniqueoAutomatico.Checked AndAlso (maxPuntoCableApoyoSiguiente <> -1) Then
            apoyoSig.ActualizarAbaniqueoEnApoyoAnterior(apoyoClonado, False)
            ActualizarAbaniqueoEnDGV()
        End If
        GuardarPuntosCable()
        ActualizarBotonesNavegador()
        Representar()
        CBArmado.Focus()
    End Sub

    ''' <summary>
    ''' Shows only the grid that matches the support kind, then refreshes the buttons and the
    ''' editability of the fanning grid, both of which depend on that kind.
    ''' </summary>
    Public Sub VisibilidadDGV()
        If apoyoClonado.EsApoyoEspecial Then
            DGVPuntosCable.Visible = False
            DGVPuntosCableEspeciales.Visible = True
        Else
            DGVPuntosCableEspeciales.Visible = False
            DGVPuntosCable.Visible = True
        End If
        ActualizarBotonesNavegador()
        ReadOnlyDGVAbaniqueo()
    End Sub

#End Region

#Region "Metodos Privados"

    ''' <summary>
    ''' The fanning grid is editable only when automatic fanning with next-support points is not
    ''' active, no catalogue support is selected, and a next support exists. Even then its first
    ''' column stays read-only. Every other case falls through to read-only.
    ''' </summary>
    Private Sub ReadOnlyDGVAbaniqueo()
        If maxPuntoCableApoyoSiguiente <> -1 AndAlso apoyoClonado.GetAbaniqueoAutomatico Then
        ElseIf apoyoClonado.GetHayApoyoSeleccionado Then
        ElseIf apoyoSig Is Nothing Then
        Else
            DGVAbaniqueoAutomatico.ReadOnly = False
            DGVAbaniqueoAutomatico.Columns(0).ReadOnly = True
            Exit Sub
        End If
        DGVAbaniqueoAutomatico.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Adding points is allowed only for a special support whose EsArmadoNingunoAnteriores is true,
    ''' while cantons need no recalculation. Deleting also needs more special rows than
    ''' GetTotalCables, so the row count never drops below the total cables.
    ''' </summary>
    Public Sub ActualizarBotonesNavegador()
        If Not General.GetHayQueCalcularCantones AndAlso apoyoClonado.EsApoyoEspecial AndAlso apoyoClonado.EsArmadoNingunoAnteriores Then
            BAgregarNuevoPuntoCable.Enabled = True
            If DGVPuntosCableEspeciales.Rows.Count > General.GetDatosGenerales.GetTotalCables Then
                BEliminarPuntoCable.Enabled = True
            Else
                BEliminarPuntoCable.Enabled = False
            End If
        Else
            BEliminarPuntoCable.Enabled = False
            BAgregarNuevoPuntoCable.Enabled = False
        End If
    End Sub

#End Region

End Class
