Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeApoyos: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeApoyos
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"titulo", "nombreProyecto"},
                   New String() {})
    End Sub

End Class
