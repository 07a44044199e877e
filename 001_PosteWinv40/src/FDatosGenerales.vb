Option Compare Text
Option Explicit On

Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MFuncionesGenericas

Public Class FDatosGenerales

    ' Atributos
    ' *********
    Dim datosGenerales As CDatosGenerales = Nothing
    Dim esPrimeraVez As Boolean = True


    ' Constructores
    ' *************
    Public Sub New()

        ' Inicializa los objetos necesarios
        InitializeComponent()

        ' Double buffering with user painting reduces flicker while the form redraws and fades.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        CargarEstructuras()
    End Sub


    ' Métodos estáticos
    ' *****************
    Private Sub CargarEstructuras()

        ' Carga las tensiones nominales
        For Each tension As Double In TENSION_NOMINAL
            CBTensionNominal.Items.Add(tension)
        Next

        ' Carga los tipos de circuito predominantes
        For Each circuito As String In CIRCUITO_PREDOMINANTE
            CBCircuitoPredominante.Items.Add(circuito)
        Next

        ' Carga los números de conductores por fase
        For i As Integer = 0 To 10
            NUDNumConductoresFase.Items.Add(i)
        Next
        ' DomainUpDown's up arrow moves to the previous item, so the list is reversed to make the
        ' up arrow raise the count and put the largest value first.
        NUDNumConductoresFase.Items.Reverse()

        ' Carga los números de predisposiciones para cables de tierra
        For i As Integer = 0 To 3
            NUDNumPredCablesTierra.Items.Add(i)
        Next
        ' Reversed for the same reason: the up arrow then raises the count.
        NUDNumPredCablesTierra.Items.Reverse()

        ' Carga los valores de los coeficientes de terreno
        For Each K As Double In K_TERRENO
            CBKTerreno.Items.Add(K)
        Next

        ' Los mínimos y máximos del número de fases
        NUDNumFases.Minimum = 1
        ' This overrides the designer's maximum of 20, so the phase count runs from 1 to 18.
        NUDNumFases.Maximum = 18

    End Sub

    ' Métodos
    ' *******
    Public Shadows Function ShowDialog() As DialogResult

        ' Carga los datos generales antes de mostrar el formulario
        datosGenerales = General.GetDatosGenerales()
        ' The controls are filled on every call. Because this method shadows Form.ShowDialog, a
        ' call made through a Form-typed reference skips this loading.
        CargarDatosGenerales()
        Return MyBase.ShowDialog()

    End Function

    Private Sub CargarDatosGenerales()

        ' Carga la tensión nominal y la tensión más elevada
        CBTensionNominal.Text = datosGenerales.GetTensionNominal
        ' Setting the nominal voltage above may overwrite this box with the table value. Loading
        ' the stored value afterwards makes the saved figure win.
        TBTensionMasElevada.Text = datosGenerales.GetTensionMasElevada

        ' Carga la categoría especial
        CBEsLineaCategoriaEspecial.Checked = datosGenerales.GetEsLineaDeCategoriaEspecial

        ' Carga la información del circuito predominante
        CBCircuitoPredominante.SelectedIndex = datosGenerales.GetIndexCircuitoPredominante
        ' The circuit index is set first because its handler sets the phase count and rebuilds the
        ' cruceta list. The stored cruceta index can only be restored after that rebuild.
        NUDNumFases.Text = datosGenerales.GetNumFases

        ' Carga al información de la cruceta predominante
        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2
                CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante
            Case 3
                Select Case datosGenerales.GetNumFases
                    Case 3
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante
                    Case 6
                        ' For the free circuit type the list holds only part of
                        ' CRUCETA_PREDOMINANTE, so the stored global index is shifted to a list
                        ' position. For example, with 6 phases a stored 8 becomes position 2.
                        ' These offsets must match ActualizarCrucetas and GuardarDatosGenerales.
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante - 6
                    Case 9
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante - 10
                    Case Else
                        CBCrucetaPredominante.SelectedIndex = datosGenerales.GetIndexCrucetaPredominante - 11
                End Select
        End Select


        ' Carga la info de los armados predominantes
        NUDNumConductoresFase.SelectedIndex = NUDNumConductoresFase.Items.IndexOf(datosGenerales.GetNumConductoresFase)
        NUDNumPredCablesTierra.SelectedIndex = NUDNumPredCablesTierra.Items.IndexOf(datosGenerales.GetNumPredCablesTierra)

        ' Carga el terreno predominante
        CBKTerreno.SelectedIndex = datosGenerales.GetIndexKTerreno
        TBSigmaTerreno.Text = datosGenerales.GetSigmaTerreno
        TBAlfaTerreno.Text = datosGenerales.GetAlfaTerreno

        ' Carga las distancias mínimas predominantes entre apoyos y entre fases
        TBDistMinApoyos.Text = datosGenerales.GetDistMinApoyos
        TBDistMinFases.Text = datosGenerales.GetDistMinFases

        ' Carga la tensión nominal y el sentido predominante
        CBTensionNominal.Text = datosGenerales.GetTensionNominal
        ' This is restored last because choosing cruceta 0 or 5 resets the direction to its first
        ' option.
        CBSentido.SelectedIndex = datosGenerales.GetIndexSentido

    End Sub
    Private Sub GuardarDatosGenerales()

        ' Toma como atributos predominantes los que el usuario ha indicado
        datosGenerales.SetTensionNominal(CDbl(CBTensionNominal.Text))
        datosGenerales.SetTensionMasElevada(CDbl(TBTensionMasElevada.Text))

        ' Toma como número de fases predominante el que el usuario ha indicado
        datosGenerales.SetIndexCircuitoPredominante(CBCircuitoPredominante.SelectedIndex)
        ' The selected cruceta index is saved after this line, so the phase count must already be
        ' stored.
        datosGenerales.SetNumFases(CInt(NUDNumFases.Text))

        Select Case CBCircuitoPredominante.SelectedIndex
            Case 0, 1, 2
                datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex)

            Case 3
                Select Case NUDNumFases.Value
                    Case 3
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex)
                    Case 6
                        ' This reverses the offsets used when loading: the list position plus 6,
                        ' 10 or 11 gives the global CRUCETA_PREDOMINANTE index.
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 6)
                    Case 9
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 10)
                    Case Else
                        datosGenerales.SetIndexCrucetaPredominante(CBCrucetaPredominante.SelectedIndex + 11)
                End Select
        End Select

        ' Toma como armados predominantes los que el usuario ha indicado
        datosGenerales.SetNumConductoresFase(CInt(NUDNumConductoresFase.Text))
        datosGenerales.SetNumPredCablesTierra(CInt(NUDNumPredCablesTierra.Text))

        ' Toma como coeficientes de terreno predominantes los que el usuario ha indicado
        datosGenerales.SetIndexKTerreno(CBKTerreno.SelectedIndex)
        datosGenerales.SetSigmaTerreno(CDbl(TBSigmaTerreno.Text))
        datosGenerales.SetAlfaTerreno(CDbl(TBAlfaTerreno.Text))

        ' Toma como distancias mínimas predominantes entre apoyos y entre fases las que el usuario ha indicado
        datosGenerales.SetDistMinApoyos(CInt(TBDistMinApoyos.Text))
        datosGenerales.SetDistMinFases(CDbl(TBDistMinFases.Text))

        ' Toma como distancia mínima entre fases para los apoyos lo mismo que los datos generales
        For Each apoyo As CApoyo In General.GetListadoApoyos()
            ' Every support gets the general phase spacing, which replaces any value it held
            ' before.
            apoyo.SetDistMinFases(CDbl(TBDistMinFases.Text))
        Next

        ' Carga si es línea de categoría especial y su sentido predominante
        datosGenerales.SetEsLineaDeCategoriaEspecial(CBEsLineaCategoriaEspecial.Checked)
        datosGenerales.SetIndexSentido(CBSentido.SelectedIndex)
    End Sub

    Private Sub BAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BAceptar.Click
        GuardarDatosGenerales()
        ' The data is written to datosGenerales before the dialog closes. Cancel closes without
        ' saving.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub ActualizarCrucetas()

        ' The list is rebuilt from scratch on each circuit or phase change, so the previous
        ' selection is lost.
        CBCrucetaPredominante.Items.Clear()

        ' 3, 6 and 9 phases each offer their own crucetas. Any other count offers only the final
        ' shared entry.
        Select Case GetIndexCircuitoSegunNumFases()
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

        ' CRUCETA_PREDOMINANTE(11) is added for every phase count, so the list is never empty.
        CBCrucetaPredominante.Items.Add(MConfiguracion.CRUCETA_PREDOMINANTE(11))
        ' Selecting the first entry raises SelectedIndexChanged, which shows or hides the
        ' direction controls.
        CBCrucetaPredominante.SelectedIndex = 0

    End Sub
    Private Function GetIndexCircuitoSegunNumFases() As Integer

        Select Case NUDNumFases.Value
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
    Private Sub CBCircuitoPredominante_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBCircuitoPredominante.SelectedIndexChanged

        ' Controla si el cto es cons.
        If CBCircuitoPredominante.Text = CIRCUITO_PREDOMINANTE(0) Then
            ' The first three circuit types have a fixed phase count, so the spinner is locked.
            NUDNumFases.Text = CStr(NUM_FASES_CIRCUITO_PREDOMINANTE(0))
            NUDNumFases.Enabled = False

            ' Controla si el cto es 2x3f con retorno
        ElseIf CBCircuitoPredominante.Text = CIRCUITO_PREDOMINANTE(1) Then
            NUDNumFases.Text = CStr(NUM_FASES_CIRCUITO_PREDOMINANTE(1))
            NUDNumFases.Enabled = False

        ElseIf CBCircuitoPredominante.Text = CIRCUITO_PREDOMINANTE(2) Then
            NUDNumFases.Text = CStr(NUM_FASES_CIRCUITO_PREDOMINANTE(2))
            NUDNumFases.Enabled = False

        Else
            NUDNumFases.Text = CStr(NUM_FASES_CIRCUITO_PREDOMINANTE(3))
            ' Only the last circuit type lets the user choose the phase count.
            NUDNumFases.Enabled = True
        End If
        ' Mono's NumericUpDown keeps its Value when its Text is set by code.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then NUDNumFases.Value = CDec(NUDNumFases.Text)

        ActualizarCrucetas()
    End Sub
    Private Sub VerificarLineaDeCategoriaEspecial()
        If IsNumeric(CBTensionNominal.Text) Then
            ' At or above 220 kV the line is always special category, and the box is locked. Below
            ' that the box is cleared and left editable.
            If CDbl(CBTensionNominal.Text) >= 220 Then
                CBEsLineaCategoriaEspecial.Checked = True
                CBEsLineaCategoriaEspecial.Enabled = False
            Else
                CBEsLineaCategoriaEspecial.Checked = False
                CBEsLineaCategoriaEspecial.Enabled = True
            End If
        End If
    End Sub

    Private Sub VerificarTensiones()
        If Not String.IsNullOrEmpty(CBTensionNominal.Text) And IsNumeric(CBTensionNominal.Text) Then     ' Tensión nominal informada
            If Not String.IsNullOrEmpty(TBTensionMasElevada.Text) And IsNumeric(TBTensionMasElevada.Text) Then 'T- más elevada informada
                ' Equal voltages pass this check. Any failure disables Aceptar until both voltages
                ' are valid again.
                If CDbl(TBTensionMasElevada.Text) >= CDbl(CBTensionNominal.Text) Then   'T+e > T-n    cumple
                    ControlErrores.SetError(LTensionNominal, "")
                    ControlErrores.SetError(LTensionMasElevada, "")
                    BAceptar.Enabled = True
                Else                                 'T+e > T-n    no cumple
                    ControlErrores.SetError(LTensionMasElevada, "La tensión más elevada ha de ser superior a la nominal.")
                    BAceptar.Enabled = False
                End If
            Else                                        'T- más elevada no informada
                ControlErrores.SetError(LTensionMasElevada, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LTensionMasElevada.Text))
                BAceptar.Enabled = False
            End If
        Else                                            ' Tensión nominal no informada
            ControlErrores.SetError(LTensionNominal, String.Format("El campo '{0}' ha de ser tipo numérico positivo.", LTensionNominal.Text))
            BAceptar.Enabled = False
        End If
    End Sub

    Private Sub FDatosGenerales_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Pone el foco en la tensión nominal
        CBTensionNominal.Select()
        CBTensionNominal.SelectAll()

        ' Scaling is applied once per instance, so later loads do not compound it.
        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        FormFade(Me, "in")
    End Sub

    Private Sub CBCrucetaPredominante_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBCrucetaPredominante.SelectedIndexChanged
        Select Case CBCrucetaPredominante.Text

                ' Comprueba que el sentido sea por configuración estándar o inverso, y deshabilita si es necesario
            Case CRUCETA_PREDOMINANTE(0), CRUCETA_PREDOMINANTE(5)
                ' The direction applies only to crucetas 0 and 5, and it is reset to the first
                ' option each time one of them is chosen.
                LSentido.Visible = True
                CBSentido.SelectedIndex = 0
                CBSentido.Visible = True

            Case Else
                LSentido.Visible = False
                CBSentido.Visible = False

        End Select

    End Sub

    ' Sólo permite introducir números y borrar valores
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBTensionMasElevada.KeyPress, CBTensionNominal.KeyPress, TBSigmaTerreno.KeyPress, TBAlfaTerreno.KeyPress, TBDistMinApoyos.KeyPress, TBDistMinFases.KeyPress
        ' Input uses a decimal comma, so a typed point is converted. Digits, comma and backspace
        ' are the only keys let through, so a minus sign cannot be typed.
        If e.KeyChar = "." Then
            ' Forzar punto decimal a coma
            e.KeyChar = ","
        ElseIf e.KeyChar <> "," AndAlso e.KeyChar <> vbBack AndAlso Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub
    ' Sólo permite dejar valores tipo numérico
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As EventArgs) Handles CBTensionNominal.Leave, TBTensionMasElevada.Leave, TBSigmaTerreno.Leave, TBAlfaTerreno.Leave, TBDistMinApoyos.Leave, TBDistMinFases.Leave
        ' The check is skipped when focus moves to Cancelar, so the user can leave with an invalid
        ' field.
        If Not BCancelar.Focused Then
            If Not IsNumeric(sender.Text) Then
                MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", MsgBoxStyle.Critical, "Valor inválido")
                sender.focus()
                sender.selectAll()
            End If
        End If
    End Sub
    Private Sub CampoModificado(ByVal sender As Object, ByVal e As EventArgs) Handles TBTensionMasElevada.TextChanged, TBSigmaTerreno.TextChanged, TBAlfaTerreno.TextChanged, TBDistMinApoyos.TextChanged, TBDistMinFases.TextChanged, CBTensionNominal.TextChanged

        ' Si el valor introducido es menor que cero, lo resetea a cero directamente
        If IsNumeric(sender.Text) Then
            ' A negative value can still arrive by pasting. It is clamped to 0, and that
            ' assignment raises this handler again with the new value.
            If sender.Text < 0 Then
                sender.Text = 0
            End If

            ' Si se está modificando la tensión nominal, se actualiza en consecuencia la tensión más elevada
            If sender Is CBTensionNominal Then
                Dim encontrado As Boolean = False, i As Integer = 0

                ' Busca el texto actual en la tensión más elevada
                While Not encontrado And i < TENSION_NOMINAL.Length
                    ' An empty string never matches. Only a value found in TENSION_NOMINAL fills
                    ' the highest voltage.
                    If Not String.IsNullOrEmpty(sender.text) AndAlso TENSION_NOMINAL(i) = sender.Text Then encontrado = True Else i += 1
                End While
                ' TENSION_MAS_ELEVADA is read at the same index as TENSION_NOMINAL, so the two
                ' tables must stay in the same order and length.
                If encontrado Then TBTensionMasElevada.Text = CStr(TENSION_MAS_ELEVADA(i))

                VerificarTensiones()                                ' verifica que las tensiones estén informadas y sean correctas
                VerificarLineaDeCategoriaEspecial()                 ' activa o desactiva la casilla de categoría especial

            ElseIf sender Is TBTensionMasElevada Then   ' si se está modificando la tensión más elevada, se verifican las tensiones
                VerificarTensiones()
            End If
        End If
    End Sub

    Private Sub FDatosGenerales_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' OCULTAR FORMULARIO
        FormFade(Me, "out")

    End Sub

    Private Sub NUDNumFases_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUDNumFases.ValueChanged

        ActualizarCrucetas()

    End Sub

    ''' <summary>
    ''' Typing is blocked, so the value changes only through the arrows.
    ''' </summary>
    Private Sub NUDNumPredCablesTierra_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles NUDNumPredCablesTierra.KeyPress
        ' Invalida la tecla pulsada
        e.Handled = True
    End Sub

    Private Sub PanelContenido_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelContenido.Paint

    End Sub

    Private Sub NUDNumPredCablesTierra_SelectedItemChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUDNumPredCablesTierra.SelectedItemChanged

    End Sub
End Class
