Imports System.Windows.Forms
Imports Xunit
Public Class ZZExplorarTests
    <Fact>
    Public Sub Explorar()
        Dim s As String = Application.StartupPath & " | " & Environment.GetEnvironmentVariable("MONO_IOMAP") & " | "
        AppDomain.CurrentDomain.SetData("DataDirectory", System.Windows.Forms.Application.StartupPath + "\config")
        Try
            s &= New DBMS_Evravel_DataSetTableAdapters.AisladoresTableAdapter().GetData().Count
        Catch ex As Exception
            s &= ex.ToString()
        End Try
        System.IO.File.WriteAllText("/tmp/core2scratch/dump.txt", s)
    End Sub
End Class
