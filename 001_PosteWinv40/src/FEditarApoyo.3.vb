Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.ComponentModel

#Region "Partial"
Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

#Region "Attributes"

    'Almacena todas las distintas alturas útiles existentes, con ellas se elige la altura o bien en el combo box, en el mensaje que se muestra para seleccionarlo o directamente
    'con data grid view

#End Region


#Region "DataGridView"

#Region "Apoyo elegido"

#Region "Combo Boxes"

    ''' <summary>
    ''' Fills the armado combo with the distinct, non-null "Den armado" values for the current
    ''' family and denomination, sorted by that column. Returns True only when at least one value
    ''' was found.
    ''' </summary>
    Private Function CargarDistinctDenArmadoApoyoElegido(Optional ByVal denArmado As String = "", Optional ByVal actualizarComboBox As Boolean = True) As Boolean
        Dim res As Boolean = False

        Dim dtApoyos As DataTable = apoyoClonado.GetDataTableApoyosSeleccionados()
        Dim denArmadoCadena As String

        ' The family and denomination texts go inside quoted literals of the filter expression, so
        ' they must not contain a single quote.
        Dim rows As IEnumerable(Of String) = (From row2 As DataRow In dtApoyos.Select("Familia='" & CBFamiliaApoyoElegido.Text & "' AND Denominación='" & CBDenomApoyoElegido.Text & "'", "Den armado") _
                                 Select row2.Field(Of System.String)("Den armado")).Distinct()

        CBDenomArmadoApElegido.Items.Clear()

        For Each denArmadoCadena In rows
            If Not (denArmadoCadena Is Nothing) Then
                CBDenomArmadoApElegido.Items.Add(denArmadoCadena)
            End If
        Next

        ' When nothing matches, the combo stays empty with no selection and the function returns
        ' False. A non-empty denArmado is assigned as text even if it is not one of the listed
        ' items.
        If (CBDenomArmadoApElegido.Items.Count > 0) Then
            res = True
            If (String.IsNullOrEmpty(denArmado)) Then
                CBDenomArmadoApElegido.SelectedIndex = 0
            Else
                CBDenomArmadoApElegido.Text = denArmado
            End If
        End If

        ' With actualizarComboBox False the combo keeps its current Enabled state, whatever the
        ' result.
        If actualizarComboBox Then
            CBDenomArmadoApElegido.Enabled = res
        End If

        Return res
    End Function


    Public Sub ActualizarAlturaYTipoCrucetaApoyoElegido(ByRef apoyoSeleccionado As DataRow)
        'Actualiza la tabla con el campo Sufijo del apoyo
        If IsDBNull(apoyoSeleccionado.Item("Sufijo")) OrElse String.IsNullOrEmpty(CStr(apoyoSeleccionado.Item("Sufijo"))) OrElse apoyoSeleccionado.Item("Sufijo").ToString.Equals("0") Then
            TBTipoCrucetaApElegido.Text = ""
        Else
            TBTipoCrucetaApElegido.Text = CStr(apoyoSeleccionado.Item("Sufijo"))
        End If

        'Para realizar la actualización del combo box de alturas del apoyo elegido, se debe conocer en que rango de alturas se mueve el proyecto. Sin embargo, al haber seleccionado el apoyo
        'en el datagridview hay que seleccionar las alturas del apoyo seleccionado
        CBAlturaApoyoElegido.Items.Clear()
        ' The combo items and listaAlturasUtiles are cleared together and filled in the same
        ' loops, so the item at index i in the combo always matches the useful height at index i
        ' in the list.
        listaAlturasUtiles.Clear()
        If (String.Compare(apoyoSeleccionado.Item("Monol/4Patas").ToString, PosteWin_v4._0.MConfiguracion.TIPOS_SUJECION(0), True) = 0) Then  'Entra por aquí si es monoposte

            'Existe una altura total
            If (String.Compare(CStr(apoyoSeleccionado.Item("Tipo de Altura")), "FUSTE", True) = 0) Then  'Entra por aquí si el fuste existe ya en el sistema y no hay que calcularlo
                ' Commas are replaced with dots so the decimal height reads as a single number in
                ' the filter expression.
                Dim dtRAltAlIdent As Object = PosteWin_v4._0.MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & CBFamiliaApoyoElegido.Text, "Denominación='" & CBDenomApoyoElegido.Text & "' AND k=" & CBKTerreno.Text & " AND `Altura identificativa`>=" & apoyoClonado.GetAlturaUtilInicialApoyoElegido().ToString.Replace(",", "."), "Altura identificativa ASC")
                Dim rowFuste As DataRow
                For Each rowFuste In dtRAltAlIdent
                    ' For an existing shaft, the combo shows the shaft height, but the list keeps
                    ' the identifying height.
                    CBAlturaApoyoElegido.Items.Add(rowFuste.Item("Altura Fuste"))  'Se añade al combo box la altura del fuste.
                    listaAlturasUtiles.Add(CDbl(rowFuste.Item("Altura identificativa")))  'Añadir a la lista de alturas útiles la altura identificativa
                Next
            Else 'Entra por aquí si el fuste no existe ya en el sistema y hay que calcularlo
                ' A null "Extensión" counts as 0 in the extension calculation.
                Dim extensionLongitud As System.Double = If(IsDBNull(apoyoSeleccionado.Item("Extensión")) = False, apoyoSeleccionado.Item("Extensión"), 0)

                Dim extension As System.Double
                Dim altIdent As System.Double

                ' This branch uses one "b" minus the extension. For example, b = 1.5, Extensión =
                ' 0.5 and an initial useful height of 10 give extension 1.0 and a minimum
                ' identifying height of 11.
                If (apoyoClonado.GetIndexCircuitoPredominante() = 0 AndAlso (apoyoClonado.GetIndexArmado() = 3 OrElse apoyoClonado.GetIndexArmado() = 4)) OrElse (apoyoClonado.GetIndexCircuitoPredominante() = 1 AndAlso apoyoClonado.GetIndexArmado() = 3) Then  'Entra por aquí si es coplanar de BT y el circuito AT es HORIZONTAL o bien monoposte de CA de doble circuito con armado HORIZONTAL para este apoyo
                    extension = CDbl(apoyoSeleccionado.Item("b") - extensionLongitud)
                    altIdent = apoyoClonado.GetAlturaUtilInicialApoyoElegido() + extension
                Else  'Agrupaciones en bóveda u horizontal
                    'Luego se necesitan las distancias ADE y AAE para calcular la bóveda (celdas B y C)
                    'ADE =sqrt(B7^2-(3.6 + 2 crucetas - altura utilizada en vanos)^2) pero en los apoyos de algunas empresas no se suman 0.6, por lo que se debe aplicar esto en función de la empresa a la que
                    'pertenezcan los apoyos
                    extension = CDbl((2 * apoyoSeleccionado.Item("b")) - extensionLongitud + If((apoyoSeleccionado.Item("Sufijo").ToString = PosteWin_v4._0.MConfiguracion.SUFIJOS_CRUCETA(0)), 0.6, 0))
                    altIdent = apoyoClonado.GetAlturaUtilInicialApoyoElegido() + extension
                End If

                Dim dtRAltAlIdent As Object = PosteWin_v4._0.MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & CBFamiliaApoyoElegido.Text, "Denominación='" & CBDenomApoyoElegido.Text & "' AND k=" & CBKTerreno.Text & " AND `Altura identificativa`>=" & altIdent.ToString.Replace(",", "."), "Altura identificativa ASC")
                Dim rowFuste As DataRow
                For Each rowFuste In dtRAltAlIdent
                    CBAlturaApoyoElegido.Items.Add(rowFuste.Item("Altura Total"))  'Se añade al combo box la altura total
                    ' Subtracting the same extension turns each identifying height back into a
                    ' useful height. For example, an identifying height of 14 with extension 3.1
                    ' stores 10.9, while the combo shows the total height.
                    listaAlturasUtiles.Add(CDbl(rowFuste.Item("Altura identificativa") - extension))  'Añadir a la lista de alturas útiles la altura identificativa - extension calculada
                Next
            End If
        Else 'Entra por aquí si es un apoyo de 4 patas
            Dim tF As String

            ' Without temporary data, the first 4-leg foundation type is used.
            If apoyoClonado.GetDatosTemporalesApoyoElegido() IsNot Nothing Then
                tF = MConfiguracion.TIPOS_FUNDACION_4_PATAS(apoyoClonado.GetDatosTemporalesApoyoElegido.GetTipoFundacion4p)
            Else
                tF = MConfiguracion.TIPOS_FUNDACION_4_PATAS(0)
            End If

            ' For 4-leg supports the rows are filtered by the terrain sigma and alfa and by the
            ' foundation type. The combo and the list both hold the identifying height.
            Dim dtRAltAlIdent As Object = PosteWin_v4._0.MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & CBFamiliaApoyoElegido.Text, "Denominación='" & CBDenomApoyoElegido.Text & "' AND `Sigma ADM`=" & TBSigmaTerreno.Text & " AND `Alfa`=" & TBAlfaTerreno.Text & " AND `Tipo 4p`='" & tF & "' AND `Altura identificativa`>=" & apoyoClonado.GetAlturaUtilInicialApoyoElegido().ToString.Replace(",", "."), "Altura identificativa ASC")
            Dim apoyo4Patas As DataRow
            For Each apoyo4Patas In dtRAltAlIdent
                CBAlturaApoyoElegido.Items.Add(apoyo4Patas.Item("Altura identificativa"))  'Se añade al combo box la altura identificativa.
                listaAlturasUtiles.Add(CDbl(apoyo4Patas.Item("Altura identificativa")))  'Añadir a la lista de alturas útiles la altura identificativa
            Next
        End If

        ' With no matching heights the combo is disabled, nothing is selected, and
        ' ActualizarAlturaApoyoSeleccionado is not called.
        If (CBAlturaApoyoElegido.Items.Count > 0) Then

            CBAlturaApoyoElegido.Enabled = True

            ' Restoring the stored height happens once. The flag is reset afterwards, so later
            ' refreshes select the first entry.
            If (cargarAlturaApoyoElegidoAlInicio = False) Then
                CBAlturaApoyoElegido.SelectedIndex = 0
            Else
                ' GetIndexApoyoSeleccionado must be a valid row index in the selected-supports
                ' table. The stored height column is chosen by that row's "Tipo de altura".
                Dim apoyoSel As DataRow = apoyoClonado.GetDataTableApoyosSeleccionados()(apoyoClonado.GetIndexApoyoSeleccionado())

                Select Case apoyoSel.Item("Tipo de altura")
                    Case PosteWin_v4._0.MConfiguracion.TIPOS_DE_ALTURA(0)
                        CBAlturaApoyoElegido.Text = CStr(apoyoSel.Item("Altura total"))
                    Case PosteWin_v4._0.MConfiguracion.TIPOS_DE_ALTURA(1)
                        CBAlturaApoyoElegido.Text = CStr(apoyoSel.Item("Altura fuste"))
                    Case Else
                        CBAlturaApoyoElegido.Text = CStr(apoyoSel.Item("Altura suelo_cruceta"))
                End Select

                cargarAlturaApoyoElegidoAlInicio = False
            End If
            ActualizarAlturaApoyoSeleccionado()
        Else
            CBAlturaApoyoElegido.Enabled = False
        End If
    End Sub


#End Region

#Region "Read only y habilitar botones delimitadores Cable ABCGH"

    ''' <summary>
    ''' J is touched only when the predominant number of earth cables is 2; otherwise it keeps its
    ''' current state.
    ''' </summary>
    Private Sub ReadOnlyABCGHJ(ByVal read As Boolean)
        TBA.ReadOnly = read
        TBB.ReadOnly = read
        TBC.ReadOnly = read
        TBG.ReadOnly = read
        TBH.ReadOnly = read

        'Sólo en el caso de que el cable de tierra es 2 quiere decir que todos los nuevos apoyos tendrán el parámetro J de máxima, si ha elegido 1 no hay que ver nada
        If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra() = 2 Then
            TBJ.ReadOnly = read
        End If
    End Sub

    Private Sub HabilitarABCGHJ(Optional ByVal habil As Boolean = True)
        TBA.Enabled = habil
        TBB.Enabled = habil
        TBC.Enabled = habil
        TBG.Enabled = habil
        TBH.Enabled = habil

        'Sólo en el caso de que el cable de tierra es 2 quiere decir que todos los nuevos apoyos tendrán el parámetro J de máxima, si ha elegido 1 no hay que ver nada
        If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra() = 2 Then
            TBJ.Enabled = habil
        End If
    End Sub

    ''' <summary>
    ''' Sets the head-dimension fields and the coordinates grid for one of three states: a catalogue
    ''' support is selected, sections are to be calculated, or the dimensions are entered by hand.
    ''' </summary>
    Private Sub SincronizarHabilBotonesABCGHConCoordenadas(Optional ByVal actualizarDatosCabeza As Boolean = True)

        ' With a selected support the fields only become read-only. Their Enabled state and the
        ' coordinates grid are left as they are.
        If apoyoClonado.GetHayApoyoSeleccionado() = True Then
            ReadOnlyABCGHJ(True)
        Else
            If MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                HabilitarABCGHJ(False)
                DGVCoordPuntosCables.ReadOnly = True
            Else
                ' When the armado is none of the previous ones, or the predominant circuit index
                ' is 2, points are entered in the coordinates grid (column 0 stays locked) and the
                ' letter fields are disabled. Otherwise the letter fields are edited and the grid
                ' is read-only.
                If apoyoClonado.EsArmadoNingunoAnteriores() OrElse apoyoClonado.GetIndexCircuitoPredominante() = 2 Then
                    HabilitarABCGHJ(False)
                    ReadOnlyABCGHJ(False)
                    DGVCoordPuntosCables.ReadOnly = False
                    DGVCoordPuntosCables.Columns(0).ReadOnly = True
                Else
                    HabilitarABCGHJ(True)
                    ReadOnlyABCGHJ(False)
                    DGVCoordPuntosCables.ReadOnly = True
                End If
            End If
        End If

        ' Callers can pass False to change the editability without refreshing the head data.
        If actualizarDatosCabeza Then
            ActualizarDatosCabezaApoyo()
        End If
    End Sub


#End Region

#Region "Desactivación de Views"

    ''' <summary>
    ''' Clears the catalogue combos and disables the chosen-support controls, then re-enables the
    ''' controls used to define the support by hand.
    ''' </summary>
    Private Sub DeshabilitarViewsApoyoElegido()
        CBFamiliaApoyoElegido.Items.Clear()
        CBDenomApoyoElegido.Items.Clear()
        CBDenomArmadoApElegido.Items.Clear()
        CBAlturaApoyoElegido.Items.Clear()

        TBDistMinFases.Enabled = True  'Para otros apoyos no se calcula el Dpasopor lo que hay que dejar que el usuario introduzca el valor el valor por defecto de Dpaso o si no se llama al constructor lo coge de 0.3 metros fijo

        BResetApoyoElegido.Enabled = False 'Deshabilita el botón de reset de apoyo elegido
        LFamiliaApoyoElegido.Enabled = False 'Deshabilita el label de Familia
        CBFamiliaApoyoElegido.Enabled = False 'Deshabilita el combo box de la familia
        LDenomApoyoElegido.Enabled = False 'Indica que no es posible obtener la Denominación precalculada
        CBDenomApoyoElegido.Enabled = False
        LAlturaApoyoElegido.Enabled = False 'Deshabilita el label de AlturaApoyoElegido
        CBAlturaApoyoElegido.Enabled = False 'Deshabilita el combo box de la Altura del apoyo elegido
        LDenomArmadoApElegido.Enabled = False 'Deshabilita el label de DenomArmadoApElegido
        CBDenomArmadoApElegido.Enabled = False 'Deshabilita el combo box de Denominación de Armado del apoyo elegido
        LTipoCrucetaApElegido.Enabled = False 'Deshabilita el label de TipoCrucetaApElegido
        TBTipoCrucetaApElegido.Text = ""
        TBTipoCrucetaApElegido.Enabled = False 'Deshabilita el cuadro de texto del tipo de cruceta del apoyo elegido

        ' This also runs SincronizarHabilBotonesABCGHConCoordenadas, which refreshes the head
        ' data.
        ReadOnlyDGV(False)
        ' The safety combo stays disabled when the function index is 5.
        CBSeguridad.Enabled = If(apoyoClonado.GetIndexFuncion = 5, False, True)

        TBAlturaUtil.Enabled = True
        CBAbaniqueoAutomatico.Enabled = True
        CBArmado.Enabled = True
        CBFuncion.Enabled = True
        CBSentido.Enabled = True
        BAgregarNuevoPuntoCable.Enabled = True
        BEliminarPuntoCable.Enabled = True
        GBTerrenoPredominante.Enabled = True
        BCargarCabeza.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Calling with True locks all four grids. Calling with False unlocks them but keeps fixed
    ''' columns locked. Synchronisation runs last in both cases, so its setting of
    ''' DGVCoordPuntosCables.ReadOnly overrides the one made here.
    ''' </summary>
    Public Sub ReadOnlyDGV(ByVal modoLectura As Boolean)
        If (modoLectura = True) Then
            DGVCoordPuntosCables.ReadOnly = modoLectura
            DGVAbaniqueoAutomatico.ReadOnly = modoLectura
            DGVPuntosCable.ReadOnly = modoLectura
            DGVPuntosCableEspeciales.ReadOnly = modoLectura
        Else
            'Comenzando con el dgv de abaniqueo automático
            ReadOnlyDGVAbaniqueo()

            'Continuando con el dgv de puntos de cable
            DGVPuntosCable.ReadOnly = False
            ' Columns 0, 4 and 5 of the cable points grid are never editable.
            DGVPuntosCable.Columns(0).ReadOnly = True
            DGVPuntosCable.Columns(4).ReadOnly = True
            DGVPuntosCable.Columns(5).ReadOnly = True

            'Finalmente, se continúa con el dgv de puntos de cable en condiciones especiales
            DGVPuntosCableEspeciales.ReadOnly = False
            DGVPuntosCableEspeciales.Columns(0).ReadOnly = True
            'Se activa o desactiva según en el apoyo en el que se encuentra. En el primero se desactiva y en los demás no
            If (posApoyo <> 0) Then
                ' Column 1 is locked on the first support and column 2 on the last one. On a line
                ' with a single support, both are locked.
                DGVPuntosCableEspeciales.Columns(1).ReadOnly = False
            Else
                DGVPuntosCableEspeciales.Columns(1).ReadOnly = True
            End If

            'Se activa o desactiva según en el apoyo en el que se encuentra. En el último se desactiva y en los demás no
            If (posApoyo <> MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1) Then
                DGVPuntosCableEspeciales.Columns(2).ReadOnly = False
            Else
                DGVPuntosCableEspeciales.Columns(2).ReadOnly = True
            End If

            'En todos los de puntos de cable en condiciones especiales, la antepenúltima columna, "Cable a Modificar debe estar permanentemente desactivada
            DGVPuntosCableEspeciales.Columns(13).ReadOnly = True
            'Si el armado de la fase no es un armado anterior se desactiva la última columna, "Num de cable", en otro caso de activa
            If (apoyoClonado.EsArmadoNingunoAnteriores() = False) Then
                ' The "Num de cable" column is editable only when the armado is none of the
                ' previous ones.
                DGVPuntosCableEspeciales.Columns(14).ReadOnly = True
            Else
                DGVPuntosCableEspeciales.Columns(14).ReadOnly = False
            End If
        End If


        SincronizarHabilBotonesABCGHConCoordenadas()
    End Sub

#End Region

#End Region

End Class
#End Region
