' Keeps a cloned support (apoyoClonado) and the form's grids, level selector and pictures in step
' while it is being edited. Edits flow from the editing controls, grid cells and text boxes
' through ActualizarTrasModificarEnDGV or CampoModificado into the clone's setters or
' GuardarPuntosCable, and then into Representar, which redraws. Cable points are added and removed
' in the clone and in DGVPuntosCableEspeciales, DGVAbaniqueoAutomatico and DGVCoordPuntosCables by
' the same index, so a row's position is the point's position in the vector. The shared flags
' rellenandoNiveles and eliminandoPuntoCable silence handlers that would otherwise fire while
' lists or rows are being rebuilt. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MEnumeraciones
Imports PosteWin_v4._0.MFuncionesGenericas
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MFuncionesMap

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

#Region "Cargar datos"

#Region "Actualizar contenido"

#Region "Número de puntos de cables por defecto"
    ''' <summary>
    ''' Starts from the configured total cable count and adds three when the predominant circuit
    ''' index is 0, the support is special and the armado index is between 6 and 9 inclusive. For
    ''' example, a total of 6 with armado index 7 gives 9, and the same support with armado index 5
    ''' gives 6.
    ''' </summary>
    Private Function NumPuntosCablesDefault()

        'AJUSTE PARA NO MODIFICAR EL NÚMERO DE CABLES POR DEFECTO PERO QUE SE VEA PATENTE
        'VISUALMENTE EN APOYO BASE Y FÍSICAMENTE EN LOS APOYOS DE LÍNEA O TAP.
        Dim numero = MConfiguracionEjecutable.General.GetDatosGenerales.GetTotalCables

        ' All three conditions must hold; a non-special support never gets the extra three points.
        If apoyoClonado.GetIndexCircuitoPredominante = 0 AndAlso apoyoClonado.EsApoyoEspecial AndAlso (apoyoClonado.GetIndexArmado >= 6 AndAlso apoyoClonado.GetIndexArmado <= 9) Then
            numero += 3
        End If

        Return numero
    End Function
#End Region

#Region "Añadir o Eliminar punto de cable"
    ''' <summary>
    ''' Brings the clone's point count to NumPuntosCablesDefault by cloning the last point or
    ''' trimming from the end. Points are trimmed by removing the item at index
    ''' puntosCablesPorDefecto each time, because later items shift down. For example, with a
    ''' default of 6 and 9 points, index 6 is removed three times, which leaves points 0 to 5.
    ''' </summary>
    Public Sub AdaptarNumeroPuntosCables()
        '// 1) Adaptar número de cables si se ha variado en configuración.
        Dim puntosCablesPorDefecto As Integer = NumPuntosCablesDefault()
        ' The count is read once and then tracked locally, because each insertion or removal
        ' changes the vector.
        Dim numPuntosCables = apoyoClonado.GetVectorPuntosCable.Count

        ' Select Case True runs the first branch whose comparison is true, so exactly one of grow,
        ' stop or shrink is taken.
        Select Case True
            Case puntosCablesPorDefecto > numPuntosCables
                ' Each InsertarPuntoCable call also saves the points, so the clone and the grids
                ' grow together one row at a time.
                While numPuntosCables < puntosCablesPorDefecto
                    InsertarPuntoCable()
                    numPuntosCables += 1
                End While

            Case puntosCablesPorDefecto = numPuntosCables
                Exit Sub 'Ya son iguales
            Case puntosCablesPorDefecto < numPuntosCables
                While numPuntosCables > puntosCablesPorDefecto
                    ' Grid rows are touched only when cantones are not being calculated, which is
                    ' the same condition under which InsertarPuntoCable adds them.
                    If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then
                        DGVPuntosCableEspeciales.Rows.RemoveAt(puntosCablesPorDefecto)
                        ' The fanning grid loses its row only when maxPuntoCableApoyoSiguiente is
                        ' not -1.
                        If Not maxPuntoCableApoyoSiguiente = -1 Then DGVAbaniqueoAutomatico.Rows.RemoveAt(puntosCablesPorDefecto) 'Especial, abaniqueo automatico.
                        DGVCoordPuntosCables.Rows.RemoveAt(puntosCablesPorDefecto)
                    End If
                    ' The clone is trimmed in every case, even when the grids are left alone.
                    apoyoClonado.EliminarPuntoCable(puntosCablesPorDefecto)
                    numPuntosCables -= 1
                End While

        End Select
    End Sub
#End Region

#Region "Actualizar número de niveles en DUD"
    'Actualiza la lista déspleglable NUDNIVELES.
    Private Sub ActualizarNumeroDeNivelesEnDUD()
        ' Refills DUDNivel with levels from 1 to GetMaxNivelSegunArmado()+1, highest first, and
        ' keeps the previous level if it still exists. Otherwise it selects the last item, which
        ' after the reversal is level 1. For example, with a maximum index of 2 the items are 3,
        ' 2, 1, and a previous level of 5 falls back to 1.
        If HayQueRepresentarImagenes AndAlso apoyoClonado.GetVectorPuntosCable.Count > 0 Then

            Dim nivelSeleccionado = 0
            If Not String.IsNullOrEmpty(DUDNivel.Text) Then
                ' The text is converted through Double, so decimal text is accepted and rounded to
                ' a whole level.
                nivelSeleccionado = CInt(CDbl(DUDNivel.Text))
            End If

            ' Under Mono, Items.Clear keeps the old selected index and SelectedItemChanged fires while the items are
            ' refilled: the selection is cleared first, and NivelCambiado skips the refill.
            rellenandoNiveles = True
            DUDNivel.SelectedIndex = -1
            DUDNivel.Items.Clear()
            For i = 0 To GetMaxNivelSegunArmado()
                DUDNivel.Items.Add(i + 1)
            Next
            ' Items are added in ascending order and then reversed, so the highest level appears
            ' first in the list.
            DUDNivel.Items.Reverse()
            If DUDNivel.Items.IndexOf(nivelSeleccionado) >= 0 Then
                DUDNivel.SelectedIndex = DUDNivel.Items.IndexOf(nivelSeleccionado)
            Else
                DUDNivel.SelectedIndex = DUDNivel.Items.Count - 1
            End If
            ' The text is copied from the selected item so that CInt(DUDNivel.Text) in the drawing
            ' code reads the level that was just chosen.
            DUDNivel.Text = DUDNivel.Items.Item(DUDNivel.SelectedIndex)
            rellenandoNiveles = False
            DUDNivel.Enabled = True
        Else
            DUDNivel.Text = "" '// La coleccion 'Nivel' sólo queriamos para actualizar las pestañas [IMG Perfil] [Img Planta]
            ' Disabling the selector with empty text stops the picture click handlers from opening
            ' the image window.
            DUDNivel.Enabled = False
        End If
    End Sub
#End Region

#Region "Actualizar imagen"
    ''' <summary>
    ''' Serves as a Paint handler when e is given, and as a direct redraw when called without
    ''' arguments. The 1-based level shown in DUDNivel is passed to the drawing code as a zero-based
    ''' index.
    ''' </summary>
    Public Sub ActualizarImagenPerfil(Optional ByVal sender As Object = Nothing, Optional ByVal e As PaintEventArgs = Nothing)

        If e Is Nothing Then
            imgApoyoPerfil = PBImgApoyoPerfil.CreateGraphics
        Else
            imgApoyoPerfil = e.Graphics
        End If

        If HayQueRepresentarImagenes() Then
            DibujarImagenPerfilNivel(imgApoyoPerfil, apoyoClonado, PBImgApoyoPerfil.Width, PBImgApoyoPerfil.Height, CInt(DUDNivel.Text) - 1, COLOR_FONDO_EDITAR_PERFIL, 1, 8, 5, COLOR_LINEA_NOMENCLATURA_IMG_PERFIL, COLOR_FUENTE_NOMENCLATURA_IMG_PERFIL)
        Else
            imgApoyoPerfil.FillRectangle(fondoPerfil, 0, 0, PBImgApoyoPerfil.Width, PBImgApoyoPerfil.Height)
        End If
        ' Only graphics created here are disposed; e.Graphics belongs to the paint event and is
        ' left alone.
        If e Is Nothing Then imgApoyoPerfil.Dispose()
    End Sub
    ''' <summary>
    ''' Works the same way as ActualizarImagenPerfil, but for the plan picture: it uses its own
    ''' graphics, draws at the zero-based level and disposes the graphics only if it created them.
    ''' </summary>
    Private Sub ActualizarImagenPlanta(Optional ByVal sender As Object = Nothing, Optional ByVal e As PaintEventArgs = Nothing)
        If e Is Nothing Then
            imgApoyoPlanta = PBImgApoyoPlanta.CreateGraphics
        Else
            imgApoyoPlanta = e.Graphics
        End If

        If HayQueRepresentarImagenes() Then
            DibujarImagenPlantaNivel(imgApoyoPlanta, apoyoClonado, PBImgApoyoPlanta.Width, PBImgApoyoPlanta.Height, 40, CInt(DUDNivel.Text) - 1, False, COLOR_FONDO_EDITAR_PLANTA, 0, 1, 8, COLOR_LINEA_PLANTA, COLOR_LINEA_ANTERIOR, COLOR_LINEA_DERIVADA, COLOR_LINEA_POSTERIOR)
        Else
            imgApoyoPlanta.FillRectangle(fondoPlanta, 0, 0, PBImgApoyoPlanta.Width, PBImgApoyoPlanta.Height)
        End If
        If e Is Nothing Then imgApoyoPlanta.Dispose()
    End Sub
    ''' <summary>
    ''' True only while ActualizarNumeroDeNivelesEnDUD repopulates DUDNivel.
    ''' </summary>
    Private rellenandoNiveles As Boolean
    ''' <summary>
    ''' Redraws on every level change except the changes made during a refill, so a refill triggers
    ''' no redraw of its own.
    ''' </summary>
    Private Sub NivelCambiado(ByVal sender As Object, ByVal e As EventArgs)
        If Not rellenandoNiveles Then Representar()
    End Sub
#End Region
#End Region
#End Region

#Region "Validar la modificación"
    ''' <summary>
    ''' Cancels validation, which keeps the user in the cell, when an editable non-combo cell is
    ''' empty or not numeric. No check is made when the Cancel button has focus, so the edit can be
    ''' abandoned.
    ''' </summary>
    Private Sub VerificarCelda(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        Dim dgv = DirectCast(sender, DataGridView)

        If BCancelar.Focused Then Exit Sub 'No hay que validar los datos modificados si se va a cancelar la edición de la tabla de datos.
        If dgv.CurrentCell.ReadOnly Then Exit Sub
        If TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then Exit Sub 'No hay que comprobar los combos

        If Not String.IsNullOrEmpty(dgv.CurrentCell.Value) Then
            If Not IsNumeric(dgv.CurrentCell.Value) Then
                MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico.", dgv.Columns(e.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato erróneo")
                e.Cancel = True
            End If
        Else
            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", dgv.Columns(e.ColumnIndex).HeaderText), MsgBoxStyle.Critical, "Dato incompleto")
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Actualizar el resto de datos"
    ''' <summary>
    ''' Runs on every keystroke, text change or combo selection in a grid editor, as wired by
    ''' ModificandoCeldasEnDGV. It commits the cell, saves the points and redraws, then reopens the
    ''' cell for editing. Nothing is done while a cable point is being deleted.
    ''' </summary>
    Private Sub ActualizarTrasModificarEnDGV(ByVal sender As Object, ByVal e As EventArgs)
        If Not eliminandoPuntoCable Then
            Dim miDGV As DataGridView = Nothing

            'Selección automática del DGV que ha lanzado el evento.
            Select Case dgvSeleccionado
                Case 1
                    miDGV = DGVPuntosCable
                Case 2
                    miDGV = DGVPuntosCableEspeciales
                Case 3
                    miDGV = DGVCoordPuntosCables
                Case 4
                    miDGV = DGVAbaniqueoAutomatico
                ' When dgvSeleccionado is not 1 to 4, the focused grid is used and its number is
                ' remembered for later calls.
                Case Else
                    If DGVPuntosCable.Focused Then
                        dgvSeleccionado = 1
                        miDGV = DGVPuntosCable
                    ElseIf DGVPuntosCableEspeciales.Focused Then
                        dgvSeleccionado = 2
                        miDGV = DGVPuntosCableEspeciales
                    ElseIf DGVCoordPuntosCables.Focused Then
                        dgvSeleccionado = 3
                        miDGV = DGVCoordPuntosCables
                    ElseIf DGVAbaniqueoAutomatico.Focused Then
                        dgvSeleccionado = 4
                        miDGV = DGVAbaniqueoAutomatico
                    End If
            End Select

            If Not miDGV.CurrentCell.ReadOnly Then
                ' EndEdit pushes the editor's value into the cell before GuardarPuntosCable reads
                ' the grid.
                miDGV.EndEdit()

                Dim colIndex As Integer = miDGV.CurrentCell.ColumnIndex 'Columna del punto modificado
                Dim rowIndex As Integer = miDGV.CurrentCell.RowIndex 'Fila del punto modificado.

                'Datos tipo COMBO que "_ReservaConductor", "_Circuito", "_Armado", "_Tipopuntocable", "_Cadena", "_SistemaCable", Sentido, TipoPoste, Crucetas
                If TypeOf miDGV.Columns(colIndex) Is DataGridViewComboBoxColumn Then
                    ' The sender is the combo editor, so its selected item is written into the
                    ' cell explicitly.
                    miDGV.CurrentCell.Value = DirectCast(sender, ComboBox).Items(DirectCast(sender, ComboBox).SelectedIndex)
                    GuardarPuntosCable()
                    Representar()
                    'Lo demás que no sean combos
                Else
                    'ContraPeso
                    If Not apoyoClonado.EsApoyoEspecial AndAlso colIndex = 6 AndAlso rowIndex = 0 AndAlso valorContraPesoPuntoCableTmp <> miDGV.CurrentCell.Value Then
                        AsignarContraPesoRestoDePuntosCables()
                    ElseIf Not String.IsNullOrEmpty(miDGV.CurrentCell.Value) AndAlso IsNumeric(miDGV.CurrentCell.Value) Then
                        GuardarPuntosCable()
                        ' A change to column 2, the Y coordinate, can move the point to another
                        ' level, so levels and crucetas are refreshed before the redraw.
                        If miDGV Is DGVCoordPuntosCables AndAlso miDGV.CurrentCell.ColumnIndex = 2 Then ActualizarNivelesYCrucetasEnDGV() 'Si la coordenada Y del punto cable ha variado, ha cambiado de nivel.
                        Representar()
                    End If
                End If
                'Despues de cada modificación, hay que reiniciar el evento para guardar los cambios
                miDGV.BeginEdit(False)
            End If


        End If

    End Sub
#End Region

#Region "Eventos §6.4.1.4"
    ''' <summary>
    ''' Picks the editor's change event by editor type. A ComboBox uses SelectedIndexChanged, a
    ''' NumericUpDown uses TextChanged, and any other editor uses KeyUp. The handler is removed
    ''' before it is added because the grid reuses editing controls, so repeated edits would
    ''' otherwise stack duplicate calls.
    ''' </summary>
    Private Sub ModificandoCeldasEnDGV(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        Dim dgv = DirectCast(sender, DataGridView)
        If Not dgv.CurrentCell.ReadOnly Then
            Dim cBox = TryCast(e.Control, ComboBox)
            If cBox Is Nothing Then
                Dim txtBox = TryCast(e.Control, NumericUpDown)
                If txtBox Is Nothing Then
                    RemoveHandler e.Control.KeyUp, AddressOf ActualizarTrasModificarEnDGV
                    AddHandler e.Control.KeyUp, AddressOf ActualizarTrasModificarEnDGV
                Else
                    RemoveHandler e.Control.TextChanged, AddressOf ActualizarTrasModificarEnDGV
                    AddHandler e.Control.TextChanged, AddressOf ActualizarTrasModificarEnDGV
                End If
            Else
                RemoveHandler cBox.SelectedIndexChanged, AddressOf ActualizarTrasModificarEnDGV
                AddHandler cBox.SelectedIndexChanged, AddressOf ActualizarTrasModificarEnDGV
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters keys by grid and column. "." becomes the decimal comma, and digits, "," and
    ''' backspace are allowed. "-" is allowed only where negative values are permitted. For example,
    ''' "-" is swallowed in column 5 of grid 2 but accepted in its column 1. Grid 1 filters only
    ''' column 3, and any other dgvSeleccionado value filters nothing.
    ''' </summary>
    Private Sub ValidarCaracteres(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case dgvSeleccionado

            Case 1
                If DGVPuntosCable.CurrentCell.ColumnIndex = 3 Then
                    If e.KeyChar = "." Then
                        e.KeyChar = ","
                    ElseIf Not e.KeyChar = "-" AndAlso Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If

            Case 2
                If e.KeyChar = "." Then
                    e.KeyChar = ","
                ElseIf DGVPuntosCableEspeciales.CurrentCell.ColumnIndex = 4 OrElse DGVPuntosCableEspeciales.CurrentCell.ColumnIndex = 5 OrElse DGVPuntosCableEspeciales.CurrentCell.ColumnIndex = 6 OrElse DGVPuntosCableEspeciales.CurrentCell.ColumnIndex = 15 Then 'ContraPeso
                    If Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                Else
                    If Not e.KeyChar = "-" AndAlso Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If

            Case 3
                If e.KeyChar = "." Then
                    e.KeyChar = ","
                ElseIf DGVCoordPuntosCables.CurrentCell.ColumnIndex = 1 Then
                    If Not e.KeyChar = "-" AndAlso Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                Else
                    If Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If
        End Select
    End Sub
   
#End Region

#Region "Varios eventos"
    ''' <summary>
    ''' Clears the lookup lists and removes the dynamic handlers. It also sets
    ''' cargarAlturaApoyoElegidoAlInicio so the next opening reloads the chosen height, and then
    ''' fades the form out.
    ''' </summary>
    Private Sub FEditarApoyo_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        listaDenominacionApoyos.Clear()
        listaCoordenadasCabeza.Clear()
        listaAlturasUtiles.Clear()
        EliminarEventos()
        cargarAlturaApoyoElegidoAlInicio = True
        FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Raises the useful height to the minimum ground distance, plus the maximum suspension length
    ''' when the function index is 0. For example, a minimum of 7 and a suspension length of 1,5
    ''' turn an entry of 6 into 8,5. Setting the text raises TextChanged, so CampoModificado
    ''' recalculates with the clamped value.
    ''' </summary>
    Private Sub ValidarAlturaMinima(ByVal sender As Object, ByVal e As EventArgs) Handles TBAlturaUtil.LostFocus
        ' A value that is not a number has been refused by ValidarNumerico; there is no height to compare.
        If Not IsNumeric(TBAlturaUtil.Text) Then Exit Sub
        If apoyoClonado.GetIndexFuncion = 0 Then
            ' The text is compared with a Double, so it is converted to a number and not compared
            ' as a string.
            If TBAlturaUtil.Text < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno + apoyoClonado.GetLSuspMaxima(False) Then TBAlturaUtil.Text = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno + apoyoClonado.GetLSuspMaxima(False)
        Else
            If TBAlturaUtil.Text < MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno Then TBAlturaUtil.Text = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetDistMinCondTerreno
        End If

    End Sub 'Comprueba que la altura útil no es inferior a la distancia minima de seguridad al suelo.

    ''' <summary>
    ''' Attaches the key filter to the editors of the three point grids; removing the handler first
    ''' keeps it from being attached twice to a reused editor.
    ''' </summary>
    Private Sub ValidarCaracteresDGV(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGVPuntosCable.EditingControlShowing, DGVPuntosCableEspeciales.EditingControlShowing, DGVCoordPuntosCables.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracteres
        AddHandler e.Control.KeyPress, AddressOf ValidarCaracteres
    End Sub 'Actua cuando se intentan introducir valores por teclado en los DataGridViews. Ajusta las teclas que se pueden pulsar dentro de las celdas.

    ''' <summary>
    ''' Keeps the first row's counterweight as it was before editing, so
    ''' ActualizarTrasModificarEnDGV can tell whether it actually changed.
    ''' </summary>
    Private Sub DGVPuntosCable_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGVPuntosCable.CellBeginEdit
        If e.ColumnIndex = 6 AndAlso e.RowIndex = 0 Then valorContraPesoPuntoCableTmp = DGVPuntosCable.Rows(0).Cells(6).Value
    End Sub

    ''' <summary>
    ''' Copies the first row's counterweight to every other row. It then stores that value as the
    ''' reference, so later keystroke events do not copy it again.
    ''' </summary>
    Private Sub AsignarContraPesoRestoDePuntosCables()
        Dim contraPeso As Double = DGVPuntosCable.Rows(0).Cells(6).Value
        For i = 1 To DGVPuntosCable.Rows.Count - 1
            DGVPuntosCable.Rows(i).Cells(6).Value = contraPeso
        Next
        valorContraPesoPuntoCableTmp = contraPeso
    End Sub

    ''' <summary>
    ''' Applies the same key rule as the grids to the dimension text boxes: a decimal comma, digits
    ''' and backspace only. No minus sign is accepted, so negative values cannot be typed.
    ''' </summary>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBA.KeyPress, TBB.KeyPress, TBC.KeyPress, TBG.KeyPress, TBH.KeyPress, TBJ.KeyPress, TBDistMinFases.KeyPress, TBSigmaTerreno.KeyPress, TBAlfaTerreno.KeyPress, TBAlturaUtil.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        Else
            If Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies each numeric change immediately. The useful height recalculates N, while A, B, C, G,
    ''' H and J update the clone and then recompute the cable point coordinates, the coordinate grid
    ''' and the drawing. Changes to TBDistMinFases, TBSigmaTerreno and TBAlfaTerreno pass the
    ''' numeric check but trigger nothing here.
    ''' </summary>
    Private Sub CampoModificado(ByVal sender As Object, ByVal e As EventArgs) Handles TBA.TextChanged, TBB.TextChanged, TBC.TextChanged, TBG.TextChanged, TBH.TextChanged, TBJ.TextChanged, TBDistMinFases.TextChanged, TBSigmaTerreno.TextChanged, TBAlfaTerreno.TextChanged, TBAlturaUtil.TextChanged
        If IsNumeric(sender.Text) Then 'Si NO es numérico, no actualizar.
            Dim actualizar As Boolean = False 'Al cambiar A, B, C, G o H hay que recalcular coordenadas.


            ' Writing "0" raises TextChanged again, and that nested call runs through this handler
            ' before the outer call continues.
            If sender.Text < 0 Then sender.Text = 0

            If sender Is TBAlturaUtil Then
                CalcularNEnApoyo()

            ElseIf sender Is TBA Then
                apoyoClonado.SetA(CDbl(TBA.Text))
                actualizar = True

            ElseIf sender Is TBB Then
                apoyoClonado.SetB(CDbl(TBB.Text))
                ' Changing B also rebuilds the armado and its cable points, in addition to the
                ' coordinate refresh below.
                apoyoClonado.ActualizarArmadoYPuntosCables(GetIndexArmado, CBSentido.SelectedIndex, True, False)
                actualizar = True

            ElseIf sender Is TBC Then
                apoyoClonado.SetC(CDbl(TBC.Text))
                actualizar = True

            ElseIf sender Is TBG Then
                apoyoClonado.SetG(CDbl(TBG.Text))
                actualizar = True

            ElseIf sender Is TBH Then
                apoyoClonado.SetH(CDbl(TBH.Text))
                actualizar = True

            ElseIf sender Is TBJ Then
                apoyoClonado.SetJ(CDbl(TBJ.Text))
                actualizar = True

            End If
            If actualizar Then
                SincronizarHabilBotonesABCGHConCoordenadas(False) 'Actualizar habilitación de los botones.
                apoyoClonado.ActualizarCoordenadasPuntosCables(False)
                ActualizarDGVCoordPuntosCables()
                Representar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On leaving a dimension box, non-numeric text triggers a message and sends focus back to the
    ''' box with the text selected. This is skipped when Cancel has focus.
    ''' </summary>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles TBA.Leave, TBB.Leave, TBC.Leave, TBG.Leave, TBH.Leave, TBJ.Leave, TBDistMinFases.Leave, TBSigmaTerreno.Leave, TBAlfaTerreno.Leave, TBAlturaUtil.Leave
        If BCancelar.Focused OrElse IsNumeric(sender.Text) Then Exit Sub
        MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
        sender.focus()
        sender.selectAll()
    End Sub
#End Region

#Region "Puntos de Cables"
#Region "Añadir o eliminar punto de cable"
    ''' <summary>
    ''' Appends a copy of the last cable point to the clone, so at least one point must exist. When
    ''' cantones are not calculated, it mirrors the new point in each grid. It then saves the
    ''' points.
    ''' </summary>
    Private Sub InsertarPuntoCable()
        apoyoClonado.InsertarPuntoCableSincronizando(apoyoClonado.GetVectorPuntosCable.Last.Clonar)

        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones Then

            '//=== INSERTAR PUNTO CABLE DATA GRID VIEW ESPECIAL ===
            Dim original = DGVPuntosCableEspeciales.Rows(DGVPuntosCableEspeciales.Rows.Count - 1)
            ' Rows.Add returns the new row's index; the new row copies every column of the last
            ' row except the number.
            Dim nuevo = DGVPuntosCableEspeciales.Rows(DGVPuntosCableEspeciales.Rows.Add)
            ' The number in column 0 continues from the previous row's number.
            nuevo.Cells(0).Value = original.Cells(0).Value + 1
            For ind = 1 To DGVPuntosCableEspeciales.ColumnCount - 1
                nuevo.Cells(ind).Value = original.Cells(ind).Value
            Next

            '//=== INSERTAR PUNTO CABLE DATA GRID VIEW ABANIQUEO ===
            DGVAbaniqueoAutomatico.Rows.Add(DGVAbaniqueoAutomatico.Rows.Count + 1, 0)

            '//== INSERTAR PUNTO CABLE DATA GRID VIEW COORDENADAS
            DGVCoordPuntosCables.Rows.Add(DGVCoordPuntosCables.Rows.Count + 1, apoyoClonado.GetVectorPuntosCable.Last.GetX, apoyoClonado.GetVectorPuntosCable.Last.GetY)

            DGVPuntosCableEspeciales.Rows(DGVPuntosCableEspeciales.Rows.Count - 1).Cells(0).Selected = True
        End If
        GuardarPuntosCable()

    End Sub

    ''' <summary>
    ''' Adds one point, then refreshes the navigator buttons and the drawing.
    ''' </summary>
    Private Sub AgregarNuevoPuntoCable(ByVal sender As Object, ByVal e As EventArgs) Handles BAgregarNuevoPuntoCable.Click
        InsertarPuntoCable()
        ActualizarBotonesNavegador()
        Representar()
    End Sub
    ''' <summary>
    ''' Deletes the point at the current row of DGVPuntosCableEspeciales from the grids and the
    ''' clone by that same index. It then renumbers, saves and redraws. eliminandoPuntoCable keeps
    ''' ActualizarTrasModificarEnDGV from reacting to the row changes.
    ''' </summary>
    Private Sub EliminarPuntoCable(ByVal sender As Object, ByVal e As EventArgs) Handles BEliminarPuntoCable.Click

        eliminandoPuntoCable = True 'BOUNCING
        Dim indicePuntoCable As Integer = DGVPuntosCableEspeciales.CurrentRow.Index
        DGVPuntosCableEspeciales.Rows.RemoveAt(indicePuntoCable)
        If Not maxPuntoCableApoyoSiguiente = -1 Then DGVAbaniqueoAutomatico.Rows.RemoveAt(indicePuntoCable) 'Especial, abaniqueo automatico
        DGVCoordPuntosCables.Rows.RemoveAt(indicePuntoCable)
        apoyoClonado.EliminarPuntoCable(indicePuntoCable)
        ActualizarBotonesNavegador()
        RenombrarPuntosCables()
        GuardarPuntosCable()
        Representar()
        eliminandoPuntoCable = False 'BOUNCING
    End Sub
#End Region

    ''' <summary>
    ''' Loops over the rows of the special grid and numbers the same index in the other two grids,
    ''' so those grids need at least as many rows.
    ''' </summary>
    Private Sub RenombrarPuntosCables()
        'Poner de nuevo los nombres de todos los puntos cables del DataGridViewEspecial en orden y sin huecos en medio.
        For i = 0 To DGVPuntosCableEspeciales.Rows.Count - 1
            DGVPuntosCableEspeciales.Rows(i).Cells(0).Value = i + 1
            DGVAbaniqueoAutomatico.Rows(i).Cells(0).Value = i + 1 'Actualizmos también el abaniqueo, por si acaso.
            DGVCoordPuntosCables.Rows(i).Cells(0).Value = i + 1
        Next

    End Sub 'Sustituye todos los nombres de los puntos cables de todos los datagridviews por su índice dentro del vector [+1]

    ''' <summary>
    ''' Passes through the clone's maximum level index; ActualizarNumeroDeNivelesEnDUD adds 1 to
    ''' each index to build the visible levels.
    ''' </summary>
    Public Function GetMaxNivelSegunArmado() As Integer
        Return apoyoClonado.GetMaxNivelSegunArmado
    End Function

    Private Sub PBImagenApoyoPerfil_Click(sender As Object, e As EventArgs) Handles PBImgApoyoPerfil.Click
        ' Opens the image window for the profile view (True) at the zero-based level. This happens
        ' only when cantones are not calculated and a level is shown.
        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso Not String.IsNullOrEmpty(DUDNivel.Text) Then FImagenApoyo.ShowDialog(True, apoyoClonado, CInt(DUDNivel.Text) - 1)
    End Sub

    Private Sub PBImagenApoyoPlanta_Click(sender As Object, e As EventArgs) Handles PBImgApoyoPlanta.Click 'Ventana INFO
        ' Does the same as the profile click, but passes False to open the plan view.
        If Not MConfiguracionEjecutable.General.GetHayQueCalcularCantones AndAlso Not String.IsNullOrEmpty(DUDNivel.Text) Then FImagenApoyo.ShowDialog(False, apoyoClonado, CInt(DUDNivel.Text) - 1)
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in the clone. When maxPuntoCableApoyoSiguiente is not -1, it also
    ''' recomputes fanning through the next support and refreshes the fanning grid. The grid's
    ''' read-only state is always updated.
    ''' </summary>
    Private Sub ModificarAbaniqueoAutomatico(sender As Object, e As EventArgs)
        apoyoClonado.SetAbaniqueoAutomatico(DirectCast(sender, CheckBox).Checked)
        If Not maxPuntoCableApoyoSiguiente = -1 Then
            apoyoSig.ActualizarAbaniqueoEnApoyoAnterior(apoyoClonado, False) 'Se llama a la función estática del apoyo base desde un apoyo normal, para no tener que convertir el apoyo normal en apoyo base.
            ActualizarAbaniqueoEnDGV()
        End If
        ReadOnlyDGVAbaniqueo()
    End Sub

    ''' <summary>
    ''' Returns the grid number last resolved by ActualizarTrasModificarEnDGV, from 1 to 4.
    ''' </summary>
    Public Function GetDGVSeleccionado() As Integer
        Return dgvSeleccionado
    End Function

    ''' <summary>
    ''' Returns the value that this form compares with -1 to decide whether the fanning grid and the
    ''' next support are updated.
    ''' </summary>
    Public Function GetMaxPuntoCableApoyoSiguiente() As Integer
        Return maxPuntoCableApoyoSiguiente
    End Function
#End Region

End Class
