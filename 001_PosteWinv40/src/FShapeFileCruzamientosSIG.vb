' Lets the user assign user-defined line and polygon shapefile layers to a crossing type, chosen
' by radio button, by moving them between an available list and a selected list, and collects a
' crossing width and a height. ShowDialog first saves every layer's tipoCruzamiento and then fills
' both lists. Each move writes tipoCruzamiento straight onto the shared CShapeFile_SIG objects,
' and -1 means unassigned. Closing by any route other than OK puts back the saved values by
' position. After the dialog closes, the caller reads the numbers back through GetAltura and
' GetAnchuraCruz.
Option Compare Text

Imports MapWindow.Interfaces

Public Class FShapeFileCruzamientosSIG
    Private shapeFiles As List(Of CShapeFile_SIG)
    ''' <summary>
    ''' Holds one saved crossing type per element of shapeFiles, in list order, so the list must not
    ''' be reordered or resized between saving and restoring.
    ''' </summary>
    Private tipoCruzamientoTmp As List(Of Integer) = New List(Of Integer)
    Private esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' If RBCarreteras is already checked, setting it again raises no CheckedChanged event, so the
    ''' selected list is loaded here directly. Otherwise checking it fires
    ''' RBCruzamiento_CheckedChanged, which loads the list, so crossing type 2 is always the one
    ''' shown first.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef shapeFiles As List(Of CShapeFile_SIG), ByVal anchuraCruz As Double, ByVal altura As Double)
        Me.shapeFiles = shapeFiles
        GuardarTiposCruzamientoTmp()
        CargarCapasShapeFilesDisponibles()
        If RBCarreteras.Checked Then
            CargarShapeFilesSeleccionados()
        Else
            RBCarreteras.Checked = True
        End If
        ' The numbers become text through implicit conversion using the current culture, which
        ' matches the comma separator that ValidarCaracter enforces.
        TBAnchuraCruz.Text = anchuraCruz
        TBAltura.Text = altura
        Return MyBase.ShowDialog()
    End Function

    Private Sub GuardarTiposCruzamientoTmp()
        tipoCruzamientoTmp.Clear()
        For Each element In shapeFiles
            tipoCruzamientoTmp.Add(element.tipoCruzamiento)
        Next
    End Sub

    ''' <summary>
    ''' Consumes the saved values from the front, so the list is empty afterwards. An exception is
    ''' thrown if shapeFiles has more elements than were saved.
    ''' </summary>
    Private Sub RestaurarTiposCruzamientoTmp()
        For Each element In shapeFiles
            element.tipoCruzamiento = tipoCruzamientoTmp(0)
            tipoCruzamientoTmp.RemoveAt(0)
        Next
    End Sub

    Private Sub CargarCapasShapeFilesDisponibles()
        LBShapesFilesDisponibles.Items.Clear()
        For Each element In shapeFiles
            ' Only user layers with no crossing assigned yet, of line or polygon type, can be
            ' picked, whatever crossing type is currently selected.
            If element.funcionShapeFile = FUNCION_SHAPEFILE.USUARIO AndAlso element.tipoCruzamiento = -1 AndAlso (element.tipoShapeFile = eLayerType.PolygonShapefile OrElse element.tipoShapeFile = eLayerType.LineShapefile) Then
                LBShapesFilesDisponibles.Items.Add(element)
            End If
        Next
        ComprobarBotones()
    End Sub

    Private Sub FShapeFileCruzamientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The flag limits scaling to the first load of this form instance, so scaling is not
        ' applied twice when the instance is shown again.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    Private Sub FShapeFileCruzamientos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing without OK also puts back the saved values, unless Cancel already did.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK AndAlso tipoCruzamientoTmp.Count > 0 Then RestaurarTiposCruzamientoTmp()
        FormFade(Me, "out")
    End Sub

    Private Sub BInsertarShapeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarShapeFile.Click
        If LBShapesFilesDisponibles.SelectedIndex <> -1 Then
            Dim index As Integer = LBShapesFilesDisponibles.SelectedIndex
            Dim shapeFile As CShapeFile_SIG = LBShapesFilesDisponibles.Items(index)
            ' Polygons are rejected for crossing types 0, 1 and 6 (electric lines, telecom lines,
            ' cableways), which accept only line layers.
            If shapeFile.tipoShapeFile = eLayerType.PolygonShapefile AndAlso (RBLineasElectricas.Checked OrElse RBLineasTeleco.Checked OrElse RBTelefericos.Checked) Then
                MsgBox("Los cruzamientos línea eléctrica, línea de baja tensión o línea de telecomunicación, teleférico y cable transportador no admiten formas poligonales !", MsgBoxStyle.Critical, "Error en cruzamiento")
                Exit Sub
            Else
                shapeFile.tipoCruzamiento = GetIndexCruzamiento()
                LBShapesFilesSeleccionados.Items.Add(shapeFile)
                LBShapesFilesDisponibles.Items.RemoveAt(index)
                If LBShapesFilesDisponibles.Items.Count = 0 Then
                    BInsertarShapeFile.Enabled = False
                    BInsertarTodosShapesFiles.Enabled = False
                Else
                    ' Keeps the selection at the same position, or on the new last item. For
                    ' example, removing index 2 of 3 items leaves 2 items, so index 1 is selected.
                    If index > LBShapesFilesDisponibles.Items.Count - 1 Then
                        LBShapesFilesDisponibles.SelectedIndex = LBShapesFilesDisponibles.Items.Count - 1
                    Else
                        LBShapesFilesDisponibles.SelectedIndex = index
                    End If

                End If
            End If
        End If
        ComprobarBotones()
    End Sub

    Private Sub BQuitarShapeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarShapeFile.Click
        If LBShapesFilesSeleccionados.SelectedIndex <> -1 Then
            Dim index As Integer = LBShapesFilesSeleccionados.SelectedIndex
            Dim shapeFile As CShapeFile_SIG = LBShapesFilesSeleccionados.Items(index)
            LBShapesFilesDisponibles.Items.Add(shapeFile)
            ' Resetting to -1 is what makes the layer count as available again on the next load.
            shapeFile.tipoCruzamiento = -1
            LBShapesFilesSeleccionados.Items.RemoveAt(index)
            If LBShapesFilesSeleccionados.Items.Count = 0 Then
                BQuitarShapeFile.Enabled = False
                BQuitarTodosShapesFiles.Enabled = False
            Else
                If index > LBShapesFilesSeleccionados.Items.Count - 1 Then
                    LBShapesFilesSeleccionados.SelectedIndex = LBShapesFilesSeleccionados.Items.Count - 1
                Else
                    LBShapesFilesSeleccionados.SelectedIndex = index
                End If
            End If
        End If
        ComprobarBotones()
    End Sub

    Private Sub BInsertarTodosShapeFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarTodosShapesFiles.Click
        ' The loop runs once per original item, and indice is a cursor. A rejected polygon is
        ' skipped by advancing indice, while a moved item is removed at indice so the next one
        ' slides into its place. For example, [polyA, lineB] under electric lines: polyA is
        ' skipped (indice becomes 1), lineB is moved, and polyA stays available.
        Dim indice As Integer
        Dim eliminarPolig As Boolean = False
        For index As Integer = 0 To LBShapesFilesDisponibles.Items.Count - 1
            If LBShapesFilesDisponibles.Items(indice).tipoShapeFile = eLayerType.PolygonShapefile AndAlso (RBLineasElectricas.Checked OrElse RBLineasTeleco.Checked OrElse RBTelefericos.Checked) Then
                eliminarPolig = True
                indice += 1
            Else
                CType(LBShapesFilesDisponibles.Items(indice), CShapeFile_SIG).tipoCruzamiento = GetIndexCruzamiento()
                LBShapesFilesSeleccionados.Items.Add(LBShapesFilesDisponibles.Items(indice))
                LBShapesFilesDisponibles.Items.RemoveAt(indice)
            End If
        Next
        ' The error is shown once after the loop, however many polygons were skipped.
        If eliminarPolig Then MsgBox("Los cruzamientos línea eléctrica, línea de baja tensión o línea de telecomunicación, teleférico y cable transportador no admiten formas poligonales !", MsgBoxStyle.Critical, "Error en cruzamiento")
        ComprobarBotones()
    End Sub

    Private Sub BQuitarTodosShapeFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarTodosShapesFiles.Click
        ' Always takes item 0, because each removal shifts the rest forward. The loop bound is
        ' fixed at the starting count.
        For index As Integer = 0 To LBShapesFilesSeleccionados.Items.Count - 1
            CType(LBShapesFilesSeleccionados.Items(0), CShapeFile_SIG).tipoCruzamiento = -1
            LBShapesFilesDisponibles.Items.Add(LBShapesFilesSeleccionados.Items(0))
            LBShapesFilesSeleccionados.Items.RemoveAt(0)
        Next
        ComprobarBotones()
    End Sub

    ''' <summary>
    ''' No radio button maps to 7. Any state not matched above, such as RBCruzGenerico being
    ''' checked, gives 9.
    ''' </summary>
    Private Function GetIndexCruzamiento() As Integer
        If RBLineasElectricas.Checked Then
            Return 0
        ElseIf RBLineasTeleco.Checked Then
            Return 1
        ElseIf RBCarreteras.Checked Then
            Return 2
        ElseIf RBCanadaReal.Checked Then
            Return 3
        ElseIf RBFerrosNoElect.Checked Then
            Return 4
        ElseIf RBFerrosElect.Checked Then
            Return 5
        ElseIf RBTelefericos.Checked Then
            Return 6
        ElseIf RBRios.Checked Then
            Return 8
        Else
            Return 9
        End If
    End Function

    Private Sub RBCruzamiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBLineasElectricas.CheckedChanged, RBLineasTeleco.CheckedChanged, RBCarreteras.CheckedChanged, RBCanadaReal.CheckedChanged, RBFerrosNoElect.CheckedChanged, RBFerrosElect.CheckedChanged, RBTelefericos.CheckedChanged, RBRios.CheckedChanged, RBCruzGenerico.CheckedChanged
        ' CheckedChanged fires for both the button being unchecked and the one being checked, so
        ' only the checked one triggers the reload. This avoids rebuilding the list twice.
        If CType(sender, RadioButton).Checked Then CargarShapeFilesSeleccionados()
    End Sub

    ''' <summary>
    ''' Only the selected list is rebuilt. The available list holds only layers with type -1, so it
    ''' is the same for every crossing type.
    ''' </summary>
    Private Sub CargarShapeFilesSeleccionados()
        Dim cruzamiento As Integer = GetIndexCruzamiento()
        LBShapesFilesSeleccionados.Items.Clear()
        ' Assignments made under other crossing types are kept on the objects, so switching radio
        ' buttons shows each type's own layers again.
        For Each element In shapeFiles
            If element.tipoCruzamiento = cruzamiento Then LBShapesFilesSeleccionados.Items.Add(element)
        Next
        ComprobarBotones()
    End Sub

    Private Sub ComprobarBotones()
        If LBShapesFilesDisponibles.Items.Count = 0 Then
            BInsertarShapeFile.Enabled = False
            BInsertarTodosShapesFiles.Enabled = False
        Else
            BInsertarShapeFile.Enabled = True
            BInsertarTodosShapesFiles.Enabled = True
        End If
        If LBShapesFilesSeleccionados.Items.Count = 0 Then
            BQuitarShapeFile.Enabled = False
            BQuitarTodosShapesFiles.Enabled = False
        Else
            BQuitarShapeFile.Enabled = True
            BQuitarTodosShapesFiles.Enabled = True
        End If
    End Sub

    Public Function GetAltura() As Double
        ' CDbl parses with the current culture and throws on text that is not numeric.
        ' ValidarNumerico only checks the value when focus leaves the box.
        Return CDbl(TBAltura.Text)
    End Function

    Public Function GetAnchuraCruz() As Double
        Return CDbl(TBAnchuraCruz.Text)
    End Function

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' Emptying the saved list here makes the FormClosing check skip a second restore.
        RestaurarTiposCruzamientoTmp()
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBAltura.KeyPress, TBAnchuraCruz.KeyPress
        ' Turns a typed dot into a comma as the decimal separator. Other keys are dropped unless
        ' they are a comma, backspace or a number character.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        ElseIf e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAltura.Leave, TBAnchuraCruz.Leave
        ' The check is skipped while Cancel has focus, so the user can still cancel with an
        ' invalid value in the box. Otherwise focus is returned and the text is selected for
        ' correction.
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

End Class
