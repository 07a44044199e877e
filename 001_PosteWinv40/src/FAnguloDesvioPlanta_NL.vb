' Edits, for each zone, the climate condition and cable condition used for plan deviation angles.
' ShowDialog stores the calculation parameters and calls Cargar, which builds one tab per zone and
' clones each zone's condition into a working array. A single group box is moved onto whichever
' tab is selected, and its combos are refilled from that zone's working copy. Leaving a tab writes
' the combos back into that copy. Only Aceptar copies the working array back into the parameters,
' so closing the form any other way leaves them unchanged.
Imports MClases_Genericas_NL

Public Class FAnguloDesvioPlanta_NL

    Private esPrimeraVez As Boolean = True
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL

    Private posZonaActual As Integer
    ''' <summary>
    ''' Working copies, one per zone, at the same index as in GetZonasNL. Edits stay here until
    ''' Guardar, and posZonaActual selects the entry being shown.
    ''' </summary>
    Private angulosDesvioPlantaTmp() As CCondAnguloDesvioPlantaNL

    Public Sub New()
        InitializeComponent()
        'MODIFICACIONES
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        'FIN MODIFICACIONES
        RellenarItemsCondCable()
    End Sub

    Private Sub RellenarItemsCondCable()
        CBCondClima.Items.Clear()
        For Each conducRef As String In CONDICIONES_CABLE_NL
            CBCondCable.Items.Add(conducRef)
        Next
    End Sub

    ''' <summary>
    ''' The parameters are stored and loaded before the base ShowDialog runs, because the Load
    ''' handler and the tab events read them.
    ''' </summary>
    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL)
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Private Sub FAnguloProteccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
    End Sub

    Private Sub Cargar()
        posZonaActual = 0
        Dim tabPage As TabPage = Nothing
        Dim zona As CZonaNL = Nothing
        Dim tabla As DataTable = Nothing

        Me.TCControlZonas.TabPages.Clear()

        ' With no zones the working array is never allocated and Aceptar is disabled, so Guardar
        ' cannot run against it.
        If (parametrosDeCalculoNL.GetZonasNL.Count > 0) Then
            ReDim angulosDesvioPlantaTmp(parametrosDeCalculoNL.GetZonasNL.Count - 1)

            For i = 0 To (parametrosDeCalculoNL.GetZonasNL.Count - 1)
                zona = parametrosDeCalculoNL.GetZonasNL(i)


                tabPage = New TabPage
                tabPage.Text = zona.GetDenominacion
                tabPage.ToolTipText = zona.GetDenominacion
                TCControlZonas.TabPages.Add(tabPage)

                angulosDesvioPlantaTmp(i) = parametrosDeCalculoNL.GetCondAnguloDesvioPlantaNL.Item(i).Clonar()
            Next
            '*******************************************************

            'Activa el primer tabpage que cargo
            TCControlZonas.SelectedIndex = 0
            ' Called directly so the first zone's fields are shown even if setting index 0 raises
            ' no change event.
            ActualizarTabPage()

            BAceptar.Enabled = True
        Else
            BAceptar.Enabled = False
        End If


    End Sub

    Private Sub ActualizarTabPage()
        posZonaActual = TCControlZonas.SelectedIndex
        ' The single group box is reparented onto the selected tab, which removes it from the tab
        ' it was on before.
        TCControlZonas.SelectedTab.Controls.Add(GBCondAngDesvioPlanta)
        RellenarItemsCondClima()
        RellenarCampos()
    End Sub

    Private Sub RellenarItemsCondClima()
        Dim condicionClimaNL As CCondicionClimaNL
        CBCondClima.Items.Clear()
        ' Climate list for the current zone. Combo positions match list positions, and
        ' GuardarDatosTemporales relies on that when it maps SelectedIndex back to an item.
        For Each condicionClimaNL In parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas()(posZonaActual)
            CBCondClima.Items.Add(condicionClimaNL.GetDescripcion())
        Next
    End Sub

    Private Sub RellenarCampos()
        With angulosDesvioPlantaTmp(posZonaActual)
            CBCondClima.Text = If(.GetCondicionDeClima Is Nothing, "", .GetCondicionDeClima.GetDescripcion)
            ' A value of -1 means no cable condition and shows an empty text. A stored 2, for
            ' example, shows CONDICIONES_CABLE_NL(2).
            CBCondCable.Text = If(.GetCondicionCable = -1, "", CONDICIONES_CABLE_NL(.GetCondicionCable))
        End With
    End Sub

    Private Sub FAnguloProteccion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub BContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        Guardar()
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub TCControlZonas_Deselected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TCControlZonas.Deselected
        ' Deselected fires before SelectedIndexChanged updates posZonaActual, so the outgoing
        ' zone's combos are saved into that zone's own copy.
        GuardarDatosTemporales(posZonaActual)
    End Sub

    Private Sub GuardarDatosTemporales(ByVal posZona As Integer)
        With angulosDesvioPlantaTmp(posZonaActual)
            .SetCondicionClima(
                If(CBCondClima.SelectedIndex >= 0, parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas()(posZona).Item(CBCondClima.SelectedIndex), Nothing))
            ' SelectedIndex is -1 when nothing is selected, which matches the -1 "none" value that
            ' RellenarCampos reads back.
            .SetCondicionCable(CBCondCable.SelectedIndex)
        End With
    End Sub

    Private Sub Guardar()
        ' The visible tab is never deselected before accepting, so its pending edits are saved
        ' here first.
        GuardarDatosTemporales(posZonaActual)

        For i = 0 To angulosDesvioPlantaTmp.Count - 1
            ' Each result is assigned back at the same index, so zone order must match between
            ' both lists.
            parametrosDeCalculoNL.GetCondAnguloDesvioPlantaNL()(i) = angulosDesvioPlantaTmp(i).Clonar(parametrosDeCalculoNL.GetCondAnguloDesvioPlantaNL()(i))
        Next
    End Sub

    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ActualizarTabPage()
    End Sub
End Class
