Option Compare Text

Public Class FCondicionesContraPeso

#Region "Propiedades"

    Private contraPeso As MClases_Genericas.CContraPeso
    'Creo estas Variable para dar un efecto de escalar y tranparencia
    Private esPrimeraVez As Boolean = True
#End Region

#Region "Constructores"

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' Activamos el doble Buffer
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

#End Region

#Region "Métodos Públicos"
    Public Overloads Function ShowDialog(ByRef contraPeso As MClases_Genericas.CContraPeso) As DialogResult
        ' The object is edited in place by Guardar, which runs only on Aceptar, so Cancel leaves
        ' it unchanged.
        Me.contraPeso = contraPeso
        Cargar()
        Return MyBase.ShowDialog()
    End Function

    Public Sub Cargar()
        TBPeso.Text = contraPeso.GetPeso()
        TBSuperficie.Text = contraPeso.GetSuperficie()
        If contraPeso.GetEsCilindrico() = True Then
            RBEsCilindrico.Checked = True
        Else
            RBEsPlano.Checked = True
        End If
    End Sub

    Public Sub Guardar()
        ' CDbl throws on empty or non-numeric text; the Leave check is what keeps these fields
        ' numeric before Aceptar.
        contraPeso.SetPeso(CDbl(TBPeso.Text))
        contraPeso.SetSuperficie(CDbl(TBSuperficie.Text))
        contraPeso.SetEsCilindrico(RBEsCilindrico.Checked)
    End Sub

#End Region

#Region "Eventos"

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        If Not MFuncionesGenericas.CajasConNumero(TBPeso, TBSuperficie) Then Exit Sub
        Guardar()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FContraPeso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TBPeso.Select()
        TBPeso.SelectAll()
        'Para dar efecto de escalar y transparencia al formuario
        If esPrimeraVez Then
            MFuncionesGenericas.EscalarFormulario(Me)
            esPrimeraVez = False
            'Si estamos en modo NL ocultamos los RadioButton
            ' de selección
            If MConfiguracionEjecutable.General.EsModoNL Then
                Me.RBEsCilindrico.Visible = False
                Me.RBEsPlano.Visible = False
                ' Removes the height of the hidden radio button row.
                Me.Height = Me.Height - 20

            End If
        End If

        MFuncionesGenericas.FormFade(Me, "in")

    End Sub


    ''' <summary>
    ''' Evento que controla si el carácter pulsado está admitido
    ''' </summary>
    ''' <param name="sender">Entrada de texto donde hemos pulado el caracter</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TBPeso.KeyPress, TBSuperficie.KeyPress
        'Si es un punto, se transforma siempre a coma
        If e.KeyChar = "." Then
            ' Decimals are typed with a comma, so CDbl only parses them as intended under a
            ' culture whose decimal separator is the comma.
            e.KeyChar = ","
            'Si no es un número o coma, cancelamos la pulsación
        ElseIf Not e.KeyChar = "," And Not e.KeyChar = vbBack And Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Evento que controla si los campos modificados no sobrepasan los valores permitidos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CampoModificado(sender As Object, e As EventArgs) Handles TBPeso.TextChanged, TBSuperficie.TextChanged
        'Si supera los limites, ponemos el máximo permitido
        If IsNumeric(TBPeso.Text) AndAlso (CDbl(TBPeso.Text) > 500) Then
            ' Setting Text raises TextChanged again, but 500 is not above 500, so the second pass
            ' stops. Only the weight is capped; the surface has no upper limit here.
            TBPeso.Text = 500
        End If
    End Sub

    ''' <summary>
    ''' Evento que controla si los campos modificados
    ''' no contienen valores no permitidos. Campo.Leave
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ValidarNumerico(sender As Object, e As EventArgs) Handles TBPeso.Leave, TBSuperficie.Leave
        ' Skipped while Cancel has focus, so the dialog can be cancelled with invalid text in a
        ' field.
        If Not (BCancelar.Focused) AndAlso Not IsNumeric(sender.Text) Then
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", _
                   MsgBoxStyle.Critical, "Valor inválido")
            sender.focus()
            sender.selectAll()
        End If
    End Sub

    Private Sub FCondicionesContraPeso_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MFuncionesGenericas.FormFade(Me, "out")
    End Sub

#End Region

End Class
