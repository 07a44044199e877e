Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeApoyosEspeciales: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeApoyosEspeciales
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"nombreProyecto"},
                   New String() {})
    End Sub

End Class
