' Fills and validates the dialog that edits a conductor's properties. RellenarCampo fills one
' condition row: its name label, a value box and a units label. The value is the conductor's
' stored value when editing, or the zone default when the conductor is new, and the row is hidden
' when the condition is missing. VerificarCamposCorrectos accepts the form only when the needed
' insulators are chosen and every enabled value box holds a nonzero number.
' RellenarComboBoxAisladores rebuilds the insulator lists only when the cable function changes,
' and restores earlier picks from the *_OLD fields that the selection handlers keep up to date.
Option Compare Text
Option Explicit On
Option Strict On
Option Infer Off

Imports MClases_Genericas

Partial Public Class FPropiedadesConductorSeleccionado
    Inherits System.Windows.Forms.Form

#Region "Atributos:"
#End Region

#Region "Métodos:"
#Region "Privados:"
    ''' <summary>
    ''' Fills one condition row. tenseEnPorcentaje is ByRef, so the caller gets back the condition's
    ''' own percent flag. valorCampoConductorNoNuevo is used only when the conductor is not new, and
    ''' posCondicion only when it is new.
    ''' </summary>
    Private Sub RellenarCampo(ByRef Etiqueta1 As Label, ByRef TBTextControl As TextBox, ByRef Etiqueta2 As Label, ByRef condicion As CCondicionLimTense, ByVal posCondicion As Integer, ByVal zona As String, ByRef tenseEnPorcentaje As Boolean, ByVal valorCampoConductorNoNuevo As Double)
        Dim tension As Double
        Dim temperatura As Double
        Dim viento As Double
        Dim hielo As Double

        If Not (condicion Is Nothing) Then
            'Rellenar campo y Etiquetas descriptivas:
            Etiqueta1.Text = condicion.GetDenominacion
            tenseEnPorcentaje = condicion.GetTenseEnPorcentaje()

            temperatura = condicion.GetTemperatura
            viento = condicion.GetViento
            hielo = condicion.GetHielo

            'El if solo se cumplirá por primera vez. Deja cargados en los campos de texto las cargas/tense máximas permitidas por el usuario. 
            If esNuevo = False Then
                ' An existing conductor shows its stored value. In percent mode it is converted
                ' against the breaking load and rounded to 2 decimals; otherwise it stays daN,
                ' rounded to 1 decimal. IIf evaluates both branches, so the percent conversion
                ' runs in either mode.
                TBTextControl.Text = CStr(IIf(tenseEnPorcentaje, Math.Round(DaNaPorcentaje(conductorEnLinea.GetCargaRotura(), valorCampoConductorNoNuevo), 2), Math.Round(valorCampoConductorNoNuevo, 1)))
            Else
                ' Option Compare Text makes this comparison case-insensitive. Any zone other than
                ' the first two entries of ZONAS_COTA and zone U (the fourth) gets zone C values.
                Select Case zona
                    Case MConfiguracion.ZONAS_COTA(0)
                        ' posCondicion selects the entry of the chosen zone's default conditions,
                        ' which is converted to the display unit the same way as a stored value.
                        TBTextControl.Text = CStr(Me.AsignaValoresSegunUsuario(tenseEnPorcentaje, conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaA(posCondicion), conductorEnLinea.GetCargaRotura()))
                    Case MConfiguracion.ZONAS_COTA(1) 'Claramente optimizable, pero se mantiene asín por claridad.
                        TBTextControl.Text = CStr(Me.AsignaValoresSegunUsuario(tenseEnPorcentaje, conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaB(posCondicion), conductorEnLinea.GetCargaRotura()))
                    Case MConfiguracion.ZONAS_COTA(3)
                        TBTextControl.Text = CStr(Me.AsignaValoresSegunUsuario(tenseEnPorcentaje, conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaU(posCondicion), conductorEnLinea.GetCargaRotura()))
                    Case Else 'En caso de zona C (última posible).
                        TBTextControl.Text = CStr(Me.AsignaValoresSegunUsuario(tenseEnPorcentaje, conductorEnLinea.GetValoresCondiciones.GetCondicionesZonaC(posCondicion), conductorEnLinea.GetCargaRotura()))
                End Select
            End If

            If (tenseEnPorcentaje) Then
                Etiqueta2.Text = " % "
            Else
                Etiqueta2.Text = " daN "
            End If
            ' Builds the load suffix. For example, daN mode, 15 ºC, wind 2 and ice 0 gives " daN
            ' a 15 ºC  + 2 V". A zero wind or ice value adds nothing.
            Etiqueta2.Text += (" a " & CStr(temperatura) & " ºC ")

            If (viento <> 0.0) Then
                If Not (viento = 1.0) Then 'Para tener en cuenta que puede ser una condición de "Licencia viento"
                    Etiqueta2.Text += (" + " & CStr(viento) & " V")
                Else
                    Etiqueta2.Text += " + V"
                End If
            End If

            If (hielo <> 0.0) Then
                If Not (hielo = 1.0) Then 'Para tener en cuenta que puede ser una condición de "Licencia hielo"
                    Etiqueta2.Text += (" + " & CStr(hielo) & " H")
                Else
                    Etiqueta2.Text += " + H "
                End If
            End If

            CortaCadena(Etiqueta1.Text, 25) 'Se comprueba que no exceda de X palabras
            Me.AsignaVisualizacion(Etiqueta1, TBTextControl, Etiqueta2, True)
        Else 'Si no hay condición -> Se oculta la línea oportuna del formulario. 
            ' A missing condition leaves "0" in the box. Because AsignaVisualizacion then disables
            ' it, CompruebaInputTextBox skips it and the zero does not fail validation.
            TBTextControl.Text = CStr(0)
            Me.AsignaVisualizacion(Etiqueta1, TBTextControl, Etiqueta2, False)
        End If
    End Sub

    ''' <summary>
    ''' In daN mode the value is returned unrounded. Only the percent result is rounded, to 2
    ''' decimals.
    ''' </summary>
    Public Function AsignaValoresSegunUsuario(ByVal enPorcentaje As Boolean, ByVal tenseConductor As Double, ByVal cargaRotura As Double) As Double
        If enPorcentaje Then
            Return Math.Round(DaNaPorcentaje(cargaRotura, tenseConductor), 2)
        Else
            Return tenseConductor
        End If
    End Function

    ''' <summary>
    ''' Enabled follows Visible. CompruebaInputTextBox treats a disabled box as valid, so hidden
    ''' rows are left out of validation.
    ''' </summary>
    Private Sub AsignaVisualizacion(ByRef Etiqueta1 As Label, ByRef TBTextBox As TextBox, ByRef Etiqueta2 As Label, ByVal TipoVisibilidad As Boolean)
        Etiqueta1.Visible = TipoVisibilidad
        TBTextBox.Visible = TipoVisibilidad
        TBTextBox.Enabled = TipoVisibilidad
        Etiqueta2.Visible = TipoVisibilidad
    End Sub

    ''' <summary>
    ''' The insulator check runs first, so its message wins when both checks fail. The
    ''' non-short-circuit And evaluates every box, and one failing box is enough to show the single
    ''' shared message.
    ''' </summary>
    Private Function VerificarCamposCorrectos() As Boolean
        If (Me.ComprobarAisladores(Me.CBAisladoresAmarre) And Me.ComprobarAisladores(Me.CBAisladoresSuspension)) Then
            'Zona A:
            If (Me.CompruebaInputTextBox(Me.TBZonaACond1) And Me.CompruebaInputTextBox(Me.TBZonaACond2) And Me.CompruebaInputTextBox(Me.TBZonaACond3) And Me.CompruebaInputTextBox(Me.TBZonaACond4) And Me.CompruebaInputTextBox(Me.TBZonaACond5) And _
                 Me.CompruebaInputTextBox(Me.TBZonaBCond1) And Me.CompruebaInputTextBox(Me.TBZonaBCond2) And Me.CompruebaInputTextBox(Me.TBZonaBCond3) And Me.CompruebaInputTextBox(Me.TBZonaBCond4) And Me.CompruebaInputTextBox(Me.TBZonaBCond5) And _
                 Me.CompruebaInputTextBox(Me.TBZonaCCond1) And Me.CompruebaInputTextBox(Me.TBZonaCCond2) And Me.CompruebaInputTextBox(Me.TBZonaCCond3) And Me.CompruebaInputTextBox(Me.TBZonaCCond4) And Me.CompruebaInputTextBox(Me.TBZonaCCond5) And _
                 Me.CompruebaInputTextBox(Me.TBZonaUcond1) And Me.CompruebaInputTextBox(Me.TBZonaUcond2) And Me.CompruebaInputTextBox(Me.TBZonaUcond3) And Me.CompruebaInputTextBox(Me.TBZonaUcond4) And Me.CompruebaInputTextBox(Me.TBZonaUcond5) _
                 And Me.CompruebaInputTextBox(Me.TBNumCablesLinea)) Then
                Return True
            Else
                MsgBox("Los campos modificables han de ser distintos de 0.", MsgBoxStyle.Critical, "")
                Return False
            End If
        Else
            MsgBox("Se ha de seleccionar tanto un aislador de amarre como de suspensión.", MsgBoxStyle.Critical, "")
            Return False
        End If
    End Function

    Private Function ComprobarAisladores(ByRef CBAislador As ComboBox) As Boolean
        ' An empty combo is rejected only when the cable function index is 0. Any other function,
        ' including no selection (-1), passes.
        If (Me.CBFuncionCable.SelectedIndex = 0 And String.IsNullOrEmpty(CBAislador.Text)) Then 'Solo SI funcioncable.selectedIndex = 0 SI debe seleccionar un aislador. 
            Return False
        Else
            Return True
        End If
    End Function

    Private Function CompruebaInputTextBox(ByRef textBoxControl As TextBox) As Boolean
        'Se comprueba que los textbox editables solo adopten valores distintos de vacíos o 0.
        Dim valorTexto As Double
        ' A disabled box always passes. An enabled box passes only if it parses as a nonzero
        ' Double, so "", "0" and non-numeric text fail. Parsing follows the current culture's
        ' number format.
        If Not textBoxControl.Enabled OrElse (Double.TryParse(textBoxControl.Text, valorTexto) AndAlso valorTexto <> 0) Then 'Solo SI están habilitados (solo funcionará SI textBoxControl.Enabled NO está siendo modificado en código) han de adoptar valores != 0.
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub RellenarComboBoxAisladores()
        ' Rebuilds only on a real change of function. funcionCable_OLD is stored at the end, and
        ' its value -1 marks the first fill.
        If Not (Me.funcionCable_OLD = Me.CBFuncionCable.SelectedIndex) Then
            If (Me.CBFuncionCable.SelectedIndex = 0) Then
                Me.CBAisladoresAmarre.Items.Clear()
                Me.CBAisladoresSuspension.Items.Clear()

                'Relleno ambos comboBox con los aisladores del conductor.
                For Each aisladorLin As MClases_Genericas.CAislador In MConfiguracionEjecutable.General.GetListadoAisladoresEnLinea
                    Me.CBAisladoresAmarre.Items.Add(aisladorLin.GetDenominacion)
                    Me.CBAisladoresSuspension.Items.Add(aisladorLin.GetDenominacion)
                Next

                If (Me.CBAisladoresAmarre.Items.Count > 0) Then 'Cargar Default items:
                    ' On the first fill, a new conductor takes the first insulator in both lists.
                    ' An existing one selects its own insulators by name through Text. Later fills
                    ' restore the indexes saved by the selection handlers.
                    If (Me.funcionCable_OLD = -1) Then
                        If Me.esNuevo Then
                            Me.CBAisladoresAmarre.SelectedIndex = 0
                            Me.CBAisladoresSuspension.SelectedIndex = 0
                        Else
                            Me.CBAisladoresAmarre.Text = Me.conductorEnLinea.GetAisladorAmarre.GetDenominacion
                            Me.CBAisladoresSuspension.Text = Me.conductorEnLinea.GetAisladorSuspension.GetDenominacion
                        End If
                    Else
                        Me.CBAisladoresAmarre.SelectedIndex = Me.CBAisladoresAmarre_OLD
                        Me.CBAisladoresSuspension.SelectedIndex = Me.CBAisladoresSuspension_OLD
                    End If
                End If

                'Visibilización de los aisladores (al estar seleccionado el Amarre).
                Me.CBAisladoresAmarre.Enabled = True
                Me.BAisladorAmarre.Enabled = True
                Me.BAisladorAmarre.Visible = True
                Me.CBAisladoresSuspension.Enabled = True
                Me.BAisladorSuspension.Enabled = True
                Me.BAisladorSuspension.Visible = True
            Else
                'Limpiando los items de ambos comboBox:
                Me.CBAisladoresAmarre.Items.Clear()
                Me.CBAisladoresAmarre.Enabled = False
                Me.BAisladorAmarre.Enabled = False
                Me.BAisladorAmarre.Visible = False
                Me.CBAisladoresSuspension.Items.Clear()
                Me.CBAisladoresSuspension.Enabled = False
                Me.BAisladorSuspension.Enabled = False
                Me.BAisladorSuspension.Visible = False
            End If
            ' Remembering the index makes a repeated event with the same selection do nothing.
            Me.funcionCable_OLD = Me.CBFuncionCable.SelectedIndex
        End If
    End Sub

    Private Sub FPropiedadesConductorSeleccionado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' esPrimeraVez ensures the form is scaled only once, even if the same instance is loaded
        ' again.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Private Sub BAisladorAmarre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAisladorAmarre.Click
        If Me.esNuevo Then
            ' A new conductor shows the insulator whose name is in the combo. An existing
            ' conductor shows its stored insulator, whatever the combo currently displays.
            FPropiedadesAislador.ShowDialog(BuscarAisladorPorNombre(Me.CBAisladoresAmarre.Text))
        Else
            FPropiedadesAislador.ShowDialog(Me.conductorEnLinea.GetAisladorAmarre)
        End If
    End Sub

    Private Sub BAisladorSuspension_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAisladorSuspension.Click
        If Me.esNuevo Then
            FPropiedadesAislador.ShowDialog(BuscarAisladorPorNombre(Me.CBAisladoresSuspension.Text))
        Else
            FPropiedadesAislador.ShowDialog(Me.conductorEnLinea.GetAisladorSuspension)
        End If
    End Sub

    Private Sub CBFuncionCable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFuncionCable.SelectedIndexChanged
        Me.RellenarComboBoxAisladores()
    End Sub

    Private Sub CBAisladoresAmarre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBAisladoresAmarre.SelectedIndexChanged
        ' Saves the pick so RellenarComboBoxAisladores can restore it after the lists are rebuilt.
        Me.CBAisladoresAmarre_OLD = CBAisladoresAmarre.SelectedIndex
    End Sub

    Private Sub CBAisladoresSuspension_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBAisladoresSuspension.SelectedIndexChanged
        Me.CBAisladoresSuspension_OLD = CBAisladoresSuspension.SelectedIndex
    End Sub

    Private Sub FPropiedadesConductorSeleccionado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Fades the form out while it closes.
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
#End Region
#End Region
End Class
