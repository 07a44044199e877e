' A modal dialog lets the user pick a line conductor and a zone, enter a span, and then either
' calculate or type a chosen catenary constant k, which is saved to the general configuration on
' acceptance. ShowDialog fills both combo boxes and the starting values before the form opens. The
' Calcular button takes the zone's sag condition with the highest temperature, computes the
' conductor overload and tension for the span, and writes k when it falls between 50 and 15000.
' Key-press and leave handlers keep the two text boxes numeric, and Accept stays enabled only
' while both lists have a selection and k is not empty.
Option Compare Text

Imports MapWinInterfaces
Imports MapWinGIS

Partial Public Class FKCatenaria_NL
    Inherits System.Windows.Forms.Form

#Region "Variables miembro."
    ''' <summary>
    ''' Guards the one-time scaling in the Load handler, so showing the same instance again does not
    ''' scale it twice.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
#End Region

#Region "Constructor y desctructor de la clase."
    Public Sub New()
        InitializeComponent()

        ' Double buffering with all painting done in WM_PAINT reduces flicker when the form
        ' repaints.
        Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint Or System.Windows.Forms.ControlStyles.DoubleBuffer, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
    End Sub

#End Region

    ''' <summary>
    ''' Shadows the base method so the lists and fields are reloaded from the current configuration
    ''' each time the dialog is shown through this class; the returned Object wraps the base
    ''' DialogResult.
    ''' </summary>
    Public Shadows Function ShowDialog() As Object
        Me.Cargar()

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Items are added in the same order as the configuration lists, so SelectedIndex is later used
    ''' directly as an index into those lists.
    ''' </summary>
    Private Sub Cargar()
        Dim conductor As CConductorNL
        Dim zona As CZonaNL

        Me.CBConductoresEnLinea.Text = ""
        Me.CBConductoresEnLinea.Items.Clear()
        For Each conductor In MConfiguracionEjecutable.General.GetListadoConductoresEnLinea
            Me.CBConductoresEnLinea.Items.Add(conductor.GetNombreConReferencia)
        Next

        Me.CBZona.Text = ""
        Me.CBZona.Items.Clear()
        For Each zona In MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL
            Me.CBZona.Items.Add(zona.GetDenominacion)
        Next

        'Caso particular, no hay conductores definidos => conjunto vacío.
        If (Me.CBConductoresEnLinea.Items.Count > 0) Then
            Me.CBConductoresEnLinea.SelectedIndex = 0
            Me.TBVano.ReadOnly = False
            Me.TBKElegida.ReadOnly = False
            Me.BCalcular.Enabled = True
            Me.BAceptar.Enabled = True
        Else
            Me.TBVano.ReadOnly = True
            Me.TBKElegida.ReadOnly = True
            Me.BCalcular.Enabled = False
            Me.BAceptar.Enabled = False
        End If

        ' With no zones the index stays -1, which keeps Accept disabled through
        ' VerificarBotonAceptar.
        If (Me.CBZona.Items.Count > 0) Then Me.CBZona.SelectedIndex = 0
        'Asignamos la k elegida inicial.
        Me.TBVano.Text = 200
        ' A stored k of zero or less is treated as unset and shown as an empty box.
        If (MConfiguracionEjecutable.General.GetKElegida > 0) Then
            Me.TBKElegida.Text = MConfiguracionEjecutable.General.GetKElegida
        Else
            Me.TBKElegida.Text = ""
        End If

        ' Called explicitly because the earlier Accept enabling ignores k, and setting an already
        ' empty text may not raise TextChanged.
        Me.VerificarBotonAceptar()
    End Sub

    Private Sub FKCatenaria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Forzamos la selección de texto en el textbox de kElegida.
        Me.TBVano.Select()
        ' The span box starts focused and fully selected, so typing replaces the default of 200.
        Me.TBVano.SelectAll()

        'Escalamos el formulario.
        If (esPrimeraVez) Then
            MFuncionesGenericas.EscalarFormulario(Me)
            Me.esPrimeraVez = False
        End If

        Call MFuncionesGenericas.FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Condition choice example: among conditions at 15 and 50 degrees, the 50-degree one is used.
    ''' tMax starts at Double.MinValue so the first condition with a climate always wins the first
    ''' comparison. Conditions without a climate are skipped, and if none has one the k box is left
    ''' unchanged.
    ''' </summary>
    Private Sub CalcularConstantesCatenariasSegunZona(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCalcular.Click
        Dim vano As Double
        Dim condFuncionamientoMasDesfavorable As CCondicionFlechaNL
        Dim condFlechasMasDesfavorablesSegunZona() As CCondicionFlechaNL
        Dim tMax As Double
        Dim td As CondicionMasDesfavorable
        Dim pended As Double
        Dim khorExacta As Double
        Dim conductor As CConductorNL
        Dim sobrecarga As Double
        Dim flecha As Double

        vano = CDbl(Me.TBVano.Text)
        tMax = Double.MinValue
        ' Valid because the combo box items were added in the same order as this list in Cargar.
        conductor = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea(Me.CBConductoresEnLinea.SelectedIndex)
        'Buscamos la condición más desfavorable térmica.
        condFlechasMasDesfavorablesSegunZona = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesFlechaMaximaNL(Me.CBZona.SelectedIndex).GetCondicionesFlecha
        condFuncionamientoMasDesfavorable = Nothing
        pended = 0
        td = New CondicionMasDesfavorable
        For Each cond As CCondicionFlechaNL In condFlechasMasDesfavorablesSegunZona
            If Not cond.GetCondicionDeClima Is Nothing Then
                If cond.GetCondicionDeClima.GetTemperatura > tMax Then
                    condFuncionamientoMasDesfavorable = cond
                    tMax = cond.GetCondicionDeClima.GetTemperatura
                End If
            End If
        Next

        'Calculamos la k horizontal para la condición más desfavorable térmica.
        If Not condFuncionamientoMasDesfavorable Is Nothing Then
            'Calculamos la sobrecarga.
            sobrecarga = conductor.CalcularSobreCarga(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesClimasNL.GetValorCorteDiametroCable, condFuncionamientoMasDesfavorable.GetCondicionDeClima, True)

            'Calculamos la flecha para esa condición y vano de montea.
            flecha = MConfiguracionEjecutable.General.CalcularTense(tMax, condFuncionamientoMasDesfavorable.GetCondicionCable, Me.CBZona.SelectedIndex, CDbl(Me.TBVano.Text), CDbl(Me.TBVano.Text), khorExacta, sobrecarga, conductor, td, Nothing, 0, 0, 0)

            ' A result of -1 from CalcularTense means no tension was found, so k is cleared
            ' instead of divided. Otherwise the tension is converted from daN per metre to kg per
            ' metre before dividing by the overload.
            If flecha <> -1 Then
                'Calculamos la kHor exacta para el vano de montea.
                khorExacta = PasarDaNPorMetrosAKGPorMetros(flecha) / sobrecarga

                'Si la kHor se encuentran en el rango aceptable, se actualiza la interfaz de usuario.
                If (khorExacta >= 50) AndAlso (khorExacta <= 15000) Then
                    ' k is the tension in kg divided by the overload, rounded to a whole number. For
                    ' example, 600 / 0.8 = 750.
                    Me.TBKElegida.Text = Math.Round(khorExacta, 0)
                Else
                    'Borramos el Kelegida bien por extrapolación o bien por valor inválido.
                    Me.TBKElegida.Text = ""
                End If
            Else
                ' Clearing the box raises TextChanged, which disables Accept.
                Me.TBKElegida.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Cancel has focus the check is skipped, so cancelling never shows the range message. The
    ''' text is compared numerically against the limits: "49" fails and "50" passes.
    ''' </summary>
    Private Function VerificarKElegida() As Boolean
        If Not Me.BCancelar.Focused Then
            If (Me.TBKElegida.Text >= 50) AndAlso (Me.TBKElegida.Text <= 15000) Then
                Return True
            Else
                MsgBox(String.Format("El valor de la k elegida ha de estar comprendida entre {0} y {1}.", 50, 15000), MsgBoxStyle.Critical, "Error en K elegida.")
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Only a k inside the range is stored and closes the dialog with OK; otherwise the form stays
    ''' open.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sendver As Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        If Me.VerificarKElegida Then
            MConfiguracionEjecutable.General.SetKElegida(Me.TBKElegida.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBVano.KeyPress, TBKElegida.KeyPress
        ' A typed "." is replaced by ",", so the decimal separator is always entered as a comma.
        ' Digits and Backspace pass through, and any other key is discarded.
        If (e.KeyChar = ".") Then
            'Switcheamos coma por punto.
            e.KeyChar = ","
        ElseIf (e.KeyChar <> ",") AndAlso (e.KeyChar <> Chr(Keys.Back)) AndAlso Not Char.IsNumber(e.KeyChar) Then
            'Descartamos los caracteres tecleados.
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBVano.Leave, TBKElegida.Leave
        ' Skipped when Cancel has focus so the user can still leave. Focus goes back to the same
        ' box, so an invalid value must be corrected before moving on.
        If Not (Me.BCancelar.Focused) AndAlso Not (IsNumeric(sender.Text)) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Sub FKCatenaria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fades the form out as it closes, matching the fade-in on load.
        Call FormFade(Me, "out")
    End Sub

    Private Sub TBKElegida_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBKElegida.TextChanged
        Me.VerificarBotonAceptar()
    End Sub

    Private Sub VerificarBotonAceptar()
        ' Only presence is checked here. The 50 to 15000 range is enforced when Accept is clicked.
        If Not (Me.CBConductoresEnLinea.SelectedIndex < 0) AndAlso Not (Me.CBZona.SelectedIndex < 0) AndAlso Not String.IsNullOrEmpty(Me.TBKElegida.Text) Then
            Me.BAceptar.Enabled = True
        Else
            Me.BAceptar.Enabled = False
        End If
    End Sub
End Class
