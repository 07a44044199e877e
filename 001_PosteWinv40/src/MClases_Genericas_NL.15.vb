Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Reflection
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Module MClases_Genericas_NL


#Region " CGeneral "

    '*******************************
    'DECLARACION DE LA CLASE CGeneral
    '*******************************
    Partial Public Class CGeneralNL
        Inherits CGeneral

#Region " CALCULOS TENSIONES ROTURA "

#Region " CALCULOS TENSIONES ROTURA NUEVAS "


#Region " FUNCIONES PRINCIPALES "


        ''' <summary>
        ''' Calcula todas las iteraciones a realizar para un ajuste de carga, un tipo de condiciones y un sentido de aplicacion de hipotesis
        ''' </summary>
        Private Function CalcularIteraccionesRoturaAjusteConHilosTierras(ByRef ajuste As CAjusteCargaEstructuraNL, ByRef apoyo As CApoyo) As List(Of RoturaAjuste)
            Dim salida As New List(Of RoturaAjuste)

            Select Case ajuste.GetSeAplicaA()
                Case ETipoSeAplicaAEnAjusteCarga.A_ESTE_APOYO
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorAnterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorAnterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                Case ETipoSeAplicaAEnAjusteCarga.A_LA_DERECHA
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetposConductorPosterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetPosConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorPosterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                Case ETipoSeAplicaAEnAjusteCarga.A_LA_DERIVACION
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
                Case ETipoSeAplicaAEnAjusteCarga.AL_VANO_MENOR_TENSADO
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(punto, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If Not (punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorAnterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If Not (punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetposConductorPosterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If Not (punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMenosTensadoEnPuntoCable(punto, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If Not (punto.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorAnterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If Not (punto.GetPosConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorPosterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next

                    End If
                Case ETipoSeAplicaAEnAjusteCarga.AL_VANO_MAYOR_TENSADO
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(punto, True)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If Not (punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorAnterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If Not (punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetposConductorPosterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_DERIVACION
                                    If Not (punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            Select Case ObtenerTenseMasTensadoEnPuntoCable(punto, False)
                                Case ETiposVanosPuntosCables.VANO_ANTERIOR
                                    If Not (punto.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorAnterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                                Case ETiposVanosPuntosCables.VANO_POSTERIOR
                                    If Not (punto.GetPosConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorPosterior).EsHiloTierra) Then
                                        salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                                    End If
                            End Select
                        Next

                    End If
                Case ETipoSeAplicaAEnAjusteCarga.EN_AMBOS_VANOS
                    If apoyo.EsApoyoEspecial = True Then
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetCamposApoyoEspecial.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorAnterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If Not (punto.GetCamposApoyoEspecial.GetposConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetposConductorPosterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If Not (punto.GetCamposApoyoEspecial.GetPosConductorDerivacion >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetCamposApoyoEspecial.GetPosConductorDerivacion).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_DERIVACION, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    Else
                        For Each punto As CPuntoCable In apoyo.GetVectorPuntosCable
                            If Not (punto.GetPosConductorAnterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorAnterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_ANTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                            If Not (punto.GetPosConductorPosterior >= 0 AndAlso General.GetListadoConductoresEnLinea(punto.GetPosConductorPosterior).EsHiloTierra) Then
                                salida.Add(New RoturaAjuste(punto, ETiposVanosPuntosCables.VANO_POSTERIOR, ajuste.GetValor1_Porcentaje))
                            End If
                        Next
                    End If
            End Select

            'devolvemos la salida
            Return salida
        End Function

#End Region

#End Region

#End Region

    End Class


#End Region

End Module
