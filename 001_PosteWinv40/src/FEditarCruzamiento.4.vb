' Copies the crossing-edit form's controls into a crossing object and re-attaches change handlers
' each time the form is shown. GuardarDatosCruzamiento picks a crossing subclass from the type
' combo index and creates the object only if cruzamiento is still Nothing. It then fills the
' type-specific fields, empties temporary structures and reloads the border points from the
' DSBorder1 and DSBorder2 tables. Last it sets the fields common to all types and the mode. On
' Shown, the invalid-cell flag is reset and the handlers are attached at most once while
' handlerEliminados is True.
Imports MClases_Genericas


Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds or updates cruzamiento from the form. An existing object is kept and only updated, so
    ''' its class stays whatever it was created as, whatever the combo index now says.
    ''' </summary>
    Private Sub GuardarDatosCruzamiento()
        Select Case CBTiposCruzamiento.SelectedIndex

            Case 0 ' Línea eléctrica
                If IsNothing(cruzamiento) Then
                    ' Each constructor gets the new ID, the combo index as type, and the raw name
                    ' and origin-distance text; name and distance are set again after the Select.
                    cruzamiento = New CLineaElectrica(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If

                cruzamiento.SetTipoCableMasAltoLineExistente(CBTipoCableLineaExistenteLinElect.SelectedIndex)
                cruzamiento.SetAlturaMinima(TBAlturaMinimaExistLinElect.Text)
                cruzamiento.SetAlturaMaxima(TBAlturaMaximaExistenteLinElect.Text)
                cruzamiento.SetMaxSeparacionCondEjeApoyo(TBMaximaSepconductorEjeApoyoLinElect.Text)
                cruzamiento.SetDistMinVertHiloTierra(TBDistMinVertHiloTierraLinElecMayLinElect.Text)
                cruzamiento.SetSeparacionEjeCableTierra(TBSeparacionEjeCableTierraLinElect.Text)
                cruzamiento.SetNumeroCableTierra(DUDNumeroCablesTierraLinElect.Text)
                ' The conductor profile width is derived from the maximum conductor-to-support
                ' separation and the line angle read from the FAnguloLinea form, the same angle
                ' stored at the end.
                cruzamiento.SetDistAnchuraPerfilConductor(CalcularDistanciaAnchuraPerfil(TBMaximaSepconductorEjeApoyoLinElect.Text, FAnguloLinea.TBAngulo.Text))

                ' And does not short-circuit, so both tests always run. Example: cable type 0 with
                ' 2 ground cables sets the ground-cable profile width; type 0 with 1 cable skips
                ' it and leaves any earlier value untouched.
                If CBTipoCableLineaExistenteLinElect.SelectedIndex = 0 And DUDNumeroCablesTierraLinElect.Text > 1 Then
                    cruzamiento.SetDistAnchuraPerfilCableTierra(CalcularDistanciaAnchuraPerfil(TBSeparacionEjeCableTierraLinElect.Text, FAnguloLinea.TBAngulo.Text))
                End If

            Case 1 'Línea de comunicación eléctrica
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CLineaTelecomunicacion(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)

                End If

                ' For a telecom line only the two heights are set; nothing here checks that the
                ' minimum is below the maximum.
                cruzamiento.SetAlturaMaxima(TBAlturaMaxLinTelecomunicacion.Text)
                cruzamiento.SetAlturaMinima(TBAlturaMinLinTelecomunicacion.Text)
            Case 2 'Carretera
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CCarretera(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If


            ' Roads, drovers' roads, non-electrified railways and rivers get no fields in this
            ' Select; their widths and second border are filled in the next block.
            Case 3 'Cañada
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CCanada(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)

                End If

            Case 4 'ferrocarril no electrificado
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CFerrocarrilNOElectrificado(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If


            Case 5 'Ferrocarril Electrificado
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CFerrocarrilElectrificado(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If


                cruzamiento.SetAlturaMaximaConductorLinea(TBAlturaMaxFerroElectrificado.Text)


            Case 6 'Teleférico para mercancías
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CTeleferico(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If

                cruzamiento.SetAlturaMaxima(TBAlturaMaxTeleferico.Text)
                cruzamiento.SetAlturaMinima(TBAlturaMinTeleferico.Text)

            Case 7 'Edificio
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CEdificio(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If

                cruzamiento.SetEsCubiertaAccesible(CBEsCubiertaAccesibleEdificio.Checked)
                cruzamiento.SetAlturaMaximaBajoLaLinea(TBAlturaMaximaBajoLineaEdificio.Text)


            Case 8 'Rio
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CRio(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If

            Case 9 'Cruzamiento genérico
                If IsNothing(cruzamiento) Then
                    cruzamiento = New CCruzGenerico(IDCruzNuevo, CBTiposCruzamiento.SelectedIndex, TBDenominacion.Text, TBDistOrigen.Text)
                End If

        End Select

        ' Runs on every save, after the object is sure to exist and before the border points are
        ' inserted again from the tables.
        cruzamiento.VaciaEstructurasTemporales()

        ' Index 9 (generic crossing) gets only its trajectory width from its own text box and
        ' never receives border points.
        If CBTiposCruzamiento.SelectedIndex <> 9 Then

            Select Case CBTiposCruzamiento.SelectedIndex

                ' These types carry a crossing width and a second border. An empty width box is
                ' stored as -1.
                Case 2, 3, 4, 5, 8
                    If Not (String.IsNullOrEmpty(TBAnchuraCruz.Text)) Then
                        cruzamiento.SetAnchuraCruz(TBAnchuraCruz.Text)
                    Else
                        cruzamiento.SetAnchuraCruz(-1)
                    End If

                    cruzamiento.SetAnchuraCruzEnTrazado(TBAnchuraCruzEnTrazado.Text)
                    cruzamiento.SetChequeoAnchura(CBAnchura.Checked)
                    Dim dtsBorde2 As DataTable
                    dtsBorde2 = DSBorder2.Tables(0)
                    Dim i As Integer
                    ' Column 0 of each row is X and column 1 is Y; Z is always 0. Rows are
                    ' inserted in table order.
                    For i = 0 To dtsBorde2.Rows.Count - 1
                        cruzamiento.InsertarNodoEnBorde2(New CPunto(dtsBorde2.Rows(i)(0), dtsBorde2.Rows(i)(1), 0))
                    Next


                ' A building stores only its trajectory width and has no second border.
                Case 7
                    cruzamiento.SetAnchuraCruzEnTrazado(TBAnchuraCruzEnTrazado.Text)
                    cruzamiento.SetAnchuraCruzEntrazado(TBAnchuraCruzEnTrazado.Text)
            End Select


            Dim dtsBorde1 As DataTable

            dtsBorde1 = DSBorder1.Tables(0)

            Dim j As Integer
            ' The first border is loaded for every non-generic type, including electric, telecom,
            ' cable car and building crossings.
            For j = 0 To dtsBorde1.Rows.Count - 1
                cruzamiento.InsertarNodoEnBorde1(New CPunto(dtsBorde1.Rows(j)(0), dtsBorde1.Rows(j)(1), 0))
            Next
        Else
            cruzamiento.SetAnchuraCruzEnTrazado(TBAnchuraEnTrazadoCruzGen.Text)
        End If

        ' Common fields are written after the type-specific ones. The name is trimmed here, so it
        ' replaces the untrimmed text given to the constructor.
        cruzamiento.SetDenominacion(Trim(TBDenominacion.Text))
        cruzamiento.SetDistanciaPuntoOrigen(TBDistOrigen.Text)
        ' CDbl raises an exception if the angle text is not numeric, and the rest of the common
        ' fields are then not set.
        cruzamiento.SetAnguloLinea(CDbl(FAnguloLinea.TBAngulo.Text))
        cruzamiento.SetDistMinHor(TBDistMinHor.Text)
        cruzamiento.SetDistMinVert(TBdistMinVert.Text)

        ' Mode codes 0 to 4 follow the radio button order: manual, select, line, circle left,
        ' circle right. If none is checked, the previous mode is kept.
        If RBManual.Checked Then
            cruzamiento.SetModo(0)
        ElseIf RBSeleccionar.Checked Then
            cruzamiento.setModo(1)
        ElseIf RBLinea.Checked Then
            cruzamiento.setModo(2)
        ElseIf RBCirculoIzq.Checked Then
            cruzamiento.setModo(3)
        ElseIf RBCirculoDer.Checked Then
            cruzamiento.setModo(4)
        End If

    End Sub

    ''' <summary>
    ''' Each time the form is shown, the invalid-cell flag is cleared and the change handlers are
    ''' restored.
    ''' </summary>
    Private Sub MostrandoFormularioCruzamiento(sender As Object, e As System.EventArgs) Handles Me.Shown

        hayValoresCeldasIncorrectas = False
        HabilitarEventosNecesarios()

    End Sub
    ''' <summary>
    ''' The handlers are attached only when handlerEliminados says they were removed. Clearing the
    ''' flag afterwards stops a later Shown event from attaching them twice, which would fire each
    ''' handler twice per change.
    ''' </summary>
    Private Sub HabilitarEventosNecesarios()
        If handlerEliminados Then

            ' All five width checkboxes share one CheckedChanged handler.
            AddHandler CBAnchuraCarretera.CheckedChanged, AddressOf CBAnchura_CheckedChanged
            AddHandler CBAnchuraCanada.CheckedChanged, AddressOf CBAnchura_CheckedChanged
            AddHandler CBAnchuraRio.CheckedChanged, AddressOf CBAnchura_CheckedChanged
            AddHandler CBAnchuraFerroElectrificado.CheckedChanged, AddressOf CBAnchura_CheckedChanged
            AddHandler CBAnchuraFerroNOElectrificado.CheckedChanged, AddressOf CBAnchura_CheckedChanged
            ' Every editable text box, across all crossing types, reports edits through
            ' CampoModificado.
            AddHandler TBDistOrigen.TextChanged, AddressOf CampoModificado
            AddHandler TBDistMinHor.TextChanged, AddressOf CampoModificado
            AddHandler TBdistMinVert.TextChanged, AddressOf CampoModificado
            ' Anchura en trazado
            AddHandler TBAnchuraCarretera.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraCanada.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraEdificioEnTrazado.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMaximaBajoLineaEdificio.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraRio.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMaxFerroElectrificado.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraFerroNOElectrificado.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraFerroElectrificado.TextChanged, AddressOf CampoModificado
            AddHandler TBMaximaSepconductorEjeApoyoLinElect.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMinimaExistLinElect.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMaximaExistenteLinElect.TextChanged, AddressOf CampoModificado
            AddHandler TBSeparacionEjeCableTierraLinElect.TextChanged, AddressOf CampoModificado
            AddHandler TBDistMinVertHiloTierraLinElecMayLinElect.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMinTeleferico.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMaxTeleferico.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMinLinTelecomunicacion.TextChanged, AddressOf CampoModificado
            AddHandler TBAlturaMaxLinTelecomunicacion.TextChanged, AddressOf CampoModificado
            AddHandler TBAnchuraEnTrazadoCruzGen.TextChanged, AddressOf CampoModificado
            AddHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado
            AddHandler TBPrimerPuntoCruzGen.TextChanged, AddressOf CampoModificado

            handlerEliminados = False
        End If
    End Sub

End Class
