' Fills the support-editing form from the cloned support `apoyoClonado` at position `posApoyo`,
' reading the shared support list, the pending edits in `listadoApoyosModificados` and the global
' configuration in `General`. Data flows one way, from the clone and configuration into combo
' boxes, text boxes and visibility flags. It also records the original function, safety and
' selected-catalog-row values in form fields. Whether a catalog support is selected decides which
' controls stay editable. Two small helpers report whether images should be drawn and empty the
' four grids.
Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charting
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MPerfiles
Imports PosteWin_v4._0.MClases_Genericas_NL

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo contents must be loaded before their SelectedIndex or Text is set.
    ''' CBCircuitoPredominante is therefore set first, because the armado mapping further down reads
    ''' its SelectedIndex.
    ''' </summary>
    Private Sub CargarBotonesYListasDesplegables()

        Dim angulo As Double, denomFamiliaApoyo As String, denomDenomApoyo As String, denomDenArmado As String

        ' Keeps the function text the support had before editing, looked up in FUNCIONES_APOYOS by
        ' the clone's function index.
        FuncionAntigua = FUNCIONES_APOYOS(apoyoClonado.GetIndexFuncion)

        ' Keeps the catalog row chosen when the form opened, or Nothing when the clone has no
        ' selected support.
        If apoyoClonado.GetHayApoyoSeleccionado Then apoyoSeleccionadoInicialDR = apoyoClonado.GetDataTableApoyosSeleccionados().Rows.Item(apoyoClonado.GetIndexApoyoSeleccionado) Else apoyoSeleccionadoInicialDR = Nothing

        ' The last support has no next support, so -1 marks that there are no next-support cable
        ' points.
        If posApoyo = General.GetListadoApoyos.Count - 1 Then 'si es el ultimo apoyo
            maxPuntoCableApoyoSiguiente = -1
            apoyoSig = Nothing
        Else
            ' A pending, uncommitted version of the next support in listadoApoyosModificados takes
            ' priority over the stored list, so its cable point count reflects current edits.
            If listadoApoyosModificados.ContainsKey(posApoyo + 1) Then
                apoyoSig = listadoApoyosModificados.Item(posApoyo + 1)
            Else
                apoyoSig = General.GetListadoApoyos.Item(posApoyo + 1)
            End If
            maxPuntoCableApoyoSiguiente = apoyoSig.GetVectorPuntosCable.Count
        End If

        'CARGA DATOS GENERALES DEL APOYO

        'tbDenominacion
        TBDenominacion.Text = apoyoClonado.GetDenominacion

        'cbFuncion y cbSeguridad
        CBFuncion.Items.Clear()
        ' The text is blanked before the items are cleared so no stale safety value remains
        ' displayed.
        CBSeguridad.Text = ""
        CBSeguridad.Items.Clear()
        ' In NL mode the safety combo is hidden and the protection-angle checkbox is shown
        ' instead.
        If General.EsModoNL() Then 'las combos de funcion y seguridad tendrán entradas de tipo NL
            LSeguridad.Visible = False
            CBSeguridad.Visible = False
            CBCumplirAngProteccion.Visible = True
            Dim tipo As Integer
            ' tipo 0 marks the first or last support and tipo 1 any intermediate one.
            If posApoyo = 0 OrElse posApoyo = General.GetListadoApoyos.Count - 1 Then 'Si es el primer o ultimo poste
                tipo = 0
            Else
                tipo = 1
            End If

            ' For intermediate supports every NL type and function is added without filtering.
            If tipo <> 0 Then
                For Each tFNL As CTipoFuncionApoyoNL In General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL 'cargamos solo los tipos intermedios
                    CBFuncion.Items.Add(tFNL.GetDenominacion)
                Next

            Else
                ' First and last supports only get the types flagged as line start/end.
                For Each tFNL As CTipoFuncionApoyoNL In General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL 'cargamos solo los tipos aislados inicio o fin
                    If tFNL.GetEsInicioFinDeLinea Then CBFuncion.Items.Add(tFNL.GetDenominacion)
                Next

            End If
            ' The text is taken from the full NL list by the clone's stored index, not from the
            ' combo position, because the combo may hold a filtered subset.
            CBFuncion.Text = General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(apoyoClonado.GetIndexTipoYFuncionApoyoNL).GetDenominacion
            CBCumplirAngProteccion.Checked = apoyoClonado.GetCumplirAnguloProteccion()

        Else 'no modo NL
            CBCumplirAngProteccion.Visible = False
            LSeguridad.Visible = True
            CBSeguridad.Visible = True

            ' Functions 0 to 2 are only offered for intermediate supports. End supports start at
            ' index 3. `And` evaluates both comparisons.
            If posApoyo <> 0 And posApoyo <> General.GetListadoApoyos.Count - 1 Then 'Si no es el primer o ultimo poste
                For i = 0 To 2
                    CBFuncion.Items.Add(FUNCIONES_APOYOS(i))
                Next
            End If

            For i = 3 To FUNCIONES_APOYOS.Count - 1
                CBFuncion.Items.Add(FUNCIONES_APOYOS(i))
            Next
            CBFuncion.Text = apoyoClonado.GetTextFuncion()

            ' Function index 5 leaves the safety combo empty and disabled. Any other function
            ' fills it from SEGURIDAD_APOYOS and selects the stored safety index.
            If apoyoClonado.GetIndexFuncion = 5 Then
                CBSeguridad.SelectedIndex = -1
                CBSeguridad.Enabled = False

            Else
                For Each seg As String In SEGURIDAD_APOYOS
                    CBSeguridad.Items.Add(seg)
                Next
                CBSeguridad.SelectedIndex = apoyoClonado.GetIndexSeguridad()
                CBSeguridad.Enabled = True

            End If
        End If

        ' These old values are kept for comparison after editing. In NL mode the NL type index is
        ' stored in place of the function index.
        indexFuncionOTipoNL_OLD = If(General.EsModoNL, apoyoClonado.GetIndexTipoYFuncionApoyoNL(), apoyoClonado.GetIndexFuncion())
        indexSeguridad_OLD = apoyoClonado.GetIndexSeguridad

        'cbCircuitoPredominante
        CBCircuitoPredominante.SelectedIndex = apoyoClonado.GetIndexCircuitoPredominante

        'cbArmado
        ActualizarArmadosEnComboBox()

        ' For circuits 0 to 2 the stored armado index maps directly to the combo. For circuit 3
        ' the combo index is offset by the phase count. With 6 phases (6-3=3), a stored index of 8
        ' selects combo item 2. Any other circuit index leaves the armado selection unset here.
        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2 'monofasico, bifasico, trifasico
                CBArmado.SelectedIndex = apoyoClonado.GetIndexArmado
            Case 3 'tramo
                Select Case General.GetDatosGenerales.GetNumFases - 3
                    Case 0
                        CBArmado.SelectedIndex = apoyoClonado.GetIndexArmado
                    Case 3
                        CBArmado.SelectedIndex = apoyoClonado.GetIndexArmado - 6
                    Case 6
                        CBArmado.SelectedIndex = apoyoClonado.GetIndexArmado - 10
                    Case Else
                        CBArmado.SelectedIndex = apoyoClonado.GetIndexArmado - 11
                End Select
        End Select

        'LAngulo y TBAngulo
        angulo = apoyoClonado.GetAnguloSexDesvio
        ' The stored angle is a sexagesimal deviation. It is converted to centesimal first, then
        ' to the comprised angle using the same magnitude flag, and the label is built to match,
        ' e.g. "Ángulo (Cent.,Comp.)".
        If General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
            LAngulo.Text = "Ángulo(Sexag.,"
        Else
            angulo = SexagACent(angulo)
            LAngulo.Text = "Ángulo (Cent.,"
        End If
        If General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio Then
            LAngulo.Text = LAngulo.Text & "Desvio)"
        Else
            angulo = DesvioAComprendido(General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal(), angulo)
            LAngulo.Text = LAngulo.Text & "Comp.)"
        End If
        TBAngulo.Text = Math.Round(angulo, 2)

        ' On a closed route N is shown directly. Otherwise CalcularNEnApoyo must return True
        ' first, and the field is left blank when it fails.
        If FPlanos.GetPerfil.GetTrazadoCerrado Then
            TBN.Text = Math.Round(apoyoClonado.GetN, 4)
        Else
            If FPlanos.GetPerfil.CalcularNEnApoyo(posApoyo, Nothing) Then
                TBN.Text = Math.Round(apoyoClonado.GetN, 4)
            Else
                TBN.Text = ""
            End If
        End If

        'tbAlturaUtil
        TBAlturaUtil.Text = Math.Round(apoyoClonado.GetAlturaUtil, 2)

        'tbVanoAnterior
        If apoyoClonado.GetCatenariaIZQ(-2) IsNot Nothing Then
            ' When a left catenary exists its span is shown. Otherwise the span is the difference
            ' of distances to origin, e.g. 350.4 - 200.1 = 150.3.
            TBVanoAnterior.Text = Math.Round(apoyoClonado.GetCatenariaIZQ(-2).GetVano, 2)
        Else
            If posApoyo > 0 Then
                ' The previous support is read from the stored list, not from
                ' listadoApoyosModificados.
                TBVanoAnterior.Text = Math.Round(apoyoClonado.GetDistanciaOrigen - General.GetListadoApoyos.Item(posApoyo - 1).GetDistanciaOrigen, 2)
            Else 'primer apoyo
                TBVanoAnterior.Text = ""
            End If
        End If

        'tbVanoPosterior
        If apoyoClonado.GetCatenariaDER(-2) IsNot Nothing Then
            TBVanoPosterior.Text = Math.Round(apoyoClonado.GetCatenariaDER(-2).GetVano, 2)
        Else
            If posApoyo < General.GetListadoApoyos.Count - 1 Then
                ' Same fallback as the previous span, using the next support in the stored list.
                TBVanoPosterior.Text = Math.Round(General.GetListadoApoyos.Item(posApoyo + 1).GetDistanciaOrigen - apoyoClonado.GetDistanciaOrigen, 2)
            Else 'ultimo apoyo
                TBVanoPosterior.Text = ""
            End If
        End If

        'tbDistOrigen 
        TBDistOrigen.Text = Math.Round(apoyoClonado.GetDistanciaOrigen, 2)

        'tbAnguloDesvioCadena 
        TBAnguloDesvioCadena.Text = Math.Round(apoyoClonado.GetMayorAnguloDesvioCadena, 2)

        'cbKTerreno 
        CBKTerreno.SelectedIndex = apoyoClonado.GetIndexKTerreno

        'tbAlfaTerreno 
        TBAlfaTerreno.Text = Math.Round(apoyoClonado.GetAlfaTerreno, 2)

        'tbSigmaTerreno 
        TBSigmaTerreno.Text = Math.Round(apoyoClonado.GetSigmaTerreno, 2)

        'tbDistanciaEntreFases 
        TBDistanciaEntreFases.Text = Math.Round(apoyoClonado.GetDistanciaEntreFasesMaxima, 2)

        'rtbComentario
        RTBComentario.Text = If(String.IsNullOrEmpty(apoyoClonado.GetComentario), "", apoyoClonado.GetComentario)

        ActualizarDatosCabezaApoyo()

        ' H is shown when there is at least one predominant earth cable, and J only when there are
        ' exactly two.
        If General.GetDatosGenerales.GetNumPredCablesTierra > 0 Then
            TBH.Visible = True
            LH.Visible = True
        Else
            TBH.Visible = False
            LH.Visible = False
        End If

        If General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
            TBJ.Visible = True
            LJ.Visible = True
        Else
            TBJ.Visible = False
            LJ.Visible = False
        End If

        'tbDistMinFases.Text
        TBDistMinFases.Text = apoyoClonado.GetDistMinFases

        '*****************************************************

        'CARGA DEL APOYO ELEGIDO

        If apoyoClonado.GetHayApoyoSeleccionado Then
            'cargamos los datos del vector DR
            Dim apElegidoDR As DataRow = apoyoClonado.GetDataTableApoyosSeleccionados.Rows(apoyoClonado.GetIndexApoyoSeleccionado)

            ' The family, denomination and armado combos are filled from the selected catalog
            ' row's columns. A DBNull armado clears and disables its combo.
            CargarDistinctFamiliaApoyoElegido(apElegidoDR.Item("Familia"))
            CargarDistinctDenominacionApoyoElegido(apElegidoDR.Item("Denominación"))

            If Not IsDBNull(apElegidoDR.Item("Den armado")) Then
                CargarDistinctDenArmadoApoyoElegido(apElegidoDR.Item("Den armado"), True)
                CBDenomArmadoApElegido.Enabled = True
            Else
                CBDenomArmadoApElegido.Items.Clear()
                CBDenomArmadoApElegido.Enabled = False
            End If

            ActualizarAlturaYTipoCrucetaApoyoElegido(apElegidoDR)

            ' With a catalog support selected, the head geometry (A, B, C, G, H, J, minimum phase
            ' distance, cable point grid) is locked. Design inputs are disabled, leaving only the
            ' catalog choice combos and the reset button active.
            HabilitarABCGHJ(False)
            TBDistMinFases.Enabled = False

            BResetApoyoElegido.Enabled = True

            LFamiliaApoyoElegido.Enabled = True
            CBFamiliaApoyoElegido.Enabled = True

            LDenomApoyoElegido.Enabled = True
            CBDenomApoyoElegido.Enabled = True

            LAlturaApoyoElegido.Enabled = True
            CBAlturaApoyoElegido.Enabled = True

            LDenomArmadoApElegido.Enabled = True
            LTipoCrucetaApElegido.Enabled = True
            TBTipoCrucetaApElegido.Enabled = False

            ReadOnlyDGV(True)

            'demás controles inactivos
            CBSeguridad.Enabled = False
            TBAlturaUtil.Enabled = False
            CBAbaniqueoAutomatico.Enabled = False
            CBArmado.Enabled = False
            CBFuncion.Enabled = False
            CBSentido.Enabled = False
            BAgregarNuevoPuntoCable.Enabled = False
            BEliminarPuntoCable.Enabled = False
            GBTerrenoPredominante.Enabled = False
            BCargarCabeza.Enabled = False
        Else
            ' Without a selected catalog support, the catalog-choice views are disabled instead.
            DeshabilitarViewsApoyoElegido()
        End If

        'campos de cadena 
        If apoyoClonado.GetIndexCircuitoPredominante = 0 Then 'circuito monofasico
            ' The direction combo is shown only for a single-phase circuit with armado 0 or 5. Its
            ' index is set below whether or not it is visible.
            Select Case apoyoClonado.GetIndexArmado
                Case 0, 5 '1H izq simple y equilibrado al tresbolillo
                    LSentido.Visible = True
                    CBSentido.Visible = True
                Case Else
                    LSentido.Visible = False
                    CBSentido.Visible = False
            End Select
        Else
            LSentido.Visible = False
            CBSentido.Visible = False
        End If
        CBSentido.SelectedIndex = apoyoClonado.GetIndexSentido

        'BCargarCabeza, BGuardarCabeza 
        ActualizarBotonesCargarGuardarCabeza()

        'botones ir apoyo ant y sig 
        BIrAnterior.Enabled = If(posApoyo > 0, True, False)
        ' The navigation buttons are enabled only when a previous or next support exists in the
        ' stored list.
        BIrSiguiente.Enabled = If(posApoyo < General.GetListadoApoyos.Count - 1, True, False)

    End Sub
    ''' <summary>
    ''' Images are drawn only when the sections do not need recalculating.
    ''' </summary>
    Public Function HayQueRepresentarImagenes() As Boolean
        Return Not General.GetHayQueCalcularCantones
    End Function
    ''' <summary>
    ''' Removes the rows from all four grids while keeping their columns.
    ''' </summary>
    Private Sub VaciarDGVs()
        DGVPuntosCable.Rows.Clear()
        DGVPuntosCableEspeciales.Rows.Clear()
        DGVAbaniqueoAutomatico.Rows.Clear()
        DGVCoordPuntosCables.Rows.Clear()
    End Sub

End Class
