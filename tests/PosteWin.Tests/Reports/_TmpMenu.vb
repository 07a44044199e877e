Imports System.Reflection
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports PosteWin_v4._0.MClases_Genericas

Namespace Reports
    <Collection("MConfiguracionEjecutable.General")>
    Public Class TmpMenuTests
        <Fact>
        Public Sub Tmp_PortadaDesdeElMenu()
            Dim general As New CGeneral()
            MConfiguracionEjecutable.General = general
            general.GetDatosEstudio().SetNombreProyecto("L")
            general.GetDatosGenerales().SetTensionNominal(20)
            Dim apoyo As New CApoyo()
            apoyo.RedimensionarCatenarias(0)
            Dim catenaria As New CCatenaria(0, 0, 1000, 100)
            catenaria.SetEsPreferente(True)
            apoyo.SetCatenariaDER(catenaria)
            general.GetListadoApoyos().Add(apoyo)
            general.GetTrazadoPerfil().Add(New CPuntoTopografico("P2", New CPunto(100, 0, 0)))
            Dim asm = GetType(FVisorInformePortada).Assembly
            Dim proyecto = asm.GetType("PosteWin_v4._0.My.MyProject")
            Dim formas = proyecto.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Public).GetValue(Nothing)
            Dim mdi As Form = formas.GetType().GetProperty("FControladorMDI").GetValue(formas)
            Console.WriteLine("mdi " & mdi.IsMdiContainer)
            mdi.Show()
            For i = 1 To 20 : Application.DoEvents() : Next
            Console.WriteLine("shown")
            mdi.GetType().GetMethod("BGenerarInfPortada_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mdi, New Object() {Nothing, EventArgs.Empty})
            For i = 1 To 20 : Application.DoEvents() : Next
            Dim visor = mdi.MdiChildren.OfType(Of FVisorInformePortada)().Single()
            Console.WriteLine("visible " & visor.Visible & " created " & visor.IsHandleCreated)
            Dim viewer = visor.GetType().GetField("_VisorCrystalReport", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(visor)
            Dim rep As ReportDocument = viewer.ReportSource
            Console.WriteLine(rep.ToText())
            Assert.Equal("L - Portada", rep.SummaryInfo.ReportTitle)
        End Sub
    End Class
End Namespace
