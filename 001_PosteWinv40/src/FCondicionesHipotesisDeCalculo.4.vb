Option Strict Off
Option Explicit On

Imports MapWinGIS
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

#Region "Guardar"

    ''' <summary>
    ''' Copies every entry in the window into hipotesis. There are four zones (A, B, C and U), each
    ''' with list positions 0 to 3, and each position has four conditions. Conditions 1 and 2 take
    ''' active, temperature, wind and ice. Conditions 3 and 4 also take HT and Cond. Nothing is
    ''' checked first, and this method has no error handler. If any CDbl call throws, the method
    ''' stops at that field. Every value written before it stays, and every value after it,
    ''' including the flag at the end, keeps its old content.
    ''' </summary>
    Private Sub Guardar()

        'ZONA A

        hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H().SetActivo(CBZASH1.Checked)
        ' Within each condition the active flag is written before the numbers are parsed. If this
        ' conversion fails, the condition already has its new active state but still has its old
        ' numbers.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H().SetTemperatura(CDbl(TBZASH1T.Text))
        ' Temperature, wind and ice are each parsed in their own statement, in that order. If the
        ' wind box fails, this condition keeps the temperature just written but also keeps its old
        ' wind and ice.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H().SetViento(CDbl(TBZASH1V.Text))
        ' Each statement reaches the condition again through both getters, and no reference is
        ' kept between lines. Every write therefore lands on whatever object the getters return at
        ' that moment.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion1H().SetHielo(CDbl(TBZASH1H.Text))

        ' Condition 2 reads the same four fields as condition 1, from the boxes numbered 2.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H().SetActivo(CBZASH2.Checked)
        ' CDbl reads the text with the current culture's number format. The decimal separator
        ' these boxes expect follows the machine's regional settings and is not fixed by this
        ' code.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H().SetTemperatura(CDbl(TBZASH2T.Text))
        ' A leading minus sign parses normally, so "-5" becomes -5.0. An empty box makes CDbl
        ' raise InvalidCastException, which ends the method at this statement.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H().SetViento(CDbl(TBZASH2V.Text))
        ' Ice closes condition 2. Conditions 1 and 2 take four writes each and conditions 3 and 4
        ' take six each, so one list position takes 4 + 4 + 6 + 6 = 20 writes.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion2H().SetHielo(CDbl(TBZASH2H.Text))

        ' CheckBox.Checked is True for both the Checked and the Indeterminate states. A
        ' three-state box left indeterminate is therefore saved as active.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetActivo(CBZASH3.Checked)
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetTemperatura(CDbl(TBZASH3T.Text))
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetViento(CDbl(TBZASH3V.Text))
        ' Ice is set before HT and Cond. A bad HT box leaves this condition with new temperature,
        ' wind and ice but its old HT and Cond.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetHielo(CDbl(TBZASH3H.Text))
        ' Only conditions 3 and 4 have HT and Cond boxes. Conditions 1 and 2 never receive these
        ' two values here, so whatever they hold is left untouched.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetHT(CDbl(TBZASH3HT.Text))
        ' Cond is the last of the six writes for condition 3. At this point zone A position 0 has
        ' taken 14 of its 20 writes (4 + 4 + 6).
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion3H().SetCond(CDbl(TBZASH3Cond.Text))

        ' Condition 4 reads the same six fields as condition 3, from the boxes numbered 4.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetActivo(CBZASH4.Checked)
        ' Reading Checked involves no parsing. Typed text reaches hipotesis only through the CDbl
        ' calls, one per numeric box.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetTemperatura(CDbl(TBZASH4T.Text))
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetViento(CDbl(TBZASH4V.Text))
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetHielo(CDbl(TBZASH4H.Text))
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetHT(CDbl(TBZASH4HT.Text))
        ' Zone A position 0 is complete after this line: 20 writes, of which 4 come from check
        ' boxes and 16 from parsed text boxes.
        hipotesis.GetListaHipotesisZonaA(0).GetCondicion4H().SetCond(CDbl(TBZASH4Cond.Text))

        'AMESETAMIENTO

        hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H().SetActivo(CBZAAMH1.Checked)
        ' Position 1 under the AMESETAMIENTO heading reads the AM controls. Moving a list entry or
        ' renumbering Item here would pair the AM boxes with another terrain.
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H().SetTemperatura(CDbl(TBZAAMH1T.Text))
        ' Position 1 keeps the same field order as position 0. A count taken at any line here
        ' equals 20 plus the count at the matching line of position 0.
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H().SetViento(CDbl(TBZAAMH1V.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion1H().SetHielo(CDbl(TBZAAMH1H.Text))

        hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H().SetActivo(CBZAAMH2.Checked)
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H().SetTemperatura(CDbl(TBZAAMH2T.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H().SetViento(CDbl(TBZAAMH2V.Text))
        ' If this ice box fails, all of position 0, all of condition 1 of position 1 and the first
        ' three fields of condition 2 are saved. Positions 2 and 3 of zone A keep every old value.
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion2H().SetHielo(CDbl(TBZAAMH2H.Text))

        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetActivo(CBZAAMH3.Checked)
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetTemperatura(CDbl(TBZAAMH3T.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetViento(CDbl(TBZAAMH3V.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetHielo(CDbl(TBZAAMH3H.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetHT(CDbl(TBZAAMH3HT.Text))
        ' HT and Cond of condition 3 come from their own boxes, TBZAAMH3HT and TBZAAMH3Cond.
        ' Nothing copies them from condition 4 or from position 0.
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion3H().SetCond(CDbl(TBZAAMH3Cond.Text))

        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetActivo(CBZAAMH4.Checked)
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetTemperatura(CDbl(TBZAAMH4T.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetViento(CDbl(TBZAAMH4V.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetHielo(CDbl(TBZAAMH4H.Text))
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetHT(CDbl(TBZAAMH4HT.Text))
        ' Position 1 ends here, with 40 zone A writes done in total.
        hipotesis.GetListaHipotesisZonaA(1).GetCondicion4H().SetCond(CDbl(TBZAAMH4Cond.Text))

        'ALTAS
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H().SetActivo(CBZAANH1.Checked)
        ' Position 2 under the ALTAS heading reads the controls with the AN code, not AL. A search
        ' for the heading text will not find these boxes.
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H().SetTemperatura(CDbl(TBZAANH1T.Text))
        ' Reaching this line means positions 0 and 1 parsed without error. That is 40 writes, plus
        ' the active flag and temperature of this condition, so 42.
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H().SetViento(CDbl(TBZAANH1V.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion1H().SetHielo(CDbl(TBZAANH1H.Text))

        hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H().SetActivo(CBZAANH2.Checked)
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H().SetTemperatura(CDbl(TBZAANH2T.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H().SetViento(CDbl(TBZAANH2V.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion2H().SetHielo(CDbl(TBZAANH2H.Text))

        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetActivo(CBZAANH3.Checked)
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetTemperatura(CDbl(TBZAANH3T.Text))
        ' Each box is read exactly once during a save, so a value that changes while the method
        ' runs is not seen twice.
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetViento(CDbl(TBZAANH3V.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetHielo(CDbl(TBZAANH3H.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetHT(CDbl(TBZAANH3HT.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion3H().SetCond(CDbl(TBZAANH3Cond.Text))

        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetActivo(CBZAANH4.Checked)
        ' The extra pair of parentheses around CDbl changes nothing here. The argument is already
        ' a computed value, so the same Double reaches SetTemperatura.
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetTemperatura((CDbl(TBZAANH4T.Text)))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetViento(CDbl(TBZAANH4V.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetHielo(CDbl(TBZAANH4H.Text))
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetHT(CDbl(TBZAANH4HT.Text))
        ' Position 2 of zone A ends at 60 writes. Only position 3 remains before zone B starts.
        hipotesis.GetListaHipotesisZonaA(2).GetCondicion4H().SetCond(CDbl(TBZAANH4Cond.Text))

        'ZAFLH
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H().SetActivo(CBZAFLH1.Checked)
        ' Position 3 reads the FL controls. The heading repeats the zone letter, as in ZAFLH,
        ' while the other positions use a descriptive heading.
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H().SetTemperatura(CDbl(TBZAFLH1T.Text))
        ' Position 3 is the last index read for each zone. The positions are always visited 0, 1,
        ' 2, 3, and each is fed from a fixed control group.
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H().SetViento(CDbl(TBZAFLH1V.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion1H().SetHielo(CDbl(TBZAFLH1H.Text))

        hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H().SetActivo(CBZAFLH2.Checked)
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H().SetTemperatura(CDbl(TBZAFLH2T.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H().SetViento(CDbl(TBZAFLH2V.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion2H().SetHielo(CDbl(TBZAFLH2H.Text))

        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetActivo(CBZAFLH3.Checked)
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetTemperatura(CDbl(TBZAFLH3T.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetViento(CDbl(TBZAFLH3V.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetHielo(CDbl(TBZAFLH3H.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetHT(CDbl(TBZAFLH3HT.Text))
        ' Cond of zone A position 3 condition 3 is written here, six writes into this condition.
        ' Condition 4 then follows with its own six.
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion3H().SetCond(CDbl(TBZAFLH3Cond.Text))

        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetActivo(CBZAFLH4.Checked)
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetTemperatura(CDbl(TBZAFLH4T.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetViento(CDbl(TBZAFLH4V.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetHielo(CDbl(TBZAFLH4H.Text))
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetHT(CDbl(TBZAFLH4HT.Text))
        ' Zone A is finished after this line: 4 positions of 20 writes, 80 in all, 64 of them
        ' parsed from text boxes and 16 taken from check boxes.
        hipotesis.GetListaHipotesisZonaA(3).GetCondicion4H().SetCond(CDbl(TBZAFLH4Cond.Text))

        'ZONA B

        hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H().SetActivo(CBZBSH1.Checked)
        ' Zone B mirrors zone A field for field. Only the zone letter in the control names and the
        ' list getter change.
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H().SetTemperatura(CDbl(TBZBSH1T.Text))
        ' Worked example: if TBZBSH1T is empty, the CDbl just above throws after the 80 zone A
        ' writes and the CBZBSH1 flag, 81 writes in all. The remaining 239 zone writes and the
        ' final flag never run.
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H().SetViento(CDbl(TBZBSH1V.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion1H().SetHielo(CDbl(TBZBSH1H.Text))

        hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H().SetActivo(CBZBSH2.Checked)
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H().SetTemperatura(CDbl(TBZBSH2T.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H().SetViento(CDbl(TBZBSH2V.Text))
        ' Zone B writes go to the lists returned by GetListaHipotesisZonaB only. Nothing here
        ' reads zone A back or copies values between zones.
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion2H().SetHielo(CDbl(TBZBSH2H.Text))

        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetActivo(CBZBSH3.Checked)
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetTemperatura(CDbl(TBZBSH3T.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetViento(CDbl(TBZBSH3V.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetHielo(CDbl(TBZBSH3H.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetHT(CDbl(TBZBSH3HT.Text))
        ' Cond for zone B position 0 condition 3 comes from TBZBSH3Cond alone. Each zone and
        ' position pair has its own HT and Cond boxes.
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion3H().SetCond(CDbl(TBZBSH3Cond.Text))

        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetActivo(CBZBSH4.Checked)
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetTemperatura(CDbl(TBZBSH4T.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetViento(CDbl(TBZBSH4V.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetHielo(CDbl(TBZBSH4H.Text))
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetHT(CDbl(TBZBSH4HT.Text))
        ' Zone B position 0 is done. The count at any zone B line is 80 plus the count at the
        ' matching zone A line, here 80 + 20 = 100.
        hipotesis.GetListaHipotesisZonaB(0).GetCondicion4H().SetCond(CDbl(TBZBSH4Cond.Text))

        'AMESETAMIENTO

        hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H().SetActivo(CBZBAMH1.Checked)
        ' Zone B position 1 reads the AM controls, matching zone A position 1.
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H().SetTemperatura(CDbl(TBZBAMH1T.Text))
        ' A failure on this wind box keeps the new active flag and temperature of zone B position
        ' 1 condition 1. Ice and everything after it stay unchanged.
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H().SetViento(CDbl(TBZBAMH1V.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion1H().SetHielo(CDbl(TBZBAMH1H.Text))

        hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H().SetActivo(CBZBAMH2.Checked)
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H().SetTemperatura(CDbl(TBZBAMH2T.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H().SetViento(CDbl(TBZBAMH2V.Text))
        ' Conditions 1 and 2 of zone B position 1 are complete here. That is 108 writes counted
        ' from the start of the method.
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion2H().SetHielo(CDbl(TBZBAMH2H.Text))

        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetActivo(CBZBAMH3.Checked)
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetTemperatura(CDbl(TBZBAMH3T.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetViento(CDbl(TBZBAMH3V.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetHielo(CDbl(TBZBAMH3H.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetHT(CDbl(TBZBAMH3HT.Text))
        ' Like every condition 3 and 4 group, this one ends with Cond after HT. A fault in
        ' TBZBAMH3Cond leaves the new HT in place.
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion3H().SetCond(CDbl(TBZBAMH3Cond.Text))

        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetActivo(CBZBAMH4.Checked)
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetTemperatura(CDbl(TBZBAMH4T.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetViento(CDbl(TBZBAMH4V.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetHielo(CDbl(TBZBAMH4H.Text))
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetHT(CDbl(TBZBAMH4HT.Text))
        ' Zone B position 1 ends at 120 writes.
        hipotesis.GetListaHipotesisZonaB(1).GetCondicion4H().SetCond(CDbl(TBZBAMH4Cond.Text))

        'ALTAS
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H().SetActivo(CBZBANH1.Checked)
        ' Zone B position 2 reads the AN controls, matching zone A position 2.
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H().SetTemperatura(CDbl(TBZBANH1T.Text))
        ' The parse order inside each group never changes, so the first box that fails fixes
        ' exactly which fields are new and which are old.
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H().SetViento(CDbl(TBZBANH1V.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion1H().SetHielo(CDbl(TBZBANH1H.Text))

        hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H().SetActivo(CBZBANH2.Checked)
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H().SetTemperatura(CDbl(TBZBANH2T.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H().SetViento(CDbl(TBZBANH2V.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion2H().SetHielo(CDbl(TBZBANH2H.Text))

        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetActivo(CBZBANH3.Checked)
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetTemperatura(CDbl(TBZBANH3T.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetViento(CDbl(TBZBANH3V.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetHielo(CDbl(TBZBANH3H.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetHT(CDbl(TBZBANH3HT.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion3H().SetCond(CDbl(TBZBANH3Cond.Text))

        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetActivo(CBZBANH4.Checked)
        ' Zone B uses the same extra parentheses as zone A at this spot, with the same result: the
        ' parsed Double is passed unchanged.
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetTemperatura((CDbl(TBZBANH4T.Text)))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetViento(CDbl(TBZBANH4V.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetHielo(CDbl(TBZBANH4H.Text))
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetHT(CDbl(TBZBANH4HT.Text))
        ' Zone B position 2 ends at 140 writes.
        hipotesis.GetListaHipotesisZonaB(2).GetCondicion4H().SetCond(CDbl(TBZBANH4Cond.Text))

        'ZBFLH
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H().SetActivo(CBZBFLH1.Checked)
        ' Zone B position 3 reads the FL controls, matching zone A position 3.
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H().SetTemperatura(CDbl(TBZBFLH1T.Text))
        ' Position 3 of zone B reads the FL boxes in the same order as zone A. Renaming a box here
        ' only affects zone B.
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H().SetViento(CDbl(TBZBFLH1V.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion1H().SetHielo(CDbl(TBZBFLH1H.Text))

        hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H().SetActivo(CBZBFLH2.Checked)
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H().SetTemperatura(CDbl(TBZBFLH2T.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H().SetViento(CDbl(TBZBFLH2V.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion2H().SetHielo(CDbl(TBZBFLH2H.Text))

        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetActivo(CBZBFLH3.Checked)
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetTemperatura(CDbl(TBZBFLH3T.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetViento(CDbl(TBZBFLH3V.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetHielo(CDbl(TBZBFLH3H.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetHT(CDbl(TBZBFLH3HT.Text))
        ' The six writes of condition 3 finish here. Condition 4 of zone B position 3 is the last
        ' group before zone C.
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion3H().SetCond(CDbl(TBZBFLH3Cond.Text))


        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetActivo(CBZBFLH4.Checked)
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetTemperatura(CDbl(TBZBFLH4T.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetViento(CDbl(TBZBFLH4V.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetHielo(CDbl(TBZBFLH4H.Text))
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetHT(CDbl(TBZBFLH4HT.Text))
        ' Zone B is finished. Together with zone A that makes 160 writes, half of the 320 zone
        ' writes the method can make.
        hipotesis.GetListaHipotesisZonaB(3).GetCondicion4H().SetCond(CDbl(TBZBFLH4Cond.Text))


        'ZONA C

        hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H().SetActivo(CBZCSH1.Checked)
        ' Zone C repeats the same sixteen condition groups, reading the controls with the ZC
        ' prefix.
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H().SetTemperatura(CDbl(TBZCSH1T.Text))
        ' A count at any zone C line is 160 plus the count at the matching zone A line. For
        ' example, this wind write is number 163.
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H().SetViento(CDbl(TBZCSH1V.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion1H().SetHielo(CDbl(TBZCSH1H.Text))

        hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H().SetActivo(CBZCSH2.Checked)
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H().SetTemperatura(CDbl(TBZCSH2T.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H().SetViento(CDbl(TBZCSH2V.Text))
        ' If a zone C box fails, zones A and B are fully saved while zone C is split at that box.
        ' No earlier zone is rolled back.
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion2H().SetHielo(CDbl(TBZCSH2H.Text))

        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetActivo(CBZCSH3.Checked)
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetTemperatura(CDbl(TBZCSH3T.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetViento(CDbl(TBZCSH3V.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetHielo(CDbl(TBZCSH3H.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetHT(CDbl(TBZCSH3HT.Text))
        ' HT and Cond are only ever fed through conditions 3 and 4. For zone C position 0 they
        ' come from TBZCSH3HT, TBZCSH3Cond and their H4 counterparts.
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion3H().SetCond(CDbl(TBZCSH3Cond.Text))

        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetActivo(CBZCSH4.Checked)
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetTemperatura(CDbl(TBZCSH4T.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetViento(CDbl(TBZCSH4V.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetHielo(CDbl(TBZCSH4H.Text))
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetHT(CDbl(TBZCSH4HT.Text))
        ' Zone C position 0 ends at 180 writes.
        hipotesis.GetListaHipotesisZonaC(0).GetCondicion4H().SetCond(CDbl(TBZCSH4Cond.Text))

        'AMESETAMIENTO

        hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H().SetActivo(CBZCAMH1.Checked)
        ' Zone C position 1 reads the AM controls.
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H().SetTemperatura(CDbl(TBZCAMH1T.Text))
        ' Zone C position 1 follows the same four-condition pattern. Its values come only from the
        ' boxes with the ZCAM prefix.
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H().SetViento(CDbl(TBZCAMH1V.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion1H().SetHielo(CDbl(TBZCAMH1H.Text))

        hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H().SetActivo(CBZCAMH2.Checked)
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H().SetTemperatura(CDbl(TBZCAMH2T.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H().SetViento(CDbl(TBZCAMH2V.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion2H().SetHielo(CDbl(TBZCAMH2H.Text))

        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetActivo(CBZCAMH3.Checked)
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetTemperatura(CDbl(TBZCAMH3T.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetViento(CDbl(TBZCAMH3V.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetHielo(CDbl(TBZCAMH3H.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetHT(CDbl(TBZCAMH3HT.Text))
        ' After this line, condition 3 of zone C position 1 holds six new values. Condition 4
        ' still holds whatever it had before this call.
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion3H().SetCond(CDbl(TBZCAMH3Cond.Text))

        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetActivo(CBZCAMH4.Checked)
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetTemperatura(CDbl(TBZCAMH4T.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetViento(CDbl(TBZCAMH4V.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetHielo(CDbl(TBZCAMH4H.Text))
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetHT(CDbl(TBZCAMH4HT.Text))
        ' Zone C position 1 ends at 200 writes.
        hipotesis.GetListaHipotesisZonaC(1).GetCondicion4H().SetCond(CDbl(TBZCAMH4Cond.Text))

        'ALTAS
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H().SetActivo(CBZCANH1.Checked)
        ' Zone C position 2 reads the AN controls.
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H().SetTemperatura(CDbl(TBZCANH1T.Text))
        ' Zone C position 2 starts its first condition here. Active and temperature are already
        ' written, 202 writes into the method.
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H().SetViento(CDbl(TBZCANH1V.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion1H().SetHielo(CDbl(TBZCANH1H.Text))

        hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H().SetActivo(CBZCANH2.Checked)
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H().SetTemperatura(CDbl(TBZCANH2T.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H().SetViento(CDbl(TBZCANH2V.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion2H().SetHielo(CDbl(TBZCANH2H.Text))

        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetActivo(CBZCANH3.Checked)
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetTemperatura(CDbl(TBZCANH3T.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetViento(CDbl(TBZCANH3V.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetHielo(CDbl(TBZCANH3H.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetHT(CDbl(TBZCANH3HT.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion3H().SetCond(CDbl(TBZCANH3Cond.Text))

        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetActivo(CBZCANH4.Checked)
        ' The extra parentheses appear again at this spot in zone C and pass the same Double as a
        ' plain CDbl call.
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetTemperatura((CDbl(TBZCANH4T.Text)))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetViento(CDbl(TBZCANH4V.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetHielo(CDbl(TBZCANH4H.Text))
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetHT(CDbl(TBZCANH4HT.Text))
        ' Zone C position 2 ends at 220 writes.
        hipotesis.GetListaHipotesisZonaC(2).GetCondicion4H().SetCond(CDbl(TBZCANH4Cond.Text))

        'ZCFLH
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H().SetActivo(CBZCFLH1.Checked)
        ' Zone C position 3 reads the FL controls.
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H().SetTemperatura(CDbl(TBZCFLH1T.Text))
        ' Zone C position 3 is read from the ZCFL boxes. It is the last position before zone U.
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H().SetViento(CDbl(TBZCFLH1V.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion1H().SetHielo(CDbl(TBZCFLH1H.Text))

        hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H().SetActivo(CBZCFLH2.Checked)
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H().SetTemperatura(CDbl(TBZCFLH2T.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H().SetViento(CDbl(TBZCFLH2V.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion2H().SetHielo(CDbl(TBZCFLH2H.Text))

        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetActivo(CBZCFLH3.Checked)
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetTemperatura(CDbl(TBZCFLH3T.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetViento(CDbl(TBZCFLH3V.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetHielo(CDbl(TBZCFLH3H.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetHT(CDbl(TBZCFLH3HT.Text))
        ' Cond of condition 3 in zone C position 3 is written here. Six writes then remain for
        ' zone C.
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion3H().SetCond(CDbl(TBZCFLH3Cond.Text))


        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetActivo(CBZCFLH4.Checked)
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetTemperatura(CDbl(TBZCFLH4T.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetViento(CDbl(TBZCFLH4V.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetHielo(CDbl(TBZCFLH4H.Text))
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetHT(CDbl(TBZCFLH4HT.Text))
        ' Zone C is finished at 240 writes. Only zone U and the global flag are left.
        hipotesis.GetListaHipotesisZonaC(3).GetCondicion4H().SetCond(CDbl(TBZCFLH4Cond.Text))


        'ZONA U

        hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H().SetActivo(CBZUSH1.Checked)
        ' Zone U repeats the same sixteen condition groups, reading the controls with the ZU
        ' prefix. It is the last zone written, so a failing box in any earlier zone leaves all of
        ' zone U unchanged.
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H().SetTemperatura(CDbl(TBZUSH1T.Text))
        ' A count at any zone U line is 240 plus the count at the matching zone A line. This wind
        ' write is number 243.
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H().SetViento(CDbl(TBZUSH1V.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion1H().SetHielo(CDbl(TBZUSH1H.Text))

        hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H().SetActivo(CBZUSH2.Checked)
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H().SetTemperatura(CDbl(TBZUSH2T.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H().SetViento(CDbl(TBZUSH2V.Text))
        ' Zone U position 0 conditions 1 and 2 are complete here, 248 writes in.
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion2H().SetHielo(CDbl(TBZUSH2H.Text))

        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetActivo(CBZUSH3.Checked)
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetTemperatura(CDbl(TBZUSH3T.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetViento(CDbl(TBZUSH3V.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetHielo(CDbl(TBZUSH3H.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetHT(CDbl(TBZUSH3HT.Text))
        ' Every value here is parsed fresh from its box. No default or previous value is used as a
        ' fallback when a box is empty.
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion3H().SetCond(CDbl(TBZUSH3Cond.Text))

        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetActivo(CBZUSH4.Checked)
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetTemperatura(CDbl(TBZUSH4T.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetViento(CDbl(TBZUSH4V.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetHielo(CDbl(TBZUSH4H.Text))
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetHT(CDbl(TBZUSH4HT.Text))
        ' Zone U position 0 ends at 260 writes.
        hipotesis.GetListaHipotesisZonaU(0).GetCondicion4H().SetCond(CDbl(TBZUSH4Cond.Text))

        'AMESETAMIENTO

        hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H().SetActivo(CBZUAMH1.Checked)
        ' Zone U position 1 reads the AM controls.
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H().SetTemperatura(CDbl(TBZUAMH1T.Text))
        ' Zone U position 1 reads the ZUAM boxes. Conditions 3 and 4 below again add HT and Cond.
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H().SetViento(CDbl(TBZUAMH1V.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion1H().SetHielo(CDbl(TBZUAMH1H.Text))

        hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H().SetActivo(CBZUAMH2.Checked)
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H().SetTemperatura(CDbl(TBZUAMH2T.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H().SetViento(CDbl(TBZUAMH2V.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion2H().SetHielo(CDbl(TBZUAMH2H.Text))

        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetActivo(CBZUAMH3.Checked)
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetTemperatura(CDbl(TBZUAMH3T.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetViento(CDbl(TBZUAMH3V.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetHielo(CDbl(TBZUAMH3H.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetHT(CDbl(TBZUAMH3HT.Text))
        ' If TBZUAMH3Cond fails, zones A to C and most of zone U position 1 are already saved.
        ' Only the rest of zone U and the global flag keep old values.
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion3H().SetCond(CDbl(TBZUAMH3Cond.Text))

        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetActivo(CBZUAMH4.Checked)
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetTemperatura(CDbl(TBZUAMH4T.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetViento(CDbl(TBZUAMH4V.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetHielo(CDbl(TBZUAMH4H.Text))
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetHT(CDbl(TBZUAMH4HT.Text))
        ' Zone U position 1 ends at 280 writes.
        hipotesis.GetListaHipotesisZonaU(1).GetCondicion4H().SetCond(CDbl(TBZUAMH4Cond.Text))

        'ALTAS
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H().SetActivo(CBZUANH1.Checked)
        ' Zone U position 2 reads the AN controls.
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H().SetTemperatura(CDbl(TBZUANH1T.Text))
        ' Zone U position 2 reads the ZUAN boxes, the same code used for this position in the
        ' other three zones.
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H().SetViento(CDbl(TBZUANH1V.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion1H().SetHielo(CDbl(TBZUANH1H.Text))

        hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H().SetActivo(CBZUANH2.Checked)
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H().SetTemperatura(CDbl(TBZUANH2T.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H().SetViento(CDbl(TBZUANH2V.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion2H().SetHielo(CDbl(TBZUANH2H.Text))

        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetActivo(CBZUANH3.Checked)
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetTemperatura(CDbl(TBZUANH3T.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetViento(CDbl(TBZUANH3V.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetHielo(CDbl(TBZUANH3H.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetHT(CDbl(TBZUANH3HT.Text))
        ' The condition 3 block for zone U position 2 ends here, at 294 writes.
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion3H().SetCond(CDbl(TBZUANH3Cond.Text))


        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetActivo(CBZUANH4.Checked)
        ' This condition 4 temperature is parsed without the extra parentheses used at this spot
        ' in zones A to C. The value passed is the same.
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetTemperatura(CDbl(TBZUANH4T.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetViento(CDbl(TBZUANH4V.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetHielo(CDbl(TBZUANH4H.Text))
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetHT(CDbl(TBZUANH4HT.Text))
        ' Zone U position 2 ends at 300 writes.
        hipotesis.GetListaHipotesisZonaU(2).GetCondicion4H().SetCond(CDbl(TBZUANH4Cond.Text))


        'ZUFLH
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H().SetActivo(CBZUFLH1.Checked)
        ' Zone U position 3 reads the FL controls. These are the last zone fields written before
        ' the global flag.
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H().SetTemperatura(CDbl(TBZUFLH1T.Text))
        ' Reaching this wind write means 302 writes have already succeeded, all zones before this
        ' group included.
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H().SetViento(CDbl(TBZUFLH1V.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion1H().SetHielo(CDbl(TBZUFLH1H.Text))

        hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H().SetActivo(CBZUFLH2.Checked)
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H().SetTemperatura(CDbl(TBZUFLH2T.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H().SetViento(CDbl(TBZUFLH2V.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion2H().SetHielo(CDbl(TBZUFLH2H.Text))

        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetActivo(CBZUFLH3.Checked)
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetTemperatura(CDbl(TBZUFLH3T.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetViento(CDbl(TBZUFLH3V.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetHielo(CDbl(TBZUFLH3H.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetHT(CDbl(TBZUFLH3HT.Text))
        ' Condition 3 of the final position finishes here. Only condition 4's six writes and the
        ' global flag remain.
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion3H().SetCond(CDbl(TBZUFLH3Cond.Text))


        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetActivo(CBZUFLH4.Checked)
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetTemperatura(CDbl(TBZUFLH4T.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetViento(CDbl(TBZUFLH4V.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetHielo(CDbl(TBZUFLH4H.Text))
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetHT(CDbl(TBZUFLH4HT.Text))
        ' This Cond write is the 320th and last zone write: 4 zones × 4 positions × 20 writes.
        ' Only after it does the single shared flag below get stored.
        hipotesis.GetListaHipotesisZonaU(3).GetCondicion4H().SetCond(CDbl(TBZUFLH4Cond.Text))

        ' This flag is stored once for the whole object, not per zone or position. Because it is
        ' the last step, it is saved only if every conversion above succeeded.
        hipotesis.SetAplicar3HAnEjeApoyo(CBAplicar3HEnejeApoyo.Checked)

    End Sub

#End Region

End Class
