' Keeps the special-support fields on each cable point in step with whether its support is
' special. It also finds the hypothesis condition for a zone, function and position, and runs the
' load calculation for every support. ActualizarCamposApoyoEspecial works on one support, and
' ComprobarCamposTodosApoyosEspeciales applies it to every support in the global list.
' ObtenerCondicionHipotesis reads the hypothesis lists held in parametrosDeCalculo.
' CalcularEsfuerzos sends each support to CalcularCargas or CalcularCargasApoyoEspecial, using NL
' mode to decide the rule.
Option Compare Text
Option Strict Off
Option Explicit On


Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports PosteWin_v4._0.MedidasOptimasCimentacionNL
Imports System.Math
Imports System.Windows.Forms
Imports PosteWin_v4._0.MModuloCalculosApoyos
Imports PosteWin_v4._0.MModuloCalculoAConsola
Imports PosteWin_v4._0.MCalculosApoyosEspeciales
Imports PosteWin_v4._0.MModoTransparencia

Partial Public Module MClases_Genericas

    Partial Public Class CGeneral

#Region "DECLARACIÓN DE VARIABLES"

#End Region

#Region "MÉTODOS PÚBLICOS"

        ''' <summary>
        ''' The support is passed ByRef and changed in place. The flag only controls whether cables
        ''' are checked, and the field restore or clear happens either way.
        ''' </summary>
        Public Sub ActualizarCamposApoyoEspecial(ByRef apoyo As CApoyo, ByVal comprobarCablesEnApoyosEspeciales As Boolean)
            Dim j As Integer

            If apoyo.EsApoyoEspecial() Then

                ' Recorremos los puntos cable
                For j = 0 To apoyo.GetVectorPuntosCable.Count - 1

                    ' If a point already has special fields, the whole support is checked, and
                    ' this check runs again for each such point. If a point has none, only that
                    ' point at index j is restored.
                    If (apoyo.GetVectorPuntosCable(j).GetCamposApoyoEspecial() IsNot Nothing) Then

                        If comprobarCablesEnApoyosEspeciales Then
                            ComprobarCablesEnApoyoEspecial(apoyo)
                        End If
                    Else
                        apoyo.RestaurarCampoEspecialEnPuntoCable(j)
                    End If

                Next j

                ' Si el apoyo no es especial, los campos especiales quedan a nulo
            Else
                ' Clearing every point here means a support that stops being special keeps no
                ' leftover special data.
                For Each puntoCable As CPuntoCable In apoyo.GetVectorPuntosCable()
                    puntoCable.SetCamposApoyoEspecial(Nothing)
                Next
            End If
        End Sub

        Public Sub ComprobarCamposTodosApoyosEspeciales(ByVal comprobarCablesEnApoyosEspeciales As Boolean)
            For Each apoyo As CApoyo In MConfiguracionEjecutable.General.GetListadoApoyos()
                ActualizarCamposApoyoEspecial(apoyo, comprobarCablesEnApoyosEspeciales)
            Next
        End Sub

        ''' <summary>
        ''' zona 0 to 3 selects zones A, B, C and U. Any other zona leaves condicionesHipotesis as
        ''' Nothing, so the With block below then fails with a null reference.
        ''' </summary>
        Public Function ObtenerCondicionHipotesis(ByVal zona As Integer, ByVal funcion As Integer, ByVal posHipotesis As Integer) As CCondicionHipotesis
            Dim condicionesHipotesis As CCondicionesHipotesis = Nothing

            ' Para la función 4 se toman las hipótesis de las funciones 1 y 2
            If funcion = 4 Then
                ' Function 4 has no list of its own. For example, funcion 4 with posHipotesis 1
                ' reads the function 1 list and returns its second hypothesis. With posHipotesis
                ' 3, it reads the function 2 list and returns hypothesis 4.
                Select Case posHipotesis
                    Case 0, 1 ' Hipótesis 1 y 2
                        funcion = 1
                    Case 2
                        funcion = 2
                    Case Else
                        funcion = 2
                End Select
            End If

            ' Obtenemos las condiciones de hipótesis contenidas en los parámetros de cálculo.
            Select Case zona
                Case 0
                    condicionesHipotesis = parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaA()(funcion)
                Case 1
                    condicionesHipotesis = parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaB()(funcion)
                Case 2
                    condicionesHipotesis = parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaC()(funcion)
                Case 3
                    condicionesHipotesis = parametrosDeCalculo.GetcondicionesHipotesis().GetListaHipotesisZonaU()(funcion)
            End Select


            ' Retornamos la condición de hipótesis requerida
            With condicionesHipotesis
                ' posHipotesis 0, 1 and 2 give hypotheses 1 to 3. Any other value, including
                ' negatives, gives hypothesis 4.
                Select Case posHipotesis
                    Case 0 ' Hipótesis 1
                        Return .GetCondicion1H()

                    Case 1 ' Hipótesis 2
                        Return .GetCondicion2H()

                    Case 2 ' Hipótesis 3
                        Return .GetCondicion3H()

                    Case Else ' Hipótesis 4
                        Return .GetCondicion4H()
                End Select
            End With

        End Function

        Public Sub CalcularEsfuerzos()
            ' In NL mode, only the special-support flag decides which routine runs, and the
            ' function index is not used.
            If EsModoNL() Then
                For Each apoyo As CApoyo In listadoApoyos
                    If apoyo.EsApoyoEspecial() Then
                        CalcularCargasApoyoEspecial(apoyo)
                    Else
                        CalcularCargas(apoyo)
                    End If
                Next
            Else
                Dim indexFuncion As Integer = 0
                For Each apoyo As CApoyo In listadoApoyos
                    indexFuncion = apoyo.GetIndexFuncion()
                    ' An index of 3 or less, including negatives, gets normal loads, and index 4
                    ' gets special loads. A support with index 5 or more is skipped, so no loads
                    ' are calculated for it.
                    If indexFuncion <= 4 Then
                        Select Case indexFuncion
                            Case Is <= 3
                                CalcularCargas(apoyo)
                            Case Else
                                CalcularCargasApoyoEspecial(apoyo)
                        End Select
                    End If
                Next
            End If
        End Sub

#End Region

    End Class

End Module
