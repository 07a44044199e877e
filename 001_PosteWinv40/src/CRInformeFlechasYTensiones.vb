Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report shown by FVisorInformeFlechasYTensiones: the formula fields and text objects its viewer fills, over the
''' tables of the data set the viewer hands to SetDataSource.
''' </summary>
Public Class CRInformeFlechasYTensiones
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"titulo", "nombreConductor", "zonaA", "datosZonaA", "zonaB", "datosZonaB", "zonaC", "datosZonaC", "zonaU", "datosZonaU", "datosConductor1", "datosConductor2", "unidades", "nombreProyecto", "nombreConductorPie", "numTuplasPorPagina"},
                   New String() {})
    End Sub

End Class
