''' <summary>
''' Dialog form that edits five general settings (angle magnitude, angle type, height-difference
''' reference, support reference and heights), each shown as a pair of radio buttons on its own
''' panel. ShowDialog copies the current values from MConfiguracionEjecutable.General into the
''' buttons, then selects a tree node whose AfterSelect handler shows the matching panel through the
''' node's Tag. Accepting writes every pair back, persists it through
''' MRestaurarGuardarConfiguraciones and refreshes the angle displays in FEditarPuntosTopograficos
''' and the FPlanos profile. The form is scaled only on its first load, and it fades in on load and
''' out on closing.
''' </summary>
Public Class FConfiguracionGeneral

    ''' <summary>
    ''' Cleared after the first Load, so EscalarFormulario scales the form once even when the same
    ''' instance is shown again.
    ''' </summary>
    Dim esPrimeraVez As Boolean = True

    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        ' UserPaint together with the double-buffering styles lets the form paint through an
        ' off-screen buffer, which reduces flicker.
        Me.SetStyle(ControlStyles.UserPaint, True)

    End Sub

    ''' <summary>
    ''' Calls made through this form's type always reload the saved settings before the dialog
    ''' appears, so the buttons never show stale values from an earlier cancelled edit.
    ''' </summary>
    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult

        Cargar()

        ' Selecting a node raises AfterSelect, which shows that node's panel; the tree must have a
        ' first root node with at least one child, or this indexing throws.
        TVConfiguracion.SelectedNode = TVConfiguracion.Nodes(0).Nodes(0)

        Return MyBase.ShowDialog

    End Function

    Private Sub Cargar()

        ' When a setting is false, the other button of its pair is checked, so every pair reflects
        ' the stored value.
        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal) Then
            RBMagnitudGradosSexagesimales.Checked = True
        Else
            RBMagnitudGradosCentesimales.Checked = True
        End If

        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio()) Then
            RBTipoDesvio.Checked = True
        Else
            RBTipoComprendido.Checked = True
        End If

        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetCotaRefDesnivel_EsCota1Cota2()) Then
            RBRefDesnivelCota1Cota2.Checked = True
        Else
            RBRefDesnivelCota2Cota1.Checked = True
        End If

        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetCotaRefApoyo_EsAGrapa()) Then
            RBRefApoyoAGrapa.Checked = True
        Else
            RBRefApoyoASuelo.Checked = True
        End If

        If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAltura_EsSueloCrucetaInferior) Then
            RBAlturasSueloCrucetaInferior.Checked = True
        Else
            RBAlturasSueloPuntoEngrape.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Only the first button of each pair is read, because its Checked state alone gives the
    ''' boolean. The values are set in memory first and then saved together.
    ''' </summary>
    Private Sub Guardar()

        MConfiguracionEjecutable.General.GetConfiguracionGeneral.SetAnguloMagnitud_EsSexagesimal(RBMagnitudGradosSexagesimales.Checked)
        MConfiguracionEjecutable.General.GetConfiguracionGeneral.SetAnguloTipo_EsDesvio(RBTipoDesvio.Checked)
        MConfiguracionEjecutable.General.GetConfiguracionGeneral.SetCotaRefDesnivel_EsCota1Cota2(RBRefDesnivelCota1Cota2.Checked)
        MConfiguracionEjecutable.General.GetConfiguracionGeneral.SetCotaRefApoyo_EsAGrapa(RBRefApoyoAGrapa.Checked)
        MConfiguracionEjecutable.General.GetConfiguracionGeneral.SetAltura_EsSueloCrucetaInferior(RBAlturasSueloCrucetaInferior.Checked)
        MRestaurarGuardarConfiguraciones.GuardarConfiguracionGeneral()

    End Sub

    ''' <summary>
    ''' Pages 0 to 4 follow the panel order; any other value leaves the panels as they were.
    ''' </summary>
    Public Sub VisualizarPagina(ByVal pagina As Integer)

        Select Case pagina

            Case 0  'Magnitud
                PanelMagnitud.Visible = True
                PanelTipo.Visible = False
                PanelRefDesnivel.Visible = False
                PanelRefApoyo.Visible = False
                PanelAlturas.Visible = False

            Case 1  'Tipo
                PanelMagnitud.Visible = False
                PanelTipo.Visible = True
                PanelRefDesnivel.Visible = False
                PanelRefApoyo.Visible = False
                PanelAlturas.Visible = False

            Case 2  'Referencia desnivel
                PanelMagnitud.Visible = False
                PanelTipo.Visible = False
                PanelRefDesnivel.Visible = True
                PanelRefApoyo.Visible = False
                PanelAlturas.Visible = False

            Case 3  'Referencia apoyo
                PanelMagnitud.Visible = False
                PanelTipo.Visible = False
                PanelRefDesnivel.Visible = False
                PanelRefApoyo.Visible = True
                PanelAlturas.Visible = False

            Case 4  'Alturas
                PanelMagnitud.Visible = False
                PanelTipo.Visible = False
                PanelRefDesnivel.Visible = False
                PanelRefApoyo.Visible = False
                PanelAlturas.Visible = True

        End Select

    End Sub

    Private Sub TVConfiguracion_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVConfiguracion.AfterSelect

        ' Each node's Tag must hold a page number that converts to Integer.
        VisualizarPagina(e.Node.Tag)

    End Sub

    Private Sub FConfiguracionGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every load starts on the first panel, with the focus on the accept button.
        VisualizarPagina(0)
        BAceptar.Select()

        If (esPrimeraVez) Then

            EscalarFormulario(Me)
            esPrimeraVez = False

        End If

        FormFade(Me, "in")

    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click

        Guardar()

        ' The points editor is refreshed only while it is open, but the profile in FPlanos is
        ' refreshed on every accept.
        If (FEditarPuntosTopograficos.Visible) Then
            FEditarPuntosTopograficos.ActualizarAngulosSegunConfiguracionGen()
        End If

        FPlanos.GetPerfil.ActualizarAngulosGUIApoyos()
        ' Setting DialogResult closes the modal dialog, which raises FormClosing and its fade-out.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub FConfiguracionGeneral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, whether it comes from accepting or from any other way of closing.
        FormFade(Me, "out")

    End Sub

End Class
