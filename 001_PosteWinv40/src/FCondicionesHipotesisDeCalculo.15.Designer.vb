Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBZBANH2H As System.Windows.Forms.TextBox
    Friend WithEvents GBZBANH1 As System.Windows.Forms.GroupBox
    Friend WithEvents LZBANH1V As System.Windows.Forms.Label
    Friend WithEvents LZBANH1H As System.Windows.Forms.Label
    Friend WithEvents LZBANH1T As System.Windows.Forms.Label
    Friend WithEvents TBZBANH1V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBANH1H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBANH1T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBANH1 As System.Windows.Forms.CheckBox
    Friend WithEvents GBAmarreZonaB As System.Windows.Forms.GroupBox
    Friend WithEvents GBZBAMH4 As System.Windows.Forms.GroupBox
    Friend WithEvents TBZBAMH4Cond As System.Windows.Forms.TextBox
    Friend WithEvents LZBAMH4Cond As System.Windows.Forms.Label
    Friend WithEvents LZBAMH4HT As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH4HT As System.Windows.Forms.TextBox
    Friend WithEvents LZBAMH4V As System.Windows.Forms.Label
    Friend WithEvents LZBAMH4H As System.Windows.Forms.Label
    Friend WithEvents LZBAMH4T As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH4V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH4H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH4T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBAMH4 As System.Windows.Forms.CheckBox
    Friend WithEvents GBZBAMH3 As System.Windows.Forms.GroupBox
    Friend WithEvents TBZBAMH3Cond As System.Windows.Forms.TextBox
    Friend WithEvents LZBAMH3Cond As System.Windows.Forms.Label
    Friend WithEvents LZBAMH3HT As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH3HT As System.Windows.Forms.TextBox
    Friend WithEvents LZBAMH3V As System.Windows.Forms.Label
    Friend WithEvents LZBAMH3H As System.Windows.Forms.Label
    Friend WithEvents LZBAMH3T As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH3V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH3H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH3T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBAMH3 As System.Windows.Forms.CheckBox
    Friend WithEvents GBZBAMH2 As System.Windows.Forms.GroupBox
    Friend WithEvents LZBAMH2V As System.Windows.Forms.Label
    Friend WithEvents CBZBAMH2 As System.Windows.Forms.CheckBox
    Friend WithEvents LZBAMH2H As System.Windows.Forms.Label
    Friend WithEvents LZBAMH2T As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH2T As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH2V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH2H As System.Windows.Forms.TextBox
    Friend WithEvents GBZBAMH1 As System.Windows.Forms.GroupBox
    Friend WithEvents LZBAMH1V As System.Windows.Forms.Label
    Friend WithEvents LZBAMH1H As System.Windows.Forms.Label
    Friend WithEvents LZBAMH1T As System.Windows.Forms.Label
    Friend WithEvents TBZBAMH1V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBAMH1H As System.Windows.Forms.TextBox

End Class
