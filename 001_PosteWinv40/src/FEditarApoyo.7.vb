' Validates the support picked in this edit form and fills in the rest of its row in the clone's
' selected-supports table, and only accepts the form once a chain of checks passes.
' VerificarApoyoSeleccionado runs General.CalcularApoyo on the clone, then queries the in-memory
' tables "F"+Familia, "PA"+Familia and "PF"+Familia to set heights, Peso, Excavación, Ocupación
' and the foundation fields. If the calculation fails, it removes the row and puts the combos back
' to the initially clicked support. BAceptar_Click runs VerificarPuntosCablesAbaniqueo among other
' checks before Guardar. Option Compare Text makes the string = and Select Case comparisons here
' case-insensitive.
Option Compare Text

Imports PosteWin_v4._0.MConfiguracion

Partial Public Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    'Verifica si el apoyo que se intenta guardar cumple los requisitos. Si no los cumple lo elimina.
    Private Function VerificarApoyoSeleccionado(Optional esCambioDeAltura As Boolean = False) As Boolean
        ' The result stays True unless the calculation fails. It is also True when nothing is
        ' checked, either because Cancel has focus or because no support was clicked.
        VerificarApoyoSeleccionado = True

        If Not BCancelar.Focused Then
            Dim apoyoSeleccionadoDR As DataRow = Nothing
            Dim DRsF() As DataRow = Nothing
            Dim DRsPA() As DataRow
            Dim DRsPF() As DataRow
            Dim pendiente As Boolean
            Dim sentenciaFiltro As String
            Dim alturaUtilInicialApoyoElegido As Double = apoyoClonado.GetAlturaUtilInicialApoyoElegido()

            If apoyoSeleccionadoInicialDR IsNot Nothing Then 'Si se ha pinchado en un apoyo en concreto.
                Dim indexApoyo As Integer = IndexOfNuevoApoyoSeleccionado()
                Dim dtApoyosSeleccionados As DataTable = apoyoClonado.GetDataTableApoyosSeleccionados()

                ' Work is only redone for a height change or for a row whose CALCULADO flag is not
                ' yet set, so an already calculated row is not calculated again.
                If esCambioDeAltura OrElse Not dtApoyosSeleccionados.Rows(indexApoyo).Item("CALCULADO") Then
                    apoyoSeleccionadoDR = apoyoClonado.GetDataTableApoyosSeleccionados().AsEnumerable().ElementAtOrDefault(indexApoyo)
                    If esCambioDeAltura Then
                        ' Finds the rows of the same family, denomination and armament whose
                        ' Altura Suelo_Cruceta reaches the required useful height, sorted
                        ' ascending. The first row is therefore the lowest that qualifies, and its
                        ' Archivo replaces the row's file. Decimal commas become dots so the
                        ' number parses inside the filter.
                        Dim drsSeleccion() = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("Tabla Seleccion", "Familia='" & apoyoSeleccionadoDR("Familia") & "' AND  Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & If(IsDBNull(apoyoSeleccionadoDR("Den armado")), "`Den armado` IS NULL", "`Den armado`='" & apoyoSeleccionadoDR("Den armado") & "'") & " AND `Altura Suelo_Cruceta`>=" & alturaUtilInicialApoyoElegido.ToString.Replace(",", "."), "Altura Suelo_Cruceta ASC")
                        apoyoSeleccionadoDR("Archivo") = drsSeleccion(0)("Archivo")
                    End If

                    ' CalcularApoyo's Boolean result chooses the path. On True, the row is marked
                    ' calculated and completed. On False, the Else branch further down drops the
                    ' row and makes the function return False.
                    If General.CalcularApoyo(apoyoSeleccionadoDR("Archivo"), apoyoClonado) Then
                        dtApoyosSeleccionados.Rows(indexApoyo).Item("CALCULADO") = True
                        If Not General.EsModoNL Then
                            Dim vectorPorcentajes() As Double = apoyoClonado.GetVectorPorcentajes()
                            dtApoyosSeleccionados.Rows(indexApoyo).Item("P1H") = vectorPorcentajes(0)
                            dtApoyosSeleccionados.Rows(indexApoyo).Item("P2H") = vectorPorcentajes(1)
                            dtApoyosSeleccionados.Rows(indexApoyo).Item("P3H") = vectorPorcentajes(2)
                            dtApoyosSeleccionados.Rows(indexApoyo).Item("P4HRC") = vectorPorcentajes(3)
                            dtApoyosSeleccionados.Rows(indexApoyo).Item("P4HRHT") = vectorPorcentajes(4)
                        End If
                        ' Each height lookup below sorts ascending, so index 0 picks the lowest
                        ' suitable height. On a height change, the combo's position picks a taller
                        ' entry from the same ordered list instead.
                        Dim index As Integer = If(esCambioDeAltura, CBAlturaApoyoElegido.SelectedIndex, 0)

                        Select Case apoyoSeleccionadoDR("Tipo de altura")
                            Case TIPOS_DE_ALTURA(0)

                                Dim extension As Double = If(Not IsDBNull(apoyoSeleccionadoDR("Extensión")), apoyoSeleccionadoDR("Extensión"), 0)
                                Dim altSueCr As Double

                                ' VB's And binds tighter than Or, so this reads (predominant 0 and
                                ' armament 3 or 4) or (predominant 1 and armament 3). These are
                                ' the cases where only one b is counted.
                                If apoyoClonado.GetIndexCircuitoPredominante = 0 And (apoyoClonado.GetIndexArmado = 3 Or apoyoClonado.GetIndexArmado = 4) Or (apoyoClonado.GetIndexCircuitoPredominante = 1 And apoyoClonado.GetIndexArmado = 3) Then
                                    altSueCr = alturaUtilInicialApoyoElegido + apoyoSeleccionadoDR("b") - extension
                                    pendiente = True
                                Else
                                    ' Turns the useful height into the minimum identifying height
                                    ' to look for. For example, height 10, b 1.5, extension 0.5
                                    ' and the first cross-arm suffix give 10 + 3 − 0.5 + 0.6 =
                                    ' 13.1.
                                    altSueCr = alturaUtilInicialApoyoElegido + 2 * apoyoSeleccionadoDR("b") - extension + If(apoyoSeleccionadoDR("Sufijo").ToString = MConfiguracion.SUFIJOS_CRUCETA(0), 0.6, 0)
                                    pendiente = False
                                End If

                                sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & "k=" & apoyoClonado.GetTextKTerreno & " AND " & "`Altura identificativa`>=" & altSueCr
                                DRsF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro.Replace(",", "."), "Altura identificativa ASC")
                                If pendiente Then
                                    ' Reverses the earlier conversion using the height that was
                                    ' actually found. For example, with 10, b 1.5 and extension
                                    ' 0.5, the minimum is 11, and a found height of 12 gives 12 +
                                    ' 0.5 − 1.5 = 11.
                                    apoyoSeleccionadoDR("Altura suelo_cruceta") = DRsF(index)("Altura identificativa") + extension - apoyoSeleccionadoDR("b")
                                Else
                                    ' For example, with the same inputs and the first suffix, a
                                    ' found height of 14 gives 14 + 0.5 − 3 − 0.6 = 10.9.
                                    apoyoSeleccionadoDR("Altura suelo_cruceta") = DRsF(index)("Altura identificativa") + extension - 2 * apoyoSeleccionadoDR("b") - If(apoyoSeleccionadoDR("Sufijo").ToString = MConfiguracion.SUFIJOS_CRUCETA(0), 0.6, 0)
                                End If

                                apoyoSeleccionadoDR("Altura Total") = DRsF(index)("Altura Total")
                            Case TIPOS_DE_ALTURA(1)
                                sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & "k=" & apoyoClonado.GetTextKTerreno & " AND " & "`Altura identificativa`>=" & alturaUtilInicialApoyoElegido
                                DRsF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro.Replace(",", "."), "Altura identificativa ASC")
                                apoyoSeleccionadoDR("Altura suelo_cruceta") = DRsF(index)("Altura identificativa")
                                apoyoSeleccionadoDR("Altura Fuste") = DRsF(index)("Altura Fuste")
                            Case Else
                                ' A single-block foundation is filtered by the terrain k. The
                                ' other branch is filtered by Sigma ADM, Alfa and the four-leg
                                ' foundation type from the clone's temporary data.
                                If apoyoSeleccionadoDR("Monol/4Patas") = MConfiguracion.TIPOS_SUJECION(0) Then
                                    sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & "k=" & apoyoClonado.GetTextKTerreno() & " AND " & "`Altura identificativa`>=" & alturaUtilInicialApoyoElegido
                                    DRsF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro.Replace(",", "."), "Altura identificativa ASC")
                                Else
                                    sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & _
                                        "`Sigma ADM`=" & apoyoClonado.GetSigmaTerreno & " AND " & _
                                        "Alfa=" & apoyoClonado.GetAlfaTerreno & " and " & _
                                        "`Altura identificativa`>=" & alturaUtilInicialApoyoElegido & " AND " & _
                                        "`Tipo 4p`='" & TIPOS_FUNDACION_4_PATAS(apoyoClonado.GetDatosTemporalesApoyoElegido().GetTipoFundacion4p()) & "'"
                                    DRsF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("F" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro.Replace(",", "."), "Altura identificativa ASC")
                                End If
                                apoyoSeleccionadoDR("Altura suelo_cruceta") = DRsF(index)("Altura identificativa")
                        End Select

                        ' The armament table is matched on denomination and armament type. Den
                        ' Armado is added to the filter only when the row has one.
                        sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND " & _
                            "Armado='" & apoyoSeleccionadoDR("Tipo Armado") & "' "
                        If Not IsDBNull(apoyoSeleccionadoDR("Den Armado")) Then sentenciaFiltro = sentenciaFiltro & " AND " & _
                            "`Den Armado`='" & apoyoSeleccionadoDR("Den Armado") & "'"

                        DRsPA = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PA" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro, "")

                        If DRsPA.Count > 0 Then

                            ' The profile lookup uses whichever height column matches the height
                            ' type, with the value just written above. Peso is therefore only set
                            ' when both the PA lookup and this lookup find a row.
                            sentenciaFiltro = "Denominación='" & apoyoSeleccionadoDR("Denominación") & "' AND "
                            Select Case apoyoSeleccionadoDR("Tipo de altura")
                                Case TIPOS_DE_ALTURA(0)
                                    sentenciaFiltro &= "`Altura total`=" & Str(apoyoSeleccionadoDR("Altura total")).Replace(",", ".")
                                Case TIPOS_DE_ALTURA(1)
                                    sentenciaFiltro &= "`Altura fuste`=" & Str(apoyoSeleccionadoDR("Altura fuste")).Replace(",", ".")
                                Case Else
                                    sentenciaFiltro &= "`Altura suelo_cruceta`=" & Str(apoyoSeleccionadoDR("Altura suelo_cruceta")).Replace(",", ".")
                            End Select

                            DRsPF = MSGBDElegirApoyos.EjecutarConsultaEnMemoria("PF" & apoyoSeleccionadoDR("Familia"), sentenciaFiltro, "")

                            If DRsPF.Count > 0 Then
                                apoyoSeleccionadoDR("Peso") = DRsPA(0)("Peso") + DRsPF(0)("Peso") 'Suma el peso de los perfiles de acero del apoyo sin los pap de la fundación y el peso del total de perfiles de fundación.
                                Dim a4p, b4p, c4p, h4p, Hp As Double
                                If apoyoSeleccionadoDR("MONOL/4PATAS") = MConfiguracion.TIPOS_SUJECION(0) Then
                                    ' The volume is am² × hm, for example am 1.2 and hm 2 give
                                    ' 2.88. The footprint is am².
                                    apoyoSeleccionadoDR("Excavación") = (DRsF(index)("am") ^ 2 * DRsF(index)("hm")) 'v = a^2 * h   
                                    apoyoSeleccionadoDR("Ocupación") = DRsF(index)("am") ^ 2
                                Else 'Fundacion de 4 patas
                                    ' Null dimensions leave the local at 0 and also write 0 back
                                    ' into the looked-up F row. The later copy steps then see 0
                                    ' for these five columns and copy it, rather than skipping
                                    ' them.
                                    If Not IsDBNull(DRsF(index)("b4p")) Then b4p = DRsF(index)("b4p") Else DRsF(index)("b4p") = 0
                                    If Not IsDBNull(DRsF(index)("a4p")) Then a4p = DRsF(index)("a4p") Else DRsF(index)("a4p") = 0
                                    If Not IsDBNull(DRsF(index)("h4p")) Then h4p = DRsF(index)("h4p") Else DRsF(index)("h4p") = 0
                                    If Not IsDBNull(DRsF(index)("Hp")) Then Hp = DRsF(index)("Hp") Else DRsF(index)("Hp") = 0
                                    If Not IsDBNull(DRsF(index)("c4p")) Then c4p = DRsF(index)("c4p") Else DRsF(index)("c4p") = 0
                                    Dim tipoFundacion4p As eTipoFundacion4p = eTipoFundacion4p.Normal
                                    If apoyoClonado.GetDatosTemporalesApoyoElegido IsNot Nothing Then
                                        tipoFundacion4p = apoyoClonado.GetDatosTemporalesApoyoElegido().GetTipoFundacion4p()
                                    End If
                                    Select Case tipoFundacion4p
                                        Case eTipoFundacion4p.Normal, eTipoFundacion4p.EJE_COLUMNA
                                            ' This is a frustum with square bases b² and a² (h/3 ×
                                            ' (b² + a² + ab)), plus a prism (Hp − h4p) × a², times
                                            ' four legs. For example, a 1, b 2, h4p 1 and Hp 3
                                            ' give (7/3 + 2) × 4 ≈ 17.33.
                                            apoyoSeleccionadoDR("Excavación") = (((b4p ^ 2 + a4p ^ 2 + Math.Sqrt(b4p ^ 2 * a4p ^ 2)) * (h4p / 3) + (Hp - h4p) * (a4p ^ 2)) * 4)
                                        Case Else
                                            ' The other types use round shapes with a and b as
                                            ' diameters: a cylinder π(Hp − h4p)a²/4 plus a
                                            ' truncated cone πh4p(a² + b² + ab)/12, times four
                                            ' legs.
                                            apoyoSeleccionadoDR("Excavación") = ((Math.PI * (Hp - h4p) * a4p ^ 2 / 4 + (a4p ^ 2 + b4p ^ 2 + a4p * b4p) * Math.PI * h4p / 12) * 4)
                                    End Select
                                    apoyoSeleccionadoDR("Ocupación") = (c4p + a4p) ^ 2
                                End If

                                ' Each foundation field below is copied from the chosen F row when
                                ' present. When it is null, the row's field is left as it was and
                                ' the F row gets 0 instead.
                                If Not IsDBNull(DRsF(index)("k")) Then
                                    apoyoSeleccionadoDR("k") = DRsF(index)("k")
                                Else
                                    DRsF(index)("k") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("hm")) Then
                                    apoyoSeleccionadoDR("hFm") = DRsF(index)("hm")
                                Else
                                    DRsF(index)("hm") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("am")) Then
                                    apoyoSeleccionadoDR("aFm") = CDbl(DRsF(index)("am"))
                                Else
                                    DRsF(index)("am") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("Sigma ADM")) Then
                                    apoyoSeleccionadoDR("SigmaF4p") = DRsF(index)("Sigma ADM")
                                Else
                                    DRsF(index)("Sigma ADM") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("Alfa")) Then
                                    apoyoSeleccionadoDR("AlfaF4p") = DRsF(index)("Alfa")
                                Else
                                    DRsF(index)("Alfa") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("Hp")) Then
                                    apoyoSeleccionadoDR("HF4p") = DRsF(index)("Hp")
                                Else
                                    DRsF(index)("Hp") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("h4p")) Then
                                    apoyoSeleccionadoDR("hmF4p") = DRsF(index)("h4p")
                                Else
                                    DRsF(index)("h4p") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("a4p")) Then
                                    apoyoSeleccionadoDR("aF4p") = DRsF(index)("a4p")
                                Else
                                    DRsF(index)("a4p") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("b4p")) Then
                                    apoyoSeleccionadoDR("bF4p") = DRsF(index)("b4p")
                                Else
                                    DRsF(index)("b4p") = 0
                                End If

                                If Not IsDBNull(DRsF(index)("c4p")) Then
                                    apoyoSeleccionadoDR("cF4p") = DRsF(index)("c4p")
                                Else
                                    DRsF(index)("c4p") = 0
                                End If
                            End If
                        End If
                    Else
                        ' This is the failure path. The row is removed, and the family,
                        ' denomination, armament and height controls are reloaded from the support
                        ' that was initially clicked, which then becomes the selected index again.
                        MsgBox(String.Format("El apoyo con denominación {0}  no cumple los requisitos.", apoyoClonado.GetDenominacionApoyoSeleccionado(indexApoyo)), MsgBoxStyle.Critical, "Error en seleccionar apoyo")
                        dtApoyosSeleccionados.Rows.RemoveAt(indexApoyo)

                        CargarDistinctFamiliaApoyoElegido(apoyoSeleccionadoInicialDR("Familia"))
                        CargarDistinctDenominacionApoyoElegido(apoyoSeleccionadoInicialDR("Denominación"))
                        If Not IsDBNull(apoyoSeleccionadoInicialDR("Den armado")) Then
                            CargarDistinctDenArmadoApoyoElegido(apoyoSeleccionadoInicialDR("Den armado"), True)
                        Else
                            CBDenomArmadoApElegido.Items.Clear()
                            CBDenomArmadoApElegido.Enabled = False
                        End If
                        ActualizarAlturaYTipoCrucetaApoyoElegido(apoyoSeleccionadoInicialDR)
                        apoyoClonado.SetIndexApoyoSeleccionado(apoyoClonado.GetDataTableApoyosSeleccionados().Rows.IndexOf(apoyoSeleccionadoInicialDR))
                        VerificarApoyoSeleccionado = False
                    End If
                End If
                dtApoyosSeleccionados = Nothing
                ' The clone's selected index moves to the new row only on success. On failure it
                ' was already set back to the initial row above.
                If VerificarApoyoSeleccionado Then apoyoClonado.SetIndexApoyoSeleccionado(indexApoyo)
            End If
        End If
    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        ' AndAlso stops at the first failing check, so later checks and their messages do not run.
        ' Setting DialogResult to OK closes the modal form only after Guardar succeeds.
        If VerificarNumeroDeCables() AndAlso VerificarCablesMismoTipo() AndAlso VerificarPuntosCablesAbaniqueo() AndAlso VerificarAngulos() Then
            If Guardar() Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("Apoyo seleccionado no cumple los requisitos !", MsgBoxStyle.Critical, "Apoyo no válido")
            End If
        End If
    End Sub

    Private Function VerificarPuntosCablesAbaniqueo() As Boolean
        VerificarPuntosCablesAbaniqueo = True
        Dim vectorPuntos() As Integer = Nothing
        ' The check runs only when Cancel does not have focus, sections do not need recalculating,
        ' and a next support exists. Otherwise the result stays True.
        If Not BCancelar.Focused AndAlso Not General.GetHayQueCalcularCantones AndAlso apoyoSig IsNot Nothing Then

            ' The upper bound is evaluated once, while the flag is still True. CInt(True) is −1,
            ' so the And leaves the bound at count − 1 and the loop covers one grid row per cable
            ' point. A count of 0 runs no iterations.
            For i As Integer = 0 To (apoyoClonado.GetVectorPuntosCable.Count - 1) And CInt(VerificarPuntosCablesAbaniqueo)
                Dim puntoCable As Integer = DGVAbaniqueoAutomatico.Rows(i).Cells(1).Value
                ' A point of 0 means no point is assigned and is skipped. Non-zero points are
                ' collected without repeats, and a repeat clears the flag while the loop goes on.
                If puntoCable <> 0 Then
                    If vectorPuntos Is Nothing Then
                        ReDim vectorPuntos(0)
                        vectorPuntos(vectorPuntos.Count - 1) = puntoCable
                    Else
                        If Array.IndexOf(vectorPuntos, puntoCable) = -1 Then
                            ReDim Preserve vectorPuntos(vectorPuntos.Count)
                            vectorPuntos(vectorPuntos.Count - 1) = puntoCable
                        Else
                            VerificarPuntosCablesAbaniqueo = False
                        End If
                    End If
                End If
            Next

            ' The distinct assigned points must number exactly the total cables. For example, with
            ' 3 cables, points 1, 2, 0, 3 pass, while 1, 1, 2 fail on the repeat and also on the
            ' count of two.
            If (vectorPuntos Is Nothing OrElse vectorPuntos.Count <> General.GetDatosGenerales.GetTotalCables()) Then
                VerificarPuntosCablesAbaniqueo = False
            End If

            If Not VerificarPuntosCablesAbaniqueo Then
                MsgBox("El abaniqueo de los puntos cables no están bien seleccionados.", MsgBoxStyle.Critical, "Error en abaniqueo")
            End If
        End If
    End Function
End Class
