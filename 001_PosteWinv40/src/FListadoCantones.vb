' Shows every canton of the line in a grid and lets the user edit, one conductor at a time,
' whether that conductor is available in each canton and its tension values for up to five
' limiting conditions of the canton's zone. On Shown, the global canton list is deep-copied into
' listadoCantonesClonado. Cargar then fills the DSCantones table and the conductor list, and
' ActualizarTenseEnDGV fills the per-conductor cells for the selected list entry. ValidarCanton
' writes row edits back into the copy; it runs as the RowValidating handler and again for every
' row on Accept. Only Accept, after the phase/earth cable check passes, clones the copy back into
' the global list, and each tension cell holds either an absolute value or a percentage of the
' conductor's GetCargaRotura, depending on the condition's GetTenseEnPorcentaje flag.
Option Compare Text
Imports MClases_Genericas
Public Class FListadoCantones
    ''' <summary>
    ''' Working copy of the global canton list. Every edit made in this dialog lands here, and the
    ''' global list is overwritten from it only in BAceptar_Click.
    ''' </summary>
    Private listadoCantonesClonado As New List(Of CCanton)
    ''' <summary>
    ''' Conductor list index last shown in the grid, so SelectedIndexChanged refreshes the tension
    ''' cells only when the selection really changes.
    ''' </summary>
    Private selectedIndexCond_OLD As Integer = 0
    ''' <summary>
    ''' EscalarFormulario runs on the first Load of this instance only; later openings of the same
    ''' form would otherwise scale it again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Text colour for each conductor list item, keyed by the item's position so DrawItem can look
    ''' it up directly with e.Index.
    ''' </summary>
    Private colores As New Dictionary(Of Integer, Color)
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Double buffering together with user painting keeps the form from flickering when it
        ' repaints.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub
    Private Sub CentrarNavegador()
        If Not Navegador.Parent Is Nothing Then
            ' Centres Navegador horizontally over the grid's width; for example, a grid 500 wide
            ' and a navigator 121 wide give Left = 250 - 60 = 190.
            Navegador.Left = (DGVCantones.Width / 2) - (Navegador.Width \ 2)
        End If
    End Sub
    Public Shadows Function ShowDialog() As DialogResult
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' Empties destino and refills it with one new CCanton per source canton, filled by Clonar.
    ''' Shown uses it from the global list to the copy, and Accept uses it from the copy back to the
    ''' global list.
    ''' </summary>
    Public Sub ClonarListadoCantones(ByRef origen As List(Of CCanton), ByRef destino As List(Of CCanton))
        Dim i As Integer
        destino.Clear()
        For i = 0 To origen.Count - 1
            destino.Add(origen(i).Clonar(New CCanton))
        Next
    End Sub

    ''' <summary>
    ''' Adds one table row per cloned canton in list order, so grid row j stands for
    ''' listadoCantonesClonado(j); ActualizarTenseEnDGV and ValidarCanton both index the copy by
    ''' grid row and rely on this.
    ''' </summary>
    Private Sub Cargar()
        Dim canton As CCanton = Nothing
        Dim row As DataRow = Nothing
        Dim condicionesLimitanteTense As CCondicionLimTense() = Nothing
        Dim condicionEnLista As CConductorEnLinea = Nothing
        Dim condCond As CValoresCondicionesConductorEnLinea() = Nothing
        LBConductores.Items.Clear()
        For i As Integer = 0 To listadoCantonesClonado.Count - 1
            canton = listadoCantonesClonado(i)
            row = DSCantones.Tables(0).NewRow()
            row(0) = i + 1
            ' Label of the span, built from the denominations of the start and end supports,
            ' looked up by their indices in the global support list, for example "A - B".
            row(1) = (MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoInicial).GetDenominacion() & " - " &
                MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoFinal).GetDenominacion())
            ' The zone text comes from the start support's GetCatenariaDER, called with the
            ' argument -2 as it stands.
            row(2) = MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoInicial).GetCatenariaDER(-2).GetTextZona()

            ' The zone index picks the limiting-condition set: 0, 1 and 2 give zones A, B and C,
            ' and any other value gives zone U.
            Select Case MConfiguracionEjecutable.General.GetListadoApoyos()(canton.GetIndexApoyoInicial).GetCatenariaDER(-2).GetIndexZona

                Case Is = 0
                    condicionesLimitanteTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA

                Case Is = 1
                    condicionesLimitanteTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB

                Case Is = 2
                    condicionesLimitanteTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC

                Case Else
                    condicionesLimitanteTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU

            End Select

            ' Each of the five slots is Nothing when that limiting condition is not defined for
            ' the zone. Only defined slots get their description in table columns 4, 7, 10, 13 and
            ' 16 and their unit label in 6, 9, 12, 15 and 18.
            If Not condicionesLimitanteTense(0) Is Nothing Then
                row(4) = ObtenerCondicion(condicionesLimitanteTense(0))
                row(6) = If(condicionesLimitanteTense(0).GetTenseEnPorcentaje = True, MConfiguracion.VALORES_PORC_O_VA(0), MConfiguracion.VALORES_PORC_O_VA(1))
            End If
            If Not condicionesLimitanteTense(1) Is Nothing Then
                row(7) = ObtenerCondicion(condicionesLimitanteTense(1))
                row(9) = If(condicionesLimitanteTense(1).GetTenseEnPorcentaje = True, MConfiguracion.VALORES_PORC_O_VA(0), MConfiguracion.VALORES_PORC_O_VA(1))
            End If
            If Not condicionesLimitanteTense(2) Is Nothing Then
                row(10) = ObtenerCondicion(condicionesLimitanteTense(2))
                row(12) = If(condicionesLimitanteTense(2).GetTenseEnPorcentaje = True, MConfiguracion.VALORES_PORC_O_VA(0), MConfiguracion.VALORES_PORC_O_VA(1))
            End If
            If Not condicionesLimitanteTense(3) Is Nothing Then
                row(13) = ObtenerCondicion(condicionesLimitanteTense(3))
                row(15) = If(condicionesLimitanteTense(3).GetTenseEnPorcentaje = True, MConfiguracion.VALORES_PORC_O_VA(0), MConfiguracion.VALORES_PORC_O_VA(1))
            End If
            If Not condicionesLimitanteTense(4) Is Nothing Then
                row(16) = ObtenerCondicion(condicionesLimitanteTense(4))
                row(18) = If(condicionesLimitanteTense(4).GetTenseEnPorcentaje = True, MConfiguracion.VALORES_PORC_O_VA(0), MConfiguracion.VALORES_PORC_O_VA(1))
            End If
            ' Span length is the X of the end support's first node minus that of the start
            ' support, rounded to two decimals; for example, 1250.456 - 1000.1 = 250.356 gives
            ' 250.36.
            row(19) = Math.Round(MConfiguracionEjecutable.General.GetListadoApoyos()(listadoCantonesClonado(i).GetIndexApoyoFinal).GetPrimerNodo.GetX - MConfiguracionEjecutable.General.GetListadoApoyos()(listadoCantonesClonado(i).GetIndexApoyoInicial).GetPrimerNodo.GetX, 2)
            DSCantones.Tables(0).Rows.Add(row)
        Next

        ' With no line conductor conditions there is nothing to edit, so the availability and
        ' tension columns are locked. The conductor list then stays empty, which also disables
        ' Accept in Shown.
        If MConfiguracionEjecutable.General.ObtenerCondicionesConductoresEnLinea().Count > 0 Then

            For Each condicionEnLista In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
                ' Load clears colores before Shown calls this, so the keys restart at 0 each time
                ' the dialog opens. The colour goes in first: Mono draws the item as soon as it is added.
                colores.Add(colores.Count,
                        If(condicionEnLista.GetIndexFuncionCable = ENUM_FUNCIONES_CABLE_COMP.CONDUCTOR,
                            MConfiguracion.COLOR_CONDUCTOR_TEXTO_LISTADO_CANTONES,
                            MConfiguracion.COLOR_HILOTIERRA_TEXTO_LISTADO_CANTONES))
                LBConductores.Items.Add(condicionEnLista.GetNombreConReferencia & " (" & condicionEnLista.GetNumCables & ")")
            Next
        Else
            DGVCantones.Columns(4).ReadOnly = True
            DGVCantones.Columns(6).ReadOnly = True
            DGVCantones.Columns(9).ReadOnly = True
            DGVCantones.Columns(12).ReadOnly = True
            DGVCantones.Columns(15).ReadOnly = True
            DGVCantones.Columns(18).ReadOnly = True
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' FInalizar edición de celda con botón escape y no salir del DGV
        If keyData = Keys.Escape Then

            ' Escape abandons the edit in progress and switches off grid validation, so leaving
            ' the row does not run ValidarCanton; Load switches it back on. Returning False lets
            ' the key continue through normal processing.
            Me.DGVCantones.CancelEdit()
            Me.DGVCantones.CausesValidation = False
            Return False

        End If

        ' No procesar si la célula actual NO está en modo de edición

        If Not (Me.DGVCantones.Focused OrElse Me.DGVCantones.IsCurrentCellInEditMode) Or Me.DGVCantones.CurrentCell Is Nothing Then

            ' Reached when the grid is neither focused nor editing, or has no current cell; the
            ' key is then handled as usual.
            Return MyBase.ProcessCmdKey(msg, keyData)

        End If

        ' Sólo nos interesan los botones de movimiento

        If keyData <> Keys.Enter Then

            Return MyBase.ProcessCmdKey(msg, keyData)

        End If

        ' Enter moves one cell to the right like Tab, and wraps from the last column to column 0
        ' of the next row. For example, Enter in the last column of row 2 goes to row 3, column 0,
        ' and on the last row it stays put. Returning True keeps the grid's own Enter behaviour
        ' from running.
        Dim controlActual As DataGridViewCell = Me.DGVCantones.CurrentCell
        Dim currentColumn As Integer = controlActual.ColumnIndex
        Dim currentRow As Integer = controlActual.RowIndex

        ' ... Si está en la última columna, intenta pasar al principio de la siguiente row

        If currentColumn = Me.DGVCantones.Columns.Count - 1 Then

            ' Si está en la última row, no hacer nada

            If currentRow <> Me.DGVCantones.Rows.Count - 1 Then

                Try

                    ' Any exception while moving the current cell is swallowed, so the key is
                    ' still reported as handled and the current cell simply stays where it is.
                    Me.DGVCantones.CurrentCell = Me.DGVCantones.Rows(currentRow + 1).Cells(0)

                Catch ex As Exception

                    ' Ignorado

                End Try

            End If

        Else

            Try

                ' Si no, pasa a la siguiente columna, en la misma row

                Me.DGVCantones.CurrentCell = Me.DGVCantones.Rows(currentRow).Cells(currentColumn + 1)

            Catch ex As Exception

                ' Ignorado

            End Try

        End If

        ' Devolver "true" indica que hemos procesado la pulsación de tecla

        Return True

    End Function
    ''' <summary>
    ''' For the selected conductor, sets each row's cell 4 from the canton's available-conductor
    ''' entry and fills the tension cells from that canton's values for its zone.
    ''' </summary>
    Private Sub ActualizarTenseEnDGV()
        Dim positionCond As Integer
        Dim valores As Object
        Dim condicionLimTense As CCondicionLimTense() = Nothing
        positionCond = LBConductores.SelectedIndex
        For j As Integer = 0 To listadoCantonesClonado.Count - 1
            DGVCantones.Rows(j).Cells(4).Value = listadoCantonesClonado(j).GetConductoresDisponibles()(positionCond)
            DGVCantones.Rows(j).Cells(4).ReadOnly = False
            ' The zone is found by looking up the grid's cell 3 text in ZONAS_COTA. Text that is
            ' not found gives -1 and falls to zone U.
            Select Case Array.IndexOf(MConfiguracion.ZONAS_COTA, DGVCantones.Rows(j).Cells(3).Value)
                Case Is = 0
                    ' Only a clone of the zone values is read here, so filling the grid changes
                    ' nothing in the canton.
                    valores = listadoCantonesClonado(j).GetListadoCondicionesConductores()(positionCond).GetCondicionesZonaA().Clone
                    condicionLimTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA
                Case Is = 1
                    valores = listadoCantonesClonado(j).GetListadoCondicionesConductores()(positionCond).GetCondicionesZonaB().Clone
                    condicionLimTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB
                Case Is = 2
                    valores = listadoCantonesClonado(j).GetListadoCondicionesConductores()(positionCond).GetCondicionesZonaC().Clone
                    condicionLimTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC
                Case Else
                    valores = listadoCantonesClonado(j).GetListadoCondicionesConductores()(positionCond).GetCondicionesZonaU().Clone
                    condicionLimTense = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU
            End Select

            ' An absolute condition shows the stored value rounded to 2 decimals. A percentage
            ' condition shows it converted by DaNaPorcentaje against the conductor's breaking
            ' load, rounded to 1 decimal. A slot without a condition becomes read-only and keeps
            ' whatever the cell held before.
            If Not condicionLimTense(0) Is Nothing Then
                DGVCantones.Rows(j).Cells(6).Value = If(condicionLimTense(0).GetTenseEnPorcentaje = False, _
                                        Math.Round(valores(0), 2), _
                                        Math.Round(MFuncionesGenericas.DaNaPorcentaje(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, valores(0)), 1))
                DGVCantones.Rows(j).Cells(6).ReadOnly = False
            Else
                DGVCantones.Rows(j).Cells(6).ReadOnly = True
            End If
            If Not condicionLimTense(1) Is Nothing Then
                DGVCantones.Rows(j).Cells(9).Value = If(condicionLimTense(1).GetTenseEnPorcentaje = False,
                                        Math.Round(valores(1), 2),
                                        Math.Round(MFuncionesGenericas.DaNaPorcentaje(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, valores(1)), 1))
                DGVCantones.Rows(j).Cells(9).ReadOnly = False
            Else
                DGVCantones.Rows(j).Cells(9).ReadOnly = True
            End If

            If Not condicionLimTense(2) Is Nothing Then
                DGVCantones.Rows(j).Cells(12).Value = If(condicionLimTense(2).GetTenseEnPorcentaje = False,
                                        Math.Round(valores(2), 2),
                                        Math.Round(MFuncionesGenericas.DaNaPorcentaje(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, valores(2)), 1))
                DGVCantones.Rows(j).Cells(12).ReadOnly = False
            Else
                DGVCantones.Rows(j).Cells(12).ReadOnly = True
            End If

            If Not condicionLimTense(3) Is Nothing Then
                DGVCantones.Rows(j).Cells(15).Value = If(condicionLimTense(3).GetTenseEnPorcentaje = False,
                                        Math.Round(valores(3), 2),
                                        Math.Round(MFuncionesGenericas.DaNaPorcentaje(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, valores(3)), 1))
                DGVCantones.Rows(j).Cells(15).ReadOnly = False
            Else
                DGVCantones.Rows(j).Cells(15).ReadOnly = True
            End If

            If Not condicionLimTense(4) Is Nothing Then
                DGVCantones.Rows(j).Cells(18).Value = If(condicionLimTense(4).GetTenseEnPorcentaje = False,
                                        Math.Round(valores(4), 2),
                                        Math.Round(MFuncionesGenericas.DaNaPorcentaje(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, valores(4)), 1))
                DGVCantones.Rows(j).Cells(18).ReadOnly = False
            Else
                DGVCantones.Rows(j).Cells(18).ReadOnly = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a short label: the temperature followed by º, then "+V" for a wind factor of 1 or "+n
    ''' V" otherwise, then "+H" or "+nH" for ice, with zero factors left out. For example,
    ''' temperature -5, wind 0 and ice 2 give "-5º+2H", and Nothing gives "".
    ''' </summary>
    Private Function ObtenerCondicion(ByRef condicionLimTense As CCondicionLimTense) As String
        If Not condicionLimTense Is Nothing Then
            Dim cadena As String = ""
            cadena = condicionLimTense.GetTemperatura & "º"
            If condicionLimTense.GetViento <> 0 Then
                If condicionLimTense.GetViento <> 1 Then
                    cadena += "+" & condicionLimTense.GetViento & " V"
                Else
                    cadena += "+V"
                End If
            End If
            If condicionLimTense.GetHielo <> 0 Then
                If condicionLimTense.GetHielo <> 1 Then
                    cadena += "+" & condicionLimTense.GetHielo & "H"
                Else
                    cadena += "+H"
                End If
            End If
            Return cadena
        Else
            Return ""
        End If
    End Function

    Private Sub FListadoCantones_Load(sender As Object, e As EventArgs) Handles Me.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' Cargar appends colours with colores.Count as the key, so the dictionary must be empty
        ' before each opening or the keys would collide.
        colores.Clear()
        ' Turns back on the validation that Escape in ProcessCmdKey may have switched off during
        ' an earlier opening.
        DGVCantones.CausesValidation = True
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub
    Private Sub FListadoCantones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The handlers attached in Shown are removed so a later opening of the same instance does
        ' not attach them twice. The copy and the dataset are cleared so the next Shown starts
        ' from fresh data.
        RemoveHandler DGVCantones.RowValidating, AddressOf ValidarCanton
        RemoveHandler LBConductores.SelectedIndexChanged, AddressOf LBConductores_SelectedIndexChanged
        listadoCantonesClonado.Clear()
        DSCantones.Clear()
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub
    Private Sub FListadoCantones_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CentrarNavegador()
    End Sub
    Private Sub FListadoCantones_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The clone has to exist before Cargar reads it, and both must finish before any handler
        ' is attached or any row is selected.
        ClonarListadoCantones(MConfiguracionEjecutable.General.GetListadoCantones, listadoCantonesClonado)
        Cargar()
        ' Accept stays disabled with no cantons or no conductors, and RowValidating is attached
        ' only when there is something to write back. Otherwise VerificarZonasCanton decides
        ' whether Accept is enabled.
        If listadoCantonesClonado.Count = 0 OrElse LBConductores.Items.Count = 0 Then
            BAceptar.Enabled = False
        Else
            AddHandler DGVCantones.RowValidating, AddressOf ValidarCanton
            BAceptar.Enabled = MConfiguracionEjecutable.General.VerificarZonasCanton
        End If

        If LBConductores.Items.Count > 0 Then
            ' The first conductor is selected before the change handler is attached, so this
            ' assignment triggers no refresh; ActualizarTenseEnDGV is then called explicitly
            ' instead.
            LBConductores.SelectedIndex = 0
            selectedIndexCond_OLD = LBConductores.SelectedIndex
            ActualizarTenseEnDGV()
            AddHandler LBConductores.SelectedIndexChanged, AddressOf LBConductores_SelectedIndexChanged
        End If
        DGVCantones.Select()

    End Sub
    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        ' If the phase/earth cable check fails, nothing is copied and the dialog stays open with
        ' the edits intact. Mono's grid raises no RowValidating: each row is checked and written back here.
        If Not MFuncionesGenericas.FilasValidas(DGVCantones, 0, AddressOf ValidarCanton) Then Exit Sub
        ' By this point the rows have already been written into the copy. The copy is cloned into
        ' the global list rather than handed over, and setting DialogResult to OK closes the modal
        ' dialog.
        If MConfiguracionEjecutable.General.VerificarPosicionYNumeroDeCablesFaseTierra(listadoCantonesClonado) Then
            ClonarListadoCantones(listadoCantonesClonado, MConfiguracionEjecutable.General.GetListadoCantones)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Maps a zone position to the canton's condition values for one conductor; positions that
    ''' match no named zone, including -1, give zone U. Unlike ActualizarTenseEnDGV, no Clone is
    ''' taken here, because ValidarCanton writes into the returned values.
    ''' </summary>
    Private Function GetValCondicionCondEnLinea(ByVal posZona As Integer, ByVal posConductor As Integer, ByRef canton As MClases_Genericas.CCanton) As Object

        Select Case posZona

            Case ENUM_ZONAS_COTA.zona_A

                Return canton.GetListadoCondicionesConductores()(posConductor).GetCondicionesZonaA

            Case ENUM_ZONAS_COTA.zona_B

                Return canton.GetListadoCondicionesConductores()(posConductor).GetCondicionesZonaB

            Case ENUM_ZONAS_COTA.zona_C

                Return canton.GetListadoCondicionesConductores()(posConductor).GetCondicionesZonaC

            Case Else

                Return canton.GetListadoCondicionesConductores()(posConductor).GetCondicionesZonaU

        End Select

    End Function
    ''' <summary>
    ''' Same zone mapping as GetValCondicionCondEnLinea, but for the global limiting-condition sets;
    ''' -1 also falls to zone U.
    ''' </summary>
    Private Function GetCondicionLimTense(ByVal posZona As Integer) As MClases_Genericas.CCondicionLimTense()
        Select Case posZona
            Case ENUM_ZONAS_COTA.zona_A
                Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA
            Case ENUM_ZONAS_COTA.zona_B
                Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaB
            Case ENUM_ZONAS_COTA.zona_C
                Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaC
            Case Else
                Return MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaU
        End Select
    End Function
    ''' <summary>
    ''' Proceeds when Cancel has focus, when there are no conductors, or when VerificarCampos
    ''' passes; otherwise it sets e.Cancel so the row keeps focus. Because of OrElse,
    ''' VerificarCampos, with its message boxes, runs only when neither of the first two holds.
    ''' </summary>
    Private Sub ValidarCanton(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        If BCancelar.Focused OrElse LBConductores.Items.Count <= 0 OrElse VerificarCampos() Then
            Dim rowIndex As Integer
            Dim canton As CCanton
            Dim condicionCondLimtense As CCondicionLimTense()
            Dim positionCond As Integer
            Dim condLimTense_A_EnLinea_GRID As Object = Nothing
            Dim positionZona As Integer
            rowIndex = DGVCantones.CurrentRow.Index
            canton = listadoCantonesClonado(rowIndex)
            positionCond = LBConductores.SelectedIndex
            condicionCondLimtense = Nothing
            positionZona = Array.IndexOf(MConfiguracion.ZONAS_COTA, DGVCantones.CurrentRow.Cells(3).Value)
            ' With Cancel focused nothing is written, since closing discards the copy anyway.
            If Not BCancelar.Focused Then
                ' The grid's cell 4 becomes the canton's available-conductor entry for the
                ' conductor selected in the list.
                canton.GetConductoresDisponibles()(positionCond) = DGVCantones.CurrentRow.Cells(4).Value
                condLimTense_A_EnLinea_GRID = GetValCondicionCondEnLinea(positionZona, positionCond, canton)
                condicionCondLimtense = GetCondicionLimTense(positionZona)

                If Not condicionCondLimtense(0) Is Nothing Then

                    ' A percentage value is converted back by PorcentajeaDan against the breaking
                    ' load; an absolute value is stored as typed. An empty or non-numeric cell
                    ' stores 0, and slots without a condition are left untouched.
                    If Not String.IsNullOrEmpty(DGVCantones.CurrentRow.Cells(6).Value.ToString) AndAlso
                        IsNumeric(DGVCantones.CurrentRow.Cells(6).Value) Then

                        condLimTense_A_EnLinea_GRID(0) = If(condicionCondLimtense(0).GetTenseEnPorcentaje = True,
                            MFuncionesGenericas.PorcentajeaDan(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, DGVCantones.CurrentRow.Cells(6).Value),
                            DGVCantones.CurrentRow.Cells(6).Value)

                    Else
                        condLimTense_A_EnLinea_GRID(0) = 0
                    End If
                End If

                If Not condicionCondLimtense(1) Is Nothing Then

                    If Not String.IsNullOrEmpty(DGVCantones.CurrentRow.Cells(9).Value.ToString) AndAlso
                        IsNumeric(DGVCantones.CurrentRow.Cells(9).Value) Then
                        condLimTense_A_EnLinea_GRID(1) = If(condicionCondLimtense(1).GetTenseEnPorcentaje = True,
                            MFuncionesGenericas.PorcentajeaDan(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, DGVCantones.CurrentRow.Cells(9).Value),
                            DGVCantones.CurrentRow.Cells(9).Value)
                    Else
                        condLimTense_A_EnLinea_GRID(1) = 0
                    End If
                End If
                If Not condicionCondLimtense(2) Is Nothing Then

                    If Not String.IsNullOrEmpty(DGVCantones.CurrentRow.Cells(12).Value.ToString) AndAlso
                        IsNumeric(DGVCantones.CurrentRow.Cells(12).Value) Then
                        condLimTense_A_EnLinea_GRID(2) = If(condicionCondLimtense(2).GetTenseEnPorcentaje = True,
                            MFuncionesGenericas.PorcentajeaDan(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, DGVCantones.CurrentRow.Cells(12).Value),
                            DGVCantones.CurrentRow.Cells(12).Value)
                    Else
                        condLimTense_A_EnLinea_GRID(2) = 0
                    End If
                End If
                If Not condicionCondLimtense(3) Is Nothing Then

                    If Not String.IsNullOrEmpty(DGVCantones.CurrentRow.Cells(15).Value.ToString) AndAlso
                        IsNumeric(DGVCantones.CurrentRow.Cells(15).Value) Then
                        condLimTense_A_EnLinea_GRID(3) = If(condicionCondLimtense(3).GetTenseEnPorcentaje = True,
                            MFuncionesGenericas.PorcentajeaDan(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, DGVCantones.CurrentRow.Cells(15).Value),
                            DGVCantones.CurrentRow.Cells(15).Value)
                    Else
                        condLimTense_A_EnLinea_GRID(3) = 0
                    End If
                End If
                If Not condicionCondLimtense(4) Is Nothing Then

                    If Not String.IsNullOrEmpty(DGVCantones.CurrentRow.Cells(18).Value.ToString) AndAlso
                        IsNumeric(DGVCantones.CurrentRow.Cells(18).Value) Then
                        condLimTense_A_EnLinea_GRID(4) = If(condicionCondLimtense(4).GetTenseEnPorcentaje = True,
                            MFuncionesGenericas.PorcentajeaDan(MConfiguracionEjecutable.General.GetListadoConductoresEnLinea()(positionCond).GetCargaRotura, DGVCantones.CurrentRow.Cells(18).Value),
                            DGVCantones.CurrentRow.Cells(18).Value)
                    Else
                        condLimTense_A_EnLinea_GRID(4) = 0
                    End If
                End If
            End If
        Else
            e.Cancel = True
        End If

    End Sub
    Private Sub LBConductores_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Ignores selection events that do not change the index, so the grid is not rebuilt for
        ' nothing.
        If selectedIndexCond_OLD <> LBConductores.SelectedIndex Then
            ActualizarTenseEnDGV()
            selectedIndexCond_OLD = LBConductores.SelectedIndex

        End If

    End Sub
    Private Sub ControlarCaracteresCelda(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGVCantones.EditingControlShowing
        ' The grid may reuse the same editing control for many cells, so the handler is removed
        ' before it is added again; this keeps exactly one KeyPress handler attached.
        If Not BCancelar.Focused Then
            RemoveHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
            AddHandler e.Control.KeyPress, AddressOf ValidarCaracterEnDGV
        End If

    End Sub
    Private Sub ValidarCaracterEnDGV(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Select Case DGVCantones.CurrentCell.ColumnIndex
            ' Tension columns accept digits, comma and backspace, with '.' rewritten to ',' as the
            ' decimal separator. Every other key is swallowed, including the minus sign; other
            ' columns are not filtered at all.
            Case Is = 6, 9, 12, 15, 18

                If e.KeyChar = "." Then
                    e.KeyChar = ","
                ElseIf Convert.ToString(e.KeyChar) <> "," AndAlso
                    Convert.ToString(e.KeyChar) <> Convert.ToChar(8) AndAlso
                    Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If


        End Select

    End Sub
    Private Function VerificarCampos() As Boolean
        Dim campos As Boolean = True

        ' Commits the value being typed, so the checks below read it from the cell.
        DGVCantones.EndEdit()

        ' Emptiness is checked first, and numbers only when every defined field is filled, so each
        ' call shows at most one message.
        If VerificarCamposNoNulos() = False Then
            campos = False
        ElseIf Not CamposNumericosCorrectos() Then
            campos = False

        End If

        Return campos

    End Function
    Private Function VerificarCamposNoNulos() As Boolean
        Dim verificado As Boolean = True
        Dim celda As DataGridViewCell = Nothing
        Dim j As Integer = 0
        Dim condLimtense() As CCondicionLimTense = GetCondicionLimTense(Array.IndexOf(MConfiguracion.ZONAS_COTA, DGVCantones.CurrentRow.Cells(3).Value))

        ' j counts the tension columns in order, so column 6 maps to slot 0 and column 18 to slot
        ' 4. It advances for undefined slots too, keeping the mapping aligned. The loop stops at
        ' the first empty defined cell and selects that cell.
        For i As Integer = 0 To DGVCantones.ColumnCount - 1
            Select Case i
                Case Is = 6, 9, 12, 15, 18
                    If Not condLimtense(j) Is Nothing Then
                        celda = DGVCantones.CurrentRow.Cells(i)
                        If String.IsNullOrEmpty(Convert.ToString(celda.Value)) Then
                            MsgBox(String.Format("El campo '{0}' ha de contener algún valor.", DGVCantones.Columns(celda.ColumnIndex).HeaderText), _
                    MsgBoxStyle.Critical, "Dato incompleto")
                            DGVCantones.Rows(DGVCantones.CurrentRow.Index).Cells(i).Selected = True
                            verificado = False
                            Exit For
                        End If
                    End If
                    j += 1

            End Select
        Next

        Return verificado

    End Function
    Private Function CamposNumericosCorrectos()
        Dim numerico As Boolean = True
        Dim condLimtense() As MClases_Genericas.CCondicionLimTense = GetCondicionLimTense(Array.IndexOf(MConfiguracion.ZONAS_COTA, DGVCantones.CurrentRow.Cells(3).Value))

        ' The first defined slot whose cell is not numeric gets a message and becomes the current
        ' cell; later slots are not checked in the same call.
        If Not condLimtense(0) Is Nothing AndAlso Not IsNumeric(DGVCantones.CurrentRow.Cells(6).Value) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(5).HeaderText), _
                    MsgBoxStyle.Critical, "Dato erróneo")
            DGVCantones.CurrentCell = DGVCantones.CurrentRow.Cells(6)
            numerico = False
        ElseIf (Not condLimtense(1) Is Nothing AndAlso Not IsNumeric(DGVCantones.CurrentRow.Cells(9).Value)) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(8).HeaderText), _
                   MsgBoxStyle.Critical, "Dato erróneo")
            DGVCantones.CurrentCell = DGVCantones.CurrentRow.Cells(9)
            numerico = False
        ElseIf (Not condLimtense(2) Is Nothing AndAlso Not IsNumeric(DGVCantones.CurrentRow.Cells(12).Value)) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(11).HeaderText), _
                   MsgBoxStyle.Critical, "Dato erróneo")
            DGVCantones.CurrentCell = DGVCantones.CurrentRow.Cells(12)
            numerico = False
        ElseIf (Not condLimtense(3) Is Nothing AndAlso Not IsNumeric(DGVCantones.CurrentRow.Cells(15).Value)) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(14).HeaderText), _
                MsgBoxStyle.Critical, "Dato erróneo")
            DGVCantones.CurrentCell = DGVCantones.CurrentRow.Cells(15)
            numerico = False
        ElseIf (Not condLimtense(4) Is Nothing AndAlso Not IsNumeric(DGVCantones.CurrentRow.Cells(18).Value)) Then
            MsgBox(String.Format("El campo '{0}' ha de ser tipo numérico positivo.", DGVCantones.Columns(17).HeaderText), _
               MsgBoxStyle.Critical, "Dato erróneo")
            DGVCantones.CurrentCell = DGVCantones.CurrentRow.Cells(18)
            numerico = False
        End If
        Return numerico
    End Function

    Private Sub DGVCantones_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVCantones.CellFormatting

        ' Trims only the displayed text. The header row (index -1) and DBNull values are left
        ' alone.
        If e.RowIndex > -1 AndAlso
            Not e.Value Is DBNull.Value AndAlso
            Not String.IsNullOrEmpty(e.Value) Then

            e.Value = e.Value.ToString.Trim

        End If

    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click

        ' Closing without setting DialogResult to OK leaves the global list untouched, and
        ' FormClosing then discards the copy.
        Me.Close()

    End Sub

    Private Sub FListadoCantones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the dialog whenever the key reaches the form's KeyDown, with the same
        ' effect as Cancel.
        If e.KeyCode = Keys.Escape Then

            Me.Close()


        End If

    End Sub
    Private Sub dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVCantones.CurrentCellDirtyStateChanged

        ' Commits each change as soon as the cell turns dirty, so Value already holds the new
        ' entry (for example in cell 4) before ValidarCanton reads it, without the user having to
        ' leave the cell.
        If DGVCantones.IsCurrentCellDirty Then

            DGVCantones.CommitEdit(CType(0, DataGridViewDataErrorContexts))

        End If

    End Sub

    ''' <summary>
    ''' Draws each conductor item itself, taking the text colour from colores at the item's
    ''' position; Cargar fills colores in the same order as the items.
    ''' </summary>
    Private Sub ListBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles LBConductores.DrawItem
        ' Color del cable
        Dim backcolor As Color
        If e.Index >= 0 Then

            ' Draw the background of the ListBox control for each item.
            e.DrawBackground()

            ' Determine the color of the item and highlight it if it is selected.
            backcolor = colores(e.Index)
            ' Bit test that is true when the Selected flag is set in e.State; the highlight is
            ' painted before the text so the text stays visible on top of it.
            If e.State = (e.State Or DrawItemState.Selected) Then
                Using selBrush As New SolidBrush(MConfiguracion.COLOR_CABLE_SELECCIONADO_LISTADO_CANTONES)
                    e.Graphics.FillRectangle(selBrush, e.Bounds)
                End Using
            End If

            ' Pintar el texto del cable
            Using brush As New SolidBrush(backcolor)
                e.Graphics.DrawString(LBConductores.Items(e.Index), e.Font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
            ' If the ListBox has focus, draw a focus rectangle around the selected item.
            e.DrawFocusRectangle()

        End If
    End Sub

    Private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        ' One header per grid column, taken from HeaderText in column order.
        Dim cabeceras As String() = New String(DGVCantones.Columns.Count - 1) {}

        For i As Integer = 0 To DGVCantones.Columns.Count - 1
            cabeceras(i) = DGVCantones.Columns(i).HeaderText
            ' The header of column 3 gets the conductor selected in the list appended in
            ' parentheses, since the per-conductor columns show only that conductor's values.
            If i = 3 Then
                cabeceras(i) += " (" + LBConductores.Text + ")"
            End If
        Next

        MExportarDataGridView.ExportarDGV(DGVCantones, cabeceras)

    End Sub

End Class
