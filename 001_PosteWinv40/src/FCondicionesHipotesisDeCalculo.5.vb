' Drives a dialog of per-zone, per-hypothesis input fields arranged in four tabs of TaBZonas, each
' holding group boxes with a checkbox and text boxes. Ticking a checkbox shows or hides the rest
' of its group, and changing tab moves the caret into that zone's first temperature box. Key
' filters let only digits, a decimal comma and, for temperature boxes, a minus sign reach the
' text; on Leave, a non-numeric value is rejected. The Leave handler and the Deselecting handler
' share the desSelTab flag, so a rejected value keeps the user on the current tab. Accepting calls
' Guardar before returning OK, and Load and FormClosing run the fade effects.
Option Compare Text
Partial Public Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves first and only then sets DialogResult, because on a dialog shown modally, setting
    ''' DialogResult to OK ends the dialog; reversing the two steps could close it before Guardar
    ''' runs.
    ''' </summary>
    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        Guardar()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Makes every control in GB except CB visible when CB is checked and hidden when it is not, so
    ''' an unticked hypothesis shows only its own checkbox. The ByRef parameters are never
    ''' reassigned here.
    ''' </summary>
    Private Sub VisibilidadCondicionHipotesis(ByRef GB As GroupBox, ByRef CB As CheckBox)
        ' Only GB's direct children are visited. A nested container is shown or hidden as a whole;
        ' its own children keep their individual Visible values.
        For Each c In GB.Controls
            ' CB is skipped so it stays visible even when unchecked; otherwise the user could no
            ' longer tick it again.
            If (Not c Is CB) Then
                ' c is typed Object here, so Visible is reached through late binding and is
                ' resolved at run time, not at compile time.
                c.visible = CB.Checked
            End If
        Next
    End Sub

    ''' <summary>
    ''' One handler serves every hypothesis checkbox of every zone. It runs only when Checked
    ''' changes, so the visibility a group has when the form opens is not set here.
    ''' </summary>
    Private Sub CambiarVisibilidad(sender As Object, e As EventArgs) Handles CBZAFLH2.CheckedChanged, CBZAFLH1.CheckedChanged, CBZAFLH3.CheckedChanged, CBZAFLH4.CheckedChanged,
                                                                            CBZAANH2.CheckedChanged, CBZAANH1.CheckedChanged, CBZAANH3.CheckedChanged, CBZAANH4.CheckedChanged,
                                                                            CBZAAMH2.CheckedChanged, CBZAAMH1.CheckedChanged, CBZAAMH3.CheckedChanged, CBZAAMH4.CheckedChanged,
                                                                            CBZASH2.CheckedChanged, CBZASH1.CheckedChanged, CBZASH3.CheckedChanged, CBZASH4.CheckedChanged,
                                                                            CBZBFLH2.CheckedChanged, CBZBFLH1.CheckedChanged, CBZBFLH3.CheckedChanged, CBZBFLH4.CheckedChanged,
                                                                            CBZBANH2.CheckedChanged, CBZBANH1.CheckedChanged, CBZBANH3.CheckedChanged, CBZBANH4.CheckedChanged,
                                                                            CBZBAMH2.CheckedChanged, CBZBAMH1.CheckedChanged, CBZBAMH3.CheckedChanged, CBZBAMH4.CheckedChanged,
                                                                            CBZBSH2.CheckedChanged, CBZBSH1.CheckedChanged, CBZBSH3.CheckedChanged, CBZBSH4.CheckedChanged,
                                                                            CBZCFLH2.CheckedChanged, CBZCFLH1.CheckedChanged, CBZCFLH3.CheckedChanged, CBZCFLH4.CheckedChanged,
                                                                            CBZCANH2.CheckedChanged, CBZCANH1.CheckedChanged, CBZCANH3.CheckedChanged, CBZCANH4.CheckedChanged,
                                                                            CBZCAMH2.CheckedChanged, CBZCAMH1.CheckedChanged, CBZCAMH3.CheckedChanged, CBZCAMH4.CheckedChanged,
                                                                            CBZCSH2.CheckedChanged, CBZCSH1.CheckedChanged, CBZCSH3.CheckedChanged, CBZCSH4.CheckedChanged,
                                                                            CBZUFLH2.CheckedChanged, CBZUFLH1.CheckedChanged, CBZUFLH3.CheckedChanged, CBZUFLH4.CheckedChanged,
                                                                            CBZUANH2.CheckedChanged, CBZUANH1.CheckedChanged, CBZUANH3.CheckedChanged, CBZUANH4.CheckedChanged,
                                                                            CBZUAMH2.CheckedChanged, CBZUAMH1.CheckedChanged, CBZUAMH3.CheckedChanged, CBZUAMH4.CheckedChanged,
                                                                            CBZUSH2.CheckedChanged, CBZUSH1.CheckedChanged, CBZUSH3.CheckedChanged, CBZUSH4.CheckedChanged
        ' sender is late-bound, and its Parent is converted to GroupBox at run time. Every
        ' checkbox listed above must therefore sit directly inside a GroupBox, or the conversion
        ' throws when the box is ticked.
        VisibilidadCondicionHipotesis(sender.parent, sender)
    End Sub

    ''' <summary>
    ''' Puts the caret in the first temperature box of the tab just selected and selects its text,
    ''' so typing replaces the old value at once.
    ''' </summary>
    Private Sub TBZonas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TaBZonas.SelectedIndexChanged
        ' Indices 0, 1 and 2 map to the A, B and C boxes.
        Select Case TaBZonas.SelectedIndex
            Case 0
                TBZASH1T.Focus()
                TBZASH1T.SelectAll()
            Case 1
                TBZBSH1T.Focus()
                TBZBSH1T.SelectAll()
            Case 2
                TBZCSH1T.Focus()
                TBZCSH1T.SelectAll()
            ' Index 3 lands here, and so does any other index, including -1 when no tab is
            ' selected; all of them go to the U zone box.
            Case Else
                TBZUSH1T.Focus()
                TBZUSH1T.SelectAll()
        End Select
    End Sub

    ''' <summary>
    ''' Key filter for the non-temperature boxes of all zones and hypotheses. It works on single
    ''' characters only, so it cannot stop a second comma, and it does not see text set in code; the
    ''' Leave check in ValidarNumerico catches such values.
    ''' </summary>
    Private Sub ValidarCaracter(sender As Object, e As KeyPressEventArgs) Handles TBZAFLH1H.KeyPress, TBZAFLH1V.KeyPress, TBZAFLH2H.KeyPress, TBZAFLH2V.KeyPress, TBZAFLH3H.KeyPress, TBZAFLH3V.KeyPress, TBZAFLH3Cond.KeyPress, TBZAFLH3HT.KeyPress, TBZAFLH4H.KeyPress, TBZAFLH4V.KeyPress, TBZAFLH4Cond.KeyPress, TBZAFLH4HT.KeyPress,
                                                                                TBZAANH1H.KeyPress, TBZAANH1V.KeyPress, TBZAANH2H.KeyPress, TBZAANH2V.KeyPress, TBZAANH3H.KeyPress, TBZAANH3V.KeyPress, TBZAANH3Cond.KeyPress, TBZAANH3HT.KeyPress, TBZAANH4H.KeyPress, TBZAANH4V.KeyPress, TBZAANH4Cond.KeyPress, TBZAANH4HT.KeyPress,
                                                                                TBZAAMH1H.KeyPress, TBZAAMH1V.KeyPress, TBZAAMH2H.KeyPress, TBZAAMH2V.KeyPress, TBZAAMH3H.KeyPress, TBZAAMH3V.KeyPress, TBZAAMH3Cond.KeyPress, TBZAAMH3HT.KeyPress, TBZAAMH4H.KeyPress, TBZAAMH4V.KeyPress, TBZAAMH4Cond.KeyPress, TBZAAMH4HT.KeyPress,
                                                                                TBZASH1H.KeyPress, TBZASH1V.KeyPress, TBZASH2H.KeyPress, TBZASH2V.KeyPress, TBZASH3H.KeyPress, TBZASH3V.KeyPress, TBZASH3Cond.KeyPress, TBZASH3HT.KeyPress, TBZASH4H.KeyPress, TBZASH4V.KeyPress, TBZASH4Cond.KeyPress, TBZASH4HT.KeyPress,
                                                                                TBZBFLH1H.KeyPress, TBZBFLH1V.KeyPress, TBZBFLH2H.KeyPress, TBZBFLH2V.KeyPress, TBZBFLH3H.KeyPress, TBZBFLH3V.KeyPress, TBZBFLH3Cond.KeyPress, TBZBFLH3HT.KeyPress, TBZBFLH4H.KeyPress, TBZBFLH4V.KeyPress, TBZBFLH4Cond.KeyPress, TBZBFLH4HT.KeyPress,
                                                                                TBZBANH1H.KeyPress, TBZBANH1V.KeyPress, TBZBANH2H.KeyPress, TBZBANH2V.KeyPress, TBZBANH3H.KeyPress, TBZBANH3V.KeyPress, TBZBANH3Cond.KeyPress, TBZBANH3HT.KeyPress, TBZBANH4H.KeyPress, TBZBANH4V.KeyPress, TBZBANH4Cond.KeyPress, TBZBANH4HT.KeyPress,
                                                                                TBZBAMH1H.KeyPress, TBZBAMH1V.KeyPress, TBZBAMH2H.KeyPress, TBZBAMH2V.KeyPress, TBZBAMH3H.KeyPress, TBZBAMH3V.KeyPress, TBZBAMH3Cond.KeyPress, TBZBAMH3HT.KeyPress, TBZBAMH4H.KeyPress, TBZBAMH4V.KeyPress, TBZBAMH4Cond.KeyPress, TBZBAMH4HT.KeyPress,
                                                                                TBZBSH1H.KeyPress, TBZBSH1V.KeyPress, TBZBSH2H.KeyPress, TBZBSH2V.KeyPress, TBZBSH3H.KeyPress, TBZBSH3V.KeyPress, TBZBSH3Cond.KeyPress, TBZBSH3HT.KeyPress, TBZBSH4H.KeyPress, TBZBSH4V.KeyPress, TBZBSH4Cond.KeyPress, TBZBSH4HT.KeyPress,
                                                                                TBZCFLH1H.KeyPress, TBZCFLH1V.KeyPress, TBZCFLH2H.KeyPress, TBZCFLH2V.KeyPress, TBZCFLH3H.KeyPress, TBZCFLH3V.KeyPress, TBZCFLH3Cond.KeyPress, TBZCFLH3HT.KeyPress, TBZCFLH4H.KeyPress, TBZCFLH4V.KeyPress, TBZCFLH4Cond.KeyPress, TBZCFLH4HT.KeyPress,
                                                                                TBZCANH1H.KeyPress, TBZCANH1V.KeyPress, TBZCANH2H.KeyPress, TBZCANH2V.KeyPress, TBZCANH3H.KeyPress, TBZCANH3V.KeyPress, TBZCANH3Cond.KeyPress, TBZCANH3HT.KeyPress, TBZCANH4H.KeyPress, TBZCANH4V.KeyPress, TBZCANH4Cond.KeyPress, TBZCANH4HT.KeyPress,
                                                                                TBZCAMH1H.KeyPress, TBZCAMH1V.KeyPress, TBZCAMH2H.KeyPress, TBZCAMH2V.KeyPress, TBZCAMH3H.KeyPress, TBZCAMH3V.KeyPress, TBZCAMH3Cond.KeyPress, TBZCAMH3HT.KeyPress, TBZCAMH4H.KeyPress, TBZCAMH4V.KeyPress, TBZCAMH4Cond.KeyPress, TBZCAMH4HT.KeyPress,
                                                                                TBZCSH1H.KeyPress, TBZCSH1V.KeyPress, TBZCSH2H.KeyPress, TBZCSH2V.KeyPress, TBZCSH3H.KeyPress, TBZCSH3V.KeyPress, TBZCSH3Cond.KeyPress, TBZCSH3HT.KeyPress, TBZCSH4H.KeyPress, TBZCSH4V.KeyPress, TBZCSH4Cond.KeyPress, TBZCSH4HT.KeyPress,
                                                                                TBZUFLH1H.KeyPress, TBZUFLH1V.KeyPress, TBZUFLH2H.KeyPress, TBZUFLH2V.KeyPress, TBZUFLH3H.KeyPress, TBZUFLH3V.KeyPress, TBZUFLH3Cond.KeyPress, TBZUFLH3HT.KeyPress, TBZUFLH4H.KeyPress, TBZUFLH4V.KeyPress, TBZUFLH4Cond.KeyPress, TBZUFLH4HT.KeyPress,
                                                                                TBZUANH1H.KeyPress, TBZUANH1V.KeyPress, TBZUANH2H.KeyPress, TBZUANH2V.KeyPress, TBZUANH3H.KeyPress, TBZUANH3V.KeyPress, TBZUANH3Cond.KeyPress, TBZUANH3HT.KeyPress, TBZUANH4H.KeyPress, TBZUANH4V.KeyPress, TBZUANH4Cond.KeyPress, TBZUANH4HT.KeyPress,
                                                                                TBZUAMH1H.KeyPress, TBZUAMH1V.KeyPress, TBZUAMH2H.KeyPress, TBZUAMH2V.KeyPress, TBZUAMH3H.KeyPress, TBZUAMH3V.KeyPress, TBZUAMH3Cond.KeyPress, TBZUAMH3HT.KeyPress, TBZUAMH4H.KeyPress, TBZUAMH4V.KeyPress, TBZUAMH4Cond.KeyPress, TBZUAMH4HT.KeyPress,
                                                                                TBZUSH1H.KeyPress, TBZUSH1V.KeyPress, TBZUSH2H.KeyPress, TBZUSH2V.KeyPress, TBZUSH3H.KeyPress, TBZUSH3V.KeyPress, TBZUSH3Cond.KeyPress, TBZUSH3HT.KeyPress, TBZUSH4H.KeyPress, TBZUSH4V.KeyPress, TBZUSH4Cond.KeyPress, TBZUSH4HT.KeyPress
        ' A typed point is rewritten in the event to a comma before the box receives it, so either
        ' key enters a comma as the decimal mark.
        If (e.KeyChar = ".") Then
            e.KeyChar = ","
        ElseIf (Not e.KeyChar = "," AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar)) Then
            ' Handled = True drops the key, so the character never reaches the text box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as ValidarCaracter, but for the temperature boxes, where a minus sign is also
    ''' allowed because temperatures can be below zero.
    ''' </summary>
    Private Sub ValidarCaracterTemperatura(sender As Object, e As KeyPressEventArgs) Handles TBZAFLH1T.KeyPress, TBZAFLH2T.KeyPress, TBZAFLH3T.KeyPress, TBZAFLH4T.KeyPress,
                                                                                             TBZAANH1T.KeyPress, TBZAANH2T.KeyPress, TBZAANH3T.KeyPress, TBZAANH4T.KeyPress,
                                                                                             TBZAAMH1T.KeyPress, TBZAAMH2T.KeyPress, TBZAAMH3T.KeyPress, TBZAAMH4T.KeyPress,
                                                                                             TBZASH1T.KeyPress, TBZASH2T.KeyPress, TBZASH3T.KeyPress, TBZASH4T.KeyPress,
                                                                                             TBZBFLH1T.KeyPress, TBZBFLH2T.KeyPress, TBZBFLH3T.KeyPress, TBZBFLH4T.KeyPress,
                                                                                             TBZBANH1T.KeyPress, TBZBANH2T.KeyPress, TBZBANH3T.KeyPress, TBZBANH4T.KeyPress,
                                                                                             TBZBAMH1T.KeyPress, TBZBAMH2T.KeyPress, TBZBAMH3T.KeyPress, TBZBAMH4T.KeyPress,
                                                                                             TBZBSH1T.KeyPress, TBZBSH2T.KeyPress, TBZBSH3T.KeyPress, TBZBSH4T.KeyPress,
                                                                                             TBZCFLH1T.KeyPress, TBZCFLH2T.KeyPress, TBZCFLH3T.KeyPress, TBZCFLH4T.KeyPress,
                                                                                             TBZCANH1T.KeyPress, TBZCANH2T.KeyPress, TBZCANH3T.KeyPress, TBZCANH4T.KeyPress,
                                                                                             TBZCAMH1T.KeyPress, TBZCAMH2T.KeyPress, TBZCAMH3T.KeyPress, TBZCAMH4T.KeyPress,
                                                                                             TBZCSH1T.KeyPress, TBZCSH2T.KeyPress, TBZCSH3T.KeyPress, TBZCSH4T.KeyPress,
                                                                                             TBZUFLH1T.KeyPress, TBZUFLH2T.KeyPress, TBZUFLH3T.KeyPress, TBZUFLH4T.KeyPress,
                                                                                             TBZUANH1T.KeyPress, TBZUANH2T.KeyPress, TBZUANH3T.KeyPress, TBZUANH4T.KeyPress,
                                                                                             TBZUAMH1T.KeyPress, TBZUAMH2T.KeyPress, TBZUAMH3T.KeyPress, TBZUAMH4T.KeyPress,
                                                                                             TBZUSH1T.KeyPress, TBZUSH2T.KeyPress, TBZUSH3T.KeyPress, TBZUSH4T.KeyPress
        ' A point is again turned into a comma, so temperature and other boxes accept the same
        ' decimal entry.
        If (e.KeyChar = ".") Then
            e.KeyChar = ","
        ElseIf (Not e.KeyChar = "," AndAlso Not e.KeyChar = "-" AndAlso Not e.KeyChar = vbBack AndAlso Not Char.IsNumber(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leave check shared by every box filtered above, temperature boxes included. It is the last
    ''' line of input checking on this form, and it also sets desSelTab, which TBZonas_Deselecting
    ''' reads.
    ''' </summary>
    Private Sub ValidarNumerico(sender As Object, e As EventArgs) Handles TBZAFLH1H.Leave, TBZAFLH1V.Leave, TBZAFLH2H.Leave, TBZAFLH2V.Leave, TBZAFLH3H.Leave, TBZAFLH3V.Leave, TBZAFLH3Cond.Leave, TBZAFLH3HT.Leave, TBZAFLH4H.Leave, TBZAFLH4V.Leave, TBZAFLH4Cond.Leave, TBZAFLH4HT.Leave,
                                                                        TBZAANH1H.Leave, TBZAANH1V.Leave, TBZAANH2H.Leave, TBZAANH2V.Leave, TBZAANH3H.Leave, TBZAANH3V.Leave, TBZAANH3Cond.Leave, TBZAANH3HT.Leave, TBZAANH4H.Leave, TBZAANH4V.Leave, TBZAANH4Cond.Leave, TBZAANH4HT.Leave,
                                                                        TBZAAMH1H.Leave, TBZAAMH1V.Leave, TBZAAMH2H.Leave, TBZAAMH2V.Leave, TBZAAMH3H.Leave, TBZAAMH3V.Leave, TBZAAMH3Cond.Leave, TBZAAMH3HT.Leave, TBZAAMH4H.Leave, TBZAAMH4V.Leave, TBZAAMH4Cond.Leave, TBZAAMH4HT.Leave,
                                                                        TBZASH1H.Leave, TBZASH1V.Leave, TBZASH2H.Leave, TBZASH2V.Leave, TBZASH3H.Leave, TBZASH3V.Leave, TBZASH3Cond.Leave, TBZASH3HT.Leave, TBZASH4H.Leave, TBZASH4V.Leave, TBZASH4Cond.Leave, TBZASH4HT.Leave,
                                                                        TBZBFLH1H.Leave, TBZBFLH1V.Leave, TBZBFLH2H.Leave, TBZBFLH2V.Leave, TBZBFLH3H.Leave, TBZBFLH3V.Leave, TBZBFLH3Cond.Leave, TBZBFLH3HT.Leave, TBZBFLH4H.Leave, TBZBFLH4V.Leave, TBZBFLH4Cond.Leave, TBZBFLH4HT.Leave,
                                                                        TBZBANH1H.Leave, TBZBANH1V.Leave, TBZBANH2H.Leave, TBZBANH2V.Leave, TBZBANH3H.Leave, TBZBANH3V.Leave, TBZBANH3Cond.Leave, TBZBANH3HT.Leave, TBZBANH4H.Leave, TBZBANH4V.Leave, TBZBANH4Cond.Leave, TBZBANH4HT.Leave,
                                                                        TBZBAMH1H.Leave, TBZBAMH1V.Leave, TBZBAMH2H.Leave, TBZBAMH2V.Leave, TBZBAMH3H.Leave, TBZBAMH3V.Leave, TBZBAMH3Cond.Leave, TBZBAMH3HT.Leave, TBZBAMH4H.Leave, TBZBAMH4V.Leave, TBZBAMH4Cond.Leave, TBZBAMH4HT.Leave,
                                                                        TBZBSH1H.Leave, TBZBSH1V.Leave, TBZBSH2H.Leave, TBZBSH2V.Leave, TBZBSH3H.Leave, TBZBSH3V.Leave, TBZBSH3Cond.Leave, TBZBSH3HT.Leave, TBZBSH4H.Leave, TBZBSH4V.Leave, TBZBSH4Cond.Leave, TBZBSH4HT.Leave,
                                                                        TBZCFLH1H.Leave, TBZCFLH1V.Leave, TBZCFLH2H.Leave, TBZCFLH2V.Leave, TBZCFLH3H.Leave, TBZCFLH3V.Leave, TBZCFLH3Cond.Leave, TBZCFLH3HT.Leave, TBZCFLH4H.Leave, TBZCFLH4V.Leave, TBZCFLH4Cond.Leave, TBZCFLH4HT.Leave,
                                                                        TBZCANH1H.Leave, TBZCANH1V.Leave, TBZCANH2H.Leave, TBZCANH2V.Leave, TBZCANH3H.Leave, TBZCANH3V.Leave, TBZCANH3Cond.Leave, TBZCANH3HT.Leave, TBZCANH4H.Leave, TBZCANH4V.Leave, TBZCANH4Cond.Leave, TBZCANH4HT.Leave,
                                                                        TBZCAMH1H.Leave, TBZCAMH1V.Leave, TBZCAMH2H.Leave, TBZCAMH2V.Leave, TBZCAMH3H.Leave, TBZCAMH3V.Leave, TBZCAMH3Cond.Leave, TBZCAMH3HT.Leave, TBZCAMH4H.Leave, TBZCAMH4V.Leave, TBZCAMH4Cond.Leave, TBZCAMH4HT.Leave,
                                                                        TBZCSH1H.Leave, TBZCSH1V.Leave, TBZCSH2H.Leave, TBZCSH2V.Leave, TBZCSH3H.Leave, TBZCSH3V.Leave, TBZCSH3Cond.Leave, TBZCSH3HT.Leave, TBZCSH4H.Leave, TBZCSH4V.Leave, TBZCSH4Cond.Leave, TBZCSH4HT.Leave,
                                                                        TBZUFLH1H.Leave, TBZUFLH1V.Leave, TBZUFLH2H.Leave, TBZUFLH2V.Leave, TBZUFLH3H.Leave, TBZUFLH3V.Leave, TBZUFLH3Cond.Leave, TBZUFLH3HT.Leave, TBZUFLH4H.Leave, TBZUFLH4V.Leave, TBZUFLH4Cond.Leave, TBZUFLH4HT.Leave,
                                                                        TBZUANH1H.Leave, TBZUANH1V.Leave, TBZUANH2H.Leave, TBZUANH2V.Leave, TBZUANH3H.Leave, TBZUANH3V.Leave, TBZUANH3Cond.Leave, TBZUANH3HT.Leave, TBZUANH4H.Leave, TBZUANH4V.Leave, TBZUANH4Cond.Leave, TBZUANH4HT.Leave,
                                                                        TBZUAMH1H.Leave, TBZUAMH1V.Leave, TBZUAMH2H.Leave, TBZUAMH2V.Leave, TBZUAMH3H.Leave, TBZUAMH3V.Leave, TBZUAMH3Cond.Leave, TBZUAMH3HT.Leave, TBZUAMH4H.Leave, TBZUAMH4V.Leave, TBZUAMH4Cond.Leave, TBZUAMH4HT.Leave,
                                                                        TBZUSH1H.Leave, TBZUSH1V.Leave, TBZUSH2H.Leave, TBZUSH2V.Leave, TBZUSH3H.Leave, TBZUSH3V.Leave, TBZUSH3Cond.Leave, TBZUSH3HT.Leave, TBZUSH4H.Leave, TBZUSH4V.Leave, TBZUSH4Cond.Leave, TBZUSH4HT.Leave,
                                                                        TBZAFLH1T.Leave, TBZAFLH2T.Leave, TBZAFLH3T.Leave, TBZAFLH4T.Leave,
                                                                        TBZAANH1T.Leave, TBZAANH2T.Leave, TBZAANH3T.Leave, TBZAANH4T.Leave,
                                                                        TBZAAMH1T.Leave, TBZAAMH2T.Leave, TBZAAMH3T.Leave, TBZAAMH4T.Leave,
                                                                        TBZASH1T.Leave, TBZASH2T.Leave, TBZASH3T.Leave, TBZASH4T.Leave,
                                                                        TBZBFLH1T.Leave, TBZBFLH2T.Leave, TBZBFLH3T.Leave, TBZBFLH4T.Leave,
                                                                        TBZBANH1T.Leave, TBZBANH2T.Leave, TBZBANH3T.Leave, TBZBANH4T.Leave,
                                                                        TBZBAMH1T.Leave, TBZBAMH2T.Leave, TBZBAMH3T.Leave, TBZBAMH4T.Leave,
                                                                        TBZBSH1T.Leave, TBZBSH2T.Leave, TBZBSH3T.Leave, TBZBSH4T.Leave,
                                                                        TBZCFLH1T.Leave, TBZCFLH2T.Leave, TBZCFLH3T.Leave, TBZCFLH4T.Leave,
                                                                        TBZCANH1T.Leave, TBZCANH2T.Leave, TBZCANH3T.Leave, TBZCANH4T.Leave,
                                                                        TBZCAMH1T.Leave, TBZCAMH2T.Leave, TBZCAMH3T.Leave, TBZCAMH4T.Leave,
                                                                        TBZCSH1T.Leave, TBZCSH2T.Leave, TBZCSH3T.Leave, TBZCSH4T.Leave,
                                                                        TBZUFLH1T.Leave, TBZUFLH2T.Leave, TBZUFLH3T.Leave, TBZUFLH4T.Leave,
                                                                        TBZUANH1T.Leave, TBZUANH2T.Leave, TBZUANH3T.Leave, TBZUANH4T.Leave,
                                                                        TBZUAMH1T.Leave, TBZUAMH2T.Leave, TBZUAMH3T.Leave, TBZUAMH4T.Leave,
                                                                        TBZUSH1T.Leave, TBZUSH2T.Leave, TBZUSH3T.Leave, TBZUSH4T.Leave

        ' Skipped while BCancelar has focus, so a bad value does not keep the user from
        ' cancelling. IsNumeric returns False for empty text, so clearing a box also counts as
        ' invalid.
        If (Not BCancelar.Focused AndAlso Not IsNumeric(sender.Text)) Then
            ' Style 0 + 16 means an OK button only plus the critical (stop) icon.
            MsgBox("El campo modificado no admite dicho valor, introduce un valor numérico.", 0 + 16, "Valor inválido")
            ' Focus goes back to the offending box and its text is selected, so the user can
            ' overwrite it at once.
            sender.focus()
            sender.selectAll()
            ' Tells TBZonas_Deselecting to cancel the next tab change. This only works if Leave
            ' has already run when the tab control starts deselecting the current tab.
            desSelTab = True
        Else
            ' A valid value clears any flag left over, so an earlier rejection cannot block a
            ' later, legitimate tab change.
            desSelTab = False
        End If
    End Sub

    ''' <summary>
    ''' Cancels leaving the current tab after a rejected value, so the refocused box stays on
    ''' screen.
    ''' </summary>
    Private Sub TBZonas_Deselecting(sender As Object, e As TabControlCancelEventArgs) Handles TaBZonas.Deselecting
        If (desSelTab) Then
            ' The flag is used up on the spot, so one rejection blocks only one tab change; the
            ' next attempt depends on the next Leave check.
            desSelTab = False
            ' Cancel = True keeps the current tab selected.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on each Load event of this form, whatever the handler's name suggests.
    ''' </summary>
    Private Sub FHipotesisCalculoApoyos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' esPrimeraVez limits EscalarFormulario to the first Load while the flag is True; after it
        ' is cleared, later Loads skip scaling but still fade in.
        If (esPrimeraVez) Then
            EscalarFormulario(Me)
            esPrimeraVez = False
        End If
        ' The fade-in runs on every Load, outside the first-time guard.
        FormFade(Me, "in")
    End Sub

    ''' <summary>
    ''' Runs on every closing request, whether it comes from BAceptar, a cancel or the window's
    ''' close box.
    ''' </summary>
    Private Sub FCondicionesHipotesisDeCalculo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Fades the form out before it closes; e.Cancel is not examined, so the fade runs even if
        ' another handler cancels the close.
        FormFade(Me, "out")
    End Sub
End Class
