''' <summary>
''' Modal dialog that edits the CConfigChile settings held in a CParametrosDeCalculoNL: either
''' conditions follow the regulation, or each zone gets a climate condition and a cable condition.
''' ShowDialog takes the settings, copies the per-zone conditions into a working list and builds one
''' tab per zone. A single set of labels and combo boxes is moved onto whichever tab is selected.
''' Switching tabs stores the combos into the working entry of the tab being left, then loads the
''' new one. Continue validates every zone and only then copies the working list back into the
''' configuration.
''' </summary>
Public Class FConfigChile_NL
    ''' <summary>
    ''' Lets scaling run only on the first Load, so repeated ShowDialog calls on the same instance
    ''' scale the form once.
    ''' </summary>
    Private esPrimeraVez As Boolean = True

    Private parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL
    Private configChile As MClases_Genericas_NL.CConfigChile
    ''' <summary>
    ''' Working per-zone entries, in the same order as the zones and tabs; edits land here and reach
    ''' configChile only when Continue passes validation.
    ''' </summary>
    Private otrasCondicionesClonado As New List(Of MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile)

    ''' <summary>
    ''' Index of the zone whose tab currently holds the combos; GuardarTabPage writes to this index,
    ''' so it must still point at the old tab when that tab is left.
    ''' </summary>
    Private posZonaActual As Integer

    Public Sub New()
        InitializeComponent()

        With Me
            .SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            .SetStyle(ControlStyles.UserPaint, True)
        End With
    End Sub

    Private Sub CargarItemEnComboBoxCondCable()
        Dim item As String

        CBCondCable.Items.Clear()

        For Each item In MConfiguracion_NL.CONDICIONES_CABLE_NL
            CBCondCable.Items.Add(item)
        Next
    End Sub

    Private Sub CargarItemEnComboBoxCondClima()
        CBCondClima.Items.Clear()

        ' Climates are listed per zone, so posZonaActual must already be the shown tab before this
        ' runs.
        For Each item As MClases_Genericas_NL.CCondicionClimaNL In parametrosDeCalculoNL.GetCondicionesClimasNL().GetListadoClimas()(posZonaActual)
            CBCondClima.Items.Add(item.GetDescripcion())
        Next
    End Sub

    ''' <summary>
    ''' Empties destination and refills it with each origin item's Clonar result, in order, so
    ''' positions keep matching zone indexes.
    ''' </summary>
    Public Sub Clonar(ByRef origen As List(Of MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile), ByRef destino As List(Of MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile))
        destino.Clear()
        For Each item As MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile In origen
            destino.Add(item.Clonar)
        Next
    End Sub

    Public Function ShowDialog(ByRef parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL)
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Me.configChile = parametrosDeCalculoNL.GetCalculosDistanciasNL().GetConfigChile()
        ' The working list is rebuilt from the stored conditions on every show, so per-zone edits
        ' from a showing closed without Continue are discarded.
        Me.Clonar(Me.configChile.GetOtrasCondiciones(), Me.otrasCondicionesClonado)

        Me.Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub FConfigChile_NL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            If esPrimeraVez Then
                MFuncionesGenericas.EscalarFormulario(Me)
                esPrimeraVez = False
            End If

            ' Fades in on every show; FormClosing fades out.
            MFuncionesGenericas.FormFade(Me, "in")
        End With
    End Sub

    Private Sub Cargar()
        Dim tabAux As TabPage = Nothing
        Dim zona As MClases_Genericas_NL.CZonaNL = Nothing

        Me.posZonaActual = 0

        ' Both radio buttons are set before the handler is attached below, so this initial state
        ' does not run RBCondSegunReglamento_CheckedChanged.
        Me.RBCondSegunReglamento.Checked = Me.configChile.GetEsCondicionSegunReglamento()
        Me.RBOtraCondicion.Checked = Not Me.configChile.GetEsCondicionSegunReglamento()

        Me.TCControlZonas.TabPages.Clear()
        If Me.parametrosDeCalculoNL.GetZonasNL().Count > 0 Then
            For i As Integer = 0 To Me.parametrosDeCalculoNL.GetZonasNL().Count - 1
                zona = Me.parametrosDeCalculoNL.GetZonasNL()(i)
                tabAux = New TabPage()
                tabAux.Text = zona.GetDenominacion()
                tabAux.ToolTipText = zona.GetDenominacion()
                Me.TCControlZonas.TabPages.Add(tabAux)
            Next
            ' Selecting the first tab and calling ActualizarTabPage places the combos on it; with
            ' no zones Continue stays disabled.
            Me.TCControlZonas.SelectedIndex = 0
            Me.BContinuar.Enabled = True
            Me.ActualizarTabPage()
        Else
            Me.BContinuar.Enabled = False
        End If

        ' Attached here and removed in FormClosing, so repeated showings do not stack
        ' subscriptions.
        AddHandler Me.RBCondSegunReglamento.CheckedChanged, AddressOf RBCondSegunReglamento_CheckedChanged

    End Sub

    Public Sub ActualizarTabPage()
        Dim habilitarCondiciones As Boolean
        ' With no zones there is no tab; the radio buttons still call this.
        If Me.TCControlZonas.SelectedIndex < 0 Then Exit Sub

        Me.posZonaActual = Me.TCControlZonas.SelectedIndex

        ' Assumes the working list has at least as many entries as there are zones.
        Dim otraCond As MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile = Me.otrasCondicionesClonado.Item(Me.posZonaActual)


        habilitarCondiciones = Not Me.configChile.GetEsCondicionSegunReglamento
        Me.CBCondClima.Enabled = habilitarCondiciones
        Me.CBCondCable.Enabled = habilitarCondiciones

        If habilitarCondiciones Then

            ' Cargamos las condiciones del clima
            Me.CargarItemEnComboBoxCondClima()
            If Me.CBCondClima.Items.Count > 0 AndAlso Not otraCond.condClima Is Nothing Then
                Me.CBCondClima.Text = otraCond.condClima.GetDescripcion()
            Else
                Me.CBCondClima.Text = ""
            End If

            ' Cargamos las condiciones del cable
            Me.CargarItemEnComboBoxCondCable()
            ' An unset cable condition shows the first option: condCable -1 gives Math.Max(-1, 0)
            ' = 0.
            Me.CBCondCable.SelectedIndex = Math.Max(otraCond.condCable, 0)

        Else
            Me.CBCondClima.Items.Clear()
            Me.CBCondClima.Text = ""
            Me.CBCondCable.Items.Clear()
            Me.CBCondCable.Text = ""
        End If

        ' Grupos de visibilidad
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.LCondCable)
        ' A control has only one parent, so adding these to the selected tab takes them off the
        ' previous one; all tabs share one set of combos.
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.LCondClima)
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.CBCondCable)
        Me.TCControlZonas.SelectedTab.Controls.Add(Me.CBCondClima)

    End Sub

    Private Sub GuardarTabPage()
        Dim otraCond As MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile = Me.otrasCondicionesClonado.Item(Me.posZonaActual)

        ' A climate is stored only when one is selected, looked up by zone and the shown
        ' description; otherwise Nothing is stored and validation fails for this zone.
        If Me.CBCondClima.Items.Count > 0 AndAlso Me.CBCondClima.SelectedIndex >= 0 Then
            otraCond.condClima = Me.parametrosDeCalculoNL.GetCondicionesClimasNL().GetClima(Me.posZonaActual, Me.CBCondClima.Text)
        Else
            otraCond.condClima = Nothing
        End If

        ' SelectedIndex is -1 when nothing is selected, which ValidarFormulario rejects.
        otraCond.condCable = Me.CBCondCable.SelectedIndex
    End Sub

    Private Sub FConfigChile_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        RemoveHandler Me.RBCondSegunReglamento.CheckedChanged, AddressOf RBCondSegunReglamento_CheckedChanged

        With Me
            MFuncionesGenericas.FormFade(Me, "out")
        End With
    End Sub

    Public Function ValidarFormulario() As Boolean
        Dim otrasCondiciones As MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile = Nothing


        ' Under the regulation no per-zone data is needed, so the check passes at once.
        If Not Me.configChile.GetEsCondicionSegunReglamento() Then

            ' There is one tab per zone, so TabCount walks every working entry, including zones
            ' never opened.
            For i As Integer = 0 To Me.TCControlZonas.TabCount - 1

                otrasCondiciones = Me.otrasCondicionesClonado.Item(i)

                If otrasCondiciones.condClima Is Nothing OrElse otrasCondiciones.condCable < 0 Then
                    Return False
                End If
                otrasCondiciones = Nothing
            Next
        End If

        Return True
    End Function

    Private Sub ResetearTodasCondiciones()
        For Each item As MClases_Genericas_NL.CConfigChile.COtrasCondicionesChile In Me.otrasCondicionesClonado
            item.Resetear()
        Next
    End Sub

    Private Sub BContinuar_Click(sender As Object, e As EventArgs) Handles BContinuar.Click
        ' Forzamos la actualización de los datos y la validación de los mismos

        Me.configChile.SetEsCondicionSegunReglamento(Me.RBCondSegunReglamento.Checked)

        ' The flag is written straight onto configChile. Under the regulation every working entry
        ' is reset; otherwise only the shown tab needs saving, because other tabs were saved when
        ' they were left.
        If Me.configChile.GetEsCondicionSegunReglamento() Then
            Me.ResetearTodasCondiciones()
        Else
            ' Guardamos los datos introducidos
            Me.GuardarTabPage()
        End If

        If Me.ValidarFormulario() Then
            ' Guardamos las condiciones establecidas
            Me.Clonar(Me.otrasCondicionesClonado, Me.configChile.GetOtrasCondiciones())
            Me.otrasCondicionesClonado.Clear()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Faltan datos por rellenar o innecesarios, revisar campos en las distintas zonas ...", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Datos incompletos")
        End If
    End Sub

    Private Sub RBCondSegunReglamento_CheckedChanged(sender As Object, e As EventArgs)
        ' Runs whenever this button's checked state changes in either direction; it refreshes the
        ' shown tab without saving it first.
        Me.configChile.SetEsCondicionSegunReglamento(Me.RBCondSegunReglamento.Checked)
        Me.ActualizarTabPage()
    End Sub

    Private Sub TCControlZonas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ' posZonaActual still holds the tab being left, so its combos are saved into that zone
        ' before ActualizarTabPage moves to the new index.
        If Not Me.configChile.GetEsCondicionSegunReglamento() Then
            Me.GuardarTabPage()
        End If
        Me.ActualizarTabPage()
    End Sub
End Class
