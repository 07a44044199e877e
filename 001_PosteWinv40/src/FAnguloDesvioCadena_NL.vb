Option Compare Text

Public Class FAnguloDesvioCadena_NL
    Private parametrosDeCalculoNL As CParametrosDeCalculoNL
    Private esPrimeraVez As Boolean = True

    Private posZonaActual As Integer
    Private angulosDesvioTmp As CAnguloDesvioCadenaNL()

#Region "Metodos generales"
    ''' <summary>
    ''' Constructor por defecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Muestra el formulario como modal
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shadows Function ShowDialog(ByRef parametrosDeCalculoNL As CParametrosDeCalculoNL) As Windows.Forms.DialogResult
        ' Edits go to the clones in angulosDesvioTmp, and only Guardar writes them back. Cancel,
        ' which has DialogResult.Cancel, therefore leaves these parameters untouched.
        Me.parametrosDeCalculoNL = parametrosDeCalculoNL

        ' Cargar runs before the modal loop so the tabs and fields are filled when the form is
        ' shown.
        Cargar() ' Cargamos los elementos del formulario

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Metodo que se lanza cuando se inicia el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FCriteriosTraccion_NL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
    End Sub
#End Region

#Region "Carga de datos"
    ''' <summary>
    ''' Carga los elementos del formularios
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Cargar()
        Dim zonaNL As CZonaNL = Nothing
        Dim tabPageZona As TabPage = Nothing
        Dim dt As DataTable = Nothing

        ' Inicializamos por defecto
        posZonaActual = 0

        ' Limpiamos el TabControl
        TCControlZonas.TabPages.Clear()

        ' Mostramos las zonas al introducir
        If parametrosDeCalculoNL.GetZonasNL().Count > 0 Then
            ' Redimensionamos la lista que almacena los angulos de desvio
            ReDim angulosDesvioTmp(parametrosDeCalculoNL.GetZonasNL().Count - 1)

            ' Cargamos las zonas en las que se divide el tramo
            For k = 0 To parametrosDeCalculoNL.GetZonasNL.Count - 1
                zonaNL = parametrosDeCalculoNL.GetZonasNL.Item(k)

                tabPageZona = New TabPage

                tabPageZona.Text = zonaNL.GetDenominacion() ' Almacenamos el n. de zonas
                tabPageZona.ToolTipText = zonaNL.GetDenominacion() ' Mostramos el ToolTip

                ' Tab k, zone k and angulosDesvioTmp(k) share one index, and every later lookup by
                ' SelectedIndex or posZonaActual relies on this.
                TCControlZonas.TabPages.Add(tabPageZona) ' Mostramos en el TabControl

                ' Clonamos los angulos de desvio
                angulosDesvioTmp(k) = parametrosDeCalculoNL.GetAnguloDesvioCadenaNL()(k).Clonar()
            Next

            ' Cargamos por defecto la primera zona
            TCControlZonas.SelectedIndex = 0 ' Seleccionamos el primer TabPage(Zona1)
            ' Called directly so the first zone's controls load even if setting SelectedIndex
            ' raises no SelectedIndexChanged.
            ActualizarTabPage() ' Actualizamos los datos en el TabPage de la zona 1

            ' Cargamos los datos de los otros campos
            Dim anguloTmp As CAnguloDesvioCadenaNL = angulosDesvioTmp(0)

            ' The distance-to-ground box sits outside the tabs and is loaded once from zone 0.
            ' Changing tabs does not reload it.
            CBDistMinMasa.Checked = anguloTmp.EsCondicionDistMinAMasa()
            TBDistMinMasa.Text = anguloTmp.GetDistMinAMasa()

            anguloTmp = Nothing

            ' Habilitamos el botón de aceptar
            BAceptar.Enabled = True
        Else
            ' Deshabilitamos el botón de aceptar
            BAceptar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Actualiza los elementos del tabpage en el que el usuario se encuentra
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarTabPage()
        ' Deselected fires before SelectedIndexChanged, so until this line posZonaActual still
        ' names the zone being left. That is the zone GuardarDatosTemporales has just saved.
        posZonaActual = TCControlZonas.SelectedIndex

        ' Cargamos los datos del tabpage en el que el usuario se encuentra
        TCControlZonas.SelectedTab.Controls.Add(GBCondTense)
        ' One set of group boxes serves every tab. A control has a single parent, so adding them
        ' here moves them out of the previously selected tab.
        TCControlZonas.SelectedTab.Controls.Add(GBAngMax)
        TCControlZonas.SelectedTab.Controls.Add(GBAngMin)

        RellenarComboBoxes()
        RellenarCampos()
        ' This runs last, after the values are loaded. Disabled fields are blanked and empty
        ' enabled ones get 0, and saving uses Enabled to choose between parsing the text and
        ' storing 0.
        VerificarCamposEnabled()
    End Sub

    ''' <summary>
    ''' Vacia los combobox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VaciarComboBoxes()
        CBCondClima.Items.Clear()
        CBCondCable.Items.Clear()
    End Sub

    ''' <summary>
    ''' Rellena los combobox con los elementos necesarios
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RellenarComboBoxes()
        VaciarComboBoxes()

        ' The climate list is indexed by zone, so each combo position matches that zone's list.
        ' GuardarDatosTemporales uses SelectedIndex against the same list.
        For Each condCli As CCondicionClimaNL In parametrosDeCalculoNL.GetCondicionesClimasNL().GetListadoClimas()(posZonaActual)
            CBCondClima.Items.Add(condCli.GetDescripcion) ' Mostramos todas las condiciones de clima
        Next

        ' Mostramos las condiciones del cable
        For Each condCable As String In CONDICIONES_CABLE_NL
            ' Item order follows CONDICIONES_CABLE_NL, so SelectedIndex is the value passed to
            ' SetCondicionCable.
            CBCondCable.Items.Add(condCable)
        Next
    End Sub

    ''' <summary>
    ''' Rellena los campos del formulario con los datos de la zona
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RellenarCampos()
        Dim anguloDesvioCadenaNL As CAnguloDesvioCadenaNL = angulosDesvioTmp(posZonaActual)

        ' Hay condición del tense(otros campos)
        CBCondTense.Checked = anguloDesvioCadenaNL.EsCondicionDelTense()
        ' Condición de clima
        CBCondClima.Text = If(anguloDesvioCadenaNL.GetCondicionDeClima() IsNot Nothing, anguloDesvioCadenaNL.GetCondicionDeClima.GetDescripcion(), "")
        ' Condición del cable
        CBCondCable.Enabled = anguloDesvioCadenaNL.EsCondicionDelTense()
        ' The enum value is used as the index into CONDICIONES_CABLE_NL, so the enum order and the
        ' list order must match. NO_DEFINIDO shows as empty.
        CBCondCable.Text = If(anguloDesvioCadenaNL.GetCondicionCable() <> ETipoCondicionesCable.NO_DEFINIDO, CONDICIONES_CABLE_NL(anguloDesvioCadenaNL.GetCondicionCable()), "")
        ' Coeficiente de la condición de viento
        TBCoeficienteViento.Text = anguloDesvioCadenaNL.GetCoeficienteViento()

        ' Hay condición del angulo mínimo
        CBAngMin.Checked = anguloDesvioCadenaNL.EsCondicionAnguloMinimo()
        ' Angulo mínimo
        TBAngMin.Text = anguloDesvioCadenaNL.GetAnguloMinimo

        ' Hay condición del angulo máximo
        CBAngMax.Checked = anguloDesvioCadenaNL.EsCondicionAnguloMaximo()
        ' Angulo máximo
        TBAngMax.Text = anguloDesvioCadenaNL.GetAnguloMaximo

        anguloDesvioCadenaNL = Nothing
    End Sub
#End Region

#Region "Guardar datos"
    ''' <summary>
    ''' Guardamos los datos del formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' The zone on screen has had no Deselected event, so Guardar must save it first.
        Guardar() ' Guardamos los datos del formlario

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Guarda los datos temporales de las zonas
    ''' </summary>
    ''' <param name="posZona">Posición de la zona</param>
    ''' <remarks></remarks>
    Private Sub GuardarDatosTemporales(ByVal posZona As Integer)
        ' Restauramos el Angulo de desvio cadena
        Dim anguloDesvioCadenaNL As CAnguloDesvioCadenaNL = angulosDesvioTmp(posZonaActual)

        ' Hay condición del tense(otros campos)
        anguloDesvioCadenaNL.SetCondicionDelTense(CBCondTense.Checked)

        ' Otros campos
        ' Condición de clima
        anguloDesvioCadenaNL.SetCondicionDeClima(If(CBCondTense.Checked, If(CBCondClima.SelectedIndex >= 0, parametrosDeCalculoNL.GetCondicionesClimasNL.GetListadoClimas()(posZona)(CBCondClima.SelectedIndex), Nothing), Nothing))
        ' Condición del cable
        anguloDesvioCadenaNL.SetCondicionCable(If(CBCondTense.Checked, CBCondCable.SelectedIndex, ETipoCondicionesCable.NO_DEFINIDO))
        ' Coeficiente de la condición de viento
        anguloDesvioCadenaNL.SetCoeficienteViento(If(TBCoeficienteViento.Enabled, CDbl(TBCoeficienteViento.Text), 0))

        ' Hay condición del angulo mínimo
        anguloDesvioCadenaNL.SetCondicionAnguloMinimo(CBAngMin.Checked)
        ' Angulo mínimo
        anguloDesvioCadenaNL.SetAnguloMinimo(If(TBAngMin.Enabled, CDbl(TBAngMin.Text), 0))

        ' Hay condición del angulo máximo
        anguloDesvioCadenaNL.SetCondicionAnguloMaximo(CBAngMax.Checked)
        ' Angulo máximo
        anguloDesvioCadenaNL.SetAnguloMaximo(If(TBAngMax.Enabled, CDbl(TBAngMax.Text), 0))

        ' Hay condición de distancia mínima a masa
        anguloDesvioCadenaNL.SetCondicionDistMinAMasa(CBDistMinMasa.Checked)
        ' Distancia mínima a masa
        anguloDesvioCadenaNL.SetDistMinAMasa(If(TBDistMinMasa.Enabled, CDbl(TBDistMinMasa.Text), 0))

        anguloDesvioCadenaNL = Nothing
    End Sub

    ''' <summary>
    ''' Guarda los datos del formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Guardar()
        ' Without this call, edits in the zone still shown would be lost.
        GuardarDatosTemporales(posZonaActual)

        ' Guardamos los datos de Angulo de desvio de cadena NL
        For i As Integer = 0 To angulosDesvioTmp.Count - 1
            ' Each clone goes back to the same index k it was taken from in Cargar.
            parametrosDeCalculoNL.GetAnguloDesvioCadenaNL().Item(i) = (angulosDesvioTmp(i).Clonar(parametrosDeCalculoNL.GetAnguloDesvioCadenaNL().Item(i)))
        Next
    End Sub
#End Region

#Region "Cerrar formulario"
    ''' <summary>
    ''' Metodo que se lanza cuando se cierra el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CerrandoFormulario(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' This also runs when the dialog closes through Cancel or the window's close button.
        FormFade(Me, "out")
    End Sub
#End Region

#Region "Zonas"
    ''' <summary>
    ''' Se selecciona otro TabPage
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TCControlZonas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCControlZonas.SelectedIndexChanged
        ' Mono raises this also when TabPages.Clear removes the last page, with no tab selected.
        If TCControlZonas.SelectedIndex < 0 Then Exit Sub
        ' Actualizamos los datos en el TabPage de la nueva zona
        ActualizarTabPage()
    End Sub

    ''' <summary>
    ''' Se deselecciona el Tabpage modificado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TCControlZonas_Deselected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TCControlZonas.Deselected
        GuardarDatosTemporales(posZonaActual)
    End Sub
#End Region

#Region "Validaciones"
    ''' <summary>
    ''' Metodo que indica el caracter válido
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBAngMin.KeyPress, TBAngMax.KeyPress, TBCoeficienteViento.KeyPress, TBDistMinMasa.KeyPress
        ' The decimal separator is a comma, so typing 2.5 gives 2,5. A minus sign is rejected, so
        ' negative values cannot be typed.
        If e.KeyChar = "." Then ' Si introduce punto
            e.KeyChar = "," ' Lo cambiamos por coma
        ElseIf e.KeyChar <> "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar) Then ' Cualquier valor distinto de coma o retroceso
            e.Handled = True ' No se tiene en cuenta dicho valor introducido
        End If
    End Sub

    ''' <summary>
    ''' Metodo que indica si se ha escrito un valor númerico en un TextBox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAngMin.Leave, TBAngMax.Leave, TBCoeficienteViento.Leave, TBDistMinMasa.Leave
        ' Comprobamos que se ha escrito un valor numerico
        If Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text) Then
            ' Leaving the field by clicking Cancel skips the check so the dialog can still close.
            ' IsNumeric of an empty text is False, so a blank field is rejected here, which keeps
            ' CDbl in GuardarDatosTemporales from failing.
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            ' Focus returns to the field so the user cannot move on with a non-numeric value.
            sender.focus()
            sender.selectAll()
        End If
    End Sub
#End Region

#Region "Campos dependientes"
    ''' <summary>
    ''' Verifica que campos son editables
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerificarCamposEnabled()
        CBCondClima.Enabled = CBCondTense.Checked
        CBCondCable.Enabled = CBCondTense.Checked
        If CBCondClima.Enabled Then
            ' Refilling clears the selection, so it is restored from the stored clone. A choice
            ' not yet saved in this zone is replaced when any of the four checkboxes changes.
            RellenarComboBoxes()

            If angulosDesvioTmp(posZonaActual).GetCondicionDeClima IsNot Nothing Then
                ' Seleccionamos el último elemento que el usuario escogió.
                CBCondClima.Text = angulosDesvioTmp(posZonaActual).GetCondicionDeClima().GetDescripcion
            Else
                ' If the zone has no climates nothing is selected, and saving then stores Nothing.
                If CBCondClima.Items.Count > 0 Then ' Seleccionamos el primero elemento
                    CBCondClima.SelectedIndex = 0
                End If
            End If

            If angulosDesvioTmp(posZonaActual).GetCondicionCable <> ETipoCondicionesCable.NO_DEFINIDO Then
                CBCondCable.Text = CONDICIONES_CABLE_NL(angulosDesvioTmp(posZonaActual).GetCondicionCable)
            Else
                ' This assumes CONDICIONES_CABLE_NL is not empty.
                CBCondCable.SelectedIndex = 0
            End If
        Else
            ' With no tensioning condition both lists stay empty, and saving stores Nothing and
            ' NO_DEFINIDO.
            VaciarComboBoxes()

            CBCondClima.Text = "" ' Deseleccionamos la opción
            CBCondCable.Text = "" ' Deseleccionamos la opción
        End If

        TBCoeficienteViento.Enabled = CBCondTense.Checked
        If Not TBCoeficienteViento.Enabled Then
            TBCoeficienteViento.Text = ""
        ElseIf String.IsNullOrEmpty(TBCoeficienteViento.Text) Then
            ' An enabled field is never left empty, because CDbl("") would throw on save.
            TBCoeficienteViento.Text = 0
        End If

        TBAngMin.Enabled = CBAngMin.Checked
        If Not TBAngMin.Enabled Then
            TBAngMin.Text = ""
        ElseIf String.IsNullOrEmpty(TBAngMin.Text) Then
            TBAngMin.Text = 0
        End If

        TBAngMax.Enabled = CBAngMax.Checked
        If Not TBAngMax.Enabled Then
            TBAngMax.Text = ""
        ElseIf String.IsNullOrEmpty(TBAngMax.Text) Then
            TBAngMax.Text = 0
        End If

        TBDistMinMasa.Enabled = CBDistMinMasa.Checked
        If Not TBDistMinMasa.Enabled Then
            TBDistMinMasa.Text = ""
        ElseIf String.IsNullOrEmpty(TBDistMinMasa.Text) Then
            TBDistMinMasa.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Metodo que indica si se hace click en el CheckBox de condicion de tense
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CBCondTense_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCondTense.CheckedChanged, CBAngMin.CheckedChanged, CBAngMax.CheckedChanged, CBDistMinMasa.CheckedChanged
        ' This also fires when RellenarCampos sets Checked in code, not only on user clicks.
        VerificarCamposEnabled() ' Habilitamos o deshabilitamos los campos a editar condicionalmente
    End Sub
#End Region
End Class
