Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeEsfuerzos: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeEsfuerzos
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"esfuerzoTotal1", "esfuerzoTotal2", "info", "nombreProyecto", "nomenclatura"},
                   New String() {"encabezado1", "encabezado2", "encabezado3", "encabezado4", "encabezado5", "encabezado6", "encabezado7", "encabezado8", "encabezado9", "encabezado10", "encabezado11", "encabezado12", "encabezado13", "encabezado14", "encabezado15", "encabezado16", "encabezado17", "encabezado18"})
    End Sub

End Class
