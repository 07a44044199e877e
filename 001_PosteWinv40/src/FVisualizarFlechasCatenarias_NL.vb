Option Compare Text
Option Explicit On

''' <summary>
''' Edits one CVisualizacionFlechasCatenariasNL per zone of the current calculation parameters,
''' working on a copy. A single set of controls is moved between the zone tabs.
''' </summary>
Public Class FVisualizarFlechasCatenarias_NL

    Private esPrimeraVez As Boolean = True

    '************************************************************************************
    '* Constructor de la clase 
    '* PRE:
    '* POST: 
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    '************************************************************************************
    '* CargarItemEnComboBoxCondCable: Carga en el combobox las condiciones de cable
    '* PRE: Debe recibirse el comboBox
    '* POST: Se carga el comboBox con las condiciones de cable
    Private Sub CargarItemEnComboBoxCondCable(ByRef comboBoxCondCable As ComboBox)
        Dim condicion As String
        comboBoxCondCable.Items.Clear()
        'Recorre la lista de condiciones creando tantos items en el combo como condiciones haya en esa lista
        For Each condicion In MConfiguracion_NL.CONDICIONES_CABLE_NL
            comboBoxCondCable.Items.Add(condicion)
        Next condicion
    End Sub

    '************************************************************************************
    '* CargarItemEnComboBoxCondClima: Carga en el combobox las condiciones de clima de ese par√°metros de c√°lculo
    '* PRE: Debe recibirse el comboBox
    '* POST: Se carga el comboBox
    Private Sub CargarItemEnComboBoxCondClima(ByRef comboBoxCondClima As ComboBox)
        Dim clima As MClases_Genericas_NL.CCondicionClimaNL

        ' The list depends on posZonaActual, so it must be set to the zone on screen before this
        ' runs.
        comboBoxCondClima.Items.Clear()
        ' Recorre las condiciones de clima almacenadas para la zona actual
        For Each clima In MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetCondicionesClimasNl().GetListadoClimas(posZonaActual)
            comboBoxCondClima.Items.Add(clima.GetDescripcion)
        Next

    End Sub

    '************************************************************************************
    '* Clonar: Devuelve una lista con copia de la que recibe
    '* PRE: Debe recibirse dos listas
    '* POST: Devuelve la segunda lista con una copia del contenido de la primera
    Public Sub Clonar(ByRef origen As List(Of MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL),
                          ByRef destino As List(Of MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL))
        Dim flecha As MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL

        destino.Clear()
        For Each flecha In origen
            destino.Add(flecha.Clonar)
        Next

    End Sub

    Private parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL

    Private listaFlechasClonadas As New List(Of MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL)

    '************************************************************************************
    '* ShowDialog: 
    '* PRE:
    '* POST:
    Public Overloads Function ShowDialog()

        parametrosDeCalculoNL = CType(MConfiguracionEjecutable.General.GetParametrosDeCalculo(), MClases_Genericas_NL.CParametrosDeCalculoNL)
        ' The dialog edits this copy, and the stored list is written only in BAceptar_Click, so
        ' Cancel or Escape leaves it unchanged. Clonar clears the destination first, so reopening
        ' does not append to an old copy.
        Clonar(parametrosDeCalculoNL.GetVisualizacionFlechasCatenariasNL, listaFlechasClonadas)

        Cargar()
        Return MyBase.ShowDialog()

    End Function

    Private Sub FVisualizarFlechasCatenarias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            ' The flag keeps the scaling from being applied a second time if Load runs again on
            ' this instance.
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        'Animar formulario
        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    '************************************************************************************
    '* Cargar: Carga los datos en el formulario
    '* PRE:
    '* POST:
    Private posZonaActual As Integer
    Private Sub Cargar()

        posZonaActual = 0
        Dim tb As TabPage = Nothing
        Dim zona As MClases_Genericas_NL.CZonaNL = Nothing
        ' This also removes the designer's sample tab. Its controls remain and are placed on the
        ' selected tab by ActualizarTabPage. Under Mono clearing and adding tabs changes the selected
        ' tab: the change handler would save the controls' unloaded state over zone 0, so it waits.
        RemoveHandler TCControlZonas.SelectedIndexChanged, AddressOf TCControlZonas_SelectedIndexChanged
        TCControlZonas.TabPages.Clear()

        If Not (parametrosDeCalculoNL.GetZonasNL.Count() > 0) Then
            ' Aceptar stays off with no zones because GuardarTabPage would read
            ' listaFlechasClonadas at index -1.
            BAceptar.Enabled = False
        Else
            For i As Integer = 0 To parametrosDeCalculoNL.GetZonasNL.Count - 1
                zona = parametrosDeCalculoNL.GetZonasNL.Item(i)
                'Para cada zona se crea una pestana y se añade al control.
                tb = New TabPage
                tb.Text = zona.GetDenominacion
                tb.ToolTipText = zona.GetDenominacion
                TCControlZonas.TabPages.Add(tb)
            Next i
            TCControlZonas.SelectedIndex = 0
            BAceptar.Enabled = True
        End If
        AddHandler TCControlZonas.SelectedIndexChanged, AddressOf TCControlZonas_SelectedIndexChanged
        ActualizarTabPage()

        ' Handlers are attached only after the first ActualizarTabPage, so setting Checked there
        ' does not run HabilTextBox twice during loading.
        AddHandler Me.CBFlechaMinima.CheckedChanged, AddressOf CBFlechaMinima_CheckedChanged
        AddHandler Me.CBFlechaMaxima.CheckedChanged, AddressOf CBFlechaMaxima_CheckedChanged

    End Sub

    '************************************************************************************
    '* ActualizarTtabPage: carga los datos correspondienetes a la zona que se visualiza
    '* PRE: Debe estar creado la lista Visibilidades
    '* POST: Se cargan los datos correspondientes
    Public Sub ActualizarTabPage()
        Dim fila As MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL 'Instancia un objeto de la clase visibilidad
        'Actualiza los controles de la pestaña en funcion de la zona seleccionada
        'El valor de pos marca la zona del par√°metro de c√°lculo. Asigna en funcion de la zona los valores
        '   en las listas de almacenamiento intermedio
        posZonaActual = TCControlZonas.SelectedIndex
        ' With no zones there is no tab, SelectedIndex is -1 and SelectedTab is Nothing, so
        ' nothing is loaded.
        If posZonaActual < 0 Then Exit Sub
        ' listaFlechasClonadas must hold one entry per zone, in the same order as GetZonasNL.
        fila = listaFlechasClonadas.Item(posZonaActual)

        ' Si las condiciones de cable estan definidas, es decir, el valor es 
        '   mayor que 0, intenta buscar en el combobox el valor.
        '   Si ese valor ya no existe (por ejemplo retensado de RDT al 20%)
        '   despues de haber sido borrado, el defaultIndex = -1
        'Como esta combo no es editable el defaultIndex vuelva a poner el item
        If Not fila.GetSelFlechaMinima AndAlso Not fila.GetCondicionClimaFlechaMin Is Nothing Then
            ' Tag carries the name to select once HabilTextBox fills the combo. An empty value
            ' makes it fall back to the first item.
            CBCondClimaFlechaMinima.Tag = fila.GetCondicionClimaFlechaMin.GetDescripcion
        Else
            CBCondClimaFlechaMinima.Tag = ""
        End If
        CBCondCableFlechaMinima.Tag = fila.GetCondicionCableFlechaMin

        If Not fila.GetSelFlechaMaxima AndAlso Not fila.GetCondicionClimaFlechaMax Is Nothing Then
            CBCondClimaFlechaMaxima.Tag = fila.GetCondicionClimaFlechaMax.GetDescripcion
        Else
            CBCondClimaFlechaMaxima.Tag = ""
        End If
        CBCondCableFlechaMaxima.Tag = fila.GetCondicionCableFlechaMax

        CBFlechaMinima.Checked = fila.GetSelFlechaMinima
        CBFlechaMaxima.Checked = fila.GetSelFlechaMaxima

        HabilTextBox(CBCondClimaFlechaMinima, CBCondCableFlechaMinima, CBFlechaMinima.Checked)
        HabilTextBox(CBCondClimaFlechaMaxima, CBCondCableFlechaMaxima, CBFlechaMaxima.Checked)

        'Dise√±o y caracteristicas del control
        TCControlZonas.SelectedTab.Controls.Add(LCatFlechaMaxima)
        ' A control has only one parent, so these Add calls move the single set of labels, checks
        ' and combos from the previous tab onto the one now shown. All zones share these controls.
        TCControlZonas.SelectedTab.Controls.Add(LCatFlechaMinima)
        TCControlZonas.SelectedTab.Controls.Add(LCondClima)
        TCControlZonas.SelectedTab.Controls.Add(LCondCable)
        TCControlZonas.SelectedTab.Controls.Add(CBFlechaMaxima)
        TCControlZonas.SelectedTab.Controls.Add(CBFlechaMinima)
        TCControlZonas.SelectedTab.Controls.Add(CBCondCableFlechaMaxima)
        TCControlZonas.SelectedTab.Controls.Add(CBCondCableFlechaMinima)
        TCControlZonas.SelectedTab.Controls.Add(CBCondClimaFlechaMaxima)
        TCControlZonas.SelectedTab.Controls.Add(CBCondClimaFlechaMinima)
    End Sub

    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Removed here because every ShowDialog calls Cargar, which adds them again. Without this,
        ' each reopening would run HabilTextBox once more per change.
        RemoveHandler Me.CBFlechaMinima.CheckedChanged, AddressOf CBFlechaMinima_CheckedChanged
        RemoveHandler Me.CBFlechaMaxima.CheckedChanged, AddressOf CBFlechaMaxima_CheckedChanged
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    '************************************************************************************
    '* BAceptar: Cierra el formulario
    '* PRE:
    '* POST:
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Only the tab on screen is saved here; the other zones were saved when their tab was
        ' left.
        GuardarTabPage()

        ' Clonar replaces the contents of the stored list with the edited entries.
        Clonar(listaFlechasClonadas, parametrosDeCalculoNL.GetVisualizacionFlechasCatenariasNL)

        listaFlechasClonadas.Clear()
        MRestaurarGuardarConfiguraciones.GuardarParametrosDeCalculo()
        Me.DialogResult = DialogResult.OK
    End Sub

    '************************************************************************************
    '* GuardarTabPage: Guarda los datos del panel activo en el vector de datos
    '* PRE: Debe estar cargado los datos del panel activo
    '* POST: Se guardan los datos en la memoria intermedia
    Private Sub GuardarTabPage()

        Dim fila As MClases_Genericas_NL.CVisualizacionFlechasCatenariasNL 'Instancia un objeto de la clase visibilidad

        ' En el caso de que esté seleccionado el check de "Flecha máxima"
        ' se pone siempre a cero este item porque deberá ser ignorado
        fila = listaFlechasClonadas.Item(posZonaActual)
        If Not CBFlechaMaxima.Checked Then
            ' A -1 index means the stored name was not found or the zone has no weather
            ' conditions, so Nothing is stored.
            If CBCondClimaFlechaMaxima.SelectedIndex >= 0 Then
                fila.SetCondicionClimaFlechaMax(parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaFlechaMaxima.Text))
            Else
                fila.SetCondicionClimaFlechaMax(Nothing)
            End If
            fila.SetCondicionCableFlechaMax(CType(CBCondCableFlechaMaxima.SelectedIndex, MClases_Genericas_NL.ETipoCondicionesCable))
        Else
            ' A ticked box drops the curve, so its conditions are reset to Nothing and INICIAL
            ' whatever the combos show.
            fila.SetCondicionClimaFlechaMax(Nothing)
            fila.SetCondicionCableFlechaMax(MClases_Genericas_NL.ETipoCondicionesCable.INICIAL)
        End If

        ' En el caso de que esté seleccionado el check de "Flecha mínima"
        ' se pone siempre a cero este item porque deberá ser ignorado
        If Not CBFlechaMinima.Checked Then
            If CBCondClimaFlechaMinima.SelectedIndex >= 0 Then
                fila.SetCondicionClimaFlechaMin(parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaFlechaMinima.Text))
            Else
                fila.SetCondicionClimaFlechaMin(Nothing)
            End If
            fila.SetCondicionCableFlechaMin(CType(CBCondCableFlechaMinima.SelectedIndex, MClases_Genericas_NL.ETipoCondicionesCable))
        Else
            fila.SetCondicionClimaFlechaMin(Nothing)
            fila.SetCondicionCableFlechaMin(MClases_Genericas_NL.ETipoCondicionesCable.INICIAL)
        End If
        fila.SetSelFlechaMaxima(CBFlechaMaxima.Checked)
        fila.SetSelFlechaMinima(CBFlechaMinima.Checked)

    End Sub

    '************************************************************************************
    '* HabilTextBox: Habilita los textBox de clima y cable para las flechas y los deshabilita
    '* PRE:
    '* POST:
    Private Sub HabilTextBox(ByRef comboBoxCondClima As ComboBox, ByRef comboBoxCondCable As ComboBox, ByRef habil As Boolean)

        comboBoxCondClima.Enabled = Not habil
        comboBoxCondCable.Enabled = Not habil

        ' Si la flecha no est√° seleccionada se carga los datos de las condiciones
        If Not habil Then
            'Rellena  los combos con las condiciones que hay definidas
            CargarItemEnComboBoxCondClima(comboBoxCondClima)
            'Posiciona los combos en el item a mostrar
            'Tag Si no estaba seleccionada ninguna condici√≥n, 
            '   muestra la primera de la lista siempre
            If comboBoxCondClima.Items.Count > 0 AndAlso String.IsNullOrEmpty(CStr(comboBoxCondClima.Tag)) Then
                ' An empty Tag means no condition was chosen before, so the zone's first weather
                ' condition is shown.
                comboBoxCondClima.SelectedIndex = 0
            Else
                ' In a DropDownList combo, setting Text selects the matching item. If the stored
                ' weather condition no longer exists, nothing matches and SelectedIndex stays -1,
                ' so GuardarTabPage then stores Nothing.
                comboBoxCondClima.Text = CStr(comboBoxCondClima.Tag)
            End If

            CargarItemEnComboBoxCondCable(comboBoxCondCable)
            ' The cable enum value is used directly as the combo index, and GuardarTabPage casts
            ' the index back. The enum values must therefore match the positions in
            ' CONDICIONES_CABLE_NL.
            comboBoxCondCable.SelectedIndex = CInt(comboBoxCondCable.Tag)
        Else
            ' Si el check de la flecha est√° seleccionado se guarda 
            '   la condicion seleccionado para despues de clausurar
            '   el formulario
            comboBoxCondClima.Tag = comboBoxCondClima.Text
            ' The current choice was kept in Tag just above, so unticking the box brings it back.
            ' Only after that are the items cleared.
            comboBoxCondClima.Items.Clear()
            comboBoxCondClima.Text = ""

            ' With nothing shown the Tag becomes 0, so unticking later selects the first cable
            ' condition.
            comboBoxCondCable.Tag = If(String.IsNullOrEmpty(comboBoxCondCable.Text), 0, comboBoxCondCable.SelectedIndex)
            comboBoxCondCable.Items.Clear()
            comboBoxCondCable.Text = ""

        End If

    End Sub

    '************************************************************************************
    '* CBFlechaMinima: Habilita los textos si el check no est√° marcado
    '* PRE:
    '* POST:
    Private Sub CBFlechaMinima_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' sender is read late-bound; it is always the CheckBox this handler was attached to in
        ' Cargar.
        HabilTextBox(CBCondClimaFlechaMinima, CBCondCableFlechaMinima, sender.checked)

    End Sub

    '************************************************************************************
    '* CBFlechaMaxima: Habilita los textos si el check no est√° marcado
    '* PRE:
    '* POST:
    Private Sub CBFlechaMaxima_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        HabilTextBox(CBCondClimaFlechaMaxima, CBCondCableFlechaMaxima, sender.checked)

    End Sub

    '************************************************************************************
    '* TCControlZonas_SelectedIndexChanged: Gestiona el cambio de pestana
    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' This must run before ActualizarTabPage. posZonaActual still holds the tab being left and
        ' the shared controls still show its values, so they are saved to that zone before the new
        ' one is loaded.
        GuardarTabPage()
        ActualizarTabPage()
    End Sub

    '************************************************************************************
    '* FVisualizarFlechasCatenarias_KeyDown: Gestiona el cierre del formulario
    '* PRE:
    '* POST:
    Private Sub FVisualizarFlechasCatenarias_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'Gestiona las teclas pulsadas en el formulario.
        'Si pulsan la tecla ESC sale mostrando dialogResult = false
        If e.KeyCode = Keys.Escape Then
            ' KeyPreview is set in the designer, so Escape reaches here even with a combo focused.
            ' Closing without a result returns Cancel and nothing is saved.
            Me.Close()
        End If
    End Sub


End Class
