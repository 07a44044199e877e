' Runs a set of checks on each support in the line's support list and writes a per-support report
' into a rich text box, then highlights key phrases in it. On Load the form is scaled once, Cargar
' builds the report, and the form fades in. Cargar first gathers data shared by the whole loop:
' the supports that collide with crossings, the minimum gap between supports and the fanning
' calculation. For each support it collects messages from the hanging check, the phase-distance
' check with the next support, the catenary flags, the crossings and the gap to neighbouring
' supports, and labels the support ERROR, ADVERTENCIA or O.K. DarFormatoAlTexto then finds the
' fixed message texts in the box and colours them, so those texts and the messages Cargar writes
' must match exactly.
Imports System.Drawing

Public Class FComprobacionesCalculoLinea

    ''' <summary>
    ''' Makes EscalarFormulario run only on the first Load event of this instance.
    ''' </summary>
    Private esPrimeraVez As Boolean = True
    ''' <summary>
    ''' Set only when some support has an error of its own (an ERROR entry); warnings alone leave it
    ''' False. GetExistenErrores returns it.
    ''' </summary>
    Private existenErrores As Boolean = False
    ''' <summary>
    ''' Bold italic font for the highlighted texts. Made once: the text box keeps using the font it
    ''' is given, so it must not be disposed while the box shows the text.
    ''' </summary>
    Private fuenteResaltado As Font

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Double buffering, with all painting done in WM_PAINT and user painting on, reduces
        ' flicker when the form repaints.
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Overloads Sub Show()

        MyBase.Show()

    End Sub

    ''' <summary>
    ''' Scaling runs before Cargar so the report is written into the box at its final size, and the
    ''' box is filled before the fade-in so the form appears with content.
    ''' </summary>
    Private Sub FComprobaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If esPrimeraVez Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If

        Cargar()

        'Mostrar formulario con gesto
        FormFade(Me, "in")

        RTBComprobaciones.Focus()

    End Sub

    ''' <summary>
    ''' Two flags are reset for each support. existenErroresPropios marks an error and gives ERROR.
    ''' existeError marks a warning and gives ADVERTENCIA when no error exists. existenErroresAjenos
    ''' is never reset inside the loop, so it records whether any support had a warning. The
    ''' colouring at the end depends on these flags, so it must run after the loop.
    ''' </summary>
    Sub Cargar()

        Dim CatenariaExcedida As Boolean = False
        Dim contadorCatenariasExcedidas As Integer = 0
        Dim existeError As Boolean = False
        Dim existenErroresPropios As Boolean = False
        Dim existenErroresAjenos As Boolean = False
        Dim strParaElErrorPropio As String = ""
        Dim cadenaDesviadaMax As CPuntoCable = Nothing
        Dim distanciaFasesMaxima, valorCalculado, distMinLimiteCatenaria, distanciaFaseSAltura, separacionMitadVanoSAltura As Double
        Dim apoyoAnterior As CApoyo = Nothing

        Dim apoyosConCruzamientosRespetados As Boolean = True
        Dim apoyosColisionados As List(Of CApoyo)

        ' Computed once before the loop and later searched with IndexOf for each support.
        apoyosColisionados = FPlanos.GetPlanta.DetectarColisionApoyoConCruzamientos()

        ' Minimum distance along the line between consecutive supports. It is compared with the
        ' difference of their GetDistanciaOrigen values.
        distMinLimiteCatenaria = MConfiguracionEjecutable.General.GetDatosGenerales.GetDistMinApoyos

        ' Reset here so that running Cargar again does not keep errors from an earlier run.
        existenErrores = False

        'Calcular abaniqueo de los conductores
        MConfiguracionEjecutable.General.CalcularAbaniqueo()


        ' Assigning Text replaces any earlier report instead of appending to it.
        RTBComprobaciones.Text = vbCrLf & vbCrLf & "COMPROBACIONES :" & vbCrLf & vbCrLf

        For index As Integer = 0 To MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1

            ' Despite its name, this holds the support at the current index, not the previous one.
            apoyoAnterior = MConfiguracionEjecutable.General.GetListadoApoyos(index)

            existeError = False
            existenErroresPropios = False
            strParaElErrorPropio = ""

            ' A hanging support takes the cable point with the largest chain deflection angle. The
            ' strict > keeps the earliest point on ties, so angles 10, 25, 25 select index 1.
            ' Element 0 is read first, so at least one cable point is assumed.
            If apoyoAnterior.ComprobarAhorcado() Then

                strParaElErrorPropio = vbTab & "Apoyo AHORCADO. Posibles soluciones :" & vbCrLf & vbCrLf
                cadenaDesviadaMax = apoyoAnterior.GetVectorPuntosCable(0)
                For i As Integer = 1 To apoyoAnterior.GetVectorPuntosCable.Count - 1
                    If apoyoAnterior.GetVectorPuntosCable(i).GetAnguloDesvioCadena > cadenaDesviadaMax.GetAnguloDesvioCadena Then
                        cadenaDesviadaMax = apoyoAnterior.GetVectorPuntosCable(i)
                    End If
                Next

                ' A height is suggested only when the result is positive, rounded to 4 decimals.
                ' The zone index comes from the catenary returned by GetCatenariaIZQ(-2).
                valorCalculado = General.CalcularIncrementoAltura(apoyoAnterior, cadenaDesviadaMax, apoyoAnterior.GetCatenariaIZQ(-2).GetIndexZona)

                If valorCalculado > 0 Then strParaElErrorPropio = strParaElErrorPropio & vbTab & vbTab & String.Format("Subir la altura a {0} (m).", Math.Round(valorCalculado, 4)) & vbCrLf

                strParaElErrorPropio = strParaElErrorPropio & vbTab & vbTab & "Pasar apoyo amarre o anclaje." & vbCrLf

                valorCalculado = General.CalcularContrapeso(apoyoAnterior, cadenaDesviadaMax, apoyoAnterior.GetCatenariaIZQ(-2).GetIndexZona)

                ' A positive or NaN counterweight is printed without rounding. Zero or negative
                ' prints the advice to review the calculation conditions instead.
                If valorCalculado > 0 OrElse Double.IsNaN(valorCalculado) Then strParaElErrorPropio = strParaElErrorPropio & vbTab & vbTab & String.Format("Poner contrapeso a {0} (Kg).", valorCalculado) & vbCrLf Else strParaElErrorPropio = strParaElErrorPropio & vbTab & vbTab & "Revisar condiciones de cálculo para otras posibles soluciones." & vbCrLf

                strParaElErrorPropio = strParaElErrorPropio & vbCrLf

                ' A hanging support always counts as an error of its own, whatever the suggestions
                ' were.
                existenErroresPropios = True

            End If

            'Calcular distancias entre fases con el apoyo siguiente
            If index <> MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then

                ' AndAlso binds tighter than OrElse, so the Circuito1 condition only groups three
                ' terms: no crossarm or staggered-vertical crossarm, and a direction different
                ' from the next support. Any other clause alone is enough: the crossarm differs
                ' from the next one, either support is special, the general predominant circuit is
                ' Circuito2, or the crossarm is En_V_inclinadas.
                If apoyoAnterior.GetIndexArmado <> MConfiguracionEjecutable.General.GetListadoApoyos(index + 1).GetIndexArmado OrElse apoyoAnterior.EsApoyoEspecial OrElse MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexCircuitoPredominante = eCircuitoPredominante.Circuito2 OrElse MConfiguracionEjecutable.General.GetListadoApoyos(index + 1).EsApoyoEspecial OrElse apoyoAnterior.GetIndexCircuitoPredominante = eCircuitoPredominante.Circuito1 AndAlso (apoyoAnterior.GetIndexArmado = eTipoArmado.SinArmado OrElse apoyoAnterior.GetIndexArmado = eTipoArmado.TresbolillosVerticales) AndAlso apoyoAnterior.GetIndexSentido <> MConfiguracionEjecutable.General.GetListadoApoyos(index + 1).GetIndexSentido OrElse apoyoAnterior.GetIndexArmado = eTipoArmado.En_V_inclinadas Then

                    ' All three values are rounded to 3 decimals before comparing. For example,
                    ' 1.2344 and 1.2341 both become 1.234 and count as equal, which takes the
                    ' passing branch.
                    distanciaFasesMaxima = System.Math.Round(apoyoAnterior.GetDistanciaEntreFasesMaximaDER, 3)

                    distanciaFaseSAltura = System.Math.Round(apoyoAnterior.GetAb_minimaDistancia, 3)
                    separacionMitadVanoSAltura = System.Math.Round(apoyoAnterior.GetAb_distanciaMitadVano, 3)

                    ' There are three outcomes. Support distance at or above the maximum passes.
                    ' Below it with the mid-span distance at or above it is a warning. Both below
                    ' is an error. For example, a maximum of 1.5, a support distance of 1.2 and a
                    ' mid-span distance of 1.6 give a warning.
                    If distanciaFaseSAltura < distanciaFasesMaxima Then

                        'Comprobar las distancias mitad vano si supera el minimo
                        If separacionMitadVanoSAltura >= distanciaFasesMaxima Then

                            ' DarFormatoAlTexto finds these warning lines by their first 40
                            ' characters. The commas in the passing messages below and the word
                            ' "separación" in the error messages are what keep the three sets
                            ' apart, so edit their wording together with the calls at the end of
                            ' Cargar.
                            strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La distancia mínima entre fases con el apoyo siguiente es {0} (m) " &
                                                                                              "que es menor que {1} (m).", distanciaFaseSAltura, distanciaFasesMaxima) & vbCrLf
                            strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La distancia mínima en mitad del vano es {0} (m) " &
                                                                                               "que es mayor que {1} (m).", separacionMitadVanoSAltura, distanciaFasesMaxima) & vbCrLf

                            existeError = True
                        Else
                            ' This first line is coloured as a whole phrase, while the two lines
                            ' after it are coloured as whole lines by their 40-character prefix.
                            strParaElErrorPropio = strParaElErrorPropio & vbTab & "No se cumplen las distancias mínimas entre fases debido al abaniqueo de conductores." & vbCrLf
                            strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La separación mínima entre fases con el apoyo siguiente es {0} (m) " &
                                                                                              "que es menor que {1} (m).", distanciaFaseSAltura, distanciaFasesMaxima) & vbCrLf
                            strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La separación mínima en mitad del vano es {0} (m) " &
                                                                                               "que es menor que {1} (m).", separacionMitadVanoSAltura, distanciaFasesMaxima) & vbCrLf

                            existenErroresPropios = True
                        End If

                    Else
                        ' Passing lines are still written into the report and later coloured with
                        ' the OK colour.
                        strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La distancia mínima entre fases, con el apoyo siguiente es {0} (m) que es mayor o igual que {1} (m).", distanciaFaseSAltura, distanciaFasesMaxima) & vbCrLf
                        strParaElErrorPropio = strParaElErrorPropio & vbTab & String.Format("La distancia mínima en mitad del vano, es {0} (m) que es mayor o igual que {1} (m).", separacionMitadVanoSAltura, distanciaFasesMaxima) & vbCrLf
                    End If

                End If

            End If

            If apoyoAnterior.CantidadDeCatenariasIZQ > 0 Then

                CatenariaExcedida = False
                contadorCatenariasExcedidas = 0

                ' The scan stops at the first catenary whose GetColor is 1, so each side adds at
                ' most one message. Null entries are skipped.
                While (Not CatenariaExcedida AndAlso contadorCatenariasExcedidas < (apoyoAnterior.GetCatenariasIZQ.Count))

                    If Not apoyoAnterior.GetCatenariasIZQ(contadorCatenariasExcedidas) Is Nothing AndAlso apoyoAnterior.GetCatenariasIZQ(contadorCatenariasExcedidas).GetColor = 1 Then

                        strParaElErrorPropio = strParaElErrorPropio & vbTab & "Existen catenarias anteriores que no respetan las distancias." & vbCrLf
                        existenErroresPropios = True
                        CatenariaExcedida = True

                    Else

                        contadorCatenariasExcedidas += 1

                    End If

                End While

            End If

            If apoyoAnterior.CantidadDeCatenariasDER > 0 Then

                CatenariaExcedida = False
                contadorCatenariasExcedidas = 0

                While (Not CatenariaExcedida AndAlso contadorCatenariasExcedidas < (apoyoAnterior.GetCatenariasDER.Count))

                    ' Same scan as the left side, for the catenaries after the support.
                    If Not apoyoAnterior.GetCatenariasDER(contadorCatenariasExcedidas) Is Nothing AndAlso apoyoAnterior.GetCatenariasDER(contadorCatenariasExcedidas).GetColor = 1 Then

                        strParaElErrorPropio = strParaElErrorPropio & vbTab & "Existen catenarias posteriores que no respetan las distancias." & vbCrLf
                        existenErroresPropios = True
                        CatenariaExcedida = True

                    Else

                        contadorCatenariasExcedidas += 1

                    End If

                End While

            End If

            'Error ajeno si las distancias con los cruzamientos son menores que el mínimo reglamentado
            If apoyosColisionados.IndexOf(apoyoAnterior) >= 0 Then
                ' Conflicts with crossings are only a warning, not an error of the support itself.
                strParaElErrorPropio = strParaElErrorPropio & vbTab & "No se respetan las distancias mínimas con los cruzamientos." & vbCrLf
                existeError = True
            End If

            apoyosConCruzamientosRespetados = True

            'Error ajeno si no se respeta la distancia mínima con los apoyos laterales
            If index > 0 AndAlso apoyoAnterior.GetDistanciaOrigen - MConfiguracionEjecutable.General.GetListadoApoyos(index - 1).GetDistanciaOrigen < distMinLimiteCatenaria Then
                ' The gap to the previous support is checked first. ElseIf checks the gap to the
                ' next one only when the previous gap is fine, so at most one message is added.
                ' For example, with a minimum of 5, supports at 100 and 103 give a gap of 3, which
                ' is below the minimum.
                strParaElErrorPropio = strParaElErrorPropio & vbTab & "No se respeta la distancia mínima con los apoyos laterales." & vbCrLf
                existeError = True
            ElseIf index < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 AndAlso MConfiguracionEjecutable.General.GetListadoApoyos(index + 1).GetDistanciaOrigen - apoyoAnterior.GetDistanciaOrigen < distMinLimiteCatenaria Then

                ' The first support has no previous one and reaches this branch directly, so only
                ' its gap to the next support is checked.
                strParaElErrorPropio = strParaElErrorPropio & vbTab & "No se respeta la distancia mínima con los apoyos laterales." & vbCrLf
                existeError = True

            End If

            'Imprimir mensaje al usuario

            RTBComprobaciones.Text = RTBComprobaciones.Text & String.Format("Apoyo {0} == > ", apoyoAnterior.GetDenominacion)

            ' An error of its own takes priority over a warning for the label. A warning on the
            ' same support still sets existenErroresAjenos so its lines get coloured.
            If existenErroresPropios Then
                RTBComprobaciones.Text = RTBComprobaciones.Text & "ERROR" & vbCrLf & vbCrLf & strParaElErrorPropio
                existenErrores = True
                If existeError Then existenErroresAjenos = True
            Else
                If existeError Then
                    RTBComprobaciones.Text = RTBComprobaciones.Text & "ADVERTENCIA" & vbCrLf & vbCrLf & strParaElErrorPropio
                    existenErroresAjenos = True
                Else
                    ' An O.K. support can still carry the passing phase-distance lines. The extra
                    ' blank line is added only when there is such text.
                    RTBComprobaciones.Text = RTBComprobaciones.Text & "O.K." & vbCrLf & If(Not String.IsNullOrEmpty(strParaElErrorPropio), vbCrLf, "") & strParaElErrorPropio
                End If
            End If

            RTBComprobaciones.Text = RTBComprobaciones.Text & vbCrLf

        Next

        ' The summary uses the same priority as each support: any error beats any warning.
        If existenErrores Then
            RTBComprobaciones.Text = RTBComprobaciones.Text & vbCrLf & "EXISTEN ERRORES." & vbCrLf
        Else

            If existenErroresAjenos Then
                RTBComprobaciones.Text = RTBComprobaciones.Text & vbCrLf & "EXISTEN ADVERTENCIAS." & vbCrLf
            Else
                RTBComprobaciones.Text = RTBComprobaciones.Text & vbCrLf & "TODO O.K.  :) !." & vbCrLf
            End If

        End If

        'Resaltar textos

        DarFormatoAlTexto("COMPROBACIONES :", RTBComprobaciones.ForeColor, False)
        ' Find runs over the whole text, so every "O.K." is coloured, including the one inside the
        ' final banner. Later calls override earlier ones where the texts overlap.
        DarFormatoAlTexto("O.K.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK, False)

        If existenErrores Then
            DarFormatoAlTexto("ERROR", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            DarFormatoAlTexto("AHORCADO", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            DarFormatoAlTexto("Existen catenarias anteriores que no respetan las distancias.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            DarFormatoAlTexto("Existen catenarias posteriores que no respetan las distancias.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            DarFormatoAlTexto("No se cumplen las distancias mínimas entre fases debido al abaniqueo de conductores.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            DarFormatoAlTexto("EXISTEN ERRORES.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, False)
            ' These format templates are never filled in. In whole-line mode only their first 40
            ' characters are searched, which lie before the {0} placeholder.
            DarFormatoAlTexto("La separación mínima entre fases con el apoyo siguiente es {0} (m) que es menor que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, True)
            DarFormatoAlTexto("La separación mínima en mitad del vano es {0} (m) que es menor que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ERROR, True)
        End If

        If existenErroresAjenos Then
            DarFormatoAlTexto("ADVERTENCIA", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, False)
            DarFormatoAlTexto("La distancia mínima entre fases con el apoyo siguiente es {0} (m) que es menor que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, True)
            DarFormatoAlTexto("La distancia mínima en mitad del vano es {0} (m) que es mayor que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, True)
            DarFormatoAlTexto("EXISTEN ADVERTENCIAS.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, False)
            DarFormatoAlTexto("No se respetan las distancias mínimas con los cruzamientos.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, False)
            DarFormatoAlTexto("No se respeta la distancia mínima con los apoyos laterales.", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_ADVERTENCIA, False)
        End If

        ' Passing phase-distance lines are coloured whether or not errors exist.
        DarFormatoAlTexto("La distancia mínima entre fases, con el apoyo siguiente es {0} (m) que es mayor o igual que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK, True)
        DarFormatoAlTexto("La distancia mínima en mitad del vano, es {0} (m) que es mayor o igual que {1} (m).", MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK, True)

        If Not existenErrores And Not existenErroresAjenos Then
            DarFormatoAlTexto(Trim("TODO O.K.  :) !."), MConfiguracion.COLOR_TEXTO_CALCULAR_LINEA_APOYO_OK, False)
        End If


    End Sub

    ''' <summary>
    ''' Two modes. The default mode selects each exact, case-sensitive match and sets the shared
    ''' bold italic font and the colour. Whole-line mode searches the first 40 characters of str and
    ''' colours the whole line containing each match, without changing the font. A str shorter than
    ''' 40 characters makes Substring throw, which the empty Catch absorbs, so nothing gets
    ''' coloured.
    ''' </summary>
    Private Sub DarFormatoAlTexto(ByVal str As String, ByRef colorTexto As System.Drawing.Color, Optional ByVal todaLaLinea As Boolean = False)

        Dim primerBusqueda As Integer = -1
        ' The font is created only once, on first use, and then reused for every call.
        If fuenteResaltado Is Nothing Then fuenteResaltado = New Font(RTBComprobaciones.Font, FontStyle.Bold Or FontStyle.Italic)
        Dim tipoFuente As Font = fuenteResaltado
        Try
            If Not todaLaLinea Then

                ' Find returns the start index or -1 and selects the match, so the selection
                ' properties that follow apply to it. Each next search starts one character after
                ' the previous match.
                primerBusqueda = RTBComprobaciones.Find(str, primerBusqueda + 1, RichTextBoxFinds.MatchCase)

                While (primerBusqueda >= 0)

                    RTBComprobaciones.SelectionFont = tipoFuente
                    RTBComprobaciones.SelectionColor = colorTexto
                    primerBusqueda = RTBComprobaciones.Find(str, primerBusqueda + 1, RichTextBoxFinds.MatchCase)
                End While

                ' Clears the selection so the last match does not stay highlighted.
                RTBComprobaciones.SelectionLength = 0

            Else

                Dim linea As Integer = 0
                Dim caracterInicio As Integer = 0
                Dim caracteresDeLaLinea As Integer = 0

                primerBusqueda = RTBComprobaciones.Find(str.Substring(0, 40), primerBusqueda + 1, RichTextBoxFinds.MatchCase)

                While (primerBusqueda >= 0)
                    ' Converts the match position into a line and that line's first character. The
                    ' length of the entry in Lines then gives the span to colour.
                    linea = RTBComprobaciones.GetLineFromCharIndex(primerBusqueda)

                    caracterInicio = RTBComprobaciones.GetFirstCharIndexFromLine(linea)

                    caracteresDeLaLinea = RTBComprobaciones.Lines(linea).Count

                    RTBComprobaciones.SelectionStart = caracterInicio
                    RTBComprobaciones.SelectionLength = caracteresDeLaLinea
                    RTBComprobaciones.SelectionColor = colorTexto
                    primerBusqueda = RTBComprobaciones.Find(str.Substring(0, 40), primerBusqueda + 1, RichTextBoxFinds.MatchCase)

                End While

                RTBComprobaciones.SelectionLength = 0

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False until Cargar has run, and also when only warnings were found.
    ''' </summary>
    Function GetExistenErrores() As Boolean
        Return existenErrores
    End Function

    Private Sub FComprobacionesCalculoLinea_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        ' Placing the caret at the end and scrolling brings the final summary into view.
        RTBComprobaciones.SelectionStart = RTBComprobaciones.Text.Length
        RTBComprobaciones.ScrollToCaret()

    End Sub

    Private Sub FComprobacionesCalculoLinea_FormClosing(sender As System.Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Fades the form out while it closes.
        FormFade(Me, "out")

    End Sub

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        Close()
    End Sub

    Private Sub BExportar_Click(sender As System.Object, e As System.EventArgs) Handles BExportar.Click

        ' SaveFile with only a path writes RTF, so the colours and fonts are kept. The suggested
        ' file name includes the project name.
        Using fichero As New SaveFileDialog
        fichero.DefaultExt = "*.rtf"
        fichero.FileName = String.Format("Comprobaciones cálculo línea {0}", General.GetNombreProyecto)
        fichero.Filter = "RTF Files|*.rtf"
        If fichero.ShowDialog = Windows.Forms.DialogResult.OK Then RTBComprobaciones.SaveFile(fichero.FileName)
        End Using


    End Sub

    Private Sub FComprobacionesCalculoLinea_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.EnabledChanged
        ' While enabled, the form takes the text box's background; while disabled, the system
        ' control colour.
        Me.BackColor = If(Me.Enabled, Me.RTBComprobaciones.BackColor, SystemColors.Control)
    End Sub

End Class
