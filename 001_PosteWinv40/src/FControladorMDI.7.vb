Option Compare Text
Option Strict On
Imports System.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FControladorMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running progress and its step, plus total and finished report counts, while generating all
    ''' reports.
    ''' </summary>
    Private Structure DatosGeneracionInformes
        Dim progresoGenerarTodosInformes, incrementoGenerarTodosInformes As Double
        Dim totalInformes, numInformesTerminados As Integer
    End Structure

    ''' <summary>
    ''' Under Mono the MDI client cannot activate Nothing (it throws); the activation of the child that
    ''' follows each of these calls is what brings it to the front.
    ''' </summary>
    Public Shadows Sub ActivateMdiChild(ByVal form As Form)
        If form IsNot Nothing Then MyBase.ActivateMdiChild(form)
    End Sub

End Class
