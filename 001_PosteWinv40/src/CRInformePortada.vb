Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The cover report shown by FVisorInformePortada: the formula fields its viewer fills from the study's data.
''' </summary>
Public Class CRInformePortada
    Inherits ReportDocument

    Public Sub New()
        MyBase.New(New String() {"NombreProyecto", "Referencia", "Empresa", "SRD", "NumeroDeEstudio", "Tension", "Zona", "NumeroApoyos", "LongitudLinea", "Cables", "FechaYHora"},
                   New String() {})
    End Sub

End Class

''' <summary>
''' Component that the designers of FControladorMDI, FElegirApoyos and FCondicionesHipotesisDeCalculo
''' place to make cover reports.
''' </summary>
Public Class CachedCRInformePortada
    Inherits System.ComponentModel.Component

    Public Overridable Function CreateReport() As ReportDocument
        Return New CRInformePortada()
    End Function

End Class
