' A dialog that collects the options for generating a plan: continuous or in sections, the
' distance between sections, whether to draw the spans table, whether to keep the original plan
' view, and the starting elevation. The caller reads the answers through the Friend getters once
' the dialog closes. Accepting also copies the section distance into the shared
' DESP_X_APOYO_ANG_PLANO_GEN value. Keystroke filtering and checks on leaving each box keep the
' two text boxes numeric, with ',' as the decimal separator.
Option Compare Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class FElegirTipoPlanoAGenerar
    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load of this instance, so a repeated Load does
    ''' not scale the form again.
    ''' </summary>
    Private esPrimeraVez As Boolean = True


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)

        ' The distance box starts from the initial default, not from the last accepted
        ' DESP_X_APOYO_ANG_PLANO_GEN.
        TBDistanciaTramos.Text = DESP_X_APOYO_ANG_PLANO_GEN_INICIAL

    End Sub

    Private Sub FElegirTipoPlanoAGenerar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If esPrimeraVez = True Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        FormFade(Me, "in")
        AsignarCotaInicial()
        TBCotaInicial.Select()
        TBCotaInicial.SelectAll()
    End Sub

    Private Sub AsignarCotaInicial()
        ' The default elevation is the Z coordinate of the first point of the profile route.
        TBCotaInicial.Text = General.GetTrazadoPerfil.First.GetCoordenadas.GetZ
    End Sub
    Friend Function GetRespuestaPlanoContinuo() As Boolean
        Return RBPlanoContinuo.Checked
    End Function

    Friend Function GetRespuestaDibujarTablaTendidos() As Boolean
        Return CBDibujarTendidosPlanos.Checked
    End Function

    Friend Function GetRespuestaConservarPlantaOriginalEnTramos() As Boolean
        Return CBConservarPlanta.Checked
    End Function

    Friend Function GetCotaInicial() As Double
        ' Converts the text implicitly. It relies on ValidarNumerico having restored non-numeric
        ' text when the box lost focus.
        Return TBCotaInicial.Text
    End Function

    Private Sub FElegirTipoPlanoAGenerar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormFade(Me, "out")
    End Sub

    Private Sub RBPlanoContinuo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPlanoContinuo.CheckedChanged
        ' Both radio handlers set the same controls, so the distance and keep-plan options are
        ' shown only in section mode.
        LDistanciaTramos.Visible = Not RBPlanoContinuo.Checked
        TBDistanciaTramos.Visible = Not RBPlanoContinuo.Checked
        LMedidaDistTramos.Visible = Not RBPlanoContinuo.Checked
        CBConservarPlanta.Visible = Not RBPlanoContinuo.Checked
        TBDistanciaTramos.Enabled = Not RBPlanoContinuo.Checked
    End Sub

    Private Sub RBPlanoEnTramos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPlanoEnTramos.CheckedChanged
        LDistanciaTramos.Visible = RBPlanoEnTramos.Checked
        LMedidaDistTramos.Visible = RBPlanoEnTramos.Checked
        TBDistanciaTramos.Visible = RBPlanoEnTramos.Checked
        CBConservarPlanta.Visible = RBPlanoEnTramos.Checked
        TBDistanciaTramos.Enabled = RBPlanoEnTramos.Checked
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' Only OK stores the distance; cancelling leaves the shared value unchanged.
        DESP_X_APOYO_ANG_PLANO_GEN = TBDistanciaTramos.Text
    End Sub

    Private Sub ValidarCaracter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBCotaInicial.KeyPress, TBDistanciaTramos.KeyPress
        ' A typed '.' becomes ',', so "12.5" is entered as "12,5". The elevation box also accepts
        ' '-', but the distance box does not.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        Else
            If sender Is TBCotaInicial Then
                If e.KeyChar <> "," AndAlso e.KeyChar <> "-" AndAlso e.KeyChar <> Chr(Keys.Back) AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            Else
                If e.KeyChar <> "," AndAlso e.KeyChar <> Chr(Keys.Back) AndAlso Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    Private Sub ValidarNumerico(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBCotaInicial.Leave, TBDistanciaTramos.Leave
        ' Skipped when focus moves to Cancel, so cancelling does not rewrite the boxes.
        If Not BCancelar.Focused Then
            If sender Is TBDistanciaTramos Then
                If Not IsNumeric(sender.Text) Then
                    ' Text that is not a number resets the box to the
                    ' initial default.
                    TBDistanciaTramos.Text = DESP_X_APOYO_ANG_PLANO_GEN_INICIAL
                End If
            ElseIf sender Is TBCotaInicial Then
                If Not IsNumeric(sender.Text) Then
                    AsignarCotaInicial()
                End If
            End If
        End If
    End Sub

    Private Sub TBDistanciaTramos_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBDistanciaTramos.TextChanged
        ' Caps the distance at 1000: typing "1500" becomes "1000". Setting Text raises this event
        ' again, but 1000 is not above the limit, so it stops there.
        If IsNumeric(TBDistanciaTramos.Text) AndAlso CDbl(TBDistanciaTramos.Text) > 1000 Then
            TBDistanciaTramos.Text = 1000
        End If
    End Sub
End Class
