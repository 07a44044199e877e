' Declares the controls of a Windows Forms dialog as one part of a partial, designer-generated
' form class. The controls numbered ZUSH1 to ZUSH4 each pair a check box with V, H and T text
' boxes, and the third group adds Cond and HT text boxes, each shown text box having a matching
' label. A separate check box, a cached report object and a CHipotesis field are also held on the
' form. Declaring the controls WithEvents lets methods in the class handle their events through
' Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Component container that the designer pattern keeps for this form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'ESTILO VISUAL ELEGIDO-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'FIN ESTILO VISUAL ELEGIDO---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Friend WithEvents TBZUSH4V As TextBox
    ''' <summary>
    ''' The V, H and T suffixes repeat in each group, so a field is found by its group number and
    ''' suffix.
    ''' </summary>
    Friend WithEvents TBZUSH4H As TextBox
    Friend WithEvents TBZUSH4T As TextBox
    Friend WithEvents CBZUSH4 As CheckBox
    Friend WithEvents GBZUSH3 As GroupBox
    Friend WithEvents TBZUSH3Cond As TextBox
    Friend WithEvents LZUSH3Cond As Label
    Friend WithEvents LZUSH3HT As Label
    Friend WithEvents TBZUSH3HT As TextBox
    Friend WithEvents LZUSH3V As Label
    Friend WithEvents LZUSH3H As Label
    Friend WithEvents LZUSH3T As Label
    Friend WithEvents TBZUSH3V As TextBox
    Friend WithEvents TBZUSH3H As TextBox
    Friend WithEvents TBZUSH3T As TextBox
    Friend WithEvents CBZUSH3 As CheckBox
    Friend WithEvents GBZUSH2 As GroupBox
    Friend WithEvents LZUSH2V As Label
    Friend WithEvents CBZUSH2 As CheckBox
    Friend WithEvents LZUSH2H As Label
    Friend WithEvents LZUSH2T As Label
    Friend WithEvents TBZUSH2T As TextBox
    Friend WithEvents TBZUSH2V As TextBox
    Friend WithEvents TBZUSH2H As TextBox
    Friend WithEvents GBZUSH1 As GroupBox
    Friend WithEvents LZUSH1V As Label
    Friend WithEvents LZUSH1H As Label
    Friend WithEvents LZUSH1T As Label
    Friend WithEvents TBZUSH1V As TextBox
    Friend WithEvents TBZUSH1H As TextBox
    Friend WithEvents TBZUSH1T As TextBox
    Friend WithEvents CBZUSH1 As CheckBox
    ''' <summary>
    ''' Stands apart from the numbered groups as a single on or off option for the whole form.
    ''' </summary>
    Friend WithEvents CBAplicar3HEnejeApoyo As CheckBox
    ''' <summary>
    ''' Report object kept as a form field, declared WithEvents like the controls.
    ''' </summary>
    Friend WithEvents CachedCRInformePortada1 As CachedCRInformePortada

    'funcion: variable que se utiliza en esta ventana
    Private hipotesis As MClases_Genericas.CHipotesis
End Class
