Partial Class FEditarApoyo
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ControlErrores As System.Windows.Forms.ErrorProvider
    Friend WithEvents DUDNivel As System.Windows.Forms.DomainUpDown
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel

#Region "Pestaña Soportación"
    Friend WithEvents LMensajeError As System.Windows.Forms.Label
    Friend WithEvents DGVPuntosCable As System.Windows.Forms.DataGridView
    Friend WithEvents PBImgApoyoPlanta As System.Windows.Forms.PictureBox
    Friend WithEvents PBImgApoyoPerfil As System.Windows.Forms.PictureBox
    Friend WithEvents TBDistanciaEntreFases As System.Windows.Forms.TextBox
    Friend WithEvents LDistanciaEntreFases As System.Windows.Forms.Label
    Friend WithEvents CBFuncion As System.Windows.Forms.ComboBox
    Friend WithEvents CBCircuitoPredominante As System.Windows.Forms.ComboBox
    Friend WithEvents CBArmado As System.Windows.Forms.ComboBox
    Friend WithEvents CBSeguridad As System.Windows.Forms.ComboBox
    Friend WithEvents TBN As System.Windows.Forms.TextBox
    Friend WithEvents TBAngulo As System.Windows.Forms.TextBox
    Friend WithEvents TBAnguloDesvioCadena As System.Windows.Forms.TextBox
    Friend WithEvents TBDistOrigen As System.Windows.Forms.TextBox
    Friend WithEvents TBVanoPosterior As System.Windows.Forms.TextBox
    Friend WithEvents TBVanoAnterior As System.Windows.Forms.TextBox
    Friend WithEvents TBAlturaUtil As System.Windows.Forms.TextBox
    Friend WithEvents TBDenominacion As System.Windows.Forms.TextBox
    Friend WithEvents GBTerrenoPredominante As System.Windows.Forms.GroupBox
    Friend WithEvents TBAlfaTerreno As System.Windows.Forms.TextBox
    Friend WithEvents TBSigmaTerreno As System.Windows.Forms.TextBox
    Friend WithEvents CBKTerreno As System.Windows.Forms.ComboBox
    Friend WithEvents LAlfaTerreno As System.Windows.Forms.Label
    Friend WithEvents LSigmaTerreno As System.Windows.Forms.Label
    Friend WithEvents LKTerreno As System.Windows.Forms.Label
    Friend WithEvents LN As System.Windows.Forms.Label
    Friend WithEvents LAngulo As System.Windows.Forms.Label
    Friend WithEvents LArmado As System.Windows.Forms.Label
    Friend WithEvents LCircuitoPredominante As System.Windows.Forms.Label
    Friend WithEvents LSeguridad As System.Windows.Forms.Label
    Friend WithEvents LAnguloDesvioCadena As System.Windows.Forms.Label
    Friend WithEvents LDistOrigen As System.Windows.Forms.Label
    Friend WithEvents LVanoPosterior As System.Windows.Forms.Label
    Friend WithEvents LVanoAnterior As System.Windows.Forms.Label
    Friend WithEvents LAlturaUtil As System.Windows.Forms.Label
    Friend WithEvents LFuncion As System.Windows.Forms.Label
    Friend WithEvents LDenominacion As System.Windows.Forms.Label
    Friend WithEvents TBH As System.Windows.Forms.TextBox
    Friend WithEvents TBC As System.Windows.Forms.TextBox
    Friend WithEvents TBG As System.Windows.Forms.TextBox
    Friend WithEvents LA As System.Windows.Forms.Label
    Friend WithEvents LC As System.Windows.Forms.Label
    Friend WithEvents LG As System.Windows.Forms.Label
    Friend WithEvents TBA As System.Windows.Forms.TextBox
    Friend WithEvents LH As System.Windows.Forms.Label
    Friend WithEvents LB As System.Windows.Forms.Label
    Friend WithEvents TBB As System.Windows.Forms.TextBox
    Friend WithEvents RTBComentario As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents LComentario As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region


End Class
