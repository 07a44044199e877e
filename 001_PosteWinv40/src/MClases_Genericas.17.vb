' Builds the cable attachment points of a support from its crossarm layout, and keeps the
' support's comment and name labels in step with its geometry. CrearPuntosCablesMontaje sizes
' vectorPuntosCable and vectorAbaniqueo from the general data's cable count, creates one
' CPuntoCable per phase and earth wire, and loads the head dimensions h, a, c, g, b and j. It then
' calls ActualizarCoordenadasPuntosCables, which places each point in a local frame from those
' dimensions. Both methods must pick the same Select branch, so the armado text and sentido must
' not change between them. The two label routines create their CMTexto objects once and reposition
' them on every call, using the support entity's points and AlturaCabeza.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Math
Imports MapWinGIS
Imports Geometrias
Imports ImageManipulation
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MConfiguracionEjecutable
Imports System.Runtime.CompilerServices
Imports System.Web.UI.WebControls
Partial Public Module MClases_Genericas
    Partial Public Class CApoyo


        ''' <summary>
        ''' Rebuilds every cable point for the current armado. The layout comes from the position of
        ''' GetTextArmado in CRUCETA_PREDOMINANTE, and the number of earth wires from
        ''' GetNumPredCablesTierra. Each layout passes a small index to CPuntoCable. The earth wires
        ''' always get one more than the highest index given to that layout's phases, for example 0,
        ''' 1, 2 then 3 in case 0, or 0 then 1 in the flat cases 1, 3 and 8.
        ''' </summary>
        Public Sub CrearPuntosCablesMontaje()
            Dim aT As Integer
            Dim i As Integer

            ' The check looks only at vectorPuntosCable, because both arrays are always allocated
            ' together below. Clearing empties the old arrays in place, so any other holder of
            ' those array references also sees them emptied before the new arrays replace them.
            If Not vectorPuntosCable Is Nothing Then
                Array.Clear(vectorPuntosCable, 0, vectorPuntosCable.Length)
                Array.Clear(vectorAbaniqueo, 0, vectorAbaniqueo.Length)
            End If
            ' The total cable count must cover the highest slot a layout writes. Cases 0 to 5 need
            ' 3 slots plus the earth wires, and cases 6 to 9 need 6 plus the earth wires. Slots
            ' beyond those a layout fills stay Nothing.
            ReDim vectorPuntosCable(General.GetDatosGenerales.GetTotalCables - 1)
            ReDim vectorAbaniqueo(vectorPuntosCable.Count - 1)
            ' The fan array has the same length as the cable array here, so every slot gets its
            ' own index. For 5 cables it becomes 0,1,2,3,4.
            ResetearVectorAbaniqueo()

            ' A text not found in CRUCETA_PREDOMINANTE gives -1, which falls to Case Else.
            Select Case Array.IndexOf(CRUCETA_PREDOMINANTE, GetTextArmado)
                Case 0
                    ' A negative sentido means it has not been set yet, so the default direction
                    ' from the general data is stored in the field and reused afterwards.
                    If sentido < 0 Then : sentido = General.GetDatosGenerales.GetIndexSentido() : End If
                    Select Case sentido
                        Case 1
                            vectorPuntosCable(0) = New CPuntoCable(0)
                            vectorPuntosCable(1) = New CPuntoCable(1)
                            vectorPuntosCable(2) = New CPuntoCable(2)
                            ' Only the values 1 and 2 create earth points. Any other value, zero
                            ' included, leaves those slots Nothing.
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                                vectorPuntosCable(4) = New CPuntoCable(3)
                            End If
                        ' Creation is the same for both directions. Only the coordinates set later
                        ' differ, and a sentido other than 0 or 1 creates no points at all.
                        Case 0
                            vectorPuntosCable(0) = New CPuntoCable(0)
                            vectorPuntosCable(1) = New CPuntoCable(1)
                            vectorPuntosCable(2) = New CPuntoCable(2)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                                vectorPuntosCable(4) = New CPuntoCable(3)
                            End If
                    End Select
                Case 1, 3 'MARIPOSA Y TRESBOLILLO
                    ' All three phases share index 0 because they are later placed at the same
                    ' height.
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(0)
                    vectorPuntosCable(2) = New CPuntoCable(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(3) = New CPuntoCable(1)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(3) = New CPuntoCable(1)
                        vectorPuntosCable(4) = New CPuntoCable(1)
                    End If
                Case 2, 4
                    ' The middle phase gets index 1, matching its later raised position at height
                    ' b.
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(1)
                    vectorPuntosCable(2) = New CPuntoCable(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(3) = New CPuntoCable(2)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(3) = New CPuntoCable(2)
                        vectorPuntosCable(4) = New CPuntoCable(2)
                    End If
                Case 5
                    ' Same lazy sentido lookup as case 0, and the same creation pattern for both
                    ' directions.
                    If sentido < 0 Then : sentido = General.GetDatosGenerales.GetIndexSentido() : End If
                    Select Case sentido
                        Case 1
                            vectorPuntosCable(0) = New CPuntoCable(0)
                            vectorPuntosCable(1) = New CPuntoCable(1)
                            vectorPuntosCable(2) = New CPuntoCable(2)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                                vectorPuntosCable(4) = New CPuntoCable(3)
                            End If
                        Case 0
                            vectorPuntosCable(0) = New CPuntoCable(0)
                            vectorPuntosCable(1) = New CPuntoCable(1)
                            vectorPuntosCable(2) = New CPuntoCable(2)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3) = New CPuntoCable(3)
                                vectorPuntosCable(4) = New CPuntoCable(3)
                            End If
                    End Select
                Case 6 'DELTA SIMETRICO
                    ' Two sets of three phases, one on each side, reuse indices 0 to 2, and the
                    ' earth wires go in slots 6 and 7.
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(1)
                    vectorPuntosCable(2) = New CPuntoCable(2)
                    vectorPuntosCable(3) = New CPuntoCable(0)
                    vectorPuntosCable(4) = New CPuntoCable(1)
                    vectorPuntosCable(5) = New CPuntoCable(2)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6) = New CPuntoCable(3)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6) = New CPuntoCable(3)
                        vectorPuntosCable(7) = New CPuntoCable(3)
                    End If
                Case 7 'TRIANGULO VOLCADO
                    ' Slots 3 and 4 are filled out of order, which has no effect because each slot
                    ' is assigned independently.
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(0)
                    vectorPuntosCable(2) = New CPuntoCable(1)
                    vectorPuntosCable(4) = New CPuntoCable(0)
                    vectorPuntosCable(3) = New CPuntoCable(0)
                    vectorPuntosCable(5) = New CPuntoCable(1)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6) = New CPuntoCable(2)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6) = New CPuntoCable(2)
                        vectorPuntosCable(7) = New CPuntoCable(2)
                    End If
                Case 8 'LINEAL
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(0)
                    vectorPuntosCable(2) = New CPuntoCable(0)
                    vectorPuntosCable(4) = New CPuntoCable(0)
                    vectorPuntosCable(3) = New CPuntoCable(0)
                    vectorPuntosCable(5) = New CPuntoCable(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6) = New CPuntoCable(1)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6) = New CPuntoCable(1)
                        vectorPuntosCable(7) = New CPuntoCable(1)
                    End If
                Case 9 'COMPACTA
                    ' Unlike the other layouts, the indices here do not follow the later heights:
                    ' slot 3 gets 1 although it is placed at height 0.
                    vectorPuntosCable(0) = New CPuntoCable(0)
                    vectorPuntosCable(1) = New CPuntoCable(0)
                    vectorPuntosCable(2) = New CPuntoCable(1)
                    vectorPuntosCable(4) = New CPuntoCable(0)
                    vectorPuntosCable(3) = New CPuntoCable(1)
                    vectorPuntosCable(5) = New CPuntoCable(1)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6) = New CPuntoCable(2)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6) = New CPuntoCable(2)
                        vectorPuntosCable(7) = New CPuntoCable(2)
                    End If
                ' An unknown armado fills every slot with index 0, so no slot is left Nothing.
                Case Else
                    For i = 0 To vectorPuntosCable.Length - 1
                        vectorPuntosCable(i) = New CPuntoCable(0)
                    Next
            End Select
            ' The catenaries and the special-support reset are sized and run only after the final
            ' point count is known.
            RedimensionarCatenarias(vectorPuntosCable.Count - 1)
            ResetearPuntosCablesEnApoyoEspecial()

            ' a, c, g and h are read from tables at the position chosen for the current voltage. b
            ' and j are single values. All six must be set before the coordinate update below,
            ' which reads them.
            aT = General.GetDatosGenerales.GetPosicionValoresPorDefectoCabezaSegunTension()
            h = H_APOYO(aT)
            a = A_APOYO(aT)
            c = C_APOYO(aT)
            g = G_APOYO(aT)
            b = B_APOYO
            j = J_APOYO
            Me.ActualizarCoordenadasPuntosCables()
        End Sub
        ''' <summary>
        ''' Writes X and Y for each existing cable point from the head dimensions. Y runs upward
        ''' from the lowest crossarm and X is measured from the axis. The method assumes
        ''' vectorPuntosCable was built by CrearPuntosCablesMontaje for the same armado, sentido and
        ''' earth count; otherwise it can reach a slot that is Nothing or outside the array.
        ''' </summary>
        Public Sub ActualizarCoordenadasPuntosCables(Optional ByVal resetearCoordArmadoNA As Boolean = True)
            Dim i As Integer, ub As Integer, ua As Integer
            Dim uc As Integer
            Select Case Array.IndexOf(CRUCETA_PREDOMINANTE, GetTextArmado)
                Case 0
                    If sentido < 0 Then : sentido = General.GetDatosGenerales.GetIndexSentido() : End If
                    Select Case sentido
                        Case 0
                            ' The phases alternate sides on three levels. With sentido 0 they sit
                            ' at -c, +g and -a, at heights 0, b and 2b, and sentido 1 mirrors
                            ' every X.
                            vectorPuntosCable(0).SetX(-c)
                            vectorPuntosCable(0).SetY(0)
                            vectorPuntosCable(1).SetX(g)
                            vectorPuntosCable(1).SetY(b)
                            vectorPuntosCable(2).SetX(-a)
                            vectorPuntosCable(2).SetY(2 * b)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3).SetX(0)
                                ' A single earth wire sits on the axis, a distance h above the top
                                ' phase. For example, b = 1.2 and h = 1.5 give 2*1.2+1.5 = 3.9.
                                vectorPuntosCable(3).SetY(2 * b + h)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                ' Two earth wires are placed symmetrically at -j and +j, at the
                                ' same height.
                                vectorPuntosCable(3).SetX(-j)
                                vectorPuntosCable(3).SetY(2 * b + h)

                                vectorPuntosCable(4).SetX(j)
                                vectorPuntosCable(4).SetY(2 * b + h)
                            End If
                        Case 1
                            vectorPuntosCable(0).SetX(c)
                            vectorPuntosCable(0).SetY(0)
                            vectorPuntosCable(1).SetX(-g)
                            vectorPuntosCable(1).SetY(b)
                            vectorPuntosCable(2).SetX(a)
                            vectorPuntosCable(2).SetY(2 * b)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3).SetX(0)
                                vectorPuntosCable(3).SetY(2 * b + h)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3).SetX(-j)
                                vectorPuntosCable(3).SetY(2 * b + h)

                                vectorPuntosCable(4).SetX(j)
                                vectorPuntosCable(4).SetY(2 * b + h)
                            End If
                    End Select
                Case 1, 3
                    ' Flat layout: the three phases sit at -a, 0 and +a on height 0, and the earth
                    ' wires are h above them.
                    vectorPuntosCable(0).SetX(-a)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(0)
                    vectorPuntosCable(1).SetY(0)
                    vectorPuntosCable(2).SetX(a)
                    vectorPuntosCable(2).SetY(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(3).SetX(0)
                        vectorPuntosCable(3).SetY(h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(3).SetX(-j)
                        vectorPuntosCable(3).SetY(h)

                        vectorPuntosCable(4).SetX(j)
                        vectorPuntosCable(4).SetY(h)
                    End If
                Case 2, 4
                    ' The middle phase is raised by b, so the earth height becomes b + h.
                    vectorPuntosCable(0).SetX(-a)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(0)
                    vectorPuntosCable(1).SetY(b)
                    vectorPuntosCable(2).SetX(a)
                    vectorPuntosCable(2).SetY(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(3).SetX(0)
                        vectorPuntosCable(3).SetY(b + h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(3).SetX(-j)
                        vectorPuntosCable(3).SetY(b + h)

                        vectorPuntosCable(4).SetX(j)
                        vectorPuntosCable(4).SetY(b + h)
                    End If
                Case 5
                    If sentido < 0 Then : sentido = General.GetDatosGenerales.GetIndexSentido() : End If
                    Select Case sentido
                        Case 0
                            ' Unlike case 0, all three phases are on one side. sentido 0 puts them
                            ' at negative X and sentido 1 at positive X, each at heights 0, b and
                            ' 2b.
                            vectorPuntosCable(0).SetX(-c)
                            vectorPuntosCable(0).SetY(0)
                            vectorPuntosCable(1).SetX(-g)
                            vectorPuntosCable(1).SetY(b)
                            vectorPuntosCable(2).SetX(-a)
                            vectorPuntosCable(2).SetY(2 * b)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3).SetX(0)
                                vectorPuntosCable(3).SetY(2 * b + h)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3).SetX(-j)
                                vectorPuntosCable(3).SetY(2 * b + h)

                                vectorPuntosCable(4).SetX(j)
                                vectorPuntosCable(4).SetY(2 * b + h)
                            End If
                        Case 1
                            vectorPuntosCable(0).SetX(c)
                            vectorPuntosCable(0).SetY(0)
                            vectorPuntosCable(1).SetX(g)
                            vectorPuntosCable(1).SetY(b)
                            vectorPuntosCable(2).SetX(a)
                            vectorPuntosCable(2).SetY(2 * b)
                            If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                vectorPuntosCable(3).SetX(0)
                                vectorPuntosCable(3).SetY(2 * b + h)
                            ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                vectorPuntosCable(3).SetX(-j)
                                vectorPuntosCable(3).SetY(2 * b + h)

                                vectorPuntosCable(4).SetX(j)
                                vectorPuntosCable(4).SetY(2 * b + h)
                            End If
                    End Select
                Case 6 'DELTA SIMETRICO
                    ' Two mirrored sets of three levels: slots 0 to 2 on the negative side and
                    ' slots 3 to 5 on the positive side.
                    vectorPuntosCable(0).SetX(-c)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(-g)
                    vectorPuntosCable(1).SetY(b)
                    vectorPuntosCable(2).SetX(-a)
                    vectorPuntosCable(2).SetY(2 * b)
                    vectorPuntosCable(3).SetX(c)
                    vectorPuntosCable(3).SetY(0)
                    vectorPuntosCable(4).SetX(g)
                    vectorPuntosCable(4).SetY(b)
                    vectorPuntosCable(5).SetX(a)
                    vectorPuntosCable(5).SetY(2 * b)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6).SetX(0)
                        vectorPuntosCable(6).SetY(2 * b + h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6).SetX(-j)
                        vectorPuntosCable(6).SetY(2 * b + h)

                        vectorPuntosCable(7).SetX(j)
                        vectorPuntosCable(7).SetY(2 * b + h)
                    End If
                Case 7 'TRIANGULO VOLCADO
                    ' On each side two phases sit at height 0, at c and g, and one sits at height
                    ' b, at a. The positive side repeats the negative side with X mirrored.
                    vectorPuntosCable(0).SetX(-c)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(-g)
                    vectorPuntosCable(1).SetY(0)
                    vectorPuntosCable(2).SetX(-a)
                    vectorPuntosCable(2).SetY(b)
                    vectorPuntosCable(3).SetX(c)
                    vectorPuntosCable(3).SetY(0)
                    vectorPuntosCable(4).SetX(g)
                    vectorPuntosCable(4).SetY(0)
                    vectorPuntosCable(5).SetX(a)
                    vectorPuntosCable(5).SetY(b)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6).SetX(0)
                        vectorPuntosCable(6).SetY(b + h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6).SetX(-j)
                        vectorPuntosCable(6).SetY(b + h)

                        vectorPuntosCable(7).SetX(j)
                        vectorPuntosCable(7).SetY(b + h)
                    End If
                Case 8 'LINEAL
                    ' Six phases are spaced a apart and centred on the axis. For example, a = 2
                    ' gives X = -5, -3, -1, 1, 3, 5, all at height 0.
                    vectorPuntosCable(0).SetX(-5 * a / 2)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(-3 * a / 2)
                    vectorPuntosCable(1).SetY(0)
                    vectorPuntosCable(2).SetX(-a / 2)
                    vectorPuntosCable(2).SetY(0)
                    vectorPuntosCable(3).SetX(a / 2)
                    vectorPuntosCable(3).SetY(0)
                    vectorPuntosCable(4).SetX(3 * a / 2)
                    vectorPuntosCable(4).SetY(0)
                    vectorPuntosCable(5).SetX(5 * a / 2)
                    vectorPuntosCable(5).SetY(0)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6).SetX(0)
                        vectorPuntosCable(6).SetY(h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6).SetX(-j)
                        vectorPuntosCable(6).SetY(h)

                        vectorPuntosCable(7).SetX(j)
                        vectorPuntosCable(7).SetY(h)
                    End If
                Case 9 'COMPACTA
                    ' A three-by-two grid at X = -a, 0 and +a and heights 0 and b, with the earth
                    ' wires h above the upper row.
                    vectorPuntosCable(0).SetX(0)
                    vectorPuntosCable(0).SetY(0)
                    vectorPuntosCable(1).SetX(-a)
                    vectorPuntosCable(1).SetY(0)
                    vectorPuntosCable(2).SetX(-a)
                    vectorPuntosCable(2).SetY(b)
                    vectorPuntosCable(3).SetX(a)
                    vectorPuntosCable(3).SetY(0)
                    vectorPuntosCable(4).SetX(a)
                    vectorPuntosCable(4).SetY(b)
                    vectorPuntosCable(5).SetX(0)
                    vectorPuntosCable(5).SetY(b)
                    If General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        vectorPuntosCable(6).SetX(0)
                        vectorPuntosCable(6).SetY(b + h)
                    ElseIf General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        vectorPuntosCable(6).SetX(-j)
                        vectorPuntosCable(6).SetY(b + h)

                        vectorPuntosCable(7).SetX(j)
                        vectorPuntosCable(7).SetY(b + h)
                    End If
                Case Else
                    ' When the flag is False, an unknown armado keeps whatever coordinates the
                    ' points already have, instead of zeroing them.
                    If resetearCoordArmadoNA Then
                        For i = 0 To vectorPuntosCable.Length - 1
                            vectorPuntosCable(i).SetX(0)
                            vectorPuntosCable(i).SetY(0)
                        Next
                    End If
            End Select

        End Sub
        ''' <summary>
        ''' Fills each fan slot with its own index, or -1 when the slot lies beyond the current
        ''' total cable count. If the array holds 5 slots and the total is 3, the result is
        ''' 0,1,2,-1,-1. Nothing happens when the array is Nothing.
        ''' </summary>
        Public Sub ResetearVectorAbaniqueo()
            Dim i As Integer

            If Not vectorAbaniqueo Is Nothing Then
                For i = 0 To vectorAbaniqueo.Length - 1
                    If i < General.GetDatosGenerales.GetTotalCables Then
                        vectorAbaniqueo(i) = i
                    Else
                        vectorAbaniqueo(i) = -1
                    End If
                Next
            End If
        End Sub

        Public Function GetComentario() As String
            Return Me.comentario
        End Function
        Public Sub SetComentario(ByVal comentario As String)
            ' The comparison ignores case, so a new comment that differs only in letter case is
            ' not stored and the label is not refreshed.
            If StrComp(Me.comentario, comentario, CompareMethod.Text) <> 0 Then
                Me.comentario = comentario
                Me.CrearOActualizarPosicionTextoComentarioGUI()
            End If
        End Sub
        ''' <summary>
        ''' Creates the comment label on first use, or updates its text. In both cases it moves the
        ''' label to the X of the support entity's first point, 4 units above that point's Z.
        ''' </summary>
        Public Sub CrearOActualizarPosicionTextoComentarioGUI()
            If Me.comentarioGUI Is Nothing Then
                ' An empty or Nothing comment shows a single space, and the text is passed through
                ' CortaCadena with a length of 20. The colour is set only when the label is
                ' created.
                Me.comentarioGUI = New CMTexto("[MTEXT]", If(String.IsNullOrEmpty(Me.comentario) = True, " ", CortaCadena(Me.comentario, 20, False)))
                Me.comentarioGUI.SetColor(2)
            Else
                Me.comentarioGUI.SetTexto(If(String.IsNullOrEmpty(Me.comentario) = True, " ", CortaCadena(Me.comentario, 20, False)))
            End If
            ' The support entity must have at least one point, because First fails on an empty
            ' list.
            Me.comentarioGUI.SetPosicion(New CPunto(Me.entidadApoyo.GetListaPuntos.First.GetX(), 0, Me.entidadApoyo.GetListaPuntos.First.GetZ() + 4))
        End Sub
        ''' <summary>
        ''' Returns the vertical extent of the head. It takes the lowest and highest Z among the
        ''' head polyline points whose X equals exactly the first node's X. For example, matching Z
        ''' values of 10, 11.5 and 12 give 2. Without a head it returns 0.
        ''' </summary>
        Public Function AlturaCabeza() As Double
            Dim AlturaMax As Double, AlturaMin As Double, NumNodoReferencia As Double

            If Not Me.cabezaApoyo Is Nothing Then
                ' The extremes start at opposite limits, so the first matching point sets both. If
                ' no point matches, the result is Double.MinValue minus Double.MaxValue.
                AlturaMin = Double.MaxValue
                AlturaMax = Double.MinValue
                NumNodoReferencia = Me.GetPrimerNodo.GetX()
                For Each Poli As CPolilinea In Me.cabezaApoyo
                    For Each pto As CPunto In Poli.GetListaPuntos()
                        If pto.GetZ() < AlturaMin And pto.GetX = NumNodoReferencia Then
                            AlturaMin = pto.GetZ()
                        End If
                        If pto.GetZ() > AlturaMax And pto.GetX = NumNodoReferencia Then
                            AlturaMax = pto.GetZ()
                        End If
                    Next
                Next
                Return AlturaMax - AlturaMin
            End If
            Return 0
        End Function
        ''' <summary>
        ''' Creates the name label on first use, centred in its box, or updates its text. It then
        ''' places the label above the support entity's last point, at the head height plus 1.
        ''' </summary>
        Public Sub CrearOActualizarPosicionTextoDenominacionGUI()
            If Me.denominacionGUI Is Nothing Then
                Me.denominacionGUI = New CMTexto("[MTEXT]", If(String.IsNullOrEmpty(Me.denominacion) = True, " ", CortaCadena(Me.denominacion, 20, False)))
                Me.denominacionGUI.SetColor(2)
                Me.denominacionGUI.SetAlineacion(eAlineacionMText.MiddleMiddleCenter)
            Else
                Me.denominacionGUI.SetTexto(If(String.IsNullOrEmpty(Me.denominacion) = True, " ", CortaCadena(Me.denominacion, 20, False)))
                ' The flag label is refreshed only when the name label already exists, not on the
                ' first creation.
                Me.CrearOActualizarPosicionBanderaGUI()
            End If
            ' AlturaCabeza is recomputed on every call. For example, a last point at Z 20 with a
            ' head of 2 puts the label at Z 23.
            Me.denominacionGUI.SetPosicion(New CPunto(Me.entidadApoyo.GetListaPuntos.Last.GetX(), 0, Me.entidadApoyo.GetListaPuntos.Last.GetZ() + Me.AlturaCabeza + 1))
        End Sub

    End Class

End Module
