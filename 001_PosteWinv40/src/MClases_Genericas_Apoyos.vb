' Keeps the drawing and working state of one support in a line profile.
' CrearOActualizarPosicionBanderaGUI builds a red angle marker (text plus two pairs of polylines)
' above the support head and re-places it on each call. ActualizarArmadoYPuntosCables finds the
' armado's text in CRUCETA_PREDOMINANTE, sets each cable point's level, optionally loads default
' head dimensions, and then recomputes point coordinates. The cable point array and the abaniqueo
' and left and right catenary arrays are indexed together, and InsertarPuntoCableSincronizando
' grows all four by one slot. The remaining members hold selection data and GUI entities that
' other parts of the class read and replace.
Option Compare Text
Imports System.Math
Partial Module MClases_Genericas
#Region "CApoyo"
    Partial Public Class CApoyo

        Public Sub CrearOActualizarPosicionBanderaGUI()
            Dim origen As CPunto
            Dim anguloSexagesimal As Double
            Dim textoAngulo As String
            Dim magnitud As Double
            ' The marker exists only for an angle support that is neither first nor last in the
            ' global list and whose deviation Mod 360 is not zero. In every other case all five
            ' entities are set to Nothing, so the getters return Nothing and there is nothing to
            ' draw. Example: a deviation of 360 gives 360 Mod 360 = 0, so it is cleared. VB Mod
            ' keeps the sign, so -90 gives -90 and the marker is still shown.
            If Not (Me.EsDeAngulo AndAlso Not Me.EsPrimerOUltimoApoyo AndAlso Me.GetAnguloSexDesvio Mod 360 <> 0) Then
                Me.banderaTextoGUI = Nothing
                Me.bandera1PerfilGUI = Nothing
                Me.bandera1RellenoGUI = Nothing
                Me.bandera2PerfilGUI = Nothing
                Me.bandera2RellenoGUI = Nothing
                Exit Sub
            End If
            ' The text and polylines are created only while banderaTextoGUI is Nothing. The angle
            ' text is therefore fixed at creation, and later calls only move the entities. The
            ' text changes only after the clearing branch above has run once.
            If Me.banderaTextoGUI Is Nothing Then
                anguloSexagesimal = Me.GetAnguloSexDesvio
                ' When the configuration does not ask for the deviation form, the value goes
                ' through DesvioAComprendido(True, ...) before it is formatted.
                If Not MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio Then
                    anguloSexagesimal = DesvioAComprendido(True, anguloSexagesimal)
                End If
                ' The value is rounded to two decimals and gets a unit suffix: "º" for
                ' sexagesimal, or "g" after SexagACent. Example: 45.678 gives "45.68º". ToString
                ' uses the current culture's decimal separator.
                If MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal Then
                    magnitud = Math.Round(anguloSexagesimal, 2)
                    textoAngulo = magnitud.ToString & "º"
                Else
                    magnitud = Math.Round(SexagACent(anguloSexagesimal), 2)
                    textoAngulo = magnitud.ToString & "g"
                End If
                ' The text is red with middle-center justification, so the point given to
                ' SetPosicion below is the centre of the text.
                Me.banderaTextoGUI = New CMTexto("[MTEXT]", textoAngulo)
                Me.banderaTextoGUI.SetColor(CPolilinea.EColores.ROJO)
                Me.banderaTextoGUI.SetAlineacion(CEntidad.EJustificacionMTEXT.iMiddleCenter)
                ' Each of the two flags is a red continuous outline polyline paired with a filled
                ' red polyline. Only the Relleno entities have SetConRelleno(True).
                Me.bandera1PerfilGUI = New CPolilinea("[POLYLINE]")
                Me.bandera1PerfilGUI.SetColor(CPolilinea.EColores.ROJO)
                Me.bandera1PerfilGUI.SetTipoLinea("Continuous")
                Me.bandera1RellenoGUI = New CPolilinea("[POLYLINE]")
                Me.bandera1RellenoGUI.SetColor(CPolilinea.EColores.ROJO)
                Me.bandera1RellenoGUI.SetConRelleno(True)
                Me.bandera1RellenoGUI.SetTipoLinea("Continuous")
                Me.bandera2PerfilGUI = New CPolilinea("[POLYLINE]")
                Me.bandera2PerfilGUI.SetColor(CPolilinea.EColores.ROJO)
                Me.bandera2PerfilGUI.SetTipoLinea("Continuous")
                Me.bandera2RellenoGUI = New CPolilinea("[POLYLINE]")
                Me.bandera2RellenoGUI.SetColor(CPolilinea.EColores.ROJO)
                Me.bandera2RellenoGUI.SetConRelleno(True)
                Me.bandera2RellenoGUI.SetTipoLinea("Continuous")
            End If

            ' The origin takes X and Z from the last point of entidadApoyo, with Y forced to 0. Z
            ' is raised by AlturaCabeza plus 3, and the text sits 1 unit higher. Example: last
            ' point X=100, Z=20 and AlturaCabeza=15 give origin (100, 0, 38) and text at Z=39.
            origen = New CPunto(Me.entidadApoyo.GetListaPuntos.Last.GetX, 0, Me.entidadApoyo.GetListaPuntos.Last.GetZ + Me.AlturaCabeza + 1 + 2)
            Me.banderaTextoGUI.SetPosicion(New CPunto(Me.entidadApoyo.GetListaPuntos.Last.GetX, 0, Me.entidadApoyo.GetListaPuntos.Last.GetZ + Me.AlturaCabeza + 1 + 2 + 1))
            ' Each point list is cleared before new points are inserted. Without this, every
            ' repeated call would append another set of points to the same polyline.
            Me.bandera1PerfilGUI.GetListaPuntos.Clear()
            ' Flag 1 is built from offsets around the origin. Its outline runs from X-3 through
            ' X+3 to a tip at X+7, and its filled part starts at that same tip.
            Me.bandera1PerfilGUI.InsertarPunto(New CPunto(origen.GetX - 3, 0, origen.GetZ - 0.75))
            Me.bandera1PerfilGUI.InsertarPunto(New CPunto(origen.GetX + 3, 0, origen.GetZ + 0.75))
            Me.bandera1PerfilGUI.InsertarPunto(New CPunto(origen.GetX + 7, 0, origen.GetZ))
            Me.bandera1RellenoGUI.GetListaPuntos.Clear()
            Me.bandera1RellenoGUI.InsertarPunto(New CPunto(origen.GetX + 7, 0, origen.GetZ))
            Me.bandera1RellenoGUI.InsertarPunto(New CPunto(origen.GetX + 1, 0, origen.GetZ + 0.25))
            Me.bandera1RellenoGUI.InsertarPunto(New CPunto(origen.GetX + 2, 0, origen.GetZ + 0.5))
            ' Flag 2 reaches the opposite side, with its tip at X-7. Its outline has four points
            ' and its fill has three, and the fill also starts at the tip.
            Me.bandera2PerfilGUI.GetListaPuntos.Clear()
            Me.bandera2PerfilGUI.InsertarPunto(New CPunto(origen.GetX + 3, 0, origen.GetZ - 0.75))
            Me.bandera2PerfilGUI.InsertarPunto(New CPunto(origen.GetX - 2, 0, origen.GetZ + 0.5))
            Me.bandera2PerfilGUI.InsertarPunto(New CPunto(origen.GetX - 7, 0, origen.GetZ))
            Me.bandera2PerfilGUI.InsertarPunto(New CPunto(origen.GetX - 1, 0, origen.GetZ + 0.25))
            Me.bandera2RellenoGUI.GetListaPuntos.Clear()
            Me.bandera2RellenoGUI.InsertarPunto(New CPunto(origen.GetX - 7, 0, origen.GetZ))
            Me.bandera2RellenoGUI.InsertarPunto(New CPunto(origen.GetX - 3, 0, origen.GetZ + 0.75))
            Me.bandera2RellenoGUI.InsertarPunto(New CPunto(origen.GetX - 2, 0, origen.GetZ + 0.5))
        End Sub
        ''' <summary>
        ''' Returns the stored DataTable reference itself, so changes made by the caller affect this
        ''' support's selection data.
        ''' </summary>
        Public Function GetDataTableApoyosSeleccionados() As DataTable
            Return Me.dataTableApoyosSeleccionados
        End Function
        ''' <summary>
        ''' Passing Nothing also drops datosTemporalesApoyoElegido, so temporary choice data never
        ''' outlives the table. A non-null table leaves the existing temporary data untouched. The
        ''' parameter is ByRef but is only read.
        ''' </summary>
        Public Sub SetDataTableApoyosSeleccionados(ByRef dataSetApoyosSeleccionados As DataTable)
            Me.dataTableApoyosSeleccionados = dataSetApoyosSeleccionados
            If dataSetApoyosSeleccionados Is Nothing Then
                Me.datosTemporalesApoyoElegido = Nothing
            End If
        End Sub
        Public Function GetDatosTemporalesApoyoElegido() As CDatosTemporalesApoyoElegido
            Return Me.datosTemporalesApoyoElegido
        End Function
        ''' <summary>
        ''' Unlike SetDataTableApoyosSeleccionados, this setter has no side effects on the other
        ''' selection fields.
        ''' </summary>
        Public Sub SetDatosTemporalesApoyoElegido(ByRef DatosTemporalesApoyoElegido As CDatosTemporalesApoyoElegido)
            Me.datosTemporalesApoyoElegido = DatosTemporalesApoyoElegido
        End Sub
        Public Function GetComentarioGUI() As CMTexto
            Return Me.comentarioGUI
        End Function
        Public Sub SetComentarioGUI(ByRef comentarioGUI As CMTexto)
            Me.comentarioGUI = comentarioGUI
        End Sub
        ''' <summary>
        ''' The ab_ fields are only read here; this part of the class gives them no setters.
        ''' </summary>
        Public Function GetAb_minimaDistancia() As Double
            Return Me.ab_minimaDistancia
        End Function

        Public Function GetAb_posXMinimaDistancia() As Double
            Return Me.ab_posXMinimaDistancia
        End Function
        Public Function GetAb_distanciaMitadVano() As Double
            Return Me.ab_distanciaMitadVano
        End Function
        ''' <summary>
        ''' A value of -1 is what EliminarApoyosSeleccionados stores to mean that no row is
        ''' selected.
        ''' </summary>
        Public Function GetIndexApoyoSeleccionado() As Integer
            Return Me.indexApoyoSeleccionado
        End Function
        Public Sub SetIndexApoyoSeleccionado(indexApoyoSeleccionado As Integer)
            Me.indexApoyoSeleccionado = indexApoyoSeleccionado
        End Sub
        ''' <summary>
        ''' Resets the three selection fields together: table, temporary choice data and index. This
        ''' keeps them consistent with one another.
        ''' </summary>
        Public Sub EliminarApoyosSeleccionados()
            Me.dataTableApoyosSeleccionados = Nothing
            Me.datosTemporalesApoyoElegido = Nothing
            Me.indexApoyoSeleccionado = -1
        End Sub
        Public Function GetDenominacionGUI() As CMTexto
            Return Me.denominacionGUI
        End Function
        Public Function GetBanderaTextoGUI() As CMTexto
            Return Me.banderaTextoGUI
        End Function
        Public Function GetBandera1PerfilGUI() As CPolilinea
            Return Me.bandera1PerfilGUI
        End Function
        Public Function GetBandera1RellenoGUI() As CPolilinea
            Return Me.bandera1RellenoGUI
        End Function
        Public Function GetBandera2PerfilGUI() As CPolilinea
            Return Me.bandera2PerfilGUI
        End Function
        Public Function GetBandera2RellenoGUI() As CPolilinea
            Return Me.bandera2RellenoGUI
        End Function
        Public Sub SetDenominacionGUI(ByRef denominacionGUI As CMTexto)
            Me.denominacionGUI = denominacionGUI
        End Sub
        ''' <summary>
        ''' Compares references (Is) against the first and last supports of the global list, not
        ''' values. A list with a single support makes it both first and last, so the result is
        ''' True. No return type is declared, so the Boolean comes back as Object.
        ''' </summary>
        Public Function EsPrimerOUltimoApoyo()
            If Not (Me Is MConfiguracionEjecutable.General.GetListadoApoyos.First OrElse Me Is MConfiguracionEjecutable.General.GetListadoApoyos.Last) Then
                Return False
            Else
                Return True
            End If
        End Function
        ''' <summary>
        ''' Returns the highest GetNivel among the cable points, starting from 0. Example: levels
        ''' {1, 3, 2} give 3. An empty array, or levels that are all ≤ 0, give 0. For Each over a
        ''' vectorPuntosCable that is Nothing throws.
        ''' </summary>
        Public Function GetMaxNivelSegunArmado() As Integer
            Dim maxNivel As Integer
            maxNivel = 0
            For Each puntoCable As CPuntoCable In Me.vectorPuntosCable
                With puntoCable
                    If .GetNivel > maxNivel Then
                        maxNivel = .GetNivel
                    End If
                End With
            Next
            Return maxNivel
        End Function
        ''' <summary>
        ''' Scans from the end and returns the last slot that is not Nothing. The array can contain
        ''' Nothing gaps, because InsertarPuntoCableSincronizando appends Nothing slots. Example:
        ''' {c0, Nothing, c2, Nothing} gives c2, and a gap-only array gives Nothing.
        ''' </summary>
        Public Function GetUltimaCatenariaALaIZQ() As CCatenaria
            For i As Integer = Me.catenariasIZQ.Count - 1 To 0 Step -1
                If Me.catenariasIZQ(i) IsNot Nothing Then
                    Return Me.catenariasIZQ(i)
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Same backward scan as the left-side method, over catenariasDER.
        ''' </summary>
        Public Function GetUltimaCatenariaALaDER() As CCatenaria
            For i As Integer = Me.catenariasDER.Count - 1 To 0 Step -1
                If Me.catenariasDER(i) IsNot Nothing Then
                    Return Me.catenariasDER(i)
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Forward scan that returns the first non-Nothing catenary. Example: {Nothing, c1, c2}
        ''' gives c1.
        ''' </summary>
        Public Function GetPrimeraCatenariaALaIZQ() As CCatenaria
            For i As Integer = 0 To Me.catenariasIZQ.Count - 1
                If Me.catenariasIZQ(i) IsNot Nothing Then
                    Return Me.catenariasIZQ(i)
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Forward scan over catenariasDER, returning Nothing when every slot is empty.
        ''' </summary>
        Public Function GetPrimeraCatenariaALaDER() As CCatenaria
            For i As Integer = 0 To Me.catenariasDER.Count - 1
                If Me.catenariasDER(i) IsNot Nothing Then
                    Return Me.catenariasDER(i)
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Returns the internal arrays themselves, so writing into an element changes this
        ''' support's catenaries. Slot i belongs to vectorPuntosCable(i).
        ''' </summary>
        Public Function GetCatenariasIZQ() As CCatenaria()
            Return Me.catenariasIZQ
        End Function
        Public Function GetCatenariasDER() As CCatenaria()
            Return Me.catenariasDER
        End Function
        ''' <summary>
        ''' Returns Nothing until InsertarPolilineaCabezaApoyo has run, and again after
        ''' VaciarPolilineasCabezaApoyo.
        ''' </summary>
        Public Function GetCabezaApoyo() As CPolilinea()
            Return Me.cabezaApoyo
        End Function
        ''' <summary>
        ''' Grows the array by one on every call. ReDim Preserve with upper bound Count adds one
        ''' slot. Example: length 2 becomes length 3, and the new polyline goes at index 2. Each
        ''' growth copies the whole array.
        ''' </summary>
        Public Sub InsertarPolilineaCabezaApoyo(ByRef polilinea As CPolilinea)
            If Me.cabezaApoyo Is Nothing Then
                ReDim Me.cabezaApoyo(0)
            Else
                ReDim Preserve Me.cabezaApoyo(Me.cabezaApoyo.Count)
            End If
            Me.cabezaApoyo(Me.cabezaApoyo.Count - 1) = polilinea
        End Sub
        ''' <summary>
        ''' Clears the elements and then drops the array. The next InsertarPolilineaCabezaApoyo
        ''' therefore starts again from a single slot.
        ''' </summary>
        Public Sub VaciarPolilineasCabezaApoyo()
            If Me.cabezaApoyo IsNot Nothing Then
                Array.Clear(cabezaApoyo, 0, cabezaApoyo.Length)
                Me.cabezaApoyo = Nothing
            End If
        End Sub
        ''' <summary>
        ''' Array.IndexOf compares with Equals, so GetTextArmado must match an entry of
        ''' CRUCETA_PREDOMINANTE exactly. If it is not found, the result is -1 and Case Else
        ''' applies. The chosen case writes fixed levels into fixed indices of vectorPuntosCable.
        ''' The array must be long enough for them: layouts with three conductors use 0–2 plus 3–4
        ''' for earth wires, and layouts with six use 0–5 plus 6–7.
        ''' </summary>
        Public Sub ActualizarArmadoYPuntosCables(armado As Integer, sentido As Integer, Optional distanciasDefault As Boolean = True, Optional resetearCoordArmadoNA As Boolean = True)
            Me.armado = armado
            Select Case Array.IndexOf(MConfiguracion.CRUCETA_PREDOMINANTE, Me.GetTextArmado)
                Case CRUCETA_PEDOMINANTE.B_BVBVBV_D
                    ' Only B_IZQ and B_DER are handled. Any other sentido leaves every level
                    ' unchanged.
                    Select Case sentido
                        Case CRUCETA_PEDOMINANTE_DISENOS.B_IZQ
                            Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.SUP_L1L2L3)
                            Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.SUP_L4L5)
                            Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.INF_L6L7L8)
                            ' The number of earth wires decides the extra indices. With 1, only
                            ' index 3 gets COM_GUARDA. With 2, indices 3 and 4 both get it. With
                            ' any other count, both keep their previous level.
                            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.COM_GUARDA)
                            ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.COM_GUARDA)
                                Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_IZQ.COM_GUARDA)
                            End If
                        Case CRUCETA_PEDOMINANTE_DISENOS.B_DER
                            Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.SUP_L1L2L3)
                            Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.SUP_L4L5)
                            Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.INF_L6L7L8)
                            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.COM_GUARDA)
                            ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.COM_GUARDA)
                                Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_DER.COM_GUARDA)
                            End If
                    End Select
                Case CRUCETA_PEDOMINANTE.B_VBBBBB_D
                    ' In this layout all three conductor points get the same upper level, unlike
                    ' B_BVBVBV_D, which splits them into upper and lower.
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.SUP_L1L2L3)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.COM_GUARDA)
                        Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_VBBBBB_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.B_BBBVBB_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.INF_L4L5L6)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.SUP_L1L2L3)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.COM_GUARDA)
                        Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBVBB_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.B_BBBWPB_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.SUP_L1)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.SUP_L1)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.SUP_L1)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.COM_GUARDA)
                        Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBWPB_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.B_BBBBWP_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.INF_L4L5L6)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.SUP_L1L2L3)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.COM_GUARDA)
                        Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.B_BBBBWP_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.VB_D
                    ' Both sentido branches assign the same VB_D levels, so for this layout the
                    ' direction only decides whether levels are set at all.
                    Select Case sentido
                        Case CRUCETA_PEDOMINANTE_DISENOS.B_IZQ
                            Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.SUP_L1L2L3)
                            Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.SUP_L4L5)
                            Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.INF_L6L7L8)
                            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                            ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                                Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                            End If
                        Case CRUCETA_PEDOMINANTE_DISENOS.B_DER
                            Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.SUP_L1L2L3)
                            Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.SUP_L4L5)
                            Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.INF_L6L7L8)
                            If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                            ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                                Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                                Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.VB_D.COM_GUARDA)
                            End If
                    End Select
                Case CRUCETA_PEDOMINANTE.D
                    ' This is a two-circuit layout: indices 0–2 and 3–5 repeat the same upper,
                    ' middle and lower levels. Earth wires go at 6 and 7. With 2 earth wires the
                    ' array needs at least 8 elements, or the assignment to index 7 throws.
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.SUP_L1L4)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.MED_L2L5)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.INF_L3L6)
                    Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.SUP_L1L4)
                    Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.MED_L2L5)
                    Me.vectorPuntosCable(5).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.INF_L3L6)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.COM_GUARDA)
                        Me.vectorPuntosCable(7).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.BBVBBB_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.INF_L4L5L6)
                    Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(5).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.INF_L4L5L6)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.COM_GUARDA)
                        Me.vectorPuntosCable(7).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBB_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.BBBWP_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(5).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.SUP_L1L2L3)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.COM_GUARDA)
                        Me.vectorPuntosCable(7).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBBWP_D.COM_GUARDA)
                    End If
                Case CRUCETA_PEDOMINANTE.BBVBBBA_D
                    Me.vectorPuntosCable(0).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(1).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(2).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.INF_L4L5L6)
                    Me.vectorPuntosCable(3).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.SUP_L1L2L3)
                    Me.vectorPuntosCable(4).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.INF_L4L5L6)
                    Me.vectorPuntosCable(5).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.INF_L4L5L6)
                    If MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 1 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.COM_GUARDA)
                    ElseIf MConfiguracionEjecutable.General.GetDatosGenerales.GetNumPredCablesTierra = 2 Then
                        Me.vectorPuntosCable(6).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.COM_GUARDA)
                        Me.vectorPuntosCable(7).SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.BBVBBBA_D.COM_GUARDA)
                    End If
                ' When no layout matches, every existing cable point gets SIN_ELECCION, whatever
                ' the array length.
                Case Else
                    For Each puntoCable As CPuntoCable In Me.vectorPuntosCable
                        puntoCable.SetNivel(CRUCETA_PEDOMINANTE_NIVELES_CABLES.SIN_ELECCION)
                    Next
            End Select
            ' When distanciasDefault is True, a position chosen from the general data picks
            ' matching entries of H_APOYO, A_APOYO, C_APOYO and G_APOYO. B_APOYO is one value used
            ' for all. When it is False, the current h, a, c, g and b are kept.
            If distanciasDefault Then
                Dim index As Integer
                index = MConfiguracionEjecutable.General.GetDatosGenerales.GetPosicionValoresPorDefectoCabezaSegunTension()
                Me.h = MConfiguracion.H_APOYO(index)
                Me.a = MConfiguracion.A_APOYO(index)
                Me.c = MConfiguracion.C_APOYO(index)
                Me.g = MConfiguracion.G_APOYO(index)
                Me.b = MConfiguracion.B_APOYO
            End If
            ' Coordinates are recomputed last, after the levels and dimensions above are final.
            ' The reset option is passed through unchanged.
            Me.ActualizarCoordenadasPuntosCables(resetearCoordArmadoNA)
        End Sub
        ''' <summary>
        ''' Stores circuitoPredominante and armado before calling the parameterless
        ''' CrearPuntosCablesMontaje, so that method works with these values.
        ''' </summary>
        Public Sub CrearPuntosCablesMontaje(circuitoPredominante As Integer, armado As Integer)
            Me.circuitoPredominante = circuitoPredominante
            Me.armado = armado
            Me.CrearPuntosCablesMontaje()
        End Sub
        ''' <summary>
        ''' Grows the four parallel arrays together, so index i refers to the same cable point in
        ''' each. The new slot gets abaniqueo -1 and no catenary on either side. All four arrays
        ''' must already exist before this is called.
        ''' </summary>
        Public Sub InsertarPuntoCableSincronizando(ByRef puntoCable As CPuntoCable)
            ReDim Preserve Me.vectorPuntosCable(Me.vectorPuntosCable.Count)
            Me.vectorPuntosCable(Me.vectorPuntosCable.Count - 1) = puntoCable
            ReDim Preserve Me.vectorAbaniqueo(Me.vectorAbaniqueo.Count)
            Me.vectorAbaniqueo(Me.vectorAbaniqueo.Count - 1) = -1
            ReDim Preserve Me.catenariasIZQ(Me.catenariasIZQ.Count)
            Me.catenariasIZQ(Me.catenariasIZQ.Count - 1) = Nothing
            ReDim Preserve Me.catenariasDER(Me.catenariasDER.Count)
            Me.catenariasDER(Me.catenariasDER.Count - 1) = Nothing
        End Sub
        ''' <summary>
        ''' Creates vectorPuntosCable when it is Nothing, otherwise appends one slot. Unlike
        ''' InsertarPuntoCableSincronizando, it does not extend abaniqueo or either catenary array,
        ''' so their lengths can differ from the cable point count afterwards.
        ''' </summary>
        Public Sub InsertarPuntoCable(ByRef puntoCable As CPuntoCable)
            If Me.vectorPuntosCable Is Nothing Then
                ReDim Me.vectorPuntosCable(0)
            Else
                ReDim Preserve Me.vectorPuntosCable(Me.vectorPuntosCable.Count)
            End If
            Me.vectorPuntosCable(Me.vectorPuntosCable.Count - 1) = puntoCable
        End Sub
    End Class
#End Region
End Module
