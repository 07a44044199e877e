' Drives the crossing editor form's input controls. A single CheckedChanged handler switches the
' form between manual entry, polyline selection, line mode and the two circle modes. It enables or
' hides the border grids, buttons and width boxes according to the crossing type picked in
' CBTiposCruzamiento. ComprobarErroresEnCamposParticulares marks each missing or zero field on its
' label through the ControlErrores error provider, then hands over to HabilitaroNOBotonAceptar;
' any conversion failure disables BAceptar instead. Numeric boxes are filtered as they are typed
' (KeyPress) and are held focused on Leave until their text is numeric.
Option Compare Text

Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

#Region "RadioButtons"

    ''' <summary>
    ''' One handler serves all five mode radio buttons, and the branch is picked by comparing sender
    ''' to each button. The crossing type index changes the outcome: 9 has its own branch in manual
    ''' and selection modes, and 0, 1, 6 and 7 skip the second border and width controls.
    ''' </summary>
    Private Sub ModoCruzamiento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBLinea.CheckedChanged, RBCirculoDer.CheckedChanged, RBCirculoIzq.CheckedChanged, RBSeleccionar.CheckedChanged, RBManual.CheckedChanged
        ' CheckedChanged fires both for the button being unchecked and for the one being checked,
        ' so only the newly checked button does any work. Checked is read late-bound on Object
        ' here.
        If sender.Checked Then
            If sender Is RBManual Then
                BLineas.Enabled = False
                BCirculoIzq.Enabled = False
                BCirculoDer.Enabled = False
                If CBTiposCruzamiento.SelectedIndex <> 9 Then
                    ' In manual mode the first border grid becomes editable so its coordinates can
                    ' be typed, and its polyline picker is hidden.
                    PermitirONoEdicionEnDGV(DGVBorder1, True)
                    TBDistOrigen.Enabled = False

                    BSeleccionarPolilinea1.Visible = False
                    BSeleccionarPolilinea1.Enabled = False

                    'Comprobamos si el border 1 era una línea (que lo es a estas alturas). Teniendo en cuenta cual es el tipo de cruzamiento,
                    'el border 1 hace referencia a un trazado o a un elemento, con lo que hay que contemplar algunas posibilidades
                    If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
                        ' For crossing types other than 0, 1, 6 and 7, the second border grid is
                        ' read-only while the width box is ticked and editable otherwise. With the
                        ' width ticked, TBAnchuraCruz is the source and the second border is not
                        ' typed.
                        If CBAnchura.Checked Then
                            PermitirONoEdicionEnDGV(DGVBorder2, False) 'Sólo lectura
                        Else
                            PermitirONoEdicionEnDGV(DGVBorder2, True) 'Edición
                        End If
                        CBAnchura.Enabled = True

                        If CBAnchura.Checked Then
                            TBAnchuraCruz.Enabled = True
                        Else
                            TBAnchuraCruz.Enabled = False
                        End If

                        BSeleccionarPolilinea2.Visible = False
                        BSeleccionarPolilinea2.Enabled = False
                    Else
                        ' For types 0, 1, 6 and 7 the second border grid is always read-only in
                        ' manual mode, and the width controls are left as they were.
                        PermitirONoEdicionEnDGV(DGVBorder2, False)
                    End If
                Else
                    ' Type 9 has no border grids to edit here. It takes the origin distance and
                    ' the width along the route as typed values, and its point-pick buttons are
                    ' disabled.
                    TBDistOrigen.Enabled = True
                    TBAnchuraCruzEnTrazado.Enabled = True
                    BPrimerPuntoCruzGen.Enabled = False
                    BSegundoPuntoCruzGen.Enabled = False
                End If
                ' Both manual branches, type 9 included, leave DGVBorder1 as the current border
                ' grid.
                DGVBorderActual = DGVBorder1

            ElseIf sender Is RBSeleccionar Then
                BLineas.Enabled = False
                BCirculoIzq.Enabled = False
                BCirculoDer.Enabled = False

                ' Selection mode makes both grids read-only, because their content comes from
                ' picking polylines rather than typing.
                If CBTiposCruzamiento.SelectedIndex <> 9 Then
                    TBDistOrigen.Enabled = False
                    PermitirONoEdicionEnDGV(DGVBorder1, False)
                    PermitirONoEdicionEnDGV(DGVBorder2, False) 'Sólo lectura

                    BSeleccionarPolilinea1.Enabled = True

                    'Comprobamos si el border 1 era una línea (que lo es a estas alturas). Teniendo en cuenta cual es el tipo de cruzamiento,
                    'el border 1 hace referencia a un trazado o a un elemento, con lo que hay que contemplar algunas posibilidades
                    If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
                        CBAnchura.Enabled = True
                        ' The second polyline picker is shown, but it is only enabled while the
                        ' width box is unticked. When ticked, the width text box is used instead,
                        ' mirroring the manual branch above.
                        BSeleccionarPolilinea2.Visible = True

                        If CBAnchura.Checked Then
                            BSeleccionarPolilinea2.Enabled = False
                            TBAnchuraCruz.Enabled = True
                        Else
                            BSeleccionarPolilinea2.Enabled = True
                            TBAnchuraCruz.Enabled = False
                        End If
                    Else
                        ' For types 0, 1, 6 and 7 the second picker stays disabled, and its
                        ' visibility is not changed here.
                        BSeleccionarPolilinea2.Enabled = False
                    End If

                    BSeleccionarPolilinea1.Visible = True
                    BSeleccionarPolilinea1.Enabled = True
                Else
                    TBDistOrigen.Enabled = False
                    ' The width box is tested for Nothing before use here, as it also is in the
                    ' error check below.
                    If Not TBAnchuraCruz Is Nothing Then
                        TBAnchuraCruz.Enabled = False
                    End If
                    ' For type 9, selection mode enables picking the first and second points, the
                    ' counterpart of the manual type 9 branch disabling them.
                    BPrimerPuntoCruzGen.Enabled = True
                    BSegundoPuntoCruzGen.Enabled = True
                End If

            ElseIf sender Is RBLinea Then
                ' Line mode enables only the line button, hides both polyline pickers and makes
                ' both grids read-only. Unlike the manual and selection branches, it does not test
                ' for type 9.
                BLineas.Enabled = True
                BCirculoIzq.Enabled = False
                BCirculoDer.Enabled = False

                PermitirONoEdicionEnDGV(DGVBorder1, False)
                PermitirONoEdicionEnDGV(DGVBorder2, False) 'Sólo lectura
                TBDistOrigen.Enabled = True

                BSeleccionarPolilinea1.Visible = False
                BSeleccionarPolilinea1.Enabled = False
                BSeleccionarPolilinea2.Visible = False
                BSeleccionarPolilinea2.Enabled = False

                'Comprobamos si el border 1 era una línea (que lo es a estas alturas). Teniendo en cuenta cual es el tipo de cruzamiento,
                'el border 1 hace referencia a un trazado o a un elemento, con lo que hay que contemplar algunas posibilidades
                If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
                    ' In line mode the width is forced on: the checkbox is ticked and locked, so
                    ' the second border comes from the width value.
                    TBAnchuraCruz.Enabled = True
                    CBAnchura.Enabled = False
                    CBAnchura.Checked = True
                End If

                ' Called last, after CBAnchura has been forced checked, so the border refresh runs
                ' with the width ticked.
                ActualizarBordersLinea()

            ElseIf sender Is RBCirculoIzq Then
                ' Left-circle mode repeats line mode's control setup. It does not tick CBAnchura
                ' or call ActualizarBordersLinea, so the checkbox keeps its current state while
                ' locked.
                BLineas.Enabled = False
                BCirculoIzq.Enabled = True
                BCirculoDer.Enabled = False

                PermitirONoEdicionEnDGV(DGVBorder1, False)
                PermitirONoEdicionEnDGV(DGVBorder2, False) 'Sólo lectura
                TBDistOrigen.Enabled = True

                BSeleccionarPolilinea1.Visible = False
                BSeleccionarPolilinea1.Enabled = False
                BSeleccionarPolilinea2.Visible = False
                BSeleccionarPolilinea2.Enabled = False

                'Comprobamos si el border 1 era una línea (que lo es a estas alturas). Teniendo en cuenta cual es el tipo de cruzamiento,
                'el border 1 hace referencia a un trazado o a un elemento, con lo que hay que contemplar algunas posibilidades
                If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
                    TBAnchuraCruz.Enabled = True
                    CBAnchura.Enabled = False
                End If

            ElseIf sender Is RBCirculoDer Then
                ' Right-circle mode is identical to left-circle mode except that BCirculoDer is
                ' the enabled button.
                BLineas.Enabled = False
                BCirculoIzq.Enabled = False
                BCirculoDer.Enabled = True

                PermitirONoEdicionEnDGV(DGVBorder1, False)
                PermitirONoEdicionEnDGV(DGVBorder2, False) 'Sólo lectura
                TBDistOrigen.Enabled = True

                BSeleccionarPolilinea1.Visible = False
                BSeleccionarPolilinea1.Enabled = False
                BSeleccionarPolilinea2.Visible = False
                BSeleccionarPolilinea2.Enabled = False

                'Comprobamos si el border 1 era una línea (que lo es a estas alturas). Teniendo en cuenta cual es el tipo de cruzamiento,
                'el border 1 hace referencia a un trazado o a un elemento, con lo que hay que contemplar algunas posibilidades
                If CBTiposCruzamiento.SelectedIndex <> 0 And CBTiposCruzamiento.SelectedIndex <> 1 And CBTiposCruzamiento.SelectedIndex <> 6 And CBTiposCruzamiento.SelectedIndex <> 7 Then
                    TBAnchuraCruz.Enabled = True
                    CBAnchura.Enabled = False
                End If

            End If
            ' Set only inside the Checked test, so rbActivado always holds the most recently
            ' checked mode button, never one being unchecked.
            rbActivado = sender
        End If
    End Sub


#End Region

    '---------------------------------------------------------------------------------------------------
    '                            CONTROL DE ERRORES
    '---------------------------------------------------------------------------------------------------
#Region "Control de Errores"

    Private Sub ComprobarErroresEnCamposParticulares()
        'Se ejecuta mediante el clic de BAceptar, o bien mediante el SelectedIndexChanged del tipo de cruzamiento, dependiendo
        'de en cual de las 10 opciones se encuentre, habilitará o no determinados campos, y por tanto, comprobará si cabe la posibilidad
        'de que haya errores y los mostrará si así fuera
        Try 'En caso de que no haya nada cargado en los campos, producirá un error en la comprobación

            ' The two minimum distances are checked for every crossing type. Only empty text is
            ' flagged here, because non-numeric text is kept out by ValidarCaracter and
            ' ValidarNumerico.
            If String.IsNullOrEmpty(Me.TBDistMinHor.Text) Then
                ControlErrores.SetError(LDistMinHor, String.Format("El campo '{0}' ha de ser tipo numérico.", LDistMinHor.Text))
            Else
                ControlErrores.SetError(LDistMinHor, "")
            End If

            If String.IsNullOrEmpty(Me.TBdistMinVert.Text) Then
                ControlErrores.SetError(LDistMinVert, String.Format("El campo '{0}' ha de ser tipo numérico.", LDistMinVert.Text))
            Else
                ControlErrores.SetError(LDistMinVert, "")
            End If

            ' Only types 0, 1, 5, 6 and 7 have type-specific checks. For other indexes only the
            ' two distances and the width are tested, and errors set earlier on the other types'
            ' labels are left as they were.
            Select Case CBTiposCruzamiento.SelectedIndex
                Case 0
                    ' Comparing Text to 0 converts the text to a number late-bound, so "0" and
                    ' "0,0" both count as zero. OrElse keeps empty text from reaching that
                    ' conversion, and non-numeric text throws into the Catch block.
                    If String.IsNullOrEmpty(Me.TBMaximaSepconductorEjeApoyoLinElect.Text) OrElse Me.TBMaximaSepconductorEjeApoyoLinElect.Text = 0 Then
                        ControlErrores.SetError(LMaxSepCondEjeApoyoLinElect, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LMaxSepCondEjeApoyoLinElect.Text))
                    Else
                        ControlErrores.SetError(LMaxSepCondEjeApoyoLinElect, "")
                    End If

                    If String.IsNullOrEmpty(Me.TBAlturaMaximaExistenteLinElect.Text) OrElse Me.TBAlturaMaximaExistenteLinElect.Text = 0 Then
                        ControlErrores.SetError(LAlturaMaximaExistenteLinElect, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMaximaExistenteLinElect.Text))
                    Else
                        ControlErrores.SetError(LAlturaMaximaExistenteLinElect, "")
                    End If

                    If String.IsNullOrEmpty(Me.TBAlturaMinimaExistLinElect.Text) OrElse Me.TBAlturaMinimaExistLinElect.Text = 0 Then
                        ControlErrores.SetError(LAlturaMinimaExistenteLinElect, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMinimaExistenteLinElect.Text))
                    Else
                        ControlErrores.SetError(LAlturaMinimaExistenteLinElect, "")
                    End If

                    ' The ground-wire spacing is required only when the cable type index is 0 and
                    ' the wire count exceeds 1. Example: 2 wires with the spacing blank sets the
                    ' error, while 1 wire clears it whatever the spacing.
                    If ((CBTipoCableLineaExistenteLinElect.SelectedIndex = 0) AndAlso (DUDNumeroCablesTierraLinElect.Text > 1)) AndAlso
                        (String.IsNullOrEmpty(TBSeparacionEjeCableTierraLinElect.Text) OrElse TBSeparacionEjeCableTierraLinElect.Text = 0) Then
                        ControlErrores.SetError(LSeparacionEjeCableTierraLinElect, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LSeparacionEjeCableTierraLinElect.Text))
                    Else
                        ControlErrores.SetError(LSeparacionEjeCableTierraLinElect, "")
                    End If

                    ' The vertical distance to the ground wire is required whenever the cable type
                    ' index is 0, whatever the wire count.
                    If CBTipoCableLineaExistenteLinElect.SelectedIndex = 0 AndAlso (String.IsNullOrEmpty(TBDistMinVertHiloTierraLinElecMayLinElect.Text) OrElse TBDistMinVertHiloTierraLinElecMayLinElect.Text = 0) Then
                        ControlErrores.SetError(LDistMinVertHiloTierraLinElect, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LDistMinVertHiloTierraLinElect.Text))
                    Else
                        ControlErrores.SetError(LDistMinVertHiloTierraLinElect, "")
                    End If

                    ' Runs after the single-field checks, so GetError is empty only when the
                    ' maximum passed them. Example: max 10 and min 12 replaces the cleared error
                    ' with the ordering message, while max 12 and min 10 leaves it clear. An empty
                    ' minimum makes CDbl throw and ends in Catch.
                    If ControlErrores.GetError(LAlturaMaximaExistenteLinElect) = "" AndAlso CDbl(TBAlturaMaximaExistenteLinElect.Text) <= CDbl(TBAlturaMinimaExistLinElect.Text) Then
                        ControlErrores.SetError(LAlturaMaximaExistenteLinElect, "La altura máxima del cable existente ha de ser superior a la altura mínima.")
                    End If

                Case 1 'Telecomunicación por cable aéreo existente

                    If String.IsNullOrEmpty(Me.TBAlturaMaxLinTelecomunicacion.Text) OrElse Me.TBAlturaMaxLinTelecomunicacion.Text = 0 Then
                        ControlErrores.SetError(LAlturaMaxLinTelecomunicacion, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMaxLinTelecomunicacion.Text))
                    Else
                        ControlErrores.SetError(LAlturaMaxLinTelecomunicacion, "")
                    End If

                    If String.IsNullOrEmpty(Me.TBAlturaMinLinTelecomunicacion.Text) OrElse Me.TBAlturaMinLinTelecomunicacion.Text = 0 Then
                        ControlErrores.SetError(LAlturaMinLinTelecomunicacion, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMinLinTelecomunicacion.Text))
                    Else
                        ControlErrores.SetError(LAlturaMinLinTelecomunicacion, "")
                    End If

                    ' AndAlso skips the conversion when the maximum already has an error. Empty
                    ' text in the minimum box still throws and ends in the Catch block.
                    If ControlErrores.GetError(LAlturaMaxLinTelecomunicacion) = "" AndAlso CDbl(TBAlturaMaxLinTelecomunicacion.Text) <= CDbl(TBAlturaMinLinTelecomunicacion.Text) Then
                        ControlErrores.SetError(LAlturaMaxLinTelecomunicacion, "La altura máxima del cable existente ha de ser superior a la altura mínima.")
                    End If

                ' Only the maximum height is required for this type, and there is no ordering
                ' check.
                Case 5 'Aeródromo. Ferrocarril electrificado
                    If String.IsNullOrEmpty(Me.TBAlturaMaxFerroElectrificado.Text) OrElse Me.TBAlturaMaxFerroElectrificado.Text = 0 Then
                        ControlErrores.SetError(LAlturaMaxFerroElectrificado, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMaxFerroElectrificado.Text))
                    Else
                        ControlErrores.SetError(LAlturaMaxFerroElectrificado, "")
                    End If

                ' Same pattern as type 1: both heights must be non-zero, then the maximum must
                ' exceed the minimum.
                Case 6 'Teleférico, funicular o cinta sin fin
                    If String.IsNullOrEmpty(Me.TBAlturaMaxTeleferico.Text) OrElse Me.TBAlturaMaxTeleferico.Text = 0 Then
                        ControlErrores.SetError(LAlturaMaxTeleferico, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMaxTeleferico.Text))
                    Else
                        ControlErrores.SetError(LAlturaMaxTeleferico, "")
                    End If

                    If String.IsNullOrEmpty(Me.TBAlturaMinTeleferico.Text) OrElse Me.TBAlturaMinTeleferico.Text = 0 Then
                        ControlErrores.SetError(LAlturaMinTeleferico, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMinTeleferico.Text))
                    Else
                        ControlErrores.SetError(LAlturaMinTeleferico, "")
                    End If

                    If ControlErrores.GetError(LAlturaMaxTeleferico) = "" AndAlso CDbl(TBAlturaMaxTeleferico.Text) <= CDbl(TBAlturaMinTeleferico.Text) Then
                        ControlErrores.SetError(LAlturaMaxTeleferico, "La altura máxima del cable existente ha de ser superior a la altura mínima.")
                    End If

                ' Both fields are tested only for being empty or zero, with no relation between
                ' them.
                Case 7 'Ferrocarril. Edificación bajo ninguna de las líneas
                    If String.IsNullOrEmpty(Me.TBAnchuraEdificioEnTrazado.Text) OrElse Me.TBAnchuraEdificioEnTrazado.Text = 0 Then
                        ControlErrores.SetError(LAnchuraEdificio, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAnchuraEdificio.Text))
                    Else
                        ControlErrores.SetError(LAnchuraEdificio, "")
                    End If

                    If String.IsNullOrEmpty(Me.TBAlturaMaximaBajoLineaEdificio.Text) OrElse Me.TBAlturaMaximaBajoLineaEdificio.Text = 0 Then
                        ControlErrores.SetError(LAlturaMaximaBajoLineaEdificio, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LAlturaMaximaBajoLineaEdificio.Text))
                    Else
                        ControlErrores.SetError(LAlturaMaximaBajoLineaEdificio, "")
                    End If
            End Select

            'Anchura del cruzamiento
            If Not TBAnchuraCruz Is Nothing Then
                ' The crossing width is validated only when the width checkbox is ticked or
                ' absent. Unticking it clears any width error, since the second border then
                ' supplies the extent.
                If (Not CBAnchura Is Nothing) AndAlso Not CBAnchura.Checked Then
                    ControlErrores.SetError(Lanchura, "")
                Else
                    If String.IsNullOrEmpty(Me.TBAnchuraCruz.Text) OrElse Me.TBAnchuraCruz.Text = 0 Then
                        ControlErrores.SetError(Lanchura, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", Lanchura.Text))
                    Else
                        ControlErrores.SetError(Lanchura, "")
                    End If
                End If
            End If

            ' Reached only when no conversion above has thrown, so the accept button's state is
            ' decided by HabilitaroNOBotonAceptar after all the label errors are up to date.
            HabilitaroNOBotonAceptar()


        Catch
            ' Any exception, such as an empty minimum in an ordering check, lands here. Accept is
            ' disabled without a label error for that field, and errors set earlier in this run
            ' stay in place.
            BAceptar.Enabled = False
        End Try
    End Sub

#End Region

    '---------------------------------------------------------------------------------------------------
    '                            VALIDACIONES
    '---------------------------------------------------------------------------------------------------
#Region "validaciones"
    ''' <summary>
    ''' Filters keystrokes in the numeric text boxes, and in grid cell editors when one is the
    ''' sender. A character is dropped by setting Handled to True.
    ''' </summary>
    Private Sub ValidarCaracter(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBdistMinVert.KeyPress, TBDistMinHor.KeyPress, TBAnchuraCarretera.KeyPress, TBDistOrigen.KeyPress, TBAnchuraFerroNOElectrificado.KeyPress, TBAnchuraEdificioEnTrazado.KeyPress, TBAnchuraRio.KeyPress, _
        TBAnchuraCanada.KeyPress, TBAnchuraFerroElectrificado.KeyPress, TBAlturaMaxFerroElectrificado.KeyPress, _
        TBAnchuraEnTrazadoCruzGen.KeyPress, TBSegundoPuntoCruzGen.KeyPress, TBPrimerPuntoCruzGen.KeyPress, _
        TBAlturaMaxTeleferico.KeyPress, TBAlturaMinTeleferico.KeyPress, _
        TBAlturaMaxLinTelecomunicacion.KeyPress, TBAlturaMinLinTelecomunicacion.KeyPress, TBDistMinVertHiloTierraLinElecMayLinElect.KeyPress, _
        TBSeparacionEjeCableTierraLinElect.KeyPress, TBMaximaSepconductorEjeApoyoLinElect.KeyPress, TBAlturaMaximaBajoLineaEdificio.KeyPress, _
        TBAlturaMaximaExistenteLinElect.KeyPress, TBAlturaMinimaExistLinElect.KeyPress
        ' A dot is rewritten to a comma before any filtering, so both keys give the comma used as
        ' decimal separator and a dot is never dropped.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf TypeOf sender Is DataGridViewTextBoxEditingControl Then
            ' Grid cell editors also accept a minus sign, so border coordinates may be negative.
            ' Digits, comma and backspace pass as well.
            If e.KeyChar <> "-" AndAlso e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        Else
            ' Plain text boxes accept only digits, comma and backspace. With no minus allowed,
            ' typed values here cannot be negative, which is why the error check only needs to
            ' reject zero.
            If e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' On Leave, focus returns to a box whose text is not numeric, with the text selected for
    ''' retyping. Empty text also counts as non-numeric, so an emptied box holds focus too.
    ''' </summary>
    Private Sub ValidarNumerico(sender As Object, e As System.EventArgs) Handles TBdistMinVert.Leave, TBDistMinHor.Leave, TBAnchuraCarretera.Leave, TBDistOrigen.Leave, TBAnchuraFerroNOElectrificado.Leave, TBAnchuraEdificioEnTrazado.Leave, TBAnchuraRio.Leave,
        TBAnchuraCanada.Leave, TBAnchuraFerroElectrificado.Leave, TBAlturaMaxFerroElectrificado.Leave, TBAnchuraEnTrazadoCruzGen.Leave, TBSegundoPuntoCruzGen.Leave, TBPrimerPuntoCruzGen.Leave,
        TBAlturaMaxTeleferico.Leave, TBAlturaMinTeleferico.Leave, TBAlturaMaxLinTelecomunicacion.Leave, TBAlturaMinLinTelecomunicacion.Leave, TBDistMinVertHiloTierraLinElecMayLinElect.Leave,
        TBSeparacionEjeCableTierraLinElect.Leave, TBMaximaSepconductorEjeApoyoLinElect.Leave, TBAlturaMinimaExistLinElect.Leave, TBAlturaMaximaExistenteLinElect.Leave, TBAlturaMaximaBajoLineaEdificio.Leave

        ' The check is skipped while BCancelar has focus, so leaving a bad box toward the cancel
        ' button does not pull focus back.
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            sender.focus()
            sender.selectAll()
        End If
    End Sub


End Class
