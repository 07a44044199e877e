' Edits one non-linear conductor in a line through a modal dialog. ShowDialog fills the insulator
' lists from the global list of insulators in the line, then either resets the fields or loads
' them from the conductor. Only after that does it hook the Lineal radio button, whose handler
' writes the mode to the conductor at once and redraws the strand fields. Aceptar checks the cable
' count and writes the form back through GuardarDatos. Any other close puts the original mode
' back. FormClosing unhooks the handler, so the next ShowDialog can hook it again without doubling
' it.
Option Compare Text

Public Class FPropiedadesConductorNLSeleccionado_NL

    ''' <summary>
    ''' The conductor given to ShowDialog. GuardarDatos and the Lineal handler write to it directly,
    ''' and every field shown is read from it.
    ''' </summary>
    Private conductorNLEnLinea As CConductorNL = Nothing
    ''' <summary>
    ''' The same form instance can be shown many times, so this keeps scaling to the first Load.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Chooses between resetting and loading the fields. It also decides whether the insulator
    ''' buttons look up the combo text or use the insulators stored on the conductor.
    ''' </summary>
    Private esNuevo As Boolean = False

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Activamos el doble búffer
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' The cable-function list is filled once here rather than on each ShowDialog, so reusing
        ' the form does not duplicate its items.
        CargarEstructuras()
    End Sub

    Private Sub CargarEstructuras()
        For Each nombreFuncionCable As String In MConfiguracion.FUNCION_CABLE
            CBFuncionCable.Items.Add(nombreFuncionCable)
        Next
    End Sub

    Private Sub FPropiedadesConductorSeleccionado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Fading runs on every Load. Scaling runs only the first time, because a second pass would
        ' scale the already scaled controls again.
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Public Overloads Function ShowDialog(ByRef conductorNLEnLinea As CConductorNL, ByVal esNuevo As Boolean) As DialogResult

        ' Both flags must be stored before the fields are filled, since the filling methods and
        ' the insulator buttons read them.
        Me.esNuevo = esNuevo
        Me.conductorNLEnLinea = conductorNLEnLinea
        ' Kept so the mode can be restored on cancel, because the Lineal handler changes the
        ' conductor before Aceptar is pressed.
        Dim esLinealOriginal As Boolean = conductorNLEnLinea.GetEsLineal()

        ' The combos must be refilled before the reset or load step picks an index or text in
        ' them.
        RellenarComboBox()

        If esNuevo Then
            ResetearCamposParaConductorNuevo()
        Else
            CargarCamposDeConductorExistente()
        End If

        TBNumCablesLinea.Select()

        ' Hooked only after the fields are filled, so setting the radio buttons while loading does
        ' not write to the conductor or redraw twice.
        AddHandler RBLineal.CheckedChanged, AddressOf actualizarPropiedadesSegunLineal

        ' This call takes no arguments, so it runs the inherited modal Form.ShowDialog and not
        ' this overload.
        Dim resultado As DialogResult = Me.ShowDialog
        If resultado <> Windows.Forms.DialogResult.OK Then
            Me.conductorNLEnLinea.SetEsLineal(esLinealOriginal)
        End If
        Return resultado

    End Function

    Private Sub CargarCamposDeConductorExistente()

        ' The radio buttons are set before the property fields are filled, because that filling
        ' branches on RBLineal.Checked.
        RBLineal.Checked = conductorNLEnLinea.GetEsLineal()
        RBNoLineal.Checked = (Not conductorNLEnLinea.GetEsLineal())

        RBAluEnCompresion.Checked = (Not conductorNLEnLinea.GetAluminioNOEnCompresion())
        RBAluNOEnCompresion.Checked = (conductorNLEnLinea.GetAluminioNOEnCompresion())

        TBNumCablesLinea.Text = conductorNLEnLinea.GetNumCables()
        CBFuncionCable.SelectedIndex = conductorNLEnLinea.GetIndexFuncionCable()

        CBAisladoresAmarre.Enabled = True
        CBAisladoresAmarre.Text = conductorNLEnLinea.GetAisladorAmarre().GetDenominacion()
        BAisladorAmarre.Enabled = True

        CBAisladoresSuspension.Enabled = True
        CBAisladoresSuspension.Text = conductorNLEnLinea.GetAisladorSuspension().GetDenominacion()
        BAisladorSuspension.Enabled = True

        BAceptar.Enabled = True

        RellenarCamposPropiedadesConductor()

    End Sub

    Private Sub ResetearCamposParaConductorNuevo()

        ' A count of 0 is what VerificarCamposCorrectos rejects, so a new conductor cannot be
        ' accepted until the user enters a real count.
        TBNumCablesLinea.Text = 0
        ' This assumes MConfiguracion.FUNCION_CABLE has at least one entry.
        CBFuncionCable.SelectedIndex = 0
        RBNoLineal.Checked = True
        RBAluEnCompresion.Checked = True

        ' Both combos hold the same list, so checking one count covers both. With no insulators in
        ' the line, Aceptar stays disabled and a new conductor cannot be saved.
        If CBAisladoresAmarre.Items.Count > 0 Then

            CBAisladoresAmarre.SelectedIndex = 0
            CBAisladoresAmarre.Enabled = True
            BAisladorAmarre.Enabled = True

            CBAisladoresSuspension.SelectedIndex = 0
            CBAisladoresSuspension.Enabled = True
            BAisladorSuspension.Enabled = True

            BAceptar.Enabled = True

        Else

            CBAisladoresAmarre.SelectedIndex = -1
            CBAisladoresAmarre.Enabled = False
            BAisladorAmarre.Enabled = False

            CBAisladoresSuspension.SelectedIndex = -1
            CBAisladoresSuspension.Enabled = False
            BAisladorSuspension.Enabled = False

            BAceptar.Enabled = False

        End If

        RellenarCamposPropiedadesConductor()

    End Sub

    Private Sub GuardarDatos()

        conductorNLEnLinea.SetEsLineal(RBLineal.Checked)
        ' The text is converted implicitly. ValidarCaracter lets a decimal comma through, so the
        ' text may hold a fraction.
        conductorNLEnLinea.SetNumCables(TBNumCablesLinea.Text)
        conductorNLEnLinea.SetIndexFuncionCable(CBFuncionCable.SelectedIndex)
        conductorNLEnLinea.SetAisladorAmarre(BuscarAisladorPorNombre(CBAisladoresAmarre.Text))
        conductorNLEnLinea.SetAisladorSuspension(BuscarAisladorPorNombre(CBAisladoresSuspension.Text))

        ' The flag can be True only in non-linear mode with the second aluminium option chosen. A
        ' linear conductor always stores False. The strand coefficients are not written here, so
        ' the zeros shown in linear mode never reach the conductor.
        conductorNLEnLinea.SetAluminioNOEnCompresion(If((Not RBLineal.Checked) AndAlso RBAluNOEnCompresion.Checked, True, False))

    End Sub

    Private Function BuscarAisladorPorNombre(ByVal nombreAislador As String) As CAislador
        Dim aisladorEncontrado As CAislador = Nothing
        Dim i As Integer = 0

        ' A linear search over the global list that stops at the first denomination that matches.
        ' It returns Nothing when nothing matches, for example when the combo text is empty.
        ' String.Equals is not affected by Option Compare Text, so the match is case-sensitive.
        Do While aisladorEncontrado Is Nothing And i < MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea.Count
            If MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea.Item(i).GetDenominacion.Equals(nombreAislador) Then
                aisladorEncontrado = MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea.Item(i)
            Else
                i += 1
            End If
        Loop

        Return aisladorEncontrado
    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If VerificarCamposCorrectos() Then
            GuardarDatos()
            ' On a modal form, setting DialogResult closes it. If validation fails, nothing is
            ' saved and the dialog stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBNumCablesLinea.KeyPress
        ' The point becomes the decimal comma. Only digits, the comma and backspace get through,
        ' so a minus sign cannot be typed.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        Else
            If (Not e.KeyChar = ",") AndAlso (Not e.KeyChar = vbBack) AndAlso (Not Char.IsNumber(e.KeyChar)) Then
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBNumCablesLinea.Leave
        ' Skipped while Cancelar has focus, so the user can leave the dialog without first
        ' correcting the field.
        If Not BCancelar.Focused Then
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Valor inválido")
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub

    Private Sub RellenarCamposPropiedadesConductor()

        With conductorNLEnLinea
            TBNombre.Text = .GetNombre()
            TBTipo.Text = .GetTipo()
            TBSeccion.Text = .GetSeccion()
            TBDiamExt.Text = .GetDiametroExterior()
            TBPesoUnitario.Text = .GetPesoUnitario()
            TBCargaRotura.Text = .GetCargaDeRotura()
            TBTemperaturaReferencia.Text = .GetTemperaturaReferencia()
        End With

        RellenarCamposPropiedadesConductorSegunSeaLinealoNo()

    End Sub

    Private Sub RellenarCamposPropiedadesConductorSegunSeaLinealoNo()
        Dim dato As Double

        With conductorNLEnLinea

            ' If all five stress-strain and all five creep coefficients of the outer strands are
            ' zero, there is no curve for non-linear mode. Linear is then forced and the
            ' non-linear option disabled. When the handler is hooked, this forced check raises it
            ' again. That second pass finds Lineal already checked and does not come back here.
            If .GetHilosExt_EsfDef_A()(0) = 0 AndAlso _
               .GetHilosExt_EsfDef_A()(1) = 0 AndAlso _
               .GetHilosExt_EsfDef_A()(2) = 0 AndAlso _
               .GetHilosExt_EsfDef_A()(3) = 0 AndAlso _
               .GetHilosExt_EsfDef_A()(4) = 0 AndAlso _
               .GetHilosExt_Fluencia_C()(0) = 0 AndAlso _
               .GetHilosExt_Fluencia_C()(1) = 0 AndAlso _
               .GetHilosExt_Fluencia_C()(2) = 0 AndAlso _
               .GetHilosExt_Fluencia_C()(3) = 0 AndAlso _
               .GetHilosExt_Fluencia_C()(4) = 0 Then
                RBNoLineal.Enabled = False
                RBLineal.Checked = True
            Else
                RBNoLineal.Enabled = True
            End If

            If RBLineal.Checked Then

                ' Linear mode shows one combined strand. The moduli add up, and the thermal
                ' coefficient is the average weighted by each modulus, shown ×10⁶ to four
                ' decimals. Example: moduli 50000 and 20000 give 70000. Coefficients 23e-6 and
                ' 11.5e-6 give 23·5/7 + 11.5·2/7 = 19.7143.
                dato = .GetHilosExt_ModuloElast() + .GetHilosInt_ModuloElast()
                TBHiloExt_ModElast.Text = dato
                TBHiloExt_CoefDilTerm.Text = Math.Round(((.GetHilosExt_CoefDilTerm() * (.GetHilosExt_ModuloElast() / dato)) + (.GetHilosInt_CoefDilTerm() * (.GetHilosInt_ModuloElast() / dato))) * 1000000.0, 4)
                ' Se pone a 0 dada su inicïalización
                TBHilosExt_EsfDef_a0.Text = 0
                TBHilosExt_EsfDef_a1.Text = 0
                TBHilosExt_EsfDef_a2.Text = 0
                TBHilosExt_EsfDef_a3.Text = 0
                TBHilosExt_EsfDef_a4.Text = 0
                ' Se pone a 0 dada su inicïalización
                TBHilosExt_Fluencia_c0.Text = 0
                TBHilosExt_Fluencia_c1.Text = 0
                TBHilosExt_Fluencia_c2.Text = 0
                TBHilosExt_Fluencia_c3.Text = 0
                TBHilosExt_Fluencia_c4.Text = 0

                ' The checkbox and the visibility of the inner-strand controls still follow the
                ' conductor, but in linear mode those boxes show only zeros.
                CBHilosIntExt_Diferentes.Checked = .GetHilos_Int_Ext_Diferentes()
                VisibilidadHilosInteriores(CBHilosIntExt_Diferentes.Checked)
                ' =================== [ empiezan variables de hilos interiores ] ===================
                ' Se pone a 0 dada su inicïalización
                TBHiloInt_ModElast.Text = 0
                TBHiloInt_CoefDilTerm.Text = 0
                ' Se pone a 0 dada su inicïalización
                TBHilosInt_EsfDef_b0.Text = 0
                TBHilosInt_EsfDef_b1.Text = 0
                TBHilosInt_EsfDef_b2.Text = 0
                TBHilosInt_EsfDef_b3.Text = 0
                TBHilosInt_EsfDef_b4.Text = 0
                ' Se pone a 0 dada su inicïalización
                TBHilosInt_Fluencia_d0.Text = 0
                TBHilosInt_Fluencia_d1.Text = 0
                TBHilosInt_Fluencia_d2.Text = 0
                TBHilosInt_Fluencia_d3.Text = 0
                TBHilosInt_Fluencia_d4.Text = 0
                ' =================== [ terminan variables de hilos interiores ] ===================
            Else
                TBHiloExt_ModElast.Text = .GetHilosExt_ModuloElast()
                ' Non-linear mode shows the stored values directly. The thermal coefficients are
                ' scaled ×10⁶ with no rounding, unlike the combined value in linear mode.
                TBHiloExt_CoefDilTerm.Text = .GetHilosExt_CoefDilTerm() * 1000000.0
                TBHilosExt_EsfDef_a0.Text = .GetHilosExt_EsfDef_A()(0)
                TBHilosExt_EsfDef_a1.Text = .GetHilosExt_EsfDef_A()(1)
                TBHilosExt_EsfDef_a2.Text = .GetHilosExt_EsfDef_A()(2)
                TBHilosExt_EsfDef_a3.Text = .GetHilosExt_EsfDef_A()(3)
                TBHilosExt_EsfDef_a4.Text = .GetHilosExt_EsfDef_A()(4)
                TBHilosExt_Fluencia_c0.Text = .GetHilosExt_Fluencia_C()(0)
                TBHilosExt_Fluencia_c1.Text = .GetHilosExt_Fluencia_C()(1)
                TBHilosExt_Fluencia_c2.Text = .GetHilosExt_Fluencia_C()(2)
                TBHilosExt_Fluencia_c3.Text = .GetHilosExt_Fluencia_C()(3)
                TBHilosExt_Fluencia_c4.Text = .GetHilosExt_Fluencia_C()(4)

                CBHilosIntExt_Diferentes.Checked = .GetHilos_Int_Ext_Diferentes()
                VisibilidadHilosInteriores(CBHilosIntExt_Diferentes.Checked)
                ' =================== [ empiezan variables de hilos interiores ] ===================
                TBHiloInt_ModElast.Text = .GetHilosInt_ModuloElast()
                TBHiloInt_CoefDilTerm.Text = .GetHilosInt_CoefDilTerm() * 1000000.0
                TBHilosInt_EsfDef_b0.Text = .GetHilosInt_EsfDef_B()(0)
                TBHilosInt_EsfDef_b1.Text = .GetHilosInt_EsfDef_B()(1)
                TBHilosInt_EsfDef_b2.Text = .GetHilosInt_EsfDef_B()(2)
                TBHilosInt_EsfDef_b3.Text = .GetHilosInt_EsfDef_B()(3)
                TBHilosInt_EsfDef_b4.Text = .GetHilosInt_EsfDef_B()(4)
                TBHilosInt_Fluencia_d0.Text = .GetHilosInt_Fluencia_D()(0)
                TBHilosInt_Fluencia_d1.Text = .GetHilosInt_Fluencia_D()(1)
                TBHilosInt_Fluencia_d2.Text = .GetHilosInt_Fluencia_D()(2)
                TBHilosInt_Fluencia_d3.Text = .GetHilosInt_Fluencia_D()(3)
                TBHilosInt_Fluencia_d4.Text = .GetHilosInt_Fluencia_D()(4)
                ' =================== [ terminan variables de hilos interiores ] ===================
            End If

            ' The curve button and the aluminium options only apply in non-linear mode.
            BGrafica.Enabled = Not RBLineal.Checked

            GBAluminio.Visible = RBNoLineal.Checked

        End With
    End Sub

    Private Sub RellenarComboBox()
        ' Esta función se llama al abrir el formulario, es decir, no habrá ningún aislador en la lista de aisladores

        CBAisladoresAmarre.Items.Clear()
        CBAisladoresSuspension.Items.Clear()

        ' Both combos are cleared and refilled in the same order, so the same index names the same
        ' insulator in either one.
        For Each aislador As CAislador In MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea
            CBAisladoresAmarre.Items.Add(aislador.GetDenominacion())
            CBAisladoresSuspension.Items.Add(aislador.GetDenominacion())
        Next

    End Sub

    Private Function VerificarCamposCorrectos() As Boolean
        ' Text <> 0 compares the text as a number. Negative values cannot be typed, so rejecting
        ' empty text and zero leaves only positive counts.
        If Not String.IsNullOrEmpty(Trim(TBNumCablesLinea.Text)) AndAlso TBNumCablesLinea.Text <> 0 Then

            Return True
        Else
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LNumCablesLinea.Text), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Dato erróneo")
            TBNumCablesLinea.Select()
            TBNumCablesLinea.SelectAll()
            Return False
        End If
    End Function

    Private Sub BAisladorAmarre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAisladorAmarre.Click
        If esNuevo Then
            ' A new conductor has no insulators yet, so the current combo selection is looked up.
            FPropiedadesAislador.ShowDialog(BuscarAisladorPorNombre(CBAisladoresAmarre.Text))
        Else
            ' An existing conductor shows its stored insulator, even if a different one is now
            ' chosen in the combo.
            FPropiedadesAislador.ShowDialog(conductorNLEnLinea.GetAisladorAmarre())
        End If
    End Sub

    Private Sub BAisladorSuspension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAisladorSuspension.Click
        If esNuevo Then
            FPropiedadesAislador.ShowDialog(BuscarAisladorPorNombre(CBAisladoresSuspension.Text))
        Else
            FPropiedadesAislador.ShowDialog(conductorNLEnLinea.GetAisladorSuspension())
        End If
    End Sub

    Private Sub FPropiedadesConductorNLSeleccionado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
        ' Unhooking here pairs with the AddHandler in ShowDialog, so reusing the form never
        ' attaches the handler twice.
        RemoveHandler RBLineal.CheckedChanged, AddressOf actualizarPropiedadesSegunLineal
    End Sub

    Private Sub BGrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrafica.Click
        ' Each array is declared with upper bound 4, so it holds the five coefficients of one
        ' polynomial.
        Dim hilosEsfDefA(4), hilosFluenciaC(4), hilosEsfDefB(4), hilosFluenciaD(4) As Double

        ' Values come from the text boxes, not the conductor, so the curve shows what is on
        ' screen. Each text is converted implicitly to Double.
        hilosEsfDefA(0) = TBHilosExt_EsfDef_a0.Text
        hilosEsfDefA(1) = TBHilosExt_EsfDef_a1.Text
        hilosEsfDefA(2) = TBHilosExt_EsfDef_a2.Text
        hilosEsfDefA(3) = TBHilosExt_EsfDef_a3.Text
        hilosEsfDefA(4) = TBHilosExt_EsfDef_a4.Text

        hilosFluenciaC(0) = TBHilosExt_Fluencia_c0.Text
        hilosFluenciaC(1) = TBHilosExt_Fluencia_c1.Text
        hilosFluenciaC(2) = TBHilosExt_Fluencia_c2.Text
        hilosFluenciaC(3) = TBHilosExt_Fluencia_c3.Text
        hilosFluenciaC(4) = TBHilosExt_Fluencia_c4.Text

        hilosEsfDefB(0) = TBHilosInt_EsfDef_b0.Text
        hilosEsfDefB(1) = TBHilosInt_EsfDef_b1.Text
        hilosEsfDefB(2) = TBHilosInt_EsfDef_b2.Text
        hilosEsfDefB(3) = TBHilosInt_EsfDef_b3.Text
        hilosEsfDefB(4) = TBHilosInt_EsfDef_b4.Text

        hilosFluenciaD(0) = TBHilosInt_Fluencia_d0.Text
        hilosFluenciaD(1) = TBHilosInt_Fluencia_d1.Text
        hilosFluenciaD(2) = TBHilosInt_Fluencia_d2.Text
        hilosFluenciaD(3) = TBHilosInt_Fluencia_d3.Text
        hilosFluenciaD(4) = TBHilosInt_Fluencia_d4.Text

        ' The arrays are passed in the order A, B, C, D: outer and inner stress-strain first, then
        ' outer and inner creep.
        FGraficaCable_NL.ShowDialog(TBNombre.Text, TBSeccion.Text, hilosEsfDefA, hilosEsfDefB, hilosFluenciaC, hilosFluenciaD)

    End Sub

    ''' <summary>
    ''' Hides or shows every inner-strand input together, following the checkbox that marks inner
    ''' and outer strands as different.
    ''' </summary>
    Private Sub VisibilidadHilosInteriores(ByVal visible As Boolean)
        LHiloInt_ModElast.Visible = visible
        TBHiloInt_ModElast.Visible = visible
        LHiloInt_CoefDilTerm.Visible = visible
        TBHiloInt_CoefDilTerm.Visible = visible
        GBHilosInt_EsfuerzosDef.Visible = visible
        GBHilosInt_Fluencia.Visible = visible
    End Sub

    ''' <summary>
    ''' This stores the new mode on the conductor straight away, before Aceptar. ShowDialog puts
    ''' the original mode back when the dialog is not accepted.
    ''' </summary>
    Private Sub actualizarPropiedadesSegunLineal(ByVal sender As Object, ByVal e As System.EventArgs)
        conductorNLEnLinea.SetEsLineal(RBLineal.Checked)
        ' Refilling swaps the boxes between the combined linear values and the per-strand
        ' coefficients stored on the conductor.
        RellenarCamposPropiedadesConductorSegunSeaLinealoNo()
    End Sub

End Class
