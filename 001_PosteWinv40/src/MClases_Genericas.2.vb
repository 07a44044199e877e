' Reduces a chosen support's per-cable-point loads to the peak and summed figures kept in its
' temporary data, together with crossarm height and phase spacing. It also trims a user's height
' selection so each family, denomination and arming keeps only its lowest height. Option Compare
' Text makes the = tests on "Tipo de altura" case-insensitive, but the String.Equals calls stay
' case-sensitive.
Option Compare Text

Partial Public Module MClases_Genericas
    Partial Public Class CGeneral

        '****************************************************************************************************************************
        '*************   FUNCIONES DE LOS CASOS DE USO   ****************************************************************************
        '****************************************************************************************************************************

        '**** GUARDAR DATOS TEMPORALES DE UN APOYO UNA VEZ SE SELECCIONEN Iapoyos ********
        Public Sub GuardarDatosTemporalesEnApoyoTrasElegirApoyos(ByRef apoyo As CApoyo)
            If apoyo.GetDatosTemporalesApoyoElegido IsNot Nothing Then
                Dim apo As CApoyo = CType(apoyo, CApoyo)
                Dim datosTemporalesApoyoElegido As CDatosTemporalesApoyoElegido = apo.GetDatosTemporalesApoyoElegido
                Dim puntoCableAux As CPuntoCable = Nothing
                Dim dXTemp As Double = 0, dYTemp As Double = 0

                Dim dXTempFase3 As Double = 0, dYTempFase3 As Double = 0
                Dim dXTempFase4 As Double = 0, dYTempFase4 As Double = 0
                ' Resetting first means the maxima below are compared against reset values, not
                ' against those left by an earlier choice.
                datosTemporalesApoyoElegido.ResetearCamposTrasElegirApoyos()
                For j As Integer = 0 To apo.GetVectorPuntosCable.Count - 1
                    puntoCableAux = apo.GetVectorPuntosCable(j)
                    For Each esfuerzo As CEsfuerzos In puntoCableAux.GetEsfuerzos
                        If esfuerzo.GetEsfuerzoVertical > datosTemporalesApoyoElegido.GetVMax Then
                            datosTemporalesApoyoElegido.SetVMax(esfuerzo.GetEsfuerzoVertical)
                        End If
                    Next

                    'Guardamos las componentes Transversal y longitudinal de todos los puntos de cable
                    dXTemp = dXTemp + puntoCableAux.GetEsfuerzos(0).GetEsfuerzoTransversal
                    dYTemp = dYTemp + puntoCableAux.GetEsfuerzos(0).GetEsfuerzoLongitudinal

                    dXTempFase3 = dXTempFase3 + puntoCableAux.GetEsfuerzos(1).GetEsfuerzoTransversal
                    dYTempFase3 = dYTempFase3 + puntoCableAux.GetEsfuerzos(1).GetEsfuerzoLongitudinal

                    dXTempFase4 = dXTempFase4 + puntoCableAux.GetEsfuerzos(2).GetEsfuerzoTransversal
                    dYTempFase4 = dYTempFase4 + puntoCableAux.GetEsfuerzos(2).GetEsfuerzoLongitudinal

                    ' Cable points with an index below the phase count feed FRC, and the rest feed
                    ' FRHT. Each keeps the largest longitudinal value of esfuerzo 3.
                    If j < datosGenerales.GetNumFases Then
                        If puntoCableAux.GetEsfuerzos(3).GetEsfuerzoLongitudinal > datosTemporalesApoyoElegido.GetFRC Then
                            datosTemporalesApoyoElegido.SetFRC(puntoCableAux.GetEsfuerzos(3).GetEsfuerzoLongitudinal)
                        End If
                    Else
                        If puntoCableAux.GetEsfuerzos(3).GetEsfuerzoLongitudinal > datosTemporalesApoyoElegido.GetFRHT Then
                            datosTemporalesApoyoElegido.SetFRHT(puntoCableAux.GetEsfuerzos(3).GetEsfuerzoLongitudinal)
                        End If
                    End If
                Next

                ' Each of F1H, F2H and F3H is |sum X| + |sum Y| for esfuerzo 0, 1 and 2
                ' respectively.
                datosTemporalesApoyoElegido.SetF1H(Math.Abs(dXTemp) + Math.Abs(dYTemp))
                datosTemporalesApoyoElegido.SetF2H(Math.Abs(dXTempFase3) + Math.Abs(dYTempFase3))
                datosTemporalesApoyoElegido.SetF3H(Math.Abs(dXTempFase4) + Math.Abs(dYTempFase4))

                'Guardamos la altura mínima que permite distancia de seguridad
                If apo.GetVectorPuntosCable(0).GetPosConductorAnterior <> -1 Then 'Distinguimos los apoyos de ANGULOS DE TIPO IZQUIERDA y DERECHA
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apo.GetAltura + If(apo.GetIndexFuncion = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(apo.GetVectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud, 0))
                Else
                    datosTemporalesApoyoElegido.SetAlturaSueloCruceta(apo.GetAltura + If(apo.GetIndexFuncion = 0, MConfiguracionEjecutable.General.GetListadoConductoresEnLinea.ElementAtOrDefault(apo.GetVectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud, 0))
                End If

                ' D keeps the larger of the maximum spacing between phases and the minimum phase
                ' distance.
                datosTemporalesApoyoElegido.SetD(MFuncionesGenericas.MaxDouble(apo.GetDistanciaEntreFasesMaxima, apo.GetDistMinFases))

                apo = Nothing
            End If
        End Sub

        '****************************************************************************************************************************
        '*****************************************   FUNCIONES PROTEGIDAS   *********************************************************
        '****************************************************************************************************************************

        'Se reciben las alturas seleccionadas del apoyo por el usuario (SeleccionApoyos.MostrarAlturas) con una coincidencia del material y denominación para distintas alturas
        'Se devuelven un array con SOLO la altura inferior 
        Protected Function EliminarAlturasSuperiores(ByRef dataRowsTablaSeleccion() As DataRow) As DataRow()

            ' Compares only adjacent rows, so duplicates of one family, denomination and arming
            ' must be contiguous to collapse. Row 0 must exist.
            Dim posicionArreloSeleccion As Integer = 1

            ' The work is done on a list copy, so the caller's array is left untouched and the
            ' result is returned as a new array.
            Dim listadoAlturas = dataRowsTablaSeleccion.ToList

            Dim alturaInferior As DataRow = listadoAlturas(0)
            Dim alturaSuperior As DataRow = Nothing

            Do While posicionArreloSeleccion < listadoAlturas.Count

                alturaSuperior = listadoAlturas(posicionArreloSeleccion)

                'Las alturas son de la misma denominación?
                If alturaInferior.Item("Familia").ToString.Equals(alturaSuperior.Item("Familia").ToString) _
                        AndAlso alturaInferior.Item("Denominación").ToString.Equals(alturaSuperior.Item("Denominación").ToString) _
                        AndAlso alturaInferior.Item("Den armado").ToString.Equals(alturaSuperior.Item("Den armado").ToString) Then

                    'Comparamos alturas en función de la que se nos marca en el TIPO DE ALTURA
                    Dim tipoAltura = alturaInferior.Item("Tipo de altura")
                    ' The height column compared is chosen by the lower row's "Tipo de altura":
                    ' FUSTE, TOTAL, or anything else, which falls back to "Altura Suelo_Cruceta".
                    If tipoAltura = "FUSTE" Then
                        If alturaInferior.Item("Altura Fuste") < alturaSuperior.Item("Altura Fuste") Then
                            listadoAlturas.RemoveAt(posicionArreloSeleccion)
                        Else
                            ' When heights are equal, the earlier row is the one dropped.
                            listadoAlturas.RemoveAt(posicionArreloSeleccion - 1)
                        End If

                    ElseIf tipoAltura = "TOTAL" Then
                        If alturaInferior.Item("Altura Total") < alturaSuperior.Item("Altura Total") Then
                            listadoAlturas.RemoveAt(posicionArreloSeleccion)
                        Else
                            listadoAlturas.RemoveAt(posicionArreloSeleccion - 1)
                        End If
                    Else


                        If alturaInferior.Item("Altura Suelo_Cruceta") < alturaSuperior.Item("Altura Suelo_Cruceta") Then
                            listadoAlturas.RemoveAt(posicionArreloSeleccion)
                        Else
                            listadoAlturas.RemoveAt(posicionArreloSeleccion - 1)
                        End If
                    End If

                    ' After a removal the survivor sits at pos-1 and the next candidate has
                    ' shifted into pos, so the position does not advance. For example, [A 12, A
                    ' 14, B 10] becomes [A 12, B 10] with pos still 1. The next pass sees A differ
                    ' from B and moves to B, and the result is [A 12, B 10].
                    alturaInferior = listadoAlturas(posicionArreloSeleccion - 1)

                Else
                    ' A different group starts here, so it becomes the new reference and the scan
                    ' moves on.
                    alturaInferior = listadoAlturas(posicionArreloSeleccion)
                    posicionArreloSeleccion += 1
                End If

            Loop

            Return listadoAlturas.ToArray
        End Function


    End Class

End Module
