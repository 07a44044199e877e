''' <summary>
''' Lets the user edit Peru-specific condition settings for each zone of a calculation: a grade B/C
''' flag with its climate and cable condition, and two upper/lower pairs of climate and cable
''' conditions for vertical distance. ShowDialog takes the calculation parameters, fills
''' condicionesClonado with each zone condition's Clonar result, builds one tab per zone and shows
''' the form modally. Tab switches save the zone being left with GuardarTabPage and then load the
''' new one with ActualizarTabPage, which moves the two shared group boxes onto the selected tab.
''' Continuar saves the current tab and validates every zone. Only after that are the working items
''' written back into configPeru's list.
''' </summary>
Public Class FConfigPeru_NL

    ''' <summary>
    ''' Keeps EscalarFormulario to one run per form instance, while the fade-in runs on every Load.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Set by ShowDialog. It supplies the zones, each zone's climate list and configPeru.
    ''' </summary>
    Private parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL
    Private configPeru As MClases_Genericas_NL.CConfigPeru


    ''' <summary>
    ''' Working items, one per zone, at the same index as the zone and its tab. Every read and write
    ''' in the form goes through this list. It is cleared after a successful Continuar and refilled
    ''' by the next ShowDialog.
    ''' </summary>
    Private condicionesClonado As New List(Of MClases_Genericas_NL.CConfigPeru.CCondicionesPeru)

    ''' <summary>
    ''' Indica cual es la actual zona seleccionada en el tabpage control
    ''' </summary>
    ''' <remarks></remarks>
    Private posZonaActual As Integer


    Public Sub New()

        ' Llamada necesaria para el diseñador
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' With insertarVacio, a blank entry at index 0 shifts every cable condition up by one. That is
    ''' why vertical-distance cable values are shown with +1 and saved with -1, where -1 means none.
    ''' The grade B/C combo has no blank, so its SelectedIndex is the stored value itself.
    ''' </summary>
    Private Sub CargarItemEnComboBoxCondCable(ByRef CBCondCable As ComboBox, ByVal insertarVacio As Boolean)
        CBCondCable.Items.Clear()

        If insertarVacio Then
            CBCondCable.Items.Add("")
        End If

        For Each condCable As String In MConfiguracion_NL.CONDICIONES_CABLE_NL
            CBCondCable.Items.Add(condCable)
        Next

    End Sub

    ''' <summary>
    ''' Lists the climate descriptions of zone posZonaActual, so posZonaActual must already point at
    ''' the zone being shown. GuardarTabPage turns the chosen text back into a climate with
    ''' GetClima(posZonaActual, text).
    ''' </summary>
    Private Sub CargarItemEnComboBoxCondClima(ByRef CBCondClima As ComboBox, ByVal insertarVacio As Boolean)
        CBCondClima.Items.Clear()

        Dim condClima As MClases_Genericas_NL.CCondicionClimaNL

        If insertarVacio Then
            CBCondClima.Items.Add("")
        End If


        For Each condClima In parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas.Item(posZonaActual)
            CBCondClima.Items.Add(condClima.GetDescripcion)
        Next
    End Sub

    ''' <summary>
    ''' Clears destino first and then appends in origin order, so zone indexes stay aligned. It is
    ''' used to make the working copy on open and to write it back on Continuar.
    ''' </summary>
    Public Sub Clonar(ByRef origen As List(Of MClases_Genericas_NL.CConfigPeru.CCondicionesPeru), ByRef destino As List(Of MClases_Genericas_NL.CConfigPeru.CCondicionesPeru))
        destino.Clear()
        Dim condPeru As MClases_Genericas_NL.CConfigPeru.CCondicionesPeru
        For Each condPeru In origen
            destino.Add(condPeru.Clonar)
        Next
    End Sub

    Public Overloads Function ShowDialog(ByRef parametrosDeCalculoNL As MClases_Genericas_NL.CParametrosDeCalculoNL)

        Me.parametrosDeCalculoNL = parametrosDeCalculoNL

        ' Obtener confgPeru
        configPeru = parametrosDeCalculoNL.GetCalculosDistanciasNL.GetConfigPeru

        ' Edits go into condicionesClonado. configPeru's list is refilled only by BContinuar_Click
        ' after validation.
        Clonar(configPeru.GetCondiciones, condicionesClonado)

        Cargar()


        Return MyBase.ShowDialog()
    End Function

    Private Sub FConfigChile_NL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Rebuilds one tab per zone, with the zone denomination as caption and tooltip. With no zones,
    ''' Continuar is disabled and ActualizarTabPage returns at once, because no tab is selected.
    ''' </summary>
    Private Sub Cargar()
        posZonaActual = 0
        Dim tabControlPage As TabPage = Nothing
        Dim zona As MClases_Genericas_NL.CZonaNL = Nothing

        ' The existing SelectedIndexChanged guard relies on this clear leaving SelectedIndex at
        ' -1.
        TCControlZonas.TabPages.Clear()

        If parametrosDeCalculoNL.GetZonasNL.Count > 0 Then


            For i As Integer = 0 To parametrosDeCalculoNL.GetZonasNL.Count - 1

                zona = parametrosDeCalculoNL.GetZonasNL.Item(i)

                tabControlPage = New TabPage

                tabControlPage.Text = zona.GetDenominacion
                tabControlPage.ToolTipText = zona.GetDenominacion

                TCControlZonas.TabPages.Add(tabControlPage)

            Next

            TCControlZonas.SelectedIndex = 0

            BContinuar.Enabled = True
        Else
            BContinuar.Enabled = False
        End If

        ActualizarTabPage()

        ' The handler is attached only after ActualizarTabPage has set the checkbox from zone 0,
        ' so that first assignment raises nothing. FormClosing removes it again, which keeps a
        ' reopened dialog from running it twice per click.
        AddHandler CBGradoConstBoC.CheckedChanged, AddressOf CBGradoConstBoC_CheckedChanged
    End Sub

    ''' <summary>
    ''' Copies the working item of the selected zone into the controls. Each combo is reloaded
    ''' before its Text or SelectedIndex is set, because Items.Clear drops the current selection.
    ''' </summary>
    Public Sub ActualizarTabPage()

        If TCControlZonas.SelectedIndex < 0 Then Return

        posZonaActual = TCControlZonas.SelectedIndex

        With condicionesClonado.Item(posZonaActual)

            ' While grade B/C is off, its two combos are disabled and left empty. GuardarTabPage
            ' then reads them as no selection.
            Dim habilitarControles As Boolean = .aplicarGradoBC
            CBCondClimaGradoConstBoC.Enabled = habilitarControles
            CBCondCableGradoConstBoC.Enabled = habilitarControles


            ' Mostrar
            If habilitarControles Then
                ' Grado de construcion
                CargarItemEnComboBoxCondClima(CBCondClimaGradoConstBoC, False)
                If .condClimaGradoBC IsNot Nothing Then
                    CBCondClimaGradoConstBoC.Text = .condClimaGradoBC.GetDescripcion
                Else
                    CBCondClimaGradoConstBoC.Text = ""
                End If

                CargarItemEnComboBoxCondCable(CBCondCableGradoConstBoC, False)
                ' The grade B/C cable combo has no blank entry, so the stored enum value is used
                ' directly as the index.
                CBCondCableGradoConstBoC.SelectedIndex = .condCableGradoBC
            Else
                ' Grado de construcion
                CBCondClimaGradoConstBoC.Items.Clear()
                CBCondClimaGradoConstBoC.Text = ""

                CBCondCableGradoConstBoC.Items.Clear()
                CBCondCableGradoConstBoC.Text = ""
            End If


            ' Distancia Vertical
            ' Condicion 1
            CargarItemEnComboBoxCondClima(CBCondClimaCondSup1, True)
            CargarItemEnComboBoxCondCable(CBCondCableCondSup1, True)

            CargarItemEnComboBoxCondClima(CBCondClimaCondInf1, True)
            CargarItemEnComboBoxCondCable(CBCondCableCondInf1, True)

            ' Condicion 2
            CargarItemEnComboBoxCondClima(CBCondClimaCondSup2, True)
            CargarItemEnComboBoxCondCable(CBCondCableCondSup2, True)

            CargarItemEnComboBoxCondClima(CBCondClimaCondInf2, True)
            CargarItemEnComboBoxCondCable(CBCondCableCondInf2, True)


            ' Grado de construcion.
            CBGradoConstBoC.Checked = .aplicarGradoBC
            If CBGradoConstBoC.Checked AndAlso .condClimaGradoBC IsNot Nothing Then
                CBCondClimaGradoConstBoC.Text = .condClimaGradoBC.GetDescripcion
            Else
                CBCondClimaGradoConstBoC.Text = ""
            End If
            If CBGradoConstBoC.Checked Then
                CBCondCableGradoConstBoC.SelectedIndex = .condCableGradoBC
            Else
                CBCondCableGradoConstBoC.SelectedIndex = -1
            End If


            ' Distancia Vertical
            ' Condicion 1
            If .condClimaDistVertCondSup1 IsNot Nothing Then
                CBCondClimaCondSup1.Text = .condClimaDistVertCondSup1.GetDescripcion
            Else
                CBCondClimaCondSup1.Text = ""
            End If
            If .condClimaDistVertCondInf1 IsNot Nothing Then
                CBCondClimaCondInf1.Text = .condClimaDistVertCondInf1.GetDescripcion
            Else
                CBCondClimaCondInf1.Text = ""
            End If

            ' Condicion 2
            If .condClimaDistVertCondSup2 IsNot Nothing Then
                CBCondClimaCondSup2.Text = .condClimaDistVertCondSup2.GetDescripcion
            Else
                CBCondClimaCondSup2.Text = ""
            End If
            If .condClimaDistVertCondInf2 IsNot Nothing Then
                CBCondClimaCondInf2.Text = .condClimaDistVertCondInf2.GetDescripcion
            Else
                CBCondClimaCondInf2.Text = ""
            End If

            ' Condicion 1

            ' condicion superior
            CBCondCableCondSup1.SelectedIndex = .condCableDistVertCondSup1 + 1
            CBCondCableCondInf1.SelectedIndex = .condCableDistVertCondInf1 + 1

            ' condicion 2
            CBCondCableCondSup2.SelectedIndex = .condCableDistVertCondSup2 + 1
            CBCondCableCondInf2.SelectedIndex = .condCableDistVertCondInf2 + 1
        End With

        ' Insertar los controles al TabPage actual
        TCControlZonas.SelectedTab.Controls.Add(GBGradoConsBoC)
        TCControlZonas.SelectedTab.Controls.Add(GBCondDistVertical)
    End Sub

    ''' <summary>
    ''' Writes the controls into the working item at posZonaActual, not at the tab's current
    ''' SelectedIndex. So when called from SelectedIndexChanged, it stores the zone being left while
    ''' the controls still show it.
    ''' </summary>
    Private Sub GuardarTabPage()
        With condicionesClonado.Item(posZonaActual)

            ' Grado de construccion
            .aplicarGradoBC = CBGradoConstBoC.Checked
            ' This combo has no blank, so any index of 0 or more is a real climate. With no
            ' selection, the climate becomes Nothing and the cable falls back to INICIAL.
            If CBCondClimaGradoConstBoC.SelectedIndex >= 0 Then
                .condClimaGradoBC = parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaGradoConstBoC.Text)
            Else
                .condClimaGradoBC = Nothing
            End If

            If CBCondCableGradoConstBoC.SelectedIndex >= 0 Then
                .condCableGradoBC = CBCondCableGradoConstBoC.SelectedIndex
            Else
                .condCableGradoBC = MClases_Genericas_NL.ETipoCondicionesCable.INICIAL
            End If

            ' Distancia Vertical
            ' Condicion 1

            If CBCondClimaCondSup1.SelectedIndex >= 1 Then
                .condClimaDistVertCondSup1 = parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaCondSup1.Text)
            Else
                .condClimaDistVertCondSup1 = Nothing
            End If
            ' Undoes the +1 shift: the blank (0) is stored as -1, and the first condition (1) is
            ' stored as 0.
            .condCableDistVertCondSup1 = CBCondCableCondSup1.SelectedIndex - 1

            If CBCondClimaCondInf1.SelectedIndex >= 1 Then
                .condClimaDistVertCondInf1 = parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaCondInf1.Text)
            Else
                .condClimaDistVertCondInf1 = Nothing
            End If
            .condCableDistVertCondInf1 = CBCondCableCondInf1.SelectedIndex - 1

            ' Condicion 2

            If CBCondClimaCondSup2.SelectedIndex >= 1 Then
                .condClimaDistVertCondSup2 = parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaCondSup2.Text)
            Else
                .condClimaDistVertCondSup2 = Nothing
            End If
            .condCableDistVertCondSup2 = CBCondCableCondSup2.SelectedIndex - 1


            If CBCondClimaCondInf2.SelectedIndex >= 1 Then
                .condClimaDistVertCondInf2 = parametrosDeCalculoNL.GetCondicionesClimasNL.GetClima(posZonaActual, CBCondClimaCondInf2.Text)
            Else
                .condClimaDistVertCondInf2 = Nothing
            End If
            .condCableDistVertCondInf2 = CBCondCableCondInf2.SelectedIndex - 1


        End With
    End Sub

    ''' <summary>
    ''' Detaches the handler that Cargar attaches, so the next ShowDialog's Cargar does not leave it
    ''' attached twice.
    ''' </summary>
    Private Sub FConfigChile_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        RemoveHandler CBGradoConstBoC.CheckedChanged, AddressOf CBGradoConstBoC_CheckedChanged

        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

    ''' <summary>
    ''' Checks every zone's working item. If grade B/C is on, it needs a climate. Each
    ''' vertical-distance condition group (upper climate, upper cable, lower climate, lower cable)
    ''' must be either entirely empty (Nothing and -1) or entirely filled. For example, an upper
    ''' climate set with upper cable 2 but no lower climate returns False.
    ''' </summary>
    Public Function ValidarFormulario() As Boolean

        For i As Integer = 0 To TCControlZonas.TabCount - 1
            Dim condPeru As MClases_Genericas_NL.CConfigPeru.CCondicionesPeru = condicionesClonado.Item(i)
            ' The grade B/C cable is not checked, because GuardarTabPage always gives it a value,
            ' falling back to INICIAL.
            If condPeru.aplicarGradoBC AndAlso condPeru.condClimaGradoBC Is Nothing Then
                Return False
            End If

            If condPeru.condClimaDistVertCondSup1 Is Nothing Then
                If condPeru.condCableDistVertCondSup1 >= 0 OrElse condPeru.condClimaDistVertCondInf1 IsNot Nothing OrElse condPeru.condCableDistVertCondInf1 >= 0 Then
                    Return False
                End If
            ElseIf condPeru.condCableDistVertCondSup1 = -1 OrElse condPeru.condClimaDistVertCondInf1 Is Nothing OrElse condPeru.condCableDistVertCondInf1 = -1 Then
                Return False
            End If

            If condPeru.condClimaDistVertCondSup2 Is Nothing Then
                If condPeru.condCableDistVertCondSup2 >= 0 OrElse condPeru.condClimaDistVertCondInf2 IsNot Nothing OrElse condPeru.condCableDistVertCondInf2 >= 0 Then
                    Return False
                End If
            ElseIf condPeru.condCableDistVertCondSup2 = -1 OrElse condPeru.condClimaDistVertCondInf2 Is Nothing OrElse condPeru.condCableDistVertCondInf2 = -1 Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub BContinuar_Click(sender As Object, e As EventArgs) Handles BContinuar.Click

        ' Other tabs were saved when the user left them. The tab still showing has only been
        ' edited in the controls, and its edits would be lost without this call.
        GuardarTabPage()

        If ValidarFormulario() Then
            ' Clonar clears configPeru's list and refills it from the working items. Setting
            ' DialogResult then closes the modal form. On failure the form stays open with the
            ' edits still in condicionesClonado.
            Clonar(condicionesClonado, configPeru.GetCondiciones)
            condicionesClonado.Clear()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Faltan datos por rellenar o innecesarios, revisar campos en las distintas zonas ...", MsgBoxStyle.Critical, "Datos incompletos")
        End If
    End Sub

    Private Sub TCControlZonas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ' posZonaActual still holds the previous tab here, so its zone is saved first.
        ' ActualizarTabPage then moves posZonaActual to the new tab.
        GuardarTabPage()
        ActualizarTabPage()
    End Sub


    ''' <summary>
    ''' Runs only for a change by the user. Unchecking saves the still-filled grade B/C combos and
    ''' then clears them. Re-checking would otherwise save Nothing/INICIAL from the empty combos, so
    ''' the values held before the save are put back. Turning the box off and on again therefore
    ''' restores the earlier choice.
    ''' </summary>
    Private Sub CBGradoConstBoC_CheckedChanged(sender As Object, e As EventArgs)
        ' ActualizarTabPage sets the box from the stored flag when it shows a zone: that is not a
        ' change by the user, and the combos are still being loaded.
        If CBGradoConstBoC.Checked = condicionesClonado.Item(posZonaActual).aplicarGradoBC Then Exit Sub
        With condicionesClonado.Item(posZonaActual)
            ' Read before GuardarTabPage overwrites them.
            Dim climaGradoBC As MClases_Genericas_NL.CCondicionClimaNL = .condClimaGradoBC
            Dim cableGradoBC As MClases_Genericas_NL.ETipoCondicionesCable = .condCableGradoBC
            ' The choices made on this tab are kept before ActualizarTabPage reloads the combos.
            ' GuardarTabPage also writes the new flag.
            GuardarTabPage()
            If CBGradoConstBoC.Checked Then
                ' The grade B/C combos were empty while unchecked: the stored choice is kept.
                .condClimaGradoBC = climaGradoBC
                .condCableGradoBC = cableGradoBC
            End If
        End With
        ' Reloads the tab so that the grade B/C combos are enabled and filled, or disabled and
        ' emptied, to match the new flag.
        ActualizarTabPage()
    End Sub
End Class
