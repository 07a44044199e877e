' Option Compare Text makes VB's own string comparisons in this file case-insensitive. The form is
' a modal dialog for an automatic support selection: the user moves support families ("series")
' read from the database and the project's supports between "available" and "chosen" list boxes,
' then picks a search order, a four-leg foundation type and, where it applies, a crossarm type.
' The parameterless ShowDialog runs Cargar, which fills the lists and restores earlier choices
' from stored temporary data. Every move button then rechecks the button states. Accepting flags
' each support, calls General.ElegirApoyos and keeps its summary and flag for GetResumen and
' GetHayAlgunApoyoParaElegir.
Option Compare Text

Public Class FElegirApoyos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guards the one-time form scaling in Load, so showing the same instance again does not scale
    ''' it a second time.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Summary text returned by ElegirApoyos. Cargar clears it, so if the dialog closes without
    ''' Aceptar, GetResumen returns an empty string for that showing.
    ''' </summary>
    Private resumenStr As String = ""
    ''' <summary>
    ''' Cargar resets this to False before each showing, and it is passed into ElegirApoyos when
    ''' Aceptar is pressed.
    ''' </summary>
    Private hayAlgunApoyoParaElegir As Boolean
    ''' <summary>
    ''' Stored choices taken from a support in the project list. When present, they preselect the
    ''' families, crossarm type, search order and foundation type.
    ''' </summary>
    Private datosTemporalesApoyoElegido As MClases_Genericas.CDatosTemporalesApoyoElegido = Nothing

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Double buffering plus painting only in WM_PAINT reduces flicker, including during the
        ' fade in and fade out.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' The two combo lists come from fixed configuration, so they are filled once here and are
        ' not reloaded by Cargar.
        Call CargarEstructuras()

    End Sub

    Private Sub CargarEstructuras()
        For Each Item As String In MConfiguracion.TIPOS_FUNDACION_4_PATAS
            Me.CBTiposFund4P.Items.Add(Item)
        Next
        For Each item As String In MConfiguracion.TIPOS_CRUCETAS
            Me.CBTiposCrucetas.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Only this parameterless overload runs Cargar. The base ShowDialog(owner) overload would show
    ''' the form without reloading it.
    ''' </summary>
    Overloads Function ShowDialog() As DialogResult
        'Necesito hacerlo asi, porque si cargo al crear el formulario, en Designer y tal se me carga generando codigo y tal
        Call Cargar()

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Aceptar needs at least one chosen series and at least one selected support.
    ''' ComprobarBotonesApoyos enforces the same rule from the support side. This method also
    ''' decides whether the crossarm type controls are shown.
    ''' </summary>
    Private Sub ComprobarBotonesSeries()
        Dim ApoyoElegidoEnFamiliaTiposCrucetas As Boolean = False
        Dim numNoSeleccionados As Integer = 0
        Dim numTiposCrucetas As Integer = 0

        If LBSeriesDisponibles.Items.Count = 0 Then
            BInsertarSerie.Enabled = False
            BInsertarTodasSeries.Enabled = False
        Else
            BInsertarSerie.Enabled = True
            BInsertarTodasSeries.Enabled = True
        End If
        If LBSeriesElegidas.Items.Count = 0 Then
            BQuitarSerie.Enabled = False
            BQuitarTodasSeries.Enabled = False
            BAceptar.Enabled = False
        Else
            BQuitarSerie.Enabled = True
            BQuitarTodasSeries.Enabled = True
            If LBApoyosSeleccionados.Items.Count > 0 Then
                BAceptar.Enabled = True
            Else
                BAceptar.Enabled = False
            End If
        End If

        ' Stops at the first configured crossarm family found among the chosen series. FindString
        ' matches by prefix, ignoring case, so a chosen entry only has to start with the
        ' configured name to count.
        While ApoyoElegidoEnFamiliaTiposCrucetas = False And numTiposCrucetas < MConfiguracion.FAMILIA_ELEGIR_TIPOS_CRUCETAS.Count
            If LBSeriesElegidas.FindString(MConfiguracion.FAMILIA_ELEGIR_TIPOS_CRUCETAS(numTiposCrucetas)) >= 0 Then
                ApoyoElegidoEnFamiliaTiposCrucetas = True
            Else
                numNoSeleccionados += 1
            End If
            numTiposCrucetas += 1
        End While
        'Hay algun apoyo de algun tipo que vaya con crucetas seleccionados en el arbol?
        If ApoyoElegidoEnFamiliaTiposCrucetas = True Then
            'SI
            If CBTiposCrucetas.Visible = False Then
                ' A value is only filled in when the combo is being shown after being hidden; if
                ' it was already visible, the user's current choice is kept. SelectedIndex = 0
                ' needs TIPOS_CRUCETAS to have at least one entry.
                If datosTemporalesApoyoElegido IsNot Nothing Then
                    CBTiposCrucetas.Text = datosTemporalesApoyoElegido.GetTipoCruceta
                Else
                    CBTiposCrucetas.SelectedIndex = 0
                End If
            End If
            LTiposCrucetas.Visible = True
            CBTiposCrucetas.Visible = True
        Else
            'NO
            LTiposCrucetas.Visible = False
            CBTiposCrucetas.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Scaling happens on the first Load only, but the fade-in runs on every showing.
    ''' </summary>
    Private Sub FElegirApoyos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If esPrimeraVez = True Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    Public Function GetHayAlgunApoyoParaElegir() As Boolean
        Return hayAlgunApoyoParaElegir
    End Function

    ''' <summary>
    ''' Rebuilds the whole dialog state from the project's supports and the selection database. It
    ''' runs before each showing through ShowDialog.
    ''' </summary>
    Private Sub Cargar()
        'Cogemos los datos temporales de un apoyo que tenga datos insertados.
        datosTemporalesApoyoElegido = Nothing
        ' The loop does not stop early, so the last support in the list that has stored data is
        ' the one used.
        For Each apoyo As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
            If apoyo.GetDatosTemporalesApoyoElegido IsNot Nothing Then
                datosTemporalesApoyoElegido = apoyo.GetDatosTemporalesApoyoElegido
            End If
        Next
        hayAlgunApoyoParaElegir = False
        resumenStr = ""
        'Cargamos los datos en el control de elegir apoyos
        LBSeriesDisponibles.Items.Clear()
        LBSeriesElegidas.Items.Clear()
        ' If the database does not open, both series lists stay empty and Aceptar stays disabled.
        If MSGBDElegirApoyos.AbrirSGBD = True Then
            Dim dt As System.Data.DataTable
            dt = MSGBDElegirApoyos.EjecutarConsulta("SELECT DISTINCT FAMILIA FROM `TABLA SELECCION`")
            ' The connection is closed before the rows are read, which works because the DataTable
            ' already holds them in memory.
            MSGBDElegirApoyos.CerrarSGBD()
            For Each fila As DataRow In dt.Rows
                ' A family found in the stored family array starts in the chosen list; all others
                ' start in the available list. Array.IndexOf uses Equals, so the match must be
                ' exact.
                If datosTemporalesApoyoElegido IsNot Nothing AndAlso Array.IndexOf(datosTemporalesApoyoElegido.GetFamilia, fila("FAMILIA")) >= 0 Then
                    LBSeriesElegidas.Items.Add(fila("FAMILIA"))
                Else
                    LBSeriesDisponibles.Items.Add(fila("FAMILIA"))
                End If
            Next
        End If
        ' This runs before the stored crossarm type is applied below, so the value set on the next
        ' lines is the one that stays.
        Call ComprobarBotonesSeries()

        If datosTemporalesApoyoElegido IsNot Nothing Then
            CBTiposCrucetas.Text = datosTemporalesApoyoElegido.GetTipoCruceta
            ' The stored ordering code uses the same numbering that BAceptar_Click produces: 0
            ' means weight, 1 means occupation, and any other value falls to excavation.
            Select Case datosTemporalesApoyoElegido.GetOrdenacion
                Case 0
                    'Por peso
                    RBBusquedaPorPeso.Checked = True
                Case 1
                    'Por Ocupacion
                    RBBusquedaPorOcupacion.Checked = True
                Case Else
                    'Por excavacion
                    RBBusquedaPorExcavacion.Checked = True
            End Select
            ' The stored foundation type is a combo index, so it must lie within the range of
            ' TIPOS_FUNDACION_4_PATAS.
            CBTiposFund4P.SelectedIndex = datosTemporalesApoyoElegido.GetTipoFundacion4p
        Else
            ' Defaults used when no support has stored data: the first available series is
            ' selected, the weight ordering is checked and the first foundation type is chosen.
            If LBSeriesDisponibles.Items.Count > 0 Then LBSeriesDisponibles.SelectedIndex = 0
            RBBusquedaPorPeso.Checked = True
            CBTiposFund4P.SelectedIndex = 0
        End If
        'Por defecto no se resetean los apoyos seleccionados que fueron seleccionados anteriormente.
        CBResetearApoyosSeleccionados.Checked = False

        LBApoyosDisponibles.Items.Clear()
        LBApoyosSeleccionados.Items.Clear()
        ' Every support in the project starts as selected and the available list starts empty, so
        ' supports can only be moved out and then back in.
        For Each apoyoSeleccionado As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            LBApoyosSeleccionados.Items.Add(apoyoSeleccionado.GetDenominacion)
        Next
        ComprobarBotonesApoyos()
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Sized to the number of chosen series. It holds family names and is filled by the loop
        ' further down.
        Dim TiposCrucetas() As String = New String(LBSeriesElegidas.Items.Count - 1) {}
        ' The Integer SelectedIndex is implicitly converted to text, so index 2 is passed as "2".
        Dim tfp As String = CBTiposFund4P.SelectedIndex
        Dim tipoDeBusqueda As Integer
        If RBBusquedaPorPeso.Checked = True Then
            'Por peso
            tipoDeBusqueda = 0
        ElseIf RBBusquedaPorOcupacion.Checked = True Then
            'Por ocupacion
            tipoDeBusqueda = 1
        Else
            'Sino es que es excavacion
            tipoDeBusqueda = 2
        End If
        Dim tipoCruceta As String
        ' A crossarm type is only sent when a crossarm family is chosen, which is when the combo
        ' is visible; otherwise an empty string is sent.
        If CBTiposCrucetas.Visible = True Then
            tipoCruceta = CBTiposCrucetas.Text
        Else
            tipoCruceta = ""
        End If
        Select Case tipoDeBusqueda
            Case 0
                MConfiguracionEjecutable.General.SetTipodeSeleccion("Peso")
            Case 1
                MConfiguracionEjecutable.General.SetTipodeSeleccion("Ocupación")
            Case 2
                MConfiguracionEjecutable.General.SetTipodeSeleccion("Excavación")
        End Select

        For i As Integer = 0 To LBSeriesElegidas.Items.Count - 1
            TiposCrucetas(i) = LBSeriesElegidas.Items.Item(i)
        Next
        'Marcamos los apoyos elegidos tal y como se han marcado en la interfaz de usuario
        For Each apoyoSeleccionado As MClases_Genericas.CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos
            If LBApoyosSeleccionados.Items.Contains(apoyoSeleccionado.GetDenominacion) = True Then
                apoyoSeleccionado.SetPermitirSeleccionarApoyo(True)
                'Si se ha marcado resetear, se resetean los apoyos que ya estaban elegidos.
                If CBResetearApoyosSeleccionados.Checked = True Then
                    apoyoSeleccionado.ResetearApoyosElegidos(True)
                End If
            Else
                apoyoSeleccionado.SetPermitirSeleccionarApoyo(False)
            End If
        Next

        ' The form is disabled during the selection call so it cannot be used again meanwhile. It
        ' is then re-enabled and brought to the front.
        Me.Enabled = False
        resumenStr = MConfiguracionEjecutable.General.ElegirApoyos(tfp, tipoDeBusqueda, TiposCrucetas, tipoCruceta, hayAlgunApoyoParaElegir)
        Me.Enabled = True
        Me.Activate()
        ' Setting DialogResult on a modal form closes it, which raises FormClosing and its
        ' fade-out.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Public Function GetResumen() As String
        Return resumenStr
    End Function

    ''' <summary>
    ''' After the move, the selection stays at the same position, or moves to the new last item. For
    ''' example, with 3 items and index 2 selected, 2 items remain, 2 &gt; 1, so index 1 is
    ''' selected.
    ''' </summary>
    Private Sub BInsertarSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarSerie.Click
        Dim PosicionEnListaAnterior As Integer
        If LBSeriesDisponibles.SelectedIndex <> -1 Then
            PosicionEnListaAnterior = LBSeriesDisponibles.SelectedIndex
            ' The list box's Text is the text of its selected item.
            LBSeriesElegidas.Items.Add(LBSeriesDisponibles.Text)
            LBSeriesDisponibles.Items.RemoveAt(PosicionEnListaAnterior)
            If LBSeriesDisponibles.Items.Count = 0 Then
                BInsertarSerie.Enabled = False
                BInsertarTodasSeries.Enabled = False
            ElseIf PosicionEnListaAnterior > LBSeriesDisponibles.Items.Count - 1 Then
                LBSeriesDisponibles.SelectedIndex = LBSeriesDisponibles.Items.Count - 1
            Else
                LBSeriesDisponibles.SelectedIndex = PosicionEnListaAnterior
            End If
        End If
        Call ComprobarBotonesSeries()
    End Sub

    ''' <summary>
    ''' This mirrors BInsertarSerie_Click, except that the button states are only rechecked when an
    ''' item was actually selected.
    ''' </summary>
    Private Sub BQuitarSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarSerie.Click
        Dim PosicionEnListaAnterior As Integer
        If LBSeriesElegidas.SelectedIndex <> -1 Then
            PosicionEnListaAnterior = LBSeriesElegidas.SelectedIndex
            LBSeriesDisponibles.Items.Add(LBSeriesElegidas.Text)
            LBSeriesElegidas.Items.RemoveAt(PosicionEnListaAnterior)
            If LBSeriesElegidas.Items.Count = 0 Then
                BQuitarSerie.Enabled = False
                BQuitarTodasSeries.Enabled = False
            ElseIf PosicionEnListaAnterior > LBSeriesElegidas.Items.Count - 1 Then
                LBSeriesElegidas.SelectedIndex = LBSeriesElegidas.Items.Count - 1
            Else
                LBSeriesElegidas.SelectedIndex = PosicionEnListaAnterior
            End If
            Call ComprobarBotonesSeries()
        End If
    End Sub

    ''' <summary>
    ''' The loop count is fixed before the loop starts, and each pass takes item 0. With 3 items,
    ''' three passes move them all in their original order.
    ''' </summary>
    Private Sub BInsertarTodasSeries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInsertarTodasSeries.Click
        For i As Integer = 0 To LBSeriesDisponibles.Items.Count - 1
            LBSeriesElegidas.Items.Add(LBSeriesDisponibles.Items.Item(0).ToString)
            LBSeriesDisponibles.Items.RemoveAt(0)
        Next
        Call ComprobarBotonesSeries()
    End Sub

    ''' <summary>
    ''' Same head-first loop as BInsertarTodasSeries_Click, running in the opposite direction.
    ''' </summary>
    Private Sub BQuitarTodasSeries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BQuitarTodasSeries.Click
        For i As Integer = 0 To LBSeriesElegidas.Items.Count - 1
            LBSeriesDisponibles.Items.Add(LBSeriesElegidas.Items.Item(0).ToString)
            LBSeriesElegidas.Items.RemoveAt(0)
        Next
        Call ComprobarBotonesSeries()
    End Sub

    ''' <summary>
    ''' Fades out on every close, whether by Aceptar or by the user closing the window.
    ''' </summary>
    Private Sub FElegirApoyos_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Moves one support using the same position-keeping rule as the series buttons.
    ''' </summary>
    Private Sub BInsertarApoyo_Click(sender As System.Object, e As System.EventArgs) Handles BInsertarApoyo.Click
        Dim PosicionEnListaAnterior As Integer
        If LBApoyosDisponibles.SelectedIndex <> -1 Then
            PosicionEnListaAnterior = LBApoyosDisponibles.SelectedIndex
            LBApoyosSeleccionados.Items.Add(LBApoyosDisponibles.Text)
            LBApoyosDisponibles.Items.RemoveAt(PosicionEnListaAnterior)
            If LBApoyosDisponibles.Items.Count = 0 Then
                BInsertarApoyo.Enabled = False
                BInsertarTodosApoyos.Enabled = False
            ElseIf PosicionEnListaAnterior > LBApoyosDisponibles.Items.Count - 1 Then
                LBApoyosDisponibles.SelectedIndex = LBApoyosDisponibles.Items.Count - 1
            Else
                LBApoyosDisponibles.SelectedIndex = PosicionEnListaAnterior
            End If
        End If
        Call ComprobarBotonesApoyos()
    End Sub

    ''' <summary>
    ''' This is the support-side counterpart of ComprobarBotonesSeries. It applies the same Aceptar
    ''' rule but does not touch the crossarm controls.
    ''' </summary>
    Private Sub ComprobarBotonesApoyos()
        If LBApoyosDisponibles.Items.Count = 0 Then
            BInsertarApoyo.Enabled = False
            BInsertarTodosApoyos.Enabled = False
        Else
            BInsertarApoyo.Enabled = True
            BInsertarTodosApoyos.Enabled = True
        End If
        If LBApoyosSeleccionados.Items.Count = 0 Then
            BQuitarApoyo.Enabled = False
            BQuitarTodosApoyos.Enabled = False
            BAceptar.Enabled = False
        Else
            BQuitarApoyo.Enabled = True
            BQuitarTodosApoyos.Enabled = True
            If LBSeriesElegidas.Items.Count > 0 Then
                BAceptar.Enabled = True
            Else
                BAceptar.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button states are only rechecked when a selected support was actually moved.
    ''' </summary>
    Private Sub BQuitarApoyo_Click(sender As System.Object, e As System.EventArgs) Handles BQuitarApoyo.Click
        Dim PosicionEnListaAnterior As Integer
        If LBApoyosSeleccionados.SelectedIndex <> -1 Then
            PosicionEnListaAnterior = LBApoyosSeleccionados.SelectedIndex
            LBApoyosDisponibles.Items.Add(LBApoyosSeleccionados.Text)
            LBApoyosSeleccionados.Items.RemoveAt(PosicionEnListaAnterior)
            If LBApoyosSeleccionados.Items.Count = 0 Then
                BQuitarApoyo.Enabled = False
                BQuitarTodosApoyos.Enabled = False
            ElseIf PosicionEnListaAnterior > LBApoyosSeleccionados.Items.Count - 1 Then
                LBApoyosSeleccionados.SelectedIndex = LBApoyosSeleccionados.Items.Count - 1
            Else
                LBApoyosSeleccionados.SelectedIndex = PosicionEnListaAnterior
            End If
            Call ComprobarBotonesApoyos()
        End If
    End Sub

    ''' <summary>
    ''' Moves every available support, head first, in the original order.
    ''' </summary>
    Private Sub BInsertarTodosApoyos_Click(sender As System.Object, e As System.EventArgs) Handles BInsertarTodosApoyos.Click
        For i As Integer = 0 To LBApoyosDisponibles.Items.Count - 1
            LBApoyosSeleccionados.Items.Add(LBApoyosDisponibles.Items.Item(0).ToString)
            LBApoyosDisponibles.Items.RemoveAt(0)
        Next
        Call ComprobarBotonesApoyos()
    End Sub

    ''' <summary>
    ''' Moves every selected support back to the available list, head first. This leaves Aceptar
    ''' disabled.
    ''' </summary>
    Private Sub BQuitarTodosApoyos_Click(sender As System.Object, e As System.EventArgs) Handles BQuitarTodosApoyos.Click
        For i As Integer = 0 To LBApoyosSeleccionados.Items.Count - 1
            LBApoyosDisponibles.Items.Add(LBApoyosSeleccionados.Items.Item(0).ToString)
            LBApoyosSeleccionados.Items.RemoveAt(0)
        Next
        Call ComprobarBotonesApoyos()
    End Sub
End Class
