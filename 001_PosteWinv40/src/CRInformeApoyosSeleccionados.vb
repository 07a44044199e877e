Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeApoyosSeleccionados: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeApoyosSeleccionados
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"datos", "totalExcavacion", "totalPeso", "nombreProyecto"},
                   New String() {"angulo"})
    End Sub

End Class
