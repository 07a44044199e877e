' Shows a read-only list of check results in a rich text box and asks the user to confirm applying
' the chosen supports. The overloaded ShowDialog loads the text and a flag before the modal loop
' starts. Load and that overload both colour every line whose first four characters match a known
' marker. The Apply handler reads the flag to decide whether to ask before returning OK.
Option Compare Text
Public Class FConfirmarApoyosElegidos
    Private esPrimeraVez As Boolean = True
    Private hayAlgunApoyoParaElegir As Boolean

    ''' <summary>
    ''' Setting Text wipes the rich text formatting. After the first load, the colours are reapplied
    ''' here. The flag is stored before the modal loop so the Apply handler can read it.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal str As String, ByVal hayAlgunApoyoParaElegir As Boolean) As System.Windows.Forms.DialogResult
        Me.RTBComprobaciones.Text = str
        If Not esPrimeraVez Then
            Call AsignarColores()
        End If
        Me.hayAlgunApoyoParaElegir = hayAlgunApoyoParaElegir
        Return MyBase.ShowDialog()
    End Function

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        'Para que no parpadie o se vea fea
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Sub BAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAplicar.Click
        ' A Yes answer sets DialogResult, which closes the modal form. A No answer leaves the form
        ' open.
        If hayAlgunApoyoParaElegir Then
            If MsgBox("Las alturas y dimensiones de los armados se modificarán." & Chr(13) & Chr(10) & _
                      "¿ Esta seguro ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub FComprobaciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.BAplicar.Visible Then
            Me.BAplicar.Select()
        Else
            Me.BCancelar.Select()
        End If

        ' Scaling runs only on the first load, so reusing the form does not scale it again.
        If esPrimeraVez Then
            Call EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        Call AsignarColores()

        Call FormFade(Me, "in")
    End Sub
    Private Sub AsignarColores()
        'Estos colores no los asigno a traves de un formato porque el texto dese este formulario
        'no tiene ninguna read mas aparte de ser leidos
        Call DarFormatoAlTexto(Trim("COMPROBACIONES :"), Me.RTBComprobaciones.ForeColor)

        Call DarFormatoAlTexto(Trim("O.K."), COLOR_TEXTO_ELEGIR_APOYO_OK)
        Call DarFormatoAlTexto(Trim("No encuentro apoyo. Consultar con Evravel S.L."), COLOR_TEXTO_ELEGIR_APOYO_ERROR)
        Call DarFormatoAlTexto(Trim("No será modificado {0}"), COLOR_TEXTO_ELEGIR_APOYO_YA_ELEGIDO)
        Call DarFormatoAlTexto(Trim("Existente."), COLOR_TEXTO_ELEGIR_APOYO_EXISTENTE)
        Call DarFormatoAlTexto(Trim("TODO O.K.  :) !."), COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK)
        Call DarFormatoAlTexto(Trim("EXISTEN ERRORES."), COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR)
    End Sub
    ''' <summary>
    ''' Only the first four characters of str are searched, so str must have at least four
    ''' characters or Substring throws. Every line holding that prefix gets the colour in bold
    ''' 8-point type.
    ''' </summary>
    Private Sub DarFormatoAlTexto(ByVal str As String, ByRef colorTexto As System.Drawing.Color)
        Dim strEncontrado As Integer = -1
        Dim fontGrande As Font = New Font(Me.RTBComprobaciones.SelectionFont.Name, 8, FontStyle.Bold)
        strEncontrado = Me.RTBComprobaciones.Find(str.Substring(0, 4), strEncontrado + 1, RichTextBoxFinds.MatchCase)

        Dim line As Integer = 0
        Dim start As Integer = 0
        Dim length As Integer = 0

        While strEncontrado >= 0
            line = Me.RTBComprobaciones.Text.Substring(0, strEncontrado).Count(Function(c) c = ChrW(10))

            If line < Me.RTBComprobaciones.Lines.Count Then
                ' If the match is on the first line, LastIndexOf returns -1, so start is 0.
                start = Me.RTBComprobaciones.Text.LastIndexOf(ChrW(10), strEncontrado) + 1
                length = Me.RTBComprobaciones.Lines(line).Count
                Me.RTBComprobaciones.SelectionStart = start
                Me.RTBComprobaciones.SelectionLength = length
                Me.RTBComprobaciones.SelectionColor = colorTexto
                Me.RTBComprobaciones.SelectionFont = fontGrande
                strEncontrado = Me.RTBComprobaciones.Find(str.Substring(0, 4), strEncontrado + 1, RichTextBoxFinds.MatchCase)
            Else
                strEncontrado = -1
            End If
        End While

        ' Clears the selection so no text stays highlighted.
        Me.RTBComprobaciones.SelectionLength = 0
    End Sub

    Private Sub FConfirmarApoyosElegidos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Moves the caret to the end so the last results are visible.
        Me.RTBComprobaciones.SelectionStart = Me.RTBComprobaciones.Text.Length   'Scroll hasta abajo 
        Me.RTBComprobaciones.ScrollToCaret()    'Scroll hatsta abajo
    End Sub

    Private Sub FConfirmarApoyosElegidos_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        Me.BackColor = If(Me.Enabled, Me.RTBComprobaciones.BackColor, System.Drawing.SystemColors.Control)
    End Sub

    Private Sub FConfirmarApoyosElegidos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call FormFade(Me, "out")
    End Sub
End Class
