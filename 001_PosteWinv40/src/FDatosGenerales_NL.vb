Option Compare Text

''' <summary>
''' Dialog for the project's general data. It is loaded from and saved to the object returned by
''' MConfiguracionEjecutable.General.GetDatosGenerales().
''' </summary>
Public Class FDatosGenerales_NL

    ' ============================================================
    ' ATRIBUTOS
    ' ============================================================

    Private datosGenerales As CDatosGenerales = Nothing
    Private esPrimeraVez As Boolean = True

    ' ============================================================
    ' CONSTRUCTOR
    ' ============================================================

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Establece doble buffer.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Carga las estructuras.
        CargarEstructuras()
    End Sub

    ''' <summary>
    ''' Runs once, from the constructor, so these lists stay the same for as long as the instance
    ''' lives.
    ''' </summary>
    Private Sub CargarEstructuras()
        ' Carga de las estructuras con datos a visuales.
        '
        ' Células precargadas de Tensión, Número de conductores por fase y
        ' Número preferente de cables de tierra.
        ' También Circuito de cruceta, Terreno y Estructura.

        Dim tension As Double
        For Each tension In MConfiguracion.TENSION_NOMINAL
            CBTensionNominal.Items.Add(tension)
        Next

        Dim circuito As String
        For Each circuito In MConfiguracion.CIRCUITO_PREDOMINANTE
            CBCircuitoPredominante.Items.Add(circuito)
        Next

        Dim numero As Integer
        For numero = 0 To 10
            NUDNumConductoresFase.Items.Add(numero)
        Next
        ' DomainUpDown's up arrow moves to the previous item, so reversing the list to 10..0 makes
        ' the up arrow increase the number.
        NUDNumConductoresFase.Items.Reverse()

        For numero = 0 To 3
            NUDNumPredCablesTierra.Items.Add(numero)
        Next
        NUDNumPredCablesTierra.Items.Reverse()

        Dim terreno As Double
        For Each terreno In MConfiguracion.K_TERRENO
            CBKTerreno.Items.Add(terreno)
        Next

        ' Valores límite del numerico de fases.
        NUDNumFases.Minimum = 1
        ' 3 * 6 = 18 replaces the designer's maximum of 20.
        NUDNumFases.Maximum = 3 * 6
    End Sub

    ' ============================================================
    ' MÉTODOS PÚBLICOS
    ' ============================================================

    Public Shadows Function ShowDialog() As Windows.Forms.DialogResult
        ' Se sobreescribe el proceso de apertura del formulario.

        ' Recupera la configuración del ejecutable.
        datosGenerales = MConfiguracionEjecutable.General.GetDatosGenerales()

        ' Carga los datos generales en el formulario para su visualización.
        CargarDatosGenerales()

        ' This is Shadows, not Overrides, so a call through a Form-typed reference reaches
        ' Form.ShowDialog and skips loading datosGenerales.
        Return MyBase.ShowDialog()
    End Function

    ' ============================================================
    ' MÉTODOS PRIVADOS
    ' ============================================================

    Private Sub CargarDatosGenerales()
        ' Carga los datos generales en los visuales.
        CBTensionNominal.Text = datosGenerales.GetTensionNominal()

        ' The order matters. Setting the circuit fires its SelectedIndexChanged, which forces a
        ' phase count and rebuilds the crucetas. The stored phase count then replaces it, and only
        ' after that can the cruceta index be applied to the list that ActualizarCrucetas built.
        CBCircuitoPredominante.SelectedIndex = datosGenerales.GetIndexCircuitoPredominante()

        NUDNumFases.Text = datosGenerales.GetNumFases()

        'Cruceta predominante está supeditado a ... circuito predominante y número de fases.

        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2   ' Mono, Bi, Tri
                CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante()

            Case 3  ' Barra
                ' Converts the stored global cruceta index to a position in the reduced list. The
                ' offsets 0, 6, 10 and 11 are the first CRUCETA_PREDOMINANTE entry each list
                ' starts with. Example: 6 phases and stored index 8 gives position 2.
                Select Case datosGenerales.GetNumFases() - 3
                    Case 0
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante()
                    Case 3
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante() - 6
                    Case 6
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante() - 10

                    ' Any phase count other than 3, 6 or 9 gets a list holding only entry 11, at
                    ' position 0.
                    Case Else
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante() - 11
                End Select
        End Select

        ' IndexOf compares against the boxed Integer items, so a value outside 0..10 gives -1.
        NUDNumConductoresFase.SelectedIndex = NUDNumConductoresFase.Items.IndexOf(datosGenerales.GetNumConductoresFase())

        NUDNumPredCablesTierra.SelectedIndex = NUDNumPredCablesTierra.Items.IndexOf(datosGenerales.GetNumPredCablesTierra())

        CBKTerreno.SelectedIndex = datosGenerales.GetIndexKTerreno()

        TBSigmaTerreno.Text = datosGenerales.GetSigmaTerreno()

        TBAlfaTerreno.Text = datosGenerales.GetAlfaTerreno()

        TBDistMinApoyos.Text = datosGenerales.GetDistMinApoyos()

        TBDistMinFases.Text = datosGenerales.GetDistMinFases()

        CBTensionNominal.Text = datosGenerales.GetTensionNominal()

        ' Must come after the cruceta: selecting cruceta 0 or 5 resets CBSentido to 0, which would
        ' overwrite the stored value.
        CBSentido.SelectedIndex = datosGenerales.GetIndexSentido()
    End Sub

    ''' <summary>
    ''' Reverses the offsets used in CargarDatosGenerales. Example: 9 phases and position 0 saves
    ''' index 10.
    ''' </summary>
    Private Sub GuardarDatosGenerales()
        ' Guarda los datos generales introducidos por el usuario.
        datosGenerales.SetTensionNominal(CBTensionNominal.Text)

        datosGenerales.SetIndexCircuitoPredominante(CBCircuitoPredominante.SelectedIndex)

        datosGenerales.SetNumFases(NUDNumFases.Text)

        'Cruceta predominante está supeditado a ... circuito predominante y número de fases.

        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2   ' Mono, Bi, Tri
                datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex)

            Case 3 ' Barra
                Select Case (NUDNumFases.Value)
                    Case 3
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex)
                    Case 6
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 6)
                    Case 9
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 10)

                    Case Else
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 11)
                End Select
        End Select

        datosGenerales.SetNumConductoresFase(NUDNumConductoresFase.Text)

        datosGenerales.SetNumPredCablesTierra(NUDNumPredCablesTierra.Text)

        datosGenerales.SetIndexKTerreno(CBKTerreno.SelectedIndex)

        datosGenerales.SetSigmaTerreno(TBSigmaTerreno.Text)

        datosGenerales.SetAlfaTerreno(TBAlfaTerreno.Text)

        datosGenerales.SetDistMinApoyos(TBDistMinApoyos.Text)

        datosGenerales.SetDistMinFases(TBDistMinFases.Text)

        datosGenerales.SetIndexSentido(CBSentido.SelectedIndex)
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        GuardarDatosGenerales()
        ' Saving happens in Click, before the dialog closes. Cancel never calls
        ' GuardarDatosGenerales.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The neutral cruceta (11) is always added last. Resetting to position 0 fires
    ''' CBCrucetaPredominante_SelectedIndexChanged, which updates the Sentido visibility.
    ''' </summary>
    Public Sub ActualizarCrucetas()
        ' Control de las crucetas posibles.

        ' Reseteo lista.
        CBCrucetaPredominante.Items.Clear()

        Select Case Me.GetIndexCircuitoSegunNumFases()
            Case 0
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(0))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(1))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(2))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(3))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(4))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(5))
            Case 1
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(6))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(7))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(8))
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(9))
            Case 2
                CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(10))
        End Select
        ' Se añade la cruceta neutra siempre.
        CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(11))

        CBCrucetaPredominante.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Example: 3 -&gt; 0, 6 -&gt; 1, 9 -&gt; 2. Any other count, for example 12, -&gt; 3.
    ''' </summary>
    Private Function GetIndexCircuitoSegunNumFases() As Integer
        ' Devuelve el indice del circuito predominante segun el numero de fases.
        ' Mono 0, Bi 1, Tri 2, Barra 3

        Select Case (NUDNumFases.Value)
            Case 3
                Return 0
            Case 6
                Return 1
            Case 9
                Return 2

            Case Else
                Return 3
        End Select
    End Function

    Private Sub CBCircuitoPredominante_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCircuitoPredominante.SelectedIndexChanged
        ' Evento selección del circuito preominante.

        ' Al seleccionar un circuito, el número de fases se fija obligatoriamente, 
        ' salvo que el circuito sea barra.

        If CBCircuitoPredominante.Text = MConfiguracion.CIRCUITO_PREDOMINANTE(0) Then
            ' For circuits 0..2 the phase count is fixed and the control is disabled. Only Barra
            ' lets the user change it.
            NUDNumFases.Text = MConfiguracion.NUM_FASES_CIRCUITO_PREDOMINANTE(0)
            NUDNumFases.Enabled = False
        ElseIf CBCircuitoPredominante.Text = MConfiguracion.CIRCUITO_PREDOMINANTE(1) Then
            NUDNumFases.Text = MConfiguracion.NUM_FASES_CIRCUITO_PREDOMINANTE(1)
            NUDNumFases.Enabled = False
        ElseIf CBCircuitoPredominante.Text = MConfiguracion.CIRCUITO_PREDOMINANTE(2) Then
            NUDNumFases.Text = MConfiguracion.NUM_FASES_CIRCUITO_PREDOMINANTE(2)
            NUDNumFases.Enabled = False
        Else ' Barra
            NUDNumFases.Text = MConfiguracion.NUM_FASES_CIRCUITO_PREDOMINANTE(3)
            NUDNumFases.Enabled = True
        End If
        ' Mono's NumericUpDown keeps its Value when its Text is set by code.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then NUDNumFases.Value = CDec(NUDNumFases.Text)

        ' Actualizo las crucetas.
        Me.ActualizarCrucetas()
    End Sub

    Private Sub FDatosGenerales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Evento de carga del formulario de datos generales.

        ' Seleciona y selecciona el componente de tensión nominal.
        CBTensionNominal.Select()
        CBTensionNominal.SelectAll()

        ' Keeps EscalarFormulario from scaling the same instance twice if Load runs again.
        If esPrimeraVez Then
            ' Escala el formulario si es la primera vez.
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        ' Hace aparecer la ventana con efecto.
        FormFade(Me, "in")
    End Sub

    Private Sub CBCrucetaPredominante_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCrucetaPredominante.SelectedIndexChanged
        ' Evento selección de la cruceta predominante.

        Select Case CBCrucetaPredominante.Text
            ' Only crucetas 0 and 5 use a direction. Each time one of them is picked, the
            ' direction is reset to the first item, "Izquierda".
            Case MConfiguracion.CRUCETA_PREDOMINANTE(0), MConfiguracion.CRUCETA_PREDOMINANTE(5)
                LSentido.Visible = True

                CBSentido.SelectedIndex = 0
                CBSentido.Visible = True
            Case Else
                LSentido.Visible = False
                CBSentido.Visible = False
        End Select
    End Sub

    Private Sub ValidarCaracter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBSigmaTerreno.KeyPress, TBAlfaTerreno.KeyPress, TBDistMinApoyos.KeyPress, TBDistMinFases.KeyPress, CBTensionNominal.KeyPress
        ' Evento validador de tecleo del usuario.

        If e.KeyChar = "." Then
            ' El punto se convierte en coma.
            e.KeyChar = ","
        End If

        ' Only digits, comma and backspace (Chr(8)) are accepted, and a typed period has already
        ' become a comma. A minus sign is rejected, but pasted text skips this check.
        If e.KeyChar <> "," AndAlso e.KeyChar <> Chr(8) AndAlso Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub ValidarNumerico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSigmaTerreno.Leave, TBAlfaTerreno.Leave, TBDistMinApoyos.Leave, TBDistMinFases.Leave, CBTensionNominal.Leave
        ' Evento validador del valor del campo modificado por el usuario.

        If Me.BCancelar.Focused = False Then
            ' Comprueba si el valor introducido es numerico.
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
                ' Focus returns to the same field, so the user cannot leave it until the value is
                ' numeric.
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub

    Private Sub CampoModificado(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBSigmaTerreno.TextChanged, TBAlfaTerreno.TextChanged, TBDistMinApoyos.TextChanged, TBDistMinFases.TextChanged, CBTensionNominal.TextChanged
        ' Evento de vigilancia del valor del control modificado por el usuario.
        '
        ' Si el valor del campo modificado es negativo, se pone a cero.

        If IsNumeric(sender.Text) AndAlso sender.Text < 0 Then
            sender.Text = 0
        End If

    End Sub

    Private Sub FDatosGenerales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub NUDNumFases_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDNumFases.ValueChanged
        ' ACtualizo las crucetas.
        Me.ActualizarCrucetas()
    End Sub

    Private Sub NUDNumPredCablesTierra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NUDNumPredCablesTierra.KeyPress
        ' Blocks typing so that only the arrows choose a value from 0..3.
        e.Handled = True
    End Sub
End Class
