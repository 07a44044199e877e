' Extends the general calculation class for the NL path with helpers for two jobs: turning a load
' adjustment on a support into a list of RoturaAjuste entries, and setting insulator string swing
' angles on every cable point. The adjustment path picks spans by conductor position, and when
' asked for the least or most tensioned span it uses two comparison helpers that read the NL
' tensions of each cable point. The angle path walks listadoApoyos, stores a swing angle per cable
' point from the zone settings in parametrosCalculoNL, then reuses the same zone array to set a
' capped maximum angle, so both values are written in one pass per support. A factorial-based
' routine counts combinations.
Imports PosteWin_v4._0.MClases_Genericas.CEstructura
Imports PosteWin_v4._0.MClases_Genericas.CConductor
Imports PosteWin_v4._0.MClases_Genericas.CHipotesis
Imports PosteWin_v4._0.MClases_Genericas.CFundacion
Imports PosteWin_v4._0.MClases_Genericas.CApoyo
Imports PosteWin_v4._0.MClases_Genericas.CAccesorio
Imports PosteWin_v4._0.MClases_Genericas.CDatosGenerales
Imports PosteWin_v4._0.MClases_Genericas.CCable
Imports PosteWin_v4._0.MClases_Genericas.CCatenaria
Imports PosteWin_v4._0.MClases_Genericas.CAisladorSuspension
Imports PosteWin_v4._0.MClases_Genericas.CAisladorRigido
Imports PosteWin_v4._0.MClases_Genericas.CPuntoCable
Imports PosteWin_v4._0.MClases_Genericas.CPuntoCable.CCamposApoyosEspeciales
Imports PosteWin_v4._0.MClases_Genericas.CHitoCola
Imports PosteWin_v4._0.MClases_Genericas.CTitulo2
Imports PosteWin_v4._0.MClases_Genericas.CFundacionDatosGenerales
Imports MapWinGIS
Imports System.Math
Imports PosteWin_v4._0.MClases_Genericas
Imports System.Reflection

Partial Public Module MClases_Genericas_NL

    Partial Public Class CGeneralNL
        Inherits MClases_Genericas.CGeneral

        ''' <summary>
        ''' Calculamos las interacciones de combinaciones de las roturas con los ajustes de las cargas. No tiene sentido ya que al existir mas de una rotura el calculo es incorrecto, pues el comportamiento mecanico de los conductores interactua en cada uno de los vanos. Ya no utilizará esta funcionalidad. Solo aplicará roturas en casos unicos.
        ''' </summary>
        Private Function CalcularIteraccionesRoturaAjusteConTodos(ByRef ajuste As CAjusteCargaEstructuraNL, ByRef apoyo As CApoyo) As List(Of RoturaAjuste)
            Dim seAplicaA As ETipoSeAplicaAEnAjusteCarga
            Dim auxPuntoCable As CPuntoCable
            Dim resultado As New List(Of RoturaAjuste)
            ' The setting read here decides which spans of each cable point get an entry; any
            ' value not handled by the Select below leaves the result empty.
            seAplicaA = ajuste.GetSeAplicaA
            Select Case seAplicaA
                Case ETipoSeAplicaAEnAjusteCarga.CABLE_ANTERIOR
                    ' Special supports keep their conductor positions in GetCamposApoyoEspecial,
                    ' ordinary supports on the cable point itself; only positions of 0 or more
                    ' produce an entry, each carrying the adjustment's GetValor1_Porcentaje.
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetPosConductorAnterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                Case ETipoSeAplicaAEnAjusteCarga.CABLE_POSTERIOR
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetPosConductorPosterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                ' Only special supports are checked here, so for an ordinary support the
                ' derivation setting returns an empty list.
                Case ETipoSeAplicaAEnAjusteCarga.CABLE_DERIVACION
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                Case ETipoSeAplicaAEnAjusteCarga.SOBRE_CABLE_MENOS_TENSADO_SIN_ANGULO
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            ' One span at most per cable point: the helper returns the present
                            ' span with the lowest NL tension, and NINGUN_VANO matches no Case, so
                            ' a point with no conductors adds nothing.
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(auxPuntoCable, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    Else
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            ' Ordinary supports pass False, so only the anterior and posterior
                            ' spans are compared and no derivation entry can appear.
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(auxPuntoCable, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If auxPuntoCable.GetPosConductorAnterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If auxPuntoCable.GetPosConductorPosterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    End If
                ' Mirrors the least-tensioned case but picks the span with the highest NL tension
                ' through ObtenerTenseMasTensadoEnPuntoCable.
                Case ETipoSeAplicaAEnAjusteCarga.SOBRE_CABLE_MAS_TENSADO_CON_ANGULO  'Mala denominacion. La carga real no es sobre esta tension.
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(auxPuntoCable, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    Else
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(auxPuntoCable, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If auxPuntoCable.GetPosConductorAnterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If auxPuntoCable.GetPosConductorPosterior >= 0 Then
                                        resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    End If
                ' Adds one entry for every present span rather than choosing one: up to three per
                ' cable point on special supports (anterior, posterior, derivation in that order)
                ' and up to two on ordinary ones.
                Case ETipoSeAplicaAEnAjusteCarga.CABLE_ANTERIOR_Y_POST
                    If apoyo.EsApoyoEspecial Then
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If auxPuntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If auxPuntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each auxPuntoCable In apoyo.GetVectorPuntosCable
                            If auxPuntoCable.GetPosConductorAnterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If auxPuntoCable.GetPosConductorPosterior >= 0 Then
                                resultado.Add(New RoturaAjuste(auxPuntoCable, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
            End Select
            ' Entries keep the order of GetVectorPuntosCable; neither ByRef argument is changed by
            ' this method.
            Return resultado
        End Function

        ''' <summary>
        ''' Obtenemos el vano que se encuentra mas destensado
        ''' </summary>
        Private Function ObtenerTenseMenosTensadoEnPuntoCable(ByRef puntoCable As CPuntoCable, ByVal camposEspeciales As Boolean) As ETiposVanosPuntosCables
            Dim resultado As ETiposVanosPuntosCables
            Dim tensionActual As Double

            ' Starting from NINGUN_VANO and Double.MaxValue means a point with no present span
            ' returns NINGUN_VANO, and the first present span always wins its comparison.
            resultado = ETiposVanosPuntosCables.NINGUN_VANO
            tensionActual = Double.MaxValue
            If camposEspeciales Then
                ' The anterior span is taken whenever it exists, with no comparison, because it is
                ' the first candidate.
                If puntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                    resultado = ETiposVanosPuntosCables.VANO_ANTERIOR
                    tensionActual = puntoCable.GetTenseAnteriorNL
                End If
                ' Strict less-than, so a tie keeps the earlier span. Example: anterior 1200 and
                ' posterior 900 give VANO_POSTERIOR with tensionActual 900; a derivation at 1000
                ' then fails 1000 < 900 and the result stays posterior.
                If puntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso puntoCable.GetTensePosteriorNL < tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_POSTERIOR
                    tensionActual = puntoCable.GetTensePosteriorNL
                End If
                ' tensionActual is not updated here because no comparison follows the derivation
                ' span.
                If puntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso puntoCable.GetTenseDerivacionNL < tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_DERIVACION
                End If
            Else
                ' On ordinary supports only the anterior and posterior spans are compared; the
                ' derivation tension is never read.
                If puntoCable.GetPosConductorAnterior >= 0 Then
                    resultado = ETiposVanosPuntosCables.VANO_ANTERIOR
                    tensionActual = puntoCable.GetTenseAnteriorNL
                End If
                If puntoCable.GetPosConductorPosterior >= 0 AndAlso puntoCable.GetTensePosteriorNL < tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_POSTERIOR
                End If
            End If

            ' Returns NINGUN_VANO only when no position tested above was 0 or more.
            Return resultado
        End Function

        ''' <summary>
        ''' Obtenemos el vano que se encuentra mas tensado. No debería aplicarse a las cargas.
        ''' </summary>
        Private Function ObtenerTenseMasTensadoEnPuntoCable(ByRef puntoCable As CPuntoCable, ByVal camposEspeciales As Boolean) As ETiposVanosPuntosCables
            Dim resultado As ETiposVanosPuntosCables
            Dim tensionActual As Double

            resultado = ETiposVanosPuntosCables.NINGUN_VANO
            ' Double.MinValue makes the first present span win, just as MaxValue does in the
            ' least-tensioned helper.
            tensionActual = Double.MinValue
            If camposEspeciales Then
                If puntoCable.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 Then
                    resultado = ETiposVanosPuntosCables.VANO_ANTERIOR
                    tensionActual = puntoCable.GetTenseAnteriorNL
                End If
                ' Strict greater-than, so ties keep the earlier span. Example: anterior 1200,
                ' posterior 900 and derivation 1500 give VANO_ANTERIOR after this test, then
                ' VANO_DERIVACION because 1500 > 1200.
                If puntoCable.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso puntoCable.GetTensePosteriorNL > tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_POSTERIOR
                    tensionActual = puntoCable.GetTensePosteriorNL
                End If
                If puntoCable.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso puntoCable.GetTenseDerivacionNL > tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_DERIVACION
                End If
            Else
                ' As in the least-tensioned helper, ordinary supports ignore the derivation span.
                If puntoCable.GetPosConductorAnterior >= 0 Then
                    resultado = ETiposVanosPuntosCables.VANO_ANTERIOR
                    tensionActual = puntoCable.GetTenseAnteriorNL
                End If
                If puntoCable.GetPosConductorPosterior >= 0 AndAlso puntoCable.GetTensePosteriorNL > tensionActual Then
                    resultado = ETiposVanosPuntosCables.VANO_POSTERIOR
                End If
            End If
            Return resultado
        End Function

        ''' <summary>
        ''' Calculamos el número de combinaciones.
        ''' </summary>
        ''' <param name="total">Numero de elementos a escoger.</param>
        ''' <param name="cantidadGrupo">Numero de elementos a tomar un grupo.</param>
        Public Function CalcularCantidadDeCombinaciones(ByVal total As Integer, ByVal cantidadGrupo As Integer) As Integer
            ' Computes total! / (cantidadGrupo! * (total - cantidadGrupo)!). Example: total 5,
            ' group 2 gives 120 / (2 * 6) = 10. A total of 0 returns 0 rather than 1. The "/"
            ' operator yields a Double that is converted back to Integer on return. cantidadGrupo
            ' must lie between 0 and total, or the factorial receives a negative argument.
            Return If(total = 0, 0, CalcularFactorial(total) / (CalcularFactorial(cantidadGrupo) * CalcularFactorial(total - cantidadGrupo)))
        End Function

        ''' <summary>
        ''' Calcula el factorial de un número
        ''' </summary>
        Private Function CalcularFactorial(ByVal numero As Integer) As Integer
            ' Recursive with 0! = 1 as the base case, so the argument must be non-negative to
            ' reach it. Integer holds results only up to 12! = 479001600; 13! = 6227020800 is
            ' above Integer.MaxValue.
            Return If(numero = 0, 1, numero * CalcularFactorial(numero - 1))
        End Function


        ''' <summary>
        ''' Calcula el angulo de desvio de la cadena de aislamiento de la fase. Vector esta separado por los signos negativos.
        ''' </summary>
        Public Overrides Sub CalcularAngulosDesvioCadenaLinea()
            Dim auxAnguloDesvioCadenaNL As CAnguloDesvioCadenaNL
            ' Slot 0 holds the first zone index and slot 1 the second; -1 in slot 1 marks a
            ' support that lies in a single zone. The array keeps its values between supports.
            Dim valoresZonas(1) As Integer 'Vector que indica la zona en la cual se encuentra el punto de cable. Si hay subzonas se separan por el valor negativo.
            Dim auxAngulo As Double

            auxAnguloDesvioCadenaNL = Nothing

            ' Only AMARRE supports get a computed angle; every other support has its cable points
            ' set to 0.
            For Each auxApoyo As CApoyo In listadoApoyos
                'Debemos cargar los valores de la zona, ya que los angulos se calculan igual para todos los puntos de cable.
                If auxApoyo.GetIndexFuncion = CApoyo.EFuncionApoyo.AMARRE Then
                    ' The -2 argument is passed as it stands to both catenary getters. A support
                    ' with no left catenary uses the right zone alone, and one with no right
                    ' catenary uses the left zone alone.
                    If auxApoyo.GetCatenariaIZQ(-2) Is Nothing Then
                        valoresZonas(0) = auxApoyo.GetCatenariaDER(-2).GetIndexZona
                        valoresZonas(1) = -1
                    ElseIf auxApoyo.GetCatenariaDER(-2) Is Nothing Then
                        valoresZonas(0) = auxApoyo.GetCatenariaIZQ(-2).GetIndexZona
                        valoresZonas(1) = -1
                    Else
                        ' With catenaries on both sides, both zones are kept so each cable point
                        ' is checked against both sets of zone settings.
                        valoresZonas(0) = auxApoyo.GetCatenariaIZQ(-2).GetIndexZona
                        valoresZonas(1) = auxApoyo.GetCatenariaDER(-2).GetIndexZona
                    End If
                    For Each auxPuntoCable As CPuntoCable In auxApoyo.GetVectorPuntosCable
                        ' The zone settings are the same for every point on the support, but the
                        ' angle is still computed per cable point because
                        ' CalcularAnguloDesvioCadena receives the point.
                        auxAnguloDesvioCadenaNL = parametrosCalculoNL.GetAnguloDesvioCadenaNL()(valoresZonas(0))
                        auxAngulo = CalcularAnguloDesvioCadena(auxApoyo, auxPuntoCable, auxAnguloDesvioCadenaNL, valoresZonas(0), False)
                        If valoresZonas(1) <> -1 Then
                            auxAnguloDesvioCadenaNL = parametrosCalculoNL.GetAnguloDesvioCadenaNL()(valoresZonas(1))
                            ' When there are two zones the larger angle is kept as the worst case.
                            ' Example: 12.5 from the left zone and 18 from the right zone store
                            ' 18.
                            auxAngulo = MaxDouble(auxAngulo, CalcularAnguloDesvioCadena(auxApoyo, auxPuntoCable, auxAnguloDesvioCadenaNL, valoresZonas(1), False))
                        End If
                        auxPuntoCable.SetAnguloDesvioCadena(auxAngulo)
                    Next
                Else
                    ' valoresZonas is not refreshed for non-AMARRE supports, so the maximum-angle
                    ' call below receives the previous support's zones (zeros before any AMARRE
                    ' support). That call still writes 0 because it also requires AMARRE.
                    For Each auxPuntoCable As CPuntoCable In auxApoyo.GetVectorPuntosCable
                        auxPuntoCable.SetAnguloDesvioCadena(0.0)
                    Next
                End If
                'Cargamos el valor de angulo maximo.
                CalcularAnguloMaximoDesvioCadenaLinea(auxApoyo, valoresZonas)
            Next
        End Sub

        ''' <summary>
        ''' Para todos los puntos de cables carga el angulo maximo de desvio de la cadena de aislamiento. Solo se aplica posteriormente si los calculos lo requieren
        ''' </summary>
        ''' <param name="zonas">Vector con las zonas en las cuales se encuentra los puntos de cable.</param>
        Private Sub CalcularAnguloMaximoDesvioCadenaLinea(ByRef apoyo As CApoyo, ByRef zonas() As Integer)
            Dim anguloMaximo As Double
            Dim anguloMaximoReal As Double
            Dim distanciaMinimaAMasa As Double
            Dim auxLongitudCadena As Double
            Dim auxCondicionSeAplica As Boolean

            ' The flag records whether any zone has a maximum-angle condition; anguloMaximo is
            ' read only when the flag is set.
            auxCondicionSeAplica = False
            If zonas(0) >= 0 AndAlso parametrosCalculoNL.GetAnguloDesvioCadenaNL()(zonas(0)).EsCondicionAnguloMaximo Then
                anguloMaximo = parametrosCalculoNL.GetAnguloDesvioCadenaNL()(zonas(0)).GetAnguloMaximo
                auxCondicionSeAplica = True
            End If
            ' The second zone replaces the first only if the first had no condition or its limit
            ' is lower, so the stricter limit wins. Example: 60 in zone 0 and 45 in zone 1 give
            ' 45; if only zone 1 has a condition, its value is used.
            If zonas(1) >= 0 AndAlso parametrosCalculoNL.GetAnguloDesvioCadenaNL()(zonas(1)).EsCondicionAnguloMaximo AndAlso (Not auxCondicionSeAplica OrElse parametrosCalculoNL.GetAnguloDesvioCadenaNL()(zonas(1)).GetAnguloMaximo < anguloMaximo) Then
                anguloMaximo = parametrosCalculoNL.GetAnguloDesvioCadenaNL()(zonas(1)).GetAnguloMaximo
                auxCondicionSeAplica = True
            End If
            ' A capped maximum is written only when a zone condition applies and the support is
            ' AMARRE; otherwise every cable point gets 0.
            If auxCondicionSeAplica AndAlso apoyo.GetIndexFuncion = CApoyo.EFuncionApoyo.AMARRE Then
                ' The minimum distance to ground comes from the country in the NL parameters.
                ' Spain uses CalcularDel on the nominal voltage, and Mexico also passes the
                ' support's GetCota. A country not listed leaves the distance at 0, so the arc
                ' cosine below gives 90 degrees before the cap is applied.
                Select Case parametrosCalculoNL.GetIdPais
                    Case EIdPais.ESPANA
                        distanciaMinimaAMasa = CalcularDel(datosGenerales.GetTensionNominal)
                    Case EIdPais.CHILE
                        distanciaMinimaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigChile.CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal)
                    Case EIdPais.MEXICO
                        distanciaMinimaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigMejico.CalcularDistanciaMinimaAMasa(apoyo.GetCota, datosGenerales.GetTensionNominal)
                    Case EIdPais.COLOMBIA
                        distanciaMinimaAMasa = CDbl(parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigColombia.CalcularDistanciaMinimaAMasa())
                    Case EIdPais.PERU
                        distanciaMinimaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigPeru.CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal)
                    Case EIdPais.GUATEMALA
                        distanciaMinimaAMasa = parametrosCalculoNL.GetCalculosDistanciasNL.GetConfigGuatemala.CalcularDistanciaMinimaAMasa(datosGenerales.GetTensionNominal)
                End Select
                For Each auxPuntoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                    ' The chain length is taken from the suspension insulator of the conductor at
                    ' the point's anterior position, so that position must be a valid index. The
                    ' real limit is the angle whose cosine is distance / length. Example: distance
                    ' 0.5 and length 1.0 give 60 degrees, and a zone limit of 45 then stores 45.
                    ' If the distance exceeds the length, Acos returns NaN, the comparison is
                    ' false, and the zone limit is stored.
                    auxLongitudCadena = ListadoConductoresEnLinea(auxPuntoCable.GetPosConductorAnterior).GetAisladorSuspension.GetLongitud
                    'Obtengo el angulo en grados a partir de la distancia minima de aislamiento al apoyo. (Valor del DEL)
                    anguloMaximoReal = RadianesAGrados(Acos(distanciaMinimaAMasa / auxLongitudCadena), True)
                    'Verificamos que el ángulo a calcular no sea mayor al angulo maximo de la norma.
                    If anguloMaximoReal < anguloMaximo Then
                        ' The stored maximum is always the smaller of the geometric angle and the
                        ' zone limit.
                        auxPuntoCable.SetAnguloMaximoDesvioCadena(anguloMaximoReal)
                    Else
                        auxPuntoCable.SetAnguloMaximoDesvioCadena(anguloMaximo)
                    End If
                Next
            Else
                ' Supports without an applicable condition, or that are not AMARRE, clear any
                ' earlier maximum angle to 0.
                For Each auxPuntoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                    auxPuntoCable.SetAnguloMaximoDesvioCadena(0)
                Next
            End If
        End Sub
    End Class

End Module
