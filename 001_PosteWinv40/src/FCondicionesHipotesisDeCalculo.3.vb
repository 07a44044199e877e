Partial Public Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every stored hypothesis value into its control and writes nothing back. hipotesis
    ''' must be set, and each zone list (A, B, C, U) must hold at least four entries, indices 0 to
    ''' 3. Otherwise indexing throws partway through, leaving the controls already filled with new
    ''' values and the rest with their old ones.
    ''' </summary>
    Private Sub Cargar()
        ' Each control name is the zone letter, then a case tag, then the condition number. The
        ' case tag maps to the list index: S is 0, AM is 1, AN is 2, FL is 3. CB controls take
        ' GetActivo. TB controls take the getter matching their suffix: T, V, H, HT or Cond.
        CBZASH1.Checked = hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H.GetActivo
        ' A value that is not a string goes through Visual Basic's implicit conversion when
        ' assigned to Text. That conversion formats with the current culture, so text read back
        ' from these boxes carries that culture's decimal separator.
        TBZASH1T.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H.GetTemperatura
        ' Inside each condition the check box is written before its text boxes. A CheckedChanged
        ' handler on CBZASH1 that reads TBZASH1T or TBZASH1V therefore sees the text from before
        ' this call, because those boxes are only filled by this line and the next one.
        TBZASH1V.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H.GetViento
        TBZASH1H.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H.GetHielo
        ' Setting Checked raises CheckedChanged only when the value actually changes, while
        ' setting Text raises TextChanged. Any handler attached to these controls therefore runs
        ' while the form is loading, before later boxes are filled.
        CBZASH2.Checked = hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H.GetActivo
        ' Condition 2 writes four controls, like condition 1, while conditions 3 and 4 write six
        ' each. Every case block therefore writes 4 + 4 + 6 + 6 = 20 values, the sixteen blocks
        ' write 320, and the final option brings the total to 321 values per call, besides the
        ' Enabled assignments.
        TBZASH2T.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H.GetTemperatura
        TBZASH2V.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H.GetViento
        TBZASH2H.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H.GetHielo
        ' The chain from hipotesis down to the condition getter is spelled out again on every line
        ' rather than held in a local. Each line reads what the chain yields at that moment. If a
        ' handler fired by an earlier assignment changes the stored hypotheses, later lines show
        ' the changed data while earlier controls keep what they were given.
        CBZASH3.Checked = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetActivo
        TBZASH3T.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetTemperatura
        TBZASH3V.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetViento
        TBZASH3H.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetHielo
        ' Only conditions 3 and 4 have HT and Cond boxes. Conditions 1 and 2 carry temperature,
        ' wind and ice alone, so a getter added to them needs a new control in every block.
        TBZASH3HT.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetHT
        TBZASH3Cond.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H.GetCond
        ' Checked is assigned before Enabled. Setting Checked from code works on a disabled box,
        ' so this order does not change what is shown. It only means that a CheckedChanged handler
        ' on CBZASH4 runs while the box still has the Enabled state it had before this call.
        CBZASH4.Checked = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetActivo
        ' When rlat is True, the user cannot change this condition 4 box, but its stored Checked
        ' state is still shown. Enabled is assigned both ways, so a later call with rlat False
        ' unlocks it again.
        CBZASH4.Enabled = Not rlat
        ' rlat touches only the check box. None of condition 4's five text boxes has Enabled or
        ' ReadOnly assigned in this method. With rlat True the user can still edit TBZASH4T
        ' through TBZASH4Cond next to a locked box, and any lock on those values has to come from
        ' code outside this method.
        TBZASH4T.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetTemperatura
        TBZASH4V.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetViento
        TBZASH4H.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetHielo
        TBZASH4HT.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetHT
        TBZASH4Cond.Text = hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H.GetCond
        ' Index 1 feeds the AM controls. It has the same layout as index 0, including the rlat
        ' lock on condition 4.
        CBZAAMH1.Checked = hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H.GetActivo
        ' Every line of a block repeats both the index and the case tag, so a block copied to add
        ' a case needs both changed together. A control tagged AM but fed from index 2, for
        ' example, would compile and run without error and silently show the AN data.
        TBZAAMH1T.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H.GetTemperatura
        TBZAAMH1V.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H.GetViento
        TBZAAMH1H.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H.GetHielo
        CBZAAMH2.Checked = hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H.GetActivo
        TBZAAMH2T.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H.GetTemperatura
        TBZAAMH2V.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H.GetViento
        TBZAAMH2H.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H.GetHielo
        ' Condition 3 at index 1 gets HT and Cond boxes just as at index 0. The two extra fields
        ' appear in condition 3 and condition 4 of every case block in every zone, so sixteen
        ' blocks give 64 of these extra text boxes.
        CBZAAMH3.Checked = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetActivo
        TBZAAMH3T.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetTemperatura
        TBZAAMH3V.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetViento
        TBZAAMH3H.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetHielo
        TBZAAMH3HT.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetHT
        TBZAAMH3Cond.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H.GetCond
        CBZAAMH4.Checked = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetActivo
        ' Across the whole method, eight condition 4 check boxes take Enabled from rlat: the S and
        ' AM boxes of zones A, B, C and U. The eight AN and FL boxes are never assigned Enabled
        ' here. A change to which cases are locked means editing these individual lines, because
        ' no loop or table drives them.
        CBZAAMH4.Enabled = Not rlat
        TBZAAMH4T.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetTemperatura
        TBZAAMH4V.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetViento
        TBZAAMH4H.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetHielo
        TBZAAMH4HT.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetHT
        TBZAAMH4Cond.Text = hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H.GetCond
        ' Index 2 feeds the AN controls.
        CBZAANH1.Checked = hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H.GetActivo
        ' A worked example of the mapping in this block: TBZAANH1T receives
        ' GetListaHipotesisZonaA(2).GetCondicion1H.GetTemperatura, and TBZAANH4Cond receives
        ' GetListaHipotesisZonaA(2).GetCondicion4H.GetCond.
        TBZAANH1T.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H.GetTemperatura
        TBZAANH1V.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H.GetViento
        TBZAANH1H.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H.GetHielo
        CBZAANH2.Checked = hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H.GetActivo
        TBZAANH2T.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H.GetTemperatura
        TBZAANH2V.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H.GetViento
        TBZAANH2H.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H.GetHielo
        CBZAANH3.Checked = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetActivo
        TBZAANH3T.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetTemperatura
        TBZAANH3V.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetViento
        TBZAANH3H.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetHielo
        TBZAANH3HT.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetHT
        TBZAANH3Cond.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H.GetCond
        ' Condition 4 at index 2 gets no Enabled assignment here, so its box keeps whatever
        ' Enabled state it already had, whatever rlat is.
        CBZAANH4.Checked = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetActivo
        ' The condition 4 text boxes here are filled exactly as in the S and AM blocks. Between
        ' the two pairs of cases the only difference is whether the check box's Enabled state is
        ' assigned.
        TBZAANH4T.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetTemperatura
        TBZAANH4V.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetViento
        TBZAANH4H.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetHielo
        TBZAANH4HT.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetHT
        TBZAANH4Cond.Text = hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H.GetCond
        ' Index 3 feeds the FL controls, with the same fields as index 2.
        CBZAFLH1.Checked = hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H.GetActivo
        ' Index 3 is the highest index read for any zone. A list with more than four entries loads
        ' without error, but entries from index 4 onward never reach a control.
        TBZAFLH1T.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H.GetTemperatura
        TBZAFLH1V.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H.GetViento
        TBZAFLH1H.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H.GetHielo
        CBZAFLH2.Checked = hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H.GetActivo
        TBZAFLH2T.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H.GetTemperatura
        TBZAFLH2V.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H.GetViento
        TBZAFLH2H.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H.GetHielo
        CBZAFLH3.Checked = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetActivo
        TBZAFLH3T.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetTemperatura
        TBZAFLH3V.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetViento
        TBZAFLH3H.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetHielo
        TBZAFLH3HT.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetHT
        TBZAFLH3Cond.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H.GetCond
        ' As at index 2, this condition 4 box is not tied to rlat.
        CBZAFLH4.Checked = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetActivo
        ' FL condition 4 reads the same five values and check box as every other condition 4.
        ' Because its check box is left out of the rlat lock, it can be toggled whether rlat is
        ' True or False, unless other code has disabled it.
        TBZAFLH4T.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetTemperatura
        TBZAFLH4V.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetViento
        TBZAFLH4H.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetHielo
        TBZAFLH4HT.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetHT
        ' After this line zone A is complete: four case blocks of 20 values each, 80 values in
        ' all.
        TBZAFLH4Cond.Text = hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H.GetCond
        'Zona B
        CBZBSH1.Checked = hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H.GetActivo
        ' Zone B follows zone A's pattern exactly, reading GetListaHipotesisZonaB with the same
        ' index-to-tag mapping.
        TBZBSH1T.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H.GetTemperatura
        ' Zones are loaded strictly in the order A, B, C, U. A lookup that fails anywhere in zone
        ' B still leaves every zone A control showing the new values, because all of zone A was
        ' written first. The zone B controls after the failing line keep their old contents.
        TBZBSH1V.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H.GetViento
        TBZBSH1H.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H.GetHielo
        CBZBSH2.Checked = hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H.GetActivo
        TBZBSH2T.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H.GetTemperatura
        TBZBSH2V.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H.GetViento
        TBZBSH2H.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H.GetHielo
        CBZBSH3.Checked = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetActivo
        TBZBSH3T.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetTemperatura
        TBZBSH3V.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetViento
        TBZBSH3H.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetHielo
        TBZBSH3HT.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetHT
        TBZBSH3Cond.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H.GetCond
        ' As in zone A, the condition 4 check box is written first and locked on the following
        ' statement, so a CheckedChanged handler on CBZBSH4 runs before its Enabled state is
        ' updated.
        CBZBSH4.Checked = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetActivo
        ' As in zone A, rlat locks condition 4 only for indices 0 and 1.
        CBZBSH4.Enabled = Not rlat
        ' These five condition 4 text boxes stay editable even while CBZBSH4 is disabled by rlat,
        ' as in zone A.
        TBZBSH4T.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetTemperatura
        TBZBSH4V.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetViento
        TBZBSH4H.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetHielo
        TBZBSH4HT.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetHT
        TBZBSH4Cond.Text = hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H.GetCond
        ' The AM block of zone B reads index 1 and fills the same twenty kinds of control as zone
        ' A's AM block, with ZB in place of ZA in every name.
        CBZBAMH1.Checked = hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H.GetActivo
        TBZBAMH1T.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H.GetTemperatura
        TBZBAMH1V.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H.GetViento
        TBZBAMH1H.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H.GetHielo
        CBZBAMH2.Checked = hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H.GetActivo
        TBZBAMH2T.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H.GetTemperatura
        TBZBAMH2V.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H.GetViento
        TBZBAMH2H.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H.GetHielo
        CBZBAMH3.Checked = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetActivo
        TBZBAMH3T.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetTemperatura
        TBZBAMH3V.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetViento
        TBZBAMH3H.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetHielo
        TBZBAMH3HT.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetHT
        TBZBAMH3Cond.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H.GetCond
        CBZBAMH4.Checked = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetActivo
        ' Second and last rlat lock in zone B.
        CBZBAMH4.Enabled = Not rlat
        TBZBAMH4T.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetTemperatura
        TBZBAMH4V.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetViento
        TBZBAMH4H.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetHielo
        TBZBAMH4HT.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetHT
        TBZBAMH4Cond.Text = hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H.GetCond
        ' AN in zone B reads index 2. Its condition 4 check box, like zone A's, stays outside the
        ' rlat lock.
        CBZBANH1.Checked = hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H.GetActivo
        TBZBANH1T.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H.GetTemperatura
        TBZBANH1V.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H.GetViento
        TBZBANH1H.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H.GetHielo
        CBZBANH2.Checked = hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H.GetActivo
        TBZBANH2T.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H.GetTemperatura
        TBZBANH2V.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H.GetViento
        TBZBANH2H.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H.GetHielo
        CBZBANH3.Checked = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetActivo
        TBZBANH3T.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetTemperatura
        TBZBANH3V.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetViento
        TBZBANH3H.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetHielo
        TBZBANH3HT.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetHT
        TBZBANH3Cond.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 2 in zone B.
        CBZBANH4.Checked = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetActivo
        TBZBANH4T.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetTemperatura
        TBZBANH4V.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetViento
        TBZBANH4H.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetHielo
        TBZBANH4HT.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetHT
        TBZBANH4Cond.Text = hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H.GetCond
        ' FL in zone B reads index 3, the last entry this method uses from GetListaHipotesisZonaB.
        CBZBFLH1.Checked = hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H.GetActivo
        TBZBFLH1T.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H.GetTemperatura
        TBZBFLH1V.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H.GetViento
        TBZBFLH1H.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H.GetHielo
        CBZBFLH2.Checked = hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H.GetActivo
        TBZBFLH2T.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H.GetTemperatura
        TBZBFLH2V.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H.GetViento
        TBZBFLH2H.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H.GetHielo
        CBZBFLH3.Checked = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetActivo
        TBZBFLH3T.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetTemperatura
        TBZBFLH3V.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetViento
        TBZBFLH3H.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetHielo
        TBZBFLH3HT.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetHT
        TBZBFLH3Cond.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 3 in zone B.
        CBZBFLH4.Checked = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetActivo
        TBZBFLH4T.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetTemperatura
        TBZBFLH4V.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetViento
        TBZBFLH4H.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetHielo
        TBZBFLH4HT.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetHT
        TBZBFLH4Cond.Text = hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H.GetCond
        'Zona C
        CBZCSH1.Checked = hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H.GetActivo
        ' Zone C follows the same pattern with GetListaHipotesisZonaC.
        TBZCSH1T.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H.GetTemperatura
        TBZCSH1V.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H.GetViento
        TBZCSH1H.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H.GetHielo
        CBZCSH2.Checked = hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H.GetActivo
        TBZCSH2T.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H.GetTemperatura
        TBZCSH2V.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H.GetViento
        TBZCSH2H.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H.GetHielo
        CBZCSH3.Checked = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetActivo
        TBZCSH3T.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetTemperatura
        TBZCSH3V.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetViento
        TBZCSH3H.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetHielo
        TBZCSH3HT.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetHT
        TBZCSH3Cond.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H.GetCond
        CBZCSH4.Checked = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetActivo
        ' rlat lock for condition 4 at index 0 in zone C.
        CBZCSH4.Enabled = Not rlat
        TBZCSH4T.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetTemperatura
        TBZCSH4V.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetViento
        TBZCSH4H.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetHielo
        TBZCSH4HT.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetHT
        TBZCSH4Cond.Text = hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H.GetCond
        ' This is the AM block of zone C at index 1. Its condition 4 box is locked after its
        ' Checked assignment, in the same order as in the other zones.
        CBZCAMH1.Checked = hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H.GetActivo
        TBZCAMH1T.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H.GetTemperatura
        TBZCAMH1V.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H.GetViento
        TBZCAMH1H.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H.GetHielo
        CBZCAMH2.Checked = hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H.GetActivo
        TBZCAMH2T.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H.GetTemperatura
        TBZCAMH2V.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H.GetViento
        TBZCAMH2H.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H.GetHielo
        CBZCAMH3.Checked = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetActivo
        TBZCAMH3T.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetTemperatura
        TBZCAMH3V.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetViento
        TBZCAMH3H.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetHielo
        TBZCAMH3HT.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetHT
        TBZCAMH3Cond.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H.GetCond
        ' rlat lock for condition 4 at index 1 in zone C.
        CBZCAMH4.Checked = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetActivo
        CBZCAMH4.Enabled = Not rlat
        TBZCAMH4T.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetTemperatura
        TBZCAMH4V.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetViento
        TBZCAMH4H.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetHielo
        TBZCAMH4HT.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetHT
        TBZCAMH4Cond.Text = hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H.GetCond
        ' This is the AN block of zone C at index 2. Its condition 4 check box is again left out
        ' of the rlat lock.
        CBZCANH1.Checked = hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H.GetActivo
        TBZCANH1T.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H.GetTemperatura
        TBZCANH1V.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H.GetViento
        TBZCANH1H.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H.GetHielo
        CBZCANH2.Checked = hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H.GetActivo
        TBZCANH2T.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H.GetTemperatura
        TBZCANH2V.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H.GetViento
        TBZCANH2H.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H.GetHielo
        CBZCANH3.Checked = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetActivo
        TBZCANH3T.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetTemperatura
        TBZCANH3V.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetViento
        TBZCANH3H.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetHielo
        TBZCANH3HT.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetHT
        TBZCANH3Cond.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 2 in zone C.
        CBZCANH4.Checked = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetActivo
        TBZCANH4T.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetTemperatura
        TBZCANH4V.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetViento
        TBZCANH4H.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetHielo
        TBZCANH4HT.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetHT
        TBZCANH4Cond.Text = hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H.GetCond
        ' A worked failure trace: if the index 3 lookup in zone C fails, the first failing line is
        ' this check box. Zones A and B and zone C's S, AM and AN blocks, 220 values, already show
        ' new data. Zone C FL, all of zone U and CBAplicar3HEnejeApoyo keep what they had before
        ' the call.
        CBZCFLH1.Checked = hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H.GetActivo
        TBZCFLH1T.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H.GetTemperatura
        TBZCFLH1V.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H.GetViento
        TBZCFLH1H.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H.GetHielo
        CBZCFLH2.Checked = hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H.GetActivo
        TBZCFLH2T.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H.GetTemperatura
        TBZCFLH2V.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H.GetViento
        TBZCFLH2H.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H.GetHielo
        CBZCFLH3.Checked = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetActivo
        TBZCFLH3T.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetTemperatura
        TBZCFLH3V.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetViento
        TBZCFLH3H.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetHielo
        TBZCFLH3HT.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetHT
        TBZCFLH3Cond.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 3 in zone C.
        CBZCFLH4.Checked = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetActivo
        TBZCFLH4T.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetTemperatura
        TBZCFLH4V.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetViento
        TBZCFLH4H.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetHielo
        TBZCFLH4HT.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetHT
        ' Zone C ends here, with 240 values written.
        TBZCFLH4Cond.Text = hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H.GetCond
        'Zona U
        CBZUSH1.Checked = hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H.GetActivo
        ' Zone U follows the same pattern with GetListaHipotesisZonaU.
        TBZUSH1T.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H.GetTemperatura
        ' Zone U is loaded last, so its controls are the ones left holding old values when any
        ' earlier lookup fails.
        TBZUSH1V.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H.GetViento
        TBZUSH1H.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H.GetHielo
        CBZUSH2.Checked = hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H.GetActivo
        TBZUSH2T.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H.GetTemperatura
        TBZUSH2V.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H.GetViento
        TBZUSH2H.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H.GetHielo
        CBZUSH3.Checked = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetActivo
        TBZUSH3T.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetTemperatura
        TBZUSH3V.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetViento
        TBZUSH3H.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetHielo
        TBZUSH3HT.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetHT
        TBZUSH3Cond.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H.GetCond
        CBZUSH4.Checked = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetActivo
        ' rlat lock for condition 4 at index 0 in zone U.
        CBZUSH4.Enabled = Not rlat
        ' After this method, with rlat True, the S and AM condition 4 check boxes of all four
        ' zones are disabled, eight boxes in total. Their forty neighbouring text boxes keep
        ' whatever editable state they already had.
        TBZUSH4T.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetTemperatura
        TBZUSH4V.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetViento
        TBZUSH4H.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetHielo
        TBZUSH4HT.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetHT
        TBZUSH4Cond.Text = hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H.GetCond
        ' This is the AM block of zone U at index 1. Its condition 4 check box is under the rlat
        ' lock.
        CBZUAMH1.Checked = hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H.GetActivo
        TBZUAMH1T.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H.GetTemperatura
        TBZUAMH1V.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H.GetViento
        TBZUAMH1H.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H.GetHielo
        CBZUAMH2.Checked = hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H.GetActivo
        TBZUAMH2T.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H.GetTemperatura
        TBZUAMH2V.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H.GetViento
        TBZUAMH2H.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H.GetHielo
        CBZUAMH3.Checked = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetActivo
        TBZUAMH3T.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetTemperatura
        TBZUAMH3V.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetViento
        TBZUAMH3H.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetHielo
        TBZUAMH3HT.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetHT
        TBZUAMH3Cond.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H.GetCond
        CBZUAMH4.Checked = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetActivo
        ' rlat lock for condition 4 at index 1 in zone U.
        CBZUAMH4.Enabled = Not rlat
        TBZUAMH4T.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetTemperatura
        TBZUAMH4V.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetViento
        TBZUAMH4H.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetHielo
        TBZUAMH4HT.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetHT
        TBZUAMH4Cond.Text = hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H.GetCond
        ' This is the AN block of zone U at index 2. It has no rlat lock.
        CBZUANH1.Checked = hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H.GetActivo
        TBZUANH1T.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H.GetTemperatura
        TBZUANH1V.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H.GetViento
        TBZUANH1H.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H.GetHielo
        CBZUANH2.Checked = hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H.GetActivo
        TBZUANH2T.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H.GetTemperatura
        TBZUANH2V.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H.GetViento
        TBZUANH2H.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H.GetHielo
        CBZUANH3.Checked = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetActivo
        TBZUANH3T.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetTemperatura
        TBZUANH3V.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetViento
        TBZUANH3H.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetHielo
        TBZUANH3HT.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetHT
        TBZUANH3Cond.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 2 in zone U.
        CBZUANH4.Checked = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetActivo
        TBZUANH4T.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetTemperatura
        TBZUANH4V.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetViento
        TBZUANH4H.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetHielo
        TBZUANH4HT.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetHT
        TBZUANH4Cond.Text = hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H.GetCond
        ' This is the FL block of zone U at index 3, the last of the sixteen case blocks in the
        ' method.
        CBZUFLH1.Checked = hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H.GetActivo
        TBZUFLH1T.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H.GetTemperatura
        TBZUFLH1V.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H.GetViento
        TBZUFLH1H.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H.GetHielo
        CBZUFLH2.Checked = hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H.GetActivo
        TBZUFLH2T.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H.GetTemperatura
        TBZUFLH2V.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H.GetViento
        TBZUFLH2H.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H.GetHielo
        CBZUFLH3.Checked = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetActivo
        TBZUFLH3T.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetTemperatura
        TBZUFLH3V.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetViento
        TBZUFLH3H.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetHielo
        TBZUFLH3HT.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetHT
        TBZUFLH3Cond.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H.GetCond
        ' No Enabled assignment for condition 4 at index 3 in zone U.
        CBZUFLH4.Checked = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetActivo
        TBZUFLH4T.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetTemperatura
        TBZUFLH4V.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetViento
        TBZUFLH4H.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetHielo
        TBZUFLH4HT.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetHT
        ' This line writes the 320th per-case value. Only the whole-object option is left to load
        ' after it.
        TBZUFLH4Cond.Text = hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H.GetCond
        ' This option belongs to the hypotheses object as a whole, not to any zone or case, so it
        ' is loaded once after all sixteen case blocks. It is not affected by rlat.
        CBAplicar3HEnejeApoyo.Checked = hipotesis.GetAplicar3HEnEjeApoyo()
    End Sub
End Class
