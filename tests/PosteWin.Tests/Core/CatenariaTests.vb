Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>Constante K de la catenaria (FKCatenaria, botón de la ventana de planos) sobre una línea calculada.</summary>
Public Class CatenariaTests

    <Fact>
    Public Sub LaKDeLaZonaElegidaQuedaComoKElegida()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Invocar(VentanaPrincipal(), "CalcularLinea", False)
        Dim planos As Form = FormularioPrograma("FPlanos")
        Dim zonaA As String = Nothing
        Assert.Empty(ConCuadro(Sub(cuadro)
                                   cuadro.Controls.Find("TBVano", True)(0).Text = "200"
                                   CType(cuadro.Controls.Find("BCalcular", True)(0), Button).PerformClick()
                                   zonaA = cuadro.Controls.Find("TBZonaA", True)(0).Text
                                   CType(cuadro.Controls.Find("RBZonaA", True)(0), RadioButton).Checked = True
                                   CType(cuadro.Controls.Find("BAceptar", True)(0), Button).PerformClick()
                               End Sub, Sub() Invocar(planos, "BKCatenaria_Click", planos, EventArgs.Empty)))

        ' La K de la zona A es la del cable a 50 ºC (su condición de flecha máxima): más abierta que la del tendido a 15 ºC.
        Dim kTendido As Double = TENSE_TENDIDO / 0.981 / PESO
        Assert.InRange(CDbl(zonaA), 0.5 * kTendido, 0.99 * kTendido)
        Assert.Equal(CDbl(zonaA), general.GetKElegida)
    End Sub

End Class
