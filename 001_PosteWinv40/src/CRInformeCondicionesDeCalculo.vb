Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeCondicionesDeCalculo: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeCondicionesDeCalculo
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"velocidadViento", "nombreProyecto"},
                   New String() {})
        AddSubreport("SubInformeCondHipotesis", New ReportDocument(New String() {"cond3H"}, New String() {}))
    End Sub

End Class
