Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBZBAMH1T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBAMH1 As System.Windows.Forms.CheckBox
    Friend WithEvents GBSuspensiónZonaB As System.Windows.Forms.GroupBox

#Region "Declaracion Variables De Trabajo"

    Friend WithEvents GBZBSH4 As System.Windows.Forms.GroupBox

    Friend WithEvents TBZBSH4Cond As System.Windows.Forms.TextBox
    Friend WithEvents LZBSH4Cond As System.Windows.Forms.Label
    Friend WithEvents LZBSH4HT As System.Windows.Forms.Label
    Friend WithEvents TBZBSH4HT As System.Windows.Forms.TextBox
    Friend WithEvents LZBSH4V As System.Windows.Forms.Label
    Friend WithEvents LZBSH4H As System.Windows.Forms.Label
    Friend WithEvents LZBSH4T As System.Windows.Forms.Label
    Friend WithEvents TBZBSH4V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH4H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH4T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBSH4 As System.Windows.Forms.CheckBox
    Friend WithEvents GBZBSH3 As System.Windows.Forms.GroupBox

    Friend WithEvents TBZBSH3Cond As System.Windows.Forms.TextBox
    Friend WithEvents LZBSH3Cond As System.Windows.Forms.Label
    Friend WithEvents LZBSH3HT As System.Windows.Forms.Label
    Friend WithEvents TBZBSH3HT As System.Windows.Forms.TextBox
    Friend WithEvents LZBSH3V As System.Windows.Forms.Label
    Friend WithEvents LZBSH3H As System.Windows.Forms.Label
    Friend WithEvents LZBSH3T As System.Windows.Forms.Label
    Friend WithEvents TBZBSH3V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH3H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH3T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBSH3 As System.Windows.Forms.CheckBox
    Friend WithEvents GBZBSH2 As System.Windows.Forms.GroupBox

    Friend WithEvents LZBSH2V As System.Windows.Forms.Label
    Friend WithEvents CBZBSH2 As System.Windows.Forms.CheckBox
    Friend WithEvents LZBSH2H As System.Windows.Forms.Label
    Friend WithEvents LZBSH2T As System.Windows.Forms.Label
    Friend WithEvents TBZBSH2T As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH2V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH2H As System.Windows.Forms.TextBox
    Friend WithEvents GBZBSH1 As System.Windows.Forms.GroupBox

    Friend WithEvents LZBSH1V As System.Windows.Forms.Label
    Friend WithEvents LZBSH1H As System.Windows.Forms.Label
    Friend WithEvents LZBSH1T As System.Windows.Forms.Label
    Friend WithEvents TBZBSH1V As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH1H As System.Windows.Forms.TextBox
    Friend WithEvents TBZBSH1T As System.Windows.Forms.TextBox
    Friend WithEvents CBZBSH1 As System.Windows.Forms.CheckBox
    Friend WithEvents GBFinDeLineaZonaC As System.Windows.Forms.GroupBox

#End Region

#Region "DeclaracionVariableDeTrabajo"

    Friend WithEvents GBZCFLH4 As System.Windows.Forms.GroupBox

    Friend WithEvents TBZCFLH4Cond As System.Windows.Forms.TextBox

    Friend WithEvents LZCFLH4Cond As System.Windows.Forms.Label

    Friend WithEvents LZCFLH4HT As System.Windows.Forms.Label

    Friend WithEvents TBZCFLH4HT As System.Windows.Forms.TextBox

#End Region

End Class
