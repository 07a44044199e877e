' Validation and helper routines for the support-editing form, working on the cloned support
' apoyoClonado, its position posApoyo in the global support list, the left and right cantones and
' the cable-point grid DGVPuntosCable. The check functions return True when the data passes and
' show a critical MsgBox when it does not; VerificarNumeroDeCables runs
' VerificaPosicionCablesHiloTierra only once both cable counts pass. Every check returns True
' without testing anything while the cancel button has focus, so moving focus to Cancel raises no
' messages. Other routines compute the N value, drive Enter-key navigation in the grid and refresh
' buttons and drawings. Option Compare Text makes every string "=" comparison in the file
' case-insensitive.
Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies only to special supports when cantones need not be recalculated. For each cable
    ''' point, the function index of the previous conductor is taken first, and the next conductor
    ''' must match it; the derivation conductor is compared against whatever was stored last.
    ''' Example: previous function 1 and next function 0 stops the loop at that point. The flag
    ''' stays True while the functions agree, despite its name.
    ''' </summary>
    Private Function VerificarCablesMismoTipo() As Boolean
        Dim cablesDeTiposDiferentes As Boolean = True
        Dim numPunto As Integer = 1
        If Not Me.BCancelar.Focused Then
            If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso Me.apoyoClonado.EsApoyoEspecial Then
                Dim posConductor As Integer = -1
                For Each punto As CPuntoCable In Me.apoyoClonado.GetVectorPuntosCable()
                    Dim campos As CCamposPuntoCableApoyoEspecial = punto.GetCamposApoyoEspecial
                    posConductor = -1
                    If campos.GetPosConductorAnterior <> -1 Then
                        posConductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(campos.GetPosConductorAnterior).GetIndexFuncionCable
                    End If
                    If campos.GetposConductorPosterior <> -1 Then
                        If posConductor <> -1 AndAlso posConductor <> MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(campos.GetposConductorPosterior).GetIndexFuncionCable Then
                            cablesDeTiposDiferentes = False
                            Exit For
                        Else
                            posConductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(campos.GetposConductorPosterior).GetIndexFuncionCable
                        End If
                    End If
                    If campos.GetPosConductorDerivacion <> -1 Then
                        If posConductor <> -1 AndAlso posConductor <> MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(campos.GetPosConductorDerivacion).GetIndexFuncionCable Then
                            cablesDeTiposDiferentes = False
                            Exit For
                        End If
                    End If
                    ' numPunto is 1-based and is not incremented on Exit For, so the message names
                    ' the point that failed.
                    numPunto += 1
                Next
            End If
            If Not cablesDeTiposDiferentes Then
                MsgBox(String.Format("Los conductores del punto cable {0} han de ser del mismo tipo. [Conductores ó Hilos Tierra].", numPunto), MsgBoxStyle.Critical, "Error en funciones de cableado")
            End If
        End If
        Return cablesDeTiposDiferentes
    End Function

    ''' <summary>
    ''' Applies only to non-special supports. For each conductor that the cantón marks as available,
    ''' counts the grid rows whose column (1 for left, 2 for right) holds that conductor's
    ''' referenced name. Having fewer rows than GetNumCables fails; having more passes. Example: a
    ''' conductor with GetNumCables = 3 that appears in two rows fails.
    ''' </summary>
    Private Function VerificarNumeroDeCables() As Boolean
        Dim numeroCablesOK As Boolean = True
        Dim posCantonIterado As Integer = 0, bloqueCantonActual As DataGridViewRow = Nothing, contadorCables As Integer = 0
        If Not Me.BCancelar.Focused AndAlso Not Me.apoyoClonado.EsApoyoEspecial Then
            If Not Me.cantonIzq Is Nothing Then       'Cantón de la izquierda.
                ' The same index is used for the cantón's availability array and the global
                ' conductor list, so both must be in the same order.
                While numeroCablesOK AndAlso posCantonIterado < CType(Me.cantonIzq.GetConductoresDisponibles, Boolean()).Count
                    ' Indexing runs over available conductors only; unavailable ones are not
                    ' counted.
                    If Me.cantonIzq.GetConductoresDisponibles()(posCantonIterado) Then
                        contadorCables = 0
                        For Each bloqueCantonActual In Me.DGVPuntosCable.Rows
                            If Not String.IsNullOrEmpty(bloqueCantonActual.Cells(1).Value) AndAlso bloqueCantonActual.Cells(1).Value.ToString.Equals(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(posCantonIterado).GetNombreConReferencia) Then
                                contadorCables += 1
                            End If
                        Next
                        If contadorCables < MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(posCantonIterado).GetNumCables Then
                            numeroCablesOK = False
                        End If
                    End If
                    posCantonIterado += 1
                End While
            End If
            If Not numeroCablesOK Then
                MsgBox("El número de cables no se corresponde con el cantón de la izquierda.", MsgBoxStyle.Critical, "Error en número de cables.")
            Else
                ' The right cantón is checked only after the left one passes, so only one count
                ' message is shown.
                If Not Me.cantonDer Is Nothing Then   'Cantón de la derecha.
                    posCantonIterado = 0
                    While numeroCablesOK AndAlso posCantonIterado < CType(Me.cantonDer.GetConductoresDisponibles, Boolean()).Count
                        If Me.cantonDer.GetConductoresDisponibles()(posCantonIterado) Then
                            contadorCables = 0
                            For Each bloqueCantonActual In Me.DGVPuntosCable.Rows
                                If Not String.IsNullOrEmpty(bloqueCantonActual.Cells(2).Value) AndAlso bloqueCantonActual.Cells(2).Value.ToString.Equals(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(posCantonIterado).GetNombreConReferencia) Then
                                    contadorCables += 1
                                End If
                            Next
                            If contadorCables < MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(posCantonIterado).GetNumCables Then
                                numeroCablesOK = False
                            End If
                        End If
                        posCantonIterado += 1
                    End While
                End If
                If Not numeroCablesOK Then
                    MsgBox("El número de cables no se corresponde con el cantón de la derecha.", MsgBoxStyle.Critical, "Error en número de cables.")
                Else
                    ' The ground-wire position check runs only when both counts are correct, and
                    ' its own messages are shown inside it.
                    If Not VerificaPosicionCablesHiloTierra() Then numeroCablesOK = False
                End If
            End If
        End If
        Return numeroCablesOK
    End Function

    ''' <summary>
    ''' Skipped in NL mode and for special supports. For 1 or 2 predefined ground cables, the last
    ''' row (or the last two rows) of each side's column must hold a conductor whose
    ''' GetIndexFuncionCable is not 0. Any other count passes unchecked. The right side is tested
    ''' only if the left one passed.
    ''' </summary>
    Private Function VerificaPosicionCablesHiloTierra() As Boolean
        Dim posicionCablesOK As Boolean = True
        If Not BCancelar.Focused AndAlso Not Me.apoyoClonado.EsApoyoEspecial AndAlso Not MConfiguracionEjecutable.General.EsModoNL Then
            Select Case MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra
                Case 1
                    If Not Me.cantonIzq Is Nothing Then
                        If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 1).Cells(1).Value)).GetIndexFuncionCable = 0 Then
                            MsgBox("La posición de los cables hilo tierra no es la adecuada en el cantón de la izquierda.", MsgBoxStyle.Critical, "Error en posición de cables.")
                            posicionCablesOK = False
                        End If
                    End If
                    If posicionCablesOK AndAlso Not Me.cantonDer Is Nothing Then
                        If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 1).Cells(2).Value)).GetIndexFuncionCable = 0 Then
                            MsgBox("La posición de los cables hilo tierra no es la adecuada en el cantón de la derecha.", MsgBoxStyle.Critical, "Error en posición de cables.")
                            posicionCablesOK = False
                        End If
                    End If
                Case 2

                    If Not Me.cantonIzq Is Nothing Then
                        ' Or rather than OrElse, so both of the last two rows are always looked
                        ' up.
                        If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 1).Cells(1).Value)).GetIndexFuncionCable = 0 Or MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 2).Cells(1).Value)).GetIndexFuncionCable = 0 Then
                            MsgBox("La posición de los cables hilo tierra no es la adecuada en el cantón de la izquierda.", MsgBoxStyle.Critical, "Error en posición de cables.")
                            posicionCablesOK = False
                        End If
                    End If
                    If posicionCablesOK AndAlso Not Me.cantonDer Is Nothing Then
                        If MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 1).Cells(2).Value)).GetIndexFuncionCable = 0 Or MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(MConfiguracionEjecutable.General.PosicionConductorEnLinea(Me.DGVPuntosCable.Rows(Me.DGVPuntosCable.Rows.Count - 2).Cells(2).Value)).GetIndexFuncionCable = 0 Then
                            MsgBox("La posición de los cables hilo tierra no es la adecuada en el cantón de la derecha.", MsgBoxStyle.Critical, "Error en posición de cables.")
                            posicionCablesOK = False
                        End If
                    End If
            End Select
        End If
        Return posicionCablesOK
    End Function

    ''' <summary>
    ''' Skipped for the first and last supports. For each grid row, builds a right angle and a left
    ''' angle from column 3, and their sum must match the support's deviation rounded to 2 decimals
    ''' within 0.01. For an angle support with deviation D = 30 and a cell value of 5: 15 + 5 = 20
    ''' and 15 − 5 = 10, which sum to 30 and pass. For a non-angle support the two halves cancel, so
    ''' the deviation itself must round to 0.
    ''' </summary>
    Private Function VerificarAngulos() As Boolean
        Dim puntoOK As Boolean = True, i As Integer = 0, bloqueCanton As DataGridViewRow = Nothing
        Dim anguloDerecho As Double = 0.0, angulo0Izqdo, angulo0Derecho As Double
        angulo0Derecho = Math.Round(Me.apoyoClonado.GetAnguloSexDesvio, 2)       'El apoyo que se está editando.
        If Not Me.BCancelar.Focused Then
            If Not (Me.posApoyo = 0) And Not (Me.posApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1) Then
                While puntoOK And i < Me.DGVPuntosCable.Rows.Count
                    bloqueCanton = Me.DGVPuntosCable.Rows(i)
                    If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
                        If Not Me.apoyoClonado.EsDeAngulo Then
                            anguloDerecho = CDbl(bloqueCanton.Cells(3).Value)
                            angulo0Izqdo = -anguloDerecho
                        Else
                            anguloDerecho = Me.apoyoClonado.GetAnguloSexDesvio / 2 + CDbl(bloqueCanton.Cells(3).Value)
                            angulo0Izqdo = Me.apoyoClonado.GetAnguloSexDesvio / 2 - CDbl(bloqueCanton.Cells(3).Value)
                        End If
                    Else
                        ' When angles are not configured as sexagesimal, the cell value goes
                        ' through CentASexag before it is combined with the sexagesimal deviation.
                        If Not Me.apoyoClonado.EsDeAngulo Then
                            anguloDerecho = CentASexag(CDbl(bloqueCanton.Cells(3).Value))
                            angulo0Izqdo = -anguloDerecho
                        Else
                            anguloDerecho = Me.apoyoClonado.GetAnguloSexDesvio / 2 + CentASexag(CDbl(bloqueCanton.Cells(3).Value))
                            angulo0Izqdo = Me.apoyoClonado.GetAnguloSexDesvio / 2 - CentASexag(CDbl(bloqueCanton.Cells(3).Value))
                        End If
                    End If
                    anguloDerecho += angulo0Izqdo
                    If Math.Round(Math.Abs(Math.Round(anguloDerecho, 2) - angulo0Derecho), 2) <= 0.01 Then
                        i += 1
                    Else
                        puntoOK = False     'El último bloque del cantón no se acaba debido a que no se producen cambios en el campo de texto que contiene al ángulo.
                    End If
                End While
                If Not puntoOK Then
                    ' i is zero-based, so i + 1 gives the 1-based point number of the failing row.
                    MsgBox(String.Format("La suma de los ángulos del {0}º punto no coincide con el del apoyo.", i + 1), MsgBoxStyle.Critical, "Error en ángulos.")
                End If
            End If
        End If
        Return puntoOK
    End Function

    ''' <summary>
    ''' Accept and both navigation buttons are always switched together, so an invalid name blocks
    ''' leaving the record by any route.
    ''' </summary>
    Private Sub HabilitarBototones(ByVal habil As Boolean)
        Me.BAceptar.Enabled = habil
        Me.BIrAnterior.Enabled = habil
        Me.BIrSiguiente.Enabled = habil
    End Sub

    ''' <summary>
    ''' A blank name (after Trim) or a duplicate name sets the error icon on the label and disables
    ''' the buttons. Only a valid name clears the error, using an empty string, and re-enables them.
    ''' </summary>
    Private Sub ComprobarErrorEnDenominacion(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(Trim(Me.TBDenominacion.Text)) Then
            Me.ControlErrores.SetError(Me.LDenominacion, String.Format("El campo '{0}' ha de contener algún valor.", Me.LDenominacion.Text))
            HabilitarBototones(False)
        Else
            If VerificarDenominacionExistente() Then
                ControlErrores.SetError(Me.LDenominacion, "")
                HabilitarBototones(True)
            Else    'Ya hay un apoyo con esa denominación.
                ControlErrores.SetError(Me.LDenominacion, "Ya existe un apoyo con dicha denominación.")
                HabilitarBototones(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares trimmed, upper-cased names across listaDenominacionApoyos and skips the entry at
    ''' Me.posApoyo, the support being edited. Example: with list {"A1","A2"} and index 0 being
    ''' edited, " a2 " matches index 1 and the function returns False. The local posApoyo shadows
    ''' the field, so the field is reached through Me.
    ''' </summary>
    Private Function VerificarDenominacionExistente()
        Dim apoyoOK As Boolean = True, posApoyo As Integer = 0       'El apoyo que se está editando ya está en la lista, con lo cual se podrá ir incrementando su valor en un bucle hasta que coincida su valor con el apoyo consultado. 
        If Not Me.BCancelar.Focused Then
            While apoyoOK AndAlso posApoyo < Me.listaDenominacionApoyos.Count
                If Not (Trim(UCase(Me.listaDenominacionApoyos.Item(posApoyo))) = Trim(UCase(Me.TBDenominacion.Text))) OrElse posApoyo = Me.posApoyo Then
                    posApoyo += 1
                Else    'Ya hay un apoyo con esa denominación.
                    apoyoOK = False
                End If
            End While
        End If
        Return apoyoOK
    End Function

    Private Sub FEditarApoyo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Form scaling runs once per form instance, guarded by esPrimeraVez; the fade-in runs on
        ' every load.
        If Me.esPrimeraVez Then
            EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Needs both the useful height and the function filled in. s is True when the chosen function
    ''' has index 0, looked up in the NL function list in NL mode and in FUNCIONES_APOYOS otherwise.
    ''' In that case the maximum suspension length is subtracted from the height. The result is the
    ''' ground-level slope to each neighbour divided by the span, summed for middle supports and
    ''' rounded to 4 decimals.
    ''' </summary>
    Public Sub CalcularNEnApoyo()
        If Not String.IsNullOrEmpty(Me.TBAlturaUtil.Text) AndAlso Not String.IsNullOrEmpty(Me.CBFuncion.Text) Then
            Dim zActual As Double, zAnterior As Double, zPosterior As Double
            Dim apoyoActual As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo), s As Boolean = If(MConfiguracionEjecutable.General.EsModoNL, MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetPosicionTipoApoyoNL(Me.CBFuncion.Text)).GetFuncion = 0, Array.IndexOf(MConfiguracion.FUNCIONES_APOYOS, Me.CBFuncion.Text) = 0)
            ' zActual is the support's ground Z plus the height, so it is comparable with the
            ' neighbours' Z + GetAltura used below.
            zActual = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo).GetPrimerNodo.GetZ + If(s, CDbl(Me.TBAlturaUtil.Text) - Me.apoyoClonado.GetLSuspMaxima(False), Me.TBAlturaUtil.Text)
            ' Case 0 is tested first, so a list with a single support takes the first-support
            ' branch.
            Select Case Me.posApoyo
                Case 0
                    If Not apoyoActual.GetCatenariaDER(Posiciones.ApoyoSiguiente) Is Nothing Then
                        zPosterior = MConfiguracionEjecutable.General.GetListadoApoyos()(1).GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetListadoApoyos()(1).GetAltura
                        Me.TBN.Text = Math.Round((zActual - zPosterior) / apoyoActual.GetCatenariaDER(Posiciones.ApoyoSiguiente).GetVano, 4)
                    Else
                        Me.TBN.Text = SIN_VALOR
                    End If
                Case MConfiguracionEjecutable.General.GetListadoApoyos().Count - 1
                    If Not apoyoActual.GetCatenariaIZQ(Posiciones.ApoyoSiguiente) Is Nothing Then
                        zAnterior = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo - 1).GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo - 1).GetAltura
                        Me.TBN.Text = Math.Round((-(zAnterior - zActual)) / apoyoActual.GetCatenariaIZQ(Posiciones.ApoyoSiguiente).GetVano, 4)
                    Else
                        Me.TBN.Text = SIN_VALOR
                    End If
                Case Else
                    ' Example: zActual 110, previous support 100 over a 200 span, next support 105
                    ' over a 100 span gives 10/200 + 5/100 = 0.1. If either catenary is missing,
                    ' SIN_VALOR is shown instead.
                    If Not apoyoActual.GetCatenariaIZQ(Posiciones.ApoyoSiguiente) Is Nothing And Not apoyoActual.GetCatenariaDER(Posiciones.ApoyoSiguiente) Is Nothing Then
                        zAnterior = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo - 1).GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo - 1).GetAltura
                        zPosterior = MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo + 1).GetPrimerNodo.GetZ + MConfiguracionEjecutable.General.GetListadoApoyos()(Me.posApoyo + 1).GetAltura
                        Me.TBN.Text = Math.Round((-(zAnterior - zActual)) / apoyoActual.GetCatenariaIZQ(Posiciones.ApoyoSiguiente).GetVano + (zActual - zPosterior) / apoyoActual.GetCatenariaDER(Posiciones.ApoyoSiguiente).GetVano, 4)
                    Else
                        Me.TBN.Text = SIN_VALOR
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While the grid has a current cell and is focused or editing, Enter moves right one column.
    ''' From the last column it moves to column 1 of the next row, skipping column 0, and it does
    ''' nothing on the last row. Returning True consumes the Enter so the base handling never sees
    ''' it. All other keys go to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If Not (Me.DGVPuntosCable.Focused OrElse Me.DGVPuntosCable.IsCurrentCellInEditMode) Or Me.DGVPuntosCable.CurrentCell Is Nothing Then
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            If Not keyData = Keys.Enter Then
                Return MyBase.ProcessCmdKey(msg, keyData)
            Else
                Dim c As DataGridViewCell = Me.DGVPuntosCable.CurrentCell, colum As Integer = c.ColumnIndex, fila As Integer = c.RowIndex
                If colum = Me.DGVPuntosCable.Columns.Count - 1 Then
                    If Not fila = Me.DGVPuntosCable.Rows.Count - 1 Then
                        ' Any exception raised while setting CurrentCell is discarded, leaving the
                        ' current cell unchanged.
                        Try
                            Me.DGVPuntosCable.CurrentCell = Me.DGVPuntosCable.Rows(fila + 1).Cells(1)
                        Catch
                        End Try
                    End If
                Else
                    Try
                        Me.DGVPuntosCable.CurrentCell = Me.DGVPuntosCable.Rows(fila).Cells(colum + 1)
                    Catch
                    End Try
                End If
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' The load and save head buttons are shown only for armado-type heads, and only while no
    ''' cantón recalculation is pending.
    ''' </summary>
    Private Sub ActualizarBotonesCargarGuardarCabeza()
        If (Me.apoyoClonado.EsArmadoNingunoAnteriores OrElse Me.apoyoClonado.GetIndexCircuitoPredominante = ETipoCircuito.Armado) AndAlso Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
            Me.BCargarCabeza.Visible = True
            Me.BGuardarCabeza.Visible = True
        Else
            Me.BCargarCabeza.Visible = False
            Me.BGuardarCabeza.Visible = False
        End If
    End Sub

    Private Sub ActualizarAbaniqueoEnDGV()
        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
            ' The stored fan-out values are zero-based and are shown one-based: a stored 0 appears
            ' as 1. The grid needs at least as many rows as the vector has entries.
            For pos As Integer = 0 To Me.apoyoClonado.GetVectorAbaniqueo.Count - 1
                Me.DGVAbaniqueoAutomatico.Rows(pos).Cells(1).Value = Me.apoyoClonado.GetVectorAbaniqueo()(pos) + 1
            Next
        End If
    End Sub

    '------------>Representación
    Public Sub Representar()
        ' Refreshes the level count and both drawings. Nothing is passed as sender and e because
        ' the image routines have event-handler signatures.
        ActualizarNumeroDeNivelesEnDUD()
        ActualizarImagenPerfil(Nothing, Nothing)
        ActualizarImagenPlanta(Nothing, Nothing)
    End Sub
End Class
