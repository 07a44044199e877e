Imports System.Windows.Forms
Imports PosteWin_v4._0.MClases_Genericas
Imports Xunit

''' <summary>Cálculo de la línea (modo estándar) y las reglas en que descansa.</summary>
Public Class CalculoLineaTests

    <Fact>
    Public Sub CalcularLineaDaLaCatenariaDeLaTensionDeTendido()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Dim ventana As Form = VentanaPrincipal()
        Invocar(ventana, "BCalcularLinea_Click", ventana, EventArgs.Empty)

        ' La ventana de progreso ha llegado al último paso y el cálculo queda hecho.
        Assert.Equal(13, CInt(ventana.GetType().GetField("paso", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(ventana)))
        Assert.True(general.GetCalculosRealizados)

        ' A 15 ºC sin sobrecarga el cable está a su tensión de tendido: K = T / p (T en kg).
        Dim kTendido As Double = TENSE_TENDIDO / 0.981 / PESO
        For Each apoyo As CApoyo In general.GetListadoApoyos.Take(2)
            For cable As Integer = 0 To 2
                Dim catenaria As CCatenaria = apoyo.GetCatenariaDER(cable)
                Assert.Equal(kTendido, catenaria.GetKMaxima, 3)
                ' A 50 ºC el cable se alarga y pierde tensión: la catenaria de flecha máxima es más abierta.
                Assert.InRange(catenaria.GetKMinima, 0.5 * kTendido, 0.99 * kTendido)
            Next
        Next
        ' La flecha del vano de 100 m a la tensión de tendido es la de la catenaria, K·(cosh(a/2K) − 1), con su desnivel.
        Dim flecha As Double = general.CalcularFlecha(TENSE_TENDIDO, PESO, 100, 5)
        Assert.Equal(kTendido * (Math.Cosh(100 / (2 * kTendido)) - 1), flecha, 2)
    End Sub

    <Fact>
    Public Sub LaTensionLaFijaLaCondicionLimitanteMasDesfavorable()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Dim conductor As CConductorEnLinea = general.GetListadoConductoresEnLinea(0)
        Dim canton As CCanton = general.GetListadoCantones(0)
        Dim condicion As Integer
        Assert.Equal(TENSE_TENDIDO, general.CalcularTense(15, 0, 0, 0, 100, canton.GetVanoRegulacion, 5, conductor, condicion, canton), 3)
        Assert.Equal(0, condicion)

        ' Una segunda condición: la misma tensión a −5 ºC. Al calentarse el cable a 15 ºC pierde tensión, y esa manda.
        general.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA()(1) = New CCondicionLimTense()
        general.GetParametrosDeCalculo.GetCondicionesLimitanteTense.GetListaCondTenseZonaA()(1).SetTemperatura(-5)
        canton.GetListadoCondicionesConductores()(0).GetCondicionesZonaA()(1) = TENSE_TENDIDO
        Dim tense As Double = general.CalcularTense(15, 0, 0, 0, 100, canton.GetVanoRegulacion, 5, conductor, condicion, canton)
        Assert.Equal(1, condicion)
        Assert.InRange(tense, 0.5 * TENSE_TENDIDO, 0.99 * TENSE_TENDIDO)
    End Sub

    <Fact>
    Public Sub ElVanoDeRegulacionEsElDeLosVanosDelCanton()
        Dim general As CGeneral = CrearLineaTresApoyos()
        general.GetListadoCantones(0).SetVanoRegulacion(0)
        general.RecalcularVanosDeRegulacion()
        ' √(Σa³ / Σa) con a = 100 y 150 m (los 5 m de desnivel apenas cuentan).
        Assert.Equal(Math.Sqrt((100 ^ 3 + 150 ^ 3) / 250), general.GetListadoCantones(0).GetVanoRegulacion, 1)
    End Sub

    <Fact>
    Public Sub LosCantonesSeCierranEnLosApoyosQueNoSonDeSuspension()
        Dim general As CGeneral = CrearLineaTresApoyos()
        Assert.Equal({Tuple.Create(0, 2)}, general.GetListadoCantones.Select(Function(c) Tuple.Create(c.GetIndexApoyoInicial, c.GetIndexApoyoFinal)))

        general.GetListadoApoyos(1).SetIndexFuncion(1)
        general.CalcularCantones()
        Assert.Equal({Tuple.Create(0, 1), Tuple.Create(1, 2)}, general.GetListadoCantones.Select(Function(c) Tuple.Create(c.GetIndexApoyoInicial, c.GetIndexApoyoFinal)))
        Assert.Equal(1, general.GetListadoApoyos(1).GetCatenariaDER(-2).GetPosicionCanton)
        Assert.Equal(150.0, general.GetListadoCantones(1).GetVanoRegulacion, 1)
    End Sub

End Class
