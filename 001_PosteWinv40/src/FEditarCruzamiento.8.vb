' Keeps a crossing's distance and width text boxes within the plan length, copies their values
' into per-type temporary fields, and re-runs the error checks that enable or disable the accept
' button. The selected index of CBTiposCruzamiento decides which boxes and temporaries take part.
' Row changes in DGVBorder1 flag the other types' stored origin for recalculation. ProcessCmdKey
' turns Enter inside the grid last entered (DGVBorderActual, set by the grids' Enter handler and
' cleared on Load) into a move to the next cell. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text


Partial Public Class FEditarCruzamiento
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' Nombre: CampoModificado
    ''' Comentario: Se activa al cambiar el valor en los TextBoxs de distancia del primer y segundo punto, 
    ''' de la distancia de la línea de referencia al elemento, al cambiar el valor de anchura, en dicho 
    ''' TextBoxs.
    ''' ---------------------------------------------------------------------------------------
    Private Sub CampoModificado(ByVal sender As Object, ByVal e As EventArgs)
        ' Text that is not numeric skips all clamping and copying, but the error check at the end
        ' still runs. The sender is typed as Object, so Text is resolved by late binding.
        If IsNumeric(sender.Text) Then
            Select Case CBTiposCruzamiento.SelectedIndex
                Case 0, 1, 6         ' Es TBDistOrigen
                    If sender Is TBDistOrigen Then
                        ' Clamps the origin distance to the plan length, rounded to one decimal.
                        ' For example, a length of 85.24 and a typed 90 give 85.2. The line
                        ' borders are only refreshed when the value was already in range.
                        If CDbl(sender.text) > longitudPlanta Then sender.text = Math.Round(longitudPlanta, 1) _
                        Else If RBLinea.Checked Then ActualizarBordersLinea()
                        ' Stores the possibly clamped text, converted implicitly to the field's
                        ' type.
                        distPuntoOrigenTmpCruz = sender.Text
                    End If
                Case 2, 3, 4, 5, 8
                    If sender Is TBDistOrigen Then
                        If Not TBAnchuraCruz Is Nothing Then
                            If Not String.IsNullOrEmpty(TBAnchuraCruz.Text) Then
                                ' Origin plus width must not pass the plan length. With a length
                                ' of 50, a width of 10 and a typed origin of 45, the origin
                                ' becomes 40.
                                If CDbl(sender.text) + CDbl(TBAnchuraCruz.Text) > longitudPlanta Then sender.text = _
                                  Math.Round(longitudPlanta - CDbl(TBAnchuraCruz.Text), 1) _
                                  Else If RBLinea.Checked Then ActualizarBordersLinea()
                            End If
                        End If
                        distPuntoOrigenTmpCruz = sender.Text
                        ' The same origin is also kept as the general-crossing temporary, so
                        ' switching to that type starts from it.
                        distPuntoOrigenTmpCruzGen = sender.Text
                    ElseIf sender Is TBAnchuraCruz Then
                        If Not TBDistOrigen Is Nothing Then
                            If Not String.IsNullOrEmpty(TBDistOrigen.Text) Then
                                ' Width is clamped against the current origin. With a length of
                                ' 50, an origin of 45 and a typed width of 8, the width becomes 5.
                                If CDbl(sender.text) + CDbl(TBDistOrigen.Text) > longitudPlanta Then sender.text = _
                                  Math.Round(longitudPlanta - CDbl(TBDistOrigen.Text), 1)
                            End If
                        End If
                        If CBAnchura.Checked Then ActualizarBorder2Automatico()
                        contenidoAnchuraTmpCruz = sender.Text
                        If Not TBAnchuraCruzEnTrazado Is Nothing Then
                            ' The in-layout width is read from its own box, not from the sender,
                            ' and also becomes the general-crossing width.
                            contenidoAnchuraEnTrazadoTmpCruz = TBAnchuraCruzEnTrazado.Text
                            contenidoAnchuraTmpCruzGen = TBAnchuraCruzEnTrazado.Text
                        End If
                    End If

                Case 7         ' Es cruzamiento con edificio
                    ' The building type only records the values. No range check is made here.
                    If sender Is TBDistOrigen Then distPuntoOrigenTmpCruzEdificio = sender.Text _
                    Else If sender Is TBAnchuraCruzEnTrazado Then contenidoAnchuraTmpCruzEdificio = sender.Text

                Case 9         ' Es cruzamiento general
                    If sender Is TBDistOrigen Then
                        ' This origin becomes the lower bound used when picking the second point
                        ' on the profile.
                        valorMinimoDistOrigenCruzGen = sender.Text
                        ' The handler is detached so that writing the first point does not run its
                        ' branch, which would write back into TBDistOrigen.
                        RemoveHandler TBPrimerPuntoCruzGen.TextChanged, AddressOf CampoModificado
                        TBPrimerPuntoCruzGen.Text = CDbl(sender.Text)
                        AddHandler TBPrimerPuntoCruzGen.TextChanged, AddressOf CampoModificado
                        If Not String.IsNullOrEmpty(TBAnchuraCruzEnTrazado.Text) Then
                            If CDbl(sender.text) + CDbl(TBAnchuraCruzEnTrazado.Text) > longitudPlanta Then sender.text = _
                              Math.Round(longitudPlanta - CDbl(TBAnchuraCruzEnTrazado.Text), 1)
                        End If
                        ' The second point is origin plus width. For example, 12.5 + 3 gives 15.5,
                        ' and it is written with the handler detached for the same reason.
                        RemoveHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado
                        If Not String.IsNullOrEmpty(TBAnchuraCruzEnTrazado.Text) Then _
                        TBSegundoPuntoCruzGen.Text = CDbl(TBDistOrigen.Text) + CDbl(TBAnchuraCruzEnTrazado.Text)
                        AddHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado

                        ' A zero origin does not overwrite the stored general-crossing distance.
                        If Not CDbl(sender.text) = 0 Then distPuntoOrigenTmpCruzGen = sender.Text

                    ElseIf sender Is TBAnchuraCruzEnTrazado Then
                        ' This sets the upper bound for picking the first point. A zero width
                        ' allows the whole plan length; otherwise the bound is origin plus width,
                        ' for example 10 + 4 = 14. A nonzero width with an empty origin leaves the
                        ' bound unchanged.
                        If CDbl(sender.Text) = 0 Then valorMaximoDistOrigenCruzGen = longitudPlanta _
                        Else If Not String.IsNullOrEmpty(TBDistOrigen.Text) Then valorMaximoDistOrigenCruzGen = CDbl(TBDistOrigen.Text) + CDbl(sender.Text)

                        contenidoAnchuraTmpCruzGen = sender.Text

                        If Not TBDistOrigen Is Nothing Then
                            RemoveHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado
                            If Not String.IsNullOrEmpty(TBDistOrigen.Text) Then _
                            TBSegundoPuntoCruzGen.Text = CDbl(TBDistOrigen.Text) + CDbl(sender.Text)
                            AddHandler TBSegundoPuntoCruzGen.TextChanged, AddressOf CampoModificado

                            If Not String.IsNullOrEmpty(TBDistOrigen.Text) Then
                                If CDbl(sender.text) + CDbl(TBDistOrigen.Text) > longitudPlanta Then sender.text = _
                                  Math.Round(longitudPlanta - CDbl(TBDistOrigen.Text), 1)
                            End If
                        End If
                        ' Stored again after the clamp above, so the temporary holds the clamped
                        ' width rather than the typed one.
                        contenidoAnchuraTmpCruzGen = sender.Text


                    ElseIf sender Is TBPrimerPuntoCruzGen And Not RBManual.Checked Then
                        ' This branch only acts when manual mode is off. The first point then
                        ' drives the origin and the width.
                        If Not String.IsNullOrEmpty(TBSegundoPuntoCruzGen.Text) Then
                            RemoveHandler TBDistOrigen.TextChanged, AddressOf CampoModificado
                            ' TBDistOrigen is written with its handler detached so the origin
                            ' branch does not rewrite the first point.
                            TBDistOrigen.Text = CDbl(sender.Text)
                            AddHandler TBDistOrigen.TextChanged, AddressOf CampoModificado

                            ' The width is the second point minus the first, converted from text,
                            ' for example 30 - 22.5 = 7.5. If this method is attached to the width
                            ' box, that write runs the width branch, which recomputes the bound
                            ' and the second point.
                            If Not String.IsNullOrEmpty(TBSegundoPuntoCruzGen.Text) Then TBAnchuraCruzEnTrazado.Text = TBSegundoPuntoCruzGen.Text - _
                            TBPrimerPuntoCruzGen.Text
                        End If

                        If Not CDbl(sender.text) = 0 Then distPuntoOrigenTmpCruzGen = sender.Text

                    ElseIf sender Is TBSegundoPuntoCruzGen And Not RBManual.Checked Then
                        ' Moving the second point only changes the width. The origin stays as it
                        ' was.
                        If Not String.IsNullOrEmpty(TBPrimerPuntoCruzGen.Text) Then TBAnchuraCruzEnTrazado.Text = TBSegundoPuntoCruzGen.Text - _
                        TBPrimerPuntoCruzGen.Text
                    End If
            End Select
        End If

        ' Runs on every call, whatever the input, so error marks follow each edit.
        ComprobarErroresEnCamposParticulares()

    End Sub

    Private Sub HabilitaroNOBotonAceptar()
        ' Accept is enabled exactly when ExistenErrores reports no error.
        If Not ExistenErrores() Then BAceptar.Enabled = True Else BAceptar.Enabled = False
    End Sub

#Region "Handles"

    ''' Nombre: ComprobarErrorEnDenominacion
    ''' Comentario: Se produce al cambiar el texto en la denominación.
    ''' ---------------------------------------------------------------------------------------
    Private Sub ComprobarErrorEnDenominacion(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TBDenominacion.TextChanged

        ' A blank or whitespace name gives a "required" error, and a name already in use gives a
        ' duplicate error. Otherwise an empty message clears the mark on the label.
        If String.IsNullOrEmpty(Trim(TBDenominacion.Text)) Then ControlErrores.SetError(LDenominacion, _
        String.Format("El campo '{0}' ha de contener algún valor.", LDenominacion.Text)) _
        Else If VerificarDenominacionExistente() Then _
        ControlErrores.SetError(LDenominacion, "Ya existe un cruzamiento con dicha denominación.") _
        Else ControlErrores.SetError(LDenominacion, "")
        HabilitaroNOBotonAceptar()

    End Sub

    ''' Nombre: CBTipoCableLineaExistenteLinElectMay_TextChanged
    ''' Comentario: Se activa cuando el texto del ComboBox con los tipos de cableado de líneas eléctricas 
    ''' existentes que tienen un nivel de tensión mayor cambia.
    ''' ---------------------------------------------------------------------------------------
    Private Sub CBTipoCableLineaExistenteLinElectMay_TextChanged(ByVal sender As System.Object, ByVal e As _
    System.EventArgs) Handles CBTipoCableLineaExistenteLinElect.TextChanged

        ' Only the first crossing type uses these cable fields, so other types ignore changes to
        ' this combo.
        If CBTiposCruzamiento.SelectedIndex = 0 Then
            CalcularAlturaYVisibilidadCamposLinElectrica()
            ComprobarErroresEnCamposParticulares()
        End If
    End Sub

    Private Sub CalcularAlturaYVisibilidadCamposLinElectrica()


        ' Cable type 0 shows the earth-wire fields and type 1 hides them and shrinks the panel.
        ' Any other index leaves visibility and height as they were but still repositions the
        ' panel below.
        Select Case CBTipoCableLineaExistenteLinElect.SelectedIndex
            Case 0
                LNumeroCablesTierraLinElect.Visible = True
                DUDNumeroCablesTierraLinElect.Visible = True

                ' Here the separation row is shown only for exactly 2 cables.
                If CInt(DUDNumeroCablesTierraLinElect.Text) = 2 Then
                    LSeparacionEjeCableTierraLinElect.Visible = True
                    TBSeparacionEjeCableTierraLinElect.Visible = True
                Else
                    LSeparacionEjeCableTierraLinElect.Visible = False
                    TBSeparacionEjeCableTierraLinElect.Visible = False
                End If

                LDistMinVertHiloTierraLinElect.Visible = True
                TBDistMinVertHiloTierraLinElecMayLinElect.Visible = True

                PanelLinElectricas.Height = alturaPanelLinElectricaInicial

            Case 1
                LNumeroCablesTierraLinElect.Visible = False
                DUDNumeroCablesTierraLinElect.Visible = False
                LSeparacionEjeCableTierraLinElect.Visible = False
                TBSeparacionEjeCableTierraLinElect.Visible = False
                LDistMinVertHiloTierraLinElect.Visible = False
                TBDistMinVertHiloTierraLinElecMayLinElect.Visible = False

                ' The height drops by the four hidden controls plus 10. For example, with a start
                ' of 200 and heights of 13, 20, 13 and 20, the result is 124.
                PanelLinElectricas.Height = alturaPanelLinElectricaInicial - _
                                            LNumeroCablesTierraLinElect.Height - _
                                            DUDNumeroCablesTierraLinElect.Height - _
                                            LDistMinVertHiloTierraLinElect.Height - _
                                            TBDistMinVertHiloTierraLinElecMayLinElect.Height - 10
        End Select

        ' Keeps the minimum-distances panel directly under the power-line panel after its height
        ' changes.
        PanelDistanciasMinimas.Top = PanelLinElectricas.Top + PanelLinElectricas.Height

    End Sub

    ''' Nombre: DUDNumeroCablesTierraLinElectMay_SelectedItemChanged
    ''' Comentario: Se produce cuando cambia el elemento seleccionado en el domainUpDown con el número 
    ''' de cables de tierra. Cuando sea dos, mostrará a mayores la separación del eje del cable de tierra.
    ''' ---------------------------------------------------------------------------------------
    Private Sub DUDNumeroCablesTierraLinElectMay_SelectedItemChanged(sender As System.Object, e As System.EventArgs) _
        Handles DUDNumeroCablesTierraLinElect.SelectedItemChanged

        ' Errors are checked before the separation row's visibility is updated.
        ComprobarErroresEnCamposParticulares()

        ' Any count above one shows the separation fields.
        If CDbl(DUDNumeroCablesTierraLinElect.Text) > 1 Then
            LSeparacionEjeCableTierraLinElect.Visible = True
            TBSeparacionEjeCableTierraLinElect.Visible = True
        Else
            LSeparacionEjeCableTierraLinElect.Visible = False
            TBSeparacionEjeCableTierraLinElect.Visible = False
        End If
    End Sub

    Private Sub BPrimerPuntoCruzGen_Click(sender As System.Object, e As System.EventArgs) Handles _
        BPrimerPuntoCruzGen.Click

        ' Records that the first point is being picked, allowed from 0 up to the current upper
        ' bound.
        esPrimerPunto = True
        FControladorMDI.PrepararCondicionesSeleccionarPuntoEnPerfil(0, valorMaximoDistOrigenCruzGen)
    End Sub

    Private Sub BSegundoPuntoCruzGen_Click(sender As System.Object, e As System.EventArgs) Handles _
        BSegundoPuntoCruzGen.Click

        esPrimerPunto = False
        ' The second point may be picked from the current origin up to the plan length.
        FControladorMDI.PrepararCondicionesSeleccionarPuntoEnPerfil(valorMinimoDistOrigenCruzGen, longitudPlanta)
    End Sub
#End Region

    Private Sub DGVBorder1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles _
      DGVBorder1.RowsAdded

        ' Adding rows marks the stored origins of the two other types (normal, building and
        ' general) for recalculation. The current type's own flag is left as is.
        Select Case CBTiposCruzamiento.SelectedIndex
            Case 7
                recalcularPuntoOrigenTmpCruz = True
                recalcularPuntoOrigenTmpCruzGen = True
            Case 9
                recalcularPuntoOrigenTmpCruz = True
                recalcularPuntoOrigenTmpCruzEdificio = True
            Case Else
                recalcularPuntoOrigenTmpCruzEdificio = True
                recalcularPuntoOrigenTmpCruzGen = True
        End Select

    End Sub

    Private Sub DGVBorder1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles _
      DGVBorder1.RowsRemoved

        ' Uses the same mapping as when rows are added.
        Select Case CBTiposCruzamiento.SelectedIndex
            Case 7
                recalcularPuntoOrigenTmpCruz = True
                recalcularPuntoOrigenTmpCruzGen = True
            Case 9
                recalcularPuntoOrigenTmpCruz = True
                recalcularPuntoOrigenTmpCruzEdificio = True
            Case Else
                recalcularPuntoOrigenTmpCruzEdificio = True
                recalcularPuntoOrigenTmpCruzGen = True
        End Select

    End Sub

    ''' Nombre: ProcessCmdKey
    ''' Comentario: Se produce al pulsar una tecla, durante o no la edición
    ''' ---------------------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Enter is only remapped once a grid has been entered, since Load clears this reference.
        If Not DGVBorderActual Is Nothing Then
            ' Escape discards the cell edit and turns off validation for that grid. Returning
            ' False leaves the key for normal processing.
            If keyData = Keys.Escape Then
                DGVBorderActual.CancelEdit()
                DGVBorderActual.CausesValidation = False
                Return False
            Else
                ' Keys other than Enter, or a grid that is neither focused nor editing, or one
                ' with no current cell, get the default handling.
                If Not (DGVBorderActual.Focused OrElse DGVBorderActual.IsCurrentCellInEditMode) Or _
                  DGVBorderActual.CurrentCell Is Nothing Then Return MyBase.ProcessCmdKey(msg, keyData) _
                Else If keyData <> Keys.Return Then Return MyBase.ProcessCmdKey(msg, keyData)

                Dim nuevaColumna As Integer
                Dim nuevaFila As Integer
                Dim celdaActual As DataGridViewCell = DGVBorderActual.CurrentCell

                Dim indiceColumnaActual As Integer = celdaActual.ColumnIndex
                Dim indiceFilaActual As Integer = celdaActual.RowIndex

                ' Enter on the last column moves to the first cell of the next row and does
                ' nothing on the last row. Elsewhere it moves one column right.
                If indiceColumnaActual = DGVBorderActual.Columns.Count - 1 Then
                    If Not indiceFilaActual = DGVBorderActual.Rows.Count - 1 Then
                        nuevaFila = indiceFilaActual + 1
                        nuevaColumna = 0
                        ' Any failure to make the cell current is swallowed, so the cursor simply
                        ' stays put.
                        Try
                            DGVBorderActual.CurrentCell = DGVBorderActual.Rows(nuevaFila).Cells(nuevaColumna)
                        Catch
                        End Try
                    End If

                Else
                    nuevaFila = indiceFilaActual
                    nuevaColumna = indiceColumnaActual + 1
                    Try
                        DGVBorderActual.CurrentCell = DGVBorderActual.Rows(nuevaFila).Cells(nuevaColumna)
                    Catch
                    End Try
                End If
                ' Reports Enter as handled so the grid's own Enter behavior does not also run.
                Return True
            End If
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    Private Sub FEditarCruzamiento_Load(sender As System.Object, e As System.EventArgs) Handles _
    MyBase.Load

        ' Scaling is done only while the flag is set, so loading the form again does not scale it
        ' twice.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Restores the validation that Escape may have turned off, and clears the active grid
        ' until one is entered again.
        DGVBorder1.CausesValidation = True
        DGVBorder2.CausesValidation = True
        DGVBorderActual = Nothing

        ' Puts the cursor in the name with its text selected, so typing replaces it.
        TBDenominacion.Select()
        TBDenominacion.SelectAll()
        FormFade(Me, "in")

    End Sub

    ''' Nombre: Calcular_Dv_Dh
    ''' ---------------------------------------------------------------------------------------
    Private Sub Calcular_Dv_Dh()

        Select Case CBTiposCruzamiento.SelectedIndex
            Case 0, 1       ' Líneas Eléctricas
            Case 2          ' Líneas Telefónicas
            Case 3          ' Líneas de Tranvía
        End Select
    End Sub

#Region "DataGridView"

    ''' Nombre: DGVBorder_CellFormatting
    ''' Comentario: Elimina los espacios iniciales y finales en los valores que se le asignan a las 
    ''' celdas del DataGridView.
    ''' ---------------------------------------------------------------------------------------
    Private Sub DGVBorder_CellFormatting(ByVal sender As Object, ByVal e As _
    DataGridViewCellFormattingEventArgs) Handles DGVBorder2.CellFormatting, DGVBorder1.CellFormatting

        ' Skips the header row (-1), DBNull and empty values. Only the displayed value is trimmed.
        If e.RowIndex > -1 AndAlso Not e.Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(e.Value) Then
            e.Value = e.Value.ToString.Trim
        End If
    End Sub

#End Region

    Private Sub FEditarCruzamiento_FormClosing(ByVal sender As System.Object, ByVal e As _
    System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub DGVBorder_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    DGVBorder2.Enter, DGVBorder1.Enter
        ' Records the grid that ProcessCmdKey works on.
        DGVBorderActual = sender
    End Sub
    Private Sub PBImagenCruzamiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PBImagenCruzamiento.Click
        FImagenCruzamiento.ShowDialog(PBImagenCruzamiento.Image)
    End Sub

    Private Sub BCopiarDeOtro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      BCopiarDeOtro.Click
        ' Passes the current type index to the copy selection.
        FControladorMDI.PrepararCondicionesSeleccionarCruzamientoACopiar(CBTiposCruzamiento.SelectedIndex)
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        BCancelar.Click
        Me.Close()
    End Sub

#Region ""

    Private Sub DGVBorder1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles DGVBorder1.Leave
        ' Commits the row changes in the data set when the grid loses focus, so each row state
        ' becomes Unchanged.
        DSBorder1.AcceptChanges()
    End Sub

    Private Sub DGVBorder2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles DGVBorder2.Leave
        ' Does the same for the second border grid.
        DSBorder2.AcceptChanges()
    End Sub

#End Region
End Class
