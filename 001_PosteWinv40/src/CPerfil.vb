' Builds the profile view's supports and spans: it inserts supports into the shared support list,
' removes them along with their catenaries and drawn entities, and writes the hover text for a
' support. The list from MConfiguracionEjecutable.General.GetListadoApoyos is shared state that
' every method reads by index, so inserting or removing shifts later indices, and callers re-read
' neighbours after each change. Drawing goes through the GUI control with deferred updates: most
' steps pass False to skip redrawing and one GUI.Update is issued at the end. Plan-view changes go
' through FPlanos.GetPlanta(), except while a virtual tangent-mode support is being handled.
Option Compare Text
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Windows.Forms
Imports System.Linq
Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPerfil
    Partial Friend Class CPerfil
        ''' <summary>
        ''' Drawing control that every entity erase and each final GUI.Update goes through; -1 IDs
        ''' mark entities that were never drawn and are skipped before erasing.
        ''' </summary>
        Private GUI As AxVECAD_OCXLib.AxVecad
        Private cm As CPunto


#Region "Funciones Textos "

        ''' <summary>
        ''' Returns Nothing when posApoyo is -1; otherwise builds a multi-line description from the
        ''' support at that index in the shared list, with lengths rounded to two decimals.
        ''' </summary>
        Friend Function VerificarYObtenerTextoPopupApoyo(posApoyo As Integer) As String
            Dim texto As String
            Dim apoyoPopup As CApoyo
            Dim angulo As Double


            If posApoyo <> -1 Then
                apoyoPopup = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo)
                texto = "Denominación: " & apoyoPopup.GetDenominacion() & vbNewLine
                texto += "Distacia al origen: " & Round(apoyoPopup.GetDistanciaOrigen, 2) & " (m) " & vbNewLine
                texto += "Función: " & apoyoPopup.GetTextFuncion & vbNewLine
                texto += "Seguridad: " & apoyoPopup.GetTextSeguridad & vbNewLine
                texto += "Circuito predominante: " & apoyoPopup.GetTextCircuitoPredominante & vbNewLine
                texto += "Armado: " & apoyoPopup.GetTextArmado & vbNewLine
                texto += "Altura útil: " & Round(apoyoPopup.GetAlturaUtil, 2) & " (m) " & vbNewLine
                texto += "Ángulo "
                ' The angle is always read as a sexagesimal deviation, and the configuration then
                ' decides whether it is converted. Magnitude conversion runs first, so
                ' DesvioAComprendido receives the magnitude flag matching the value it gets.
                angulo = apoyoPopup.GetAnguloSexDesvio() 'tanto si esta en desvio como si no , siempre esta guardado en desvio 
                If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal()) Then 'es sexag
                    texto += "(Sexag. , "
                Else
                    angulo = SexagACent(angulo)
                    texto += "(Cent. , "
                End If
                If (MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloTipo_EsDesvio) Then 'es Desvio 
                    texto += " Desvio):"
                Else
                    angulo = DesvioAComprendido(MConfiguracionEjecutable.General.GetConfiguracionGeneral.GetAnguloMagnitud_EsSexagesimal(), angulo)
                    texto += " Comprendido): "
                End If
                texto += Round(angulo, 2) & " º " & vbNewLine
                texto += "Vano anterior: "
                ' The span uses the length of the catenary returned for -2 when there is one.
                ' Otherwise it is the difference in origin distance to the neighbour, e.g. 250 m
                ' minus 100 m gives 150 m. On the first support the label is left without a value.
                If apoyoPopup.GetCatenariaIZQ(-2) IsNot Nothing Then
                    texto += Round(apoyoPopup.GetCatenariaIZQ(-2).GetVano(), 2) & " (m) "
                ElseIf posApoyo > 0 Then
                    texto += Round(apoyoPopup.GetDistanciaOrigen - MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1).GetDistanciaOrigen(), 2) & " (m) "
                End If

                texto += vbNewLine & "Vano posterior: "

                ' Mirrors the previous-span logic; on the last support, with no catenary, no value
                ' is written.
                If apoyoPopup.GetCatenariaDER(-2) IsNot Nothing Then
                    texto += Round(apoyoPopup.GetCatenariaDER(-2).GetVano(), 2) & " (m) "
                ElseIf posApoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 Then
                    texto += Round(MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo + 1).GetDistanciaOrigen - apoyoPopup.GetDistanciaOrigen, 2) & " (m) "
                End If
                texto += vbNewLine & "Ángulo desvio cadena: " & apoyoPopup.GetMayorAnguloDesvioCadena & vbNewLine
                texto += "K: " & apoyoPopup.GetTextKTerreno & " ( kg / cm ³ ) " & vbNewLine
                texto += "σ: " & apoyoPopup.GetSigmaTerreno & " ( kg / cm ² ) " & vbNewLine
                texto += "α : " & apoyoPopup.GetAlfaTerreno & " ( Kg / cm ) " & vbNewLine
                ' The comment line is added only for a non-empty comment, so supports without one
                ' produce no empty label.
                If Not String.IsNullOrEmpty(apoyoPopup.GetComentario()) Then
                    texto += "Comentario : " & apoyoPopup.GetComentario() & vbNewLine
                End If
                Return texto
            End If
            Return Nothing
        End Function

#End Region

#Region "Borrar elementos"
        ''' <summary>
        ''' Undoes fixing a catenary in tangent mode. The support at posicionApoyo is removed first,
        ''' so any virtual support inserted to its right then sits at that same index. While
        ''' seHaCreadoApoyoVirtualModoTangente is set, EliminarApoyo skips plan removal for both
        ''' calls.
        ''' </summary>
        Friend Sub DeshacerFijarCatenariaAPosicionarModoTangente(posicionApoyo As Integer)

            EliminarApoyo(posicionApoyo, True)
            ' Eliminar los apoyos virtuales creados al fijar cateanria 
            'si se crea el apoyo virtual habrá que eliminarlo, si no se crea será suficiente con eliminar la catenaria , procedimoento distinto 
            If Me.sentidoDerechaInsertarCatenaria Then 'inserto por la derecha
                ' With a virtual support, removing the same index again deletes it. Without one,
                ' only the left catenary link on the right-hand support of the span is cleared.
                If Me.seHaCreadoApoyoVirtualModoTangente Then 'apoyo virtual es el anterior 
                    EliminarApoyo(posicionApoyo, True)
                Else
                    MConfiguracionEjecutable.General.GetListadoApoyos(Me.posApoyoDERTramoInsertarCatenaria).SetCatenariaIZQ(Nothing, 0)
                End If
            Else 'la insercion es a la izquierda 
                ' On left insertion the virtual support is found by the stored left index, and the
                ' fallback clears that support's right catenary.
                If Me.seHaCreadoApoyoVirtualModoTangente Then 'apoyo virtual es el de después
                    EliminarApoyo(posApoyoIZQTramoInsertarCatenaria, True)
                Else
                    MConfiguracionEjecutable.General.GetListadoApoyos(Me.posApoyoIZQTramoInsertarCatenaria).SetCatenariaDER(Nothing, 0)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Removes one support completely: its plan entry (unless a virtual tangent support is in
        ''' play), its drawn label, flags and icon, its head, its catenaries on both sides with the
        ''' matching links on neighbours, and its comment. The list entry is removed last, so
        ''' posApoyo-1 and posApoyo+1 still point at the real neighbours during cleanup.
        ''' </summary>
        Friend Sub EliminarApoyo(posApoyo As Integer, Optional ByVal inmediato As Boolean = True)
            Dim apoyo As CApoyo

            apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(posApoyo)

            If Not Me.seHaCreadoApoyoVirtualModoTangente Then 'si el apoyo es virtual , no esta creado en planta , hay que eliminarlo de la lista pero no en planta 
                FPlanos.GetPlanta().EliminarApoyo(posApoyo, True, True)
            End If

            ' Denomination and flag entities may be absent or undrawn; both Nothing and ID -1 are
            ' skipped.
            If apoyo.GetDenominacionGUI IsNot Nothing Then
                If apoyo.GetDenominacionGUI.GetID() <> -1 Then
                    GUI.EntityErase(apoyo.GetDenominacionGUI.GetID(), -1)
                End If
            End If

            ' The flag text ID alone gates erasing all five flag entities, so they are treated as
            ' drawn or undrawn together.
            If Not apoyo.GetBanderaTextoGUI() Is Nothing Then
                If apoyo.GetBanderaTextoGUI.GetID() <> -1 Then
                    GUI.EntityErase(apoyo.GetBanderaTextoGUI.GetID(), -1)
                    GUI.EntityErase(apoyo.GetBandera1PerfilGUI.GetID(), -1)
                    GUI.EntityErase(apoyo.GetBandera1RellenoGUI.GetID(), -1)
                    GUI.EntityErase(apoyo.GetBandera2PerfilGUI.GetID(), -1)
                    GUI.EntityErase(apoyo.GetBandera2RellenoGUI.GetID(), -1)
                End If
            End If

            If apoyo.GetEntidadApoyo().GetID() <> -1 Then
                GUI.EntityErase(apoyo.GetEntidadApoyo.GetID(), -1)
            End If


            EliminarCabezaApoyo(apoyo, False) 'elimina la cabeza si es necesario 

            ' For each left catenary, the previous support's right slot is cleared at the position
            ' where i appears in that support's fan vector. This assumes posApoyo is greater than
            ' 0 whenever a left catenary exists.
            For i As Integer = 0 To apoyo.GetCatenariasIZQ.Count - 1 Step 1
                If apoyo.GetCatenariasIZQ(i) IsNot Nothing Then
                    MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1).SetCatenariaDER(Nothing, Array.IndexOf(MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1).GetVectorAbaniqueo, i))
                    EliminarCatenaria(apoyo.GetCatenariaIZQ(i), False)
                End If
            Next
            ' Right catenaries clear the next support's left slot at the index held in this
            ' support's own fan vector.
            For i As Integer = 0 To apoyo.GetCatenariasDER.Count - 1 Step 1
                If apoyo.GetCatenariasDER()(i) IsNot Nothing Then

                    MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo + 1).SetCatenariaIZQ(Nothing, apoyo.GetVectorAbaniqueo(i))
                    EliminarCatenaria(apoyo.GetCatenariaDER(i), False)
                End If
            Next
            EliminarComentarioApoyo(apoyo, False)
            apoyo.LiberaTodosLosRecursos()
            ' With inmediato False, neighbour heads are not re-checked and nothing is redrawn;
            ' callers such as BorrarReplanteo and EliminarCatenariaSeleccionada then handle heads
            ' and issue one GUI.Update themselves.
            If inmediato Then
                Call EliminarCabezaApoyosLateralesSiEsNecesario(posApoyo, inmediato)
                GUI.Update()
            End If
            MConfiguracionEjecutable.General.GetListadoApoyos.RemoveAt(posApoyo)      ' ElimarApoyos
        End Sub

        ''' <summary>
        ''' Elimina las catenarias y apoyos secundarios de cada uno de los apoyos existentes
        ''' </summary>
        ''' <remarks></remarks>
        Friend Sub BorrarReplanteo()
            ' Removal does not advance i, because RemoveAt shifts the next support into slot i.
            ' Kept supports advance i instead.
            Dim apoyo As CApoyo = Nothing
            If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then
                Dim i As Integer = 0
                Do While i < MConfiguracionEjecutable.General.GetListadoApoyos.Count
                    apoyo = MConfiguracionEjecutable.General.GetListadoApoyos(i)
                    ' Only angle supports and the first and last support survive. They lose
                    ' secondary catenaries, heads and catenaries, and their height is reset to the
                    ' larger of the minimum conductor-to-ground distance and 25, e.g. 18 gives 25
                    ' and 30 gives 30.
                    If Not apoyo.EsDeAngulo And Not apoyo.EsPrimerOUltimoApoyo Then
                        EliminarApoyo(i, False)
                    Else
                        EliminarCabezaApoyoYCatenariasSecundarias(i, False)
                        ' The catenary returned for -2 is erased before LiberarCatenarias drops
                        ' the references; otherwise its drawing would have no owner left to erase
                        ' it.
                        EliminarCatenaria(apoyo.GetCatenariaDER(-2), False) 'elimina las posibles catenarias virtuales que pudiera tener
                        apoyo.LiberarCatenarias() 'elimina la catenaria preferente que tuviera , mirentras que si es de alineacion no borra las catenarias
                        ModificarAlturaApoyoNOMODCatenarias(apoyo, If(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno() > 25.0, MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno(), 25.0), True) 'no esta definida la catenaria ideal 
                        Call RedibujarDenominacionApoyoGUI(apoyo, True) 'redibuja la posicion de los apoyos tras borrar los datos secundarios 
                        i += 1
                    End If
                Loop
                ' Once per pass, after the loop, any catenary waiting to be positioned is also
                ' discarded, and then one redraw is done.
                EliminarCatenariaAPosicionar(False)
                GUI.Update()
            End If
        End Sub

        ''' <summary>
        ''' Removes the user-picked catenary. The supports bounding it are found from its leftmost
        ''' X. If either is not an angle support, a dialog lets the user delete it instead; when
        ''' nothing is deleted, only the span's catenaries go. Here apoyoDer holds the support at
        ''' posIZQ and apoyoIzq the one at posDER.
        ''' </summary>
        Private Sub EliminarCatenariaSeleccionada(ByRef catenaria As CCatenaria)
            Dim apoyoIzq As CApoyo
            Dim apoyoDer As CApoyo
            Dim index As Integer
            Dim posIZQ As Integer
            Dim posDER As Integer
            Dim eliminarIZQ As Boolean
            Dim eliminarDER As Boolean
            Dim seHaEliminado As Boolean

            eliminarIZQ = False
            eliminarDER = False
            seHaEliminado = False

            ' Nothing happens, not even a redraw, when the catenary's left X is not between two
            ' supports.
            If ObtenerPosicionApoyosLaterales(catenaria.GetXMinIZQ.GetX, posIZQ, posDER) Then

                apoyoDer = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posIZQ)
                apoyoIzq = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posDER)
                If Not apoyoDer.EsDeAngulo Then
                    eliminarIZQ = True
                End If
                If Not apoyoIzq.EsDeAngulo Then
                    eliminarDER = True
                End If
                ' Angle supports are never offered for deletion; if both are angle supports, the
                ' dialog is skipped and the catenaries are removed.
                If eliminarDER = True Or eliminarIZQ = True Then
                    'Mostrar el formulario para seleccionar si el apoyo por el que pasa es un apoyo a eliminar
                    If FSeleccionarApoyosAEliminar.ShowDialog(eliminarIZQ, eliminarDER) = DialogResult.OK Then
                        If FSeleccionarApoyosAEliminar.CBApoyoDER.Checked Or FSeleccionarApoyosAEliminar.CBApoyoIZQ.Checked Then
                            If FSeleccionarApoyosAEliminar.CBApoyoDER.Checked Then
                                ' Deleting posDER first leaves posIZQ valid if the left box is
                                ' also checked. After removal, posDER holds the support that
                                ' followed, so it is re-read before its head check.
                                EliminarApoyo(posDER, False)
                                If apoyoDer.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoDer.GetCatenariaDER(-2) Is Nothing Then
                                    EliminarCabezaApoyo(apoyoDer, False)
                                    Call RedibujarDenominacionApoyoGUI(apoyoDer, True)
                                End If
                                apoyoIzq = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posDER)
                                If apoyoIzq.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoIzq.GetCatenariaDER(-2) Is Nothing Then
                                    EliminarCabezaApoyo(apoyoIzq, False)
                                    Call RedibujarDenominacionApoyoGUI(apoyoIzq, True)
                                End If
                            End If
                            If FSeleccionarApoyosAEliminar.CBApoyoIZQ.Checked Then
                                ' After removing posIZQ, the neighbours are at posIZQ-1 and
                                ' posIZQ; each loses its head when left with no catenary for -2 on
                                ' either side.
                                EliminarApoyo(posIZQ, False)

                                apoyoDer = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posIZQ - 1)
                                If apoyoDer.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoDer.GetCatenariaDER(-2) Is Nothing Then
                                    EliminarCabezaApoyo(apoyoDer, False)
                                    RedibujarDenominacionApoyoGUI(apoyoDer, True)
                                End If
                                apoyoIzq = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posIZQ)
                                If apoyoIzq.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoIzq.GetCatenariaDER(-2) Is Nothing Then
                                    EliminarCabezaApoyo(apoyoIzq, False)
                                    RedibujarDenominacionApoyoGUI(apoyoIzq, True)
                                End If
                            End If
                            seHaEliminado = True
                        End If
                    End If
                End If
                If Not seHaEliminado Then 'no se ha eliminado , eliminar las catenarias de la derecha 
                    ' Clears every right catenary of the support at posIZQ from the profile and
                    ' plan. It also clears the linked left slot on the other support, reached
                    ' through the fan vector; -1 there means no pairing exists, so that side is
                    ' left untouched.
                    For index = 0 To apoyoDer.GetCatenariasDER.Count - 1
                        EliminarCatenaria(apoyoDer.GetCatenariaDER(index), False)
                        FPlanos.GetPlanta().EliminarCatenariasApoyo(posIZQ, False, True, True)
                        apoyoDer.SetCatenariaDER(Nothing, index)
                        If apoyoDer.GetVectorAbaniqueo(index) <> -1 Then 'Con valor -1 en el abaniqueo significa que no se ha podido asociar en el primito el valor
                            apoyoIzq.SetCatenariaIZQ(Nothing, apoyoDer.GetVectorAbaniqueo(index))
                        End If
                    Next

                    ' A support left with no catenary on either side loses its head, and its label
                    ' is redrawn where the head was.
                    If apoyoDer.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoDer.GetCatenariaDER(-2) Is Nothing Then
                        EliminarCabezaApoyo(apoyoDer, False)
                        RedibujarDenominacionApoyoGUI(apoyoDer, True)
                    End If
                    If apoyoIzq.GetCatenariaIZQ(-2) Is Nothing AndAlso apoyoIzq.GetCatenariaDER(-2) Is Nothing Then
                        EliminarCabezaApoyo(apoyoIzq, False)
                        RedibujarDenominacionApoyoGUI(apoyoIzq, True)
                    End If
                End If
                GUI.Update()
            End If
        End Sub


        ''' <summary>
        ''' Scans for the first support whose first node lies strictly past posX and returns it with
        ''' its predecessor. With supports at 0, 100 and 250, posX 150 gives 1 and 2, and posX 100
        ''' also gives 1 and 2. The result is False outside 0 to longitudTrazadoPerfil or past the
        ''' last support. If the first support is already past posX, posApoyoIZQ comes back as -1.
        ''' </summary>
        Friend Function ObtenerPosicionApoyosLaterales(posX As Double, ByRef posApoyoIZQ As Integer, ByRef posApoyoDER As Integer) As Boolean
            Dim cumplido As Boolean
            Dim posicion As Integer
            cumplido = False
            posicion = 0

            If posX >= 0 AndAlso posX <= longitudTrazadoPerfil Then
                Do While Not cumplido And posicion < MConfiguracionEjecutable.General.GetListadoApoyos.Count
                    If MConfiguracionEjecutable.General.GetListadoApoyos.Item(posicion).GetPrimerNodo.GetX > posX Then
                        cumplido = True
                    Else
                        posicion += 1
                    End If
                Loop
                If cumplido Then
                    posApoyoIZQ = posicion - 1
                    posApoyoDER = posicion
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        End Function
        ''' <summary>
        ''' Checks both neighbours of posApoyo, removing a neighbour's head and redrawing its label
        ''' when it has at most one catenary on the side facing posApoyo. Callers invoke it while
        ''' posApoyo still indexes the support between them.
        ''' </summary>
        Public Sub EliminarCabezaApoyosLateralesSiEsNecesario(posApoyo As Integer, Optional ByVal inmediato As Boolean = False)

            Dim listadoApoyos As List(Of CApoyo)
            Dim apoyo As CApoyo
            Dim pos As Integer
            If posApoyo > 0 AndAlso MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo - 1).CantidadDeCatenariasIZQ <= 1 Then
                listadoApoyos = MConfiguracionEjecutable.General.GetListadoApoyos()
                pos = posApoyo - 1
                apoyo = listadoApoyos(pos)
                EliminarCabezaApoyo(apoyo, False)
                ' The support is written back to the same slot after each step, and the list is
                ' fetched again before redrawing.
                listadoApoyos(pos) = apoyo
                listadoApoyos = MConfiguracionEjecutable.General.GetListadoApoyos()
                pos = posApoyo - 1
                apoyo = listadoApoyos(pos)
                RedibujarDenominacionApoyoGUI(apoyo, True)
                listadoApoyos(pos) = apoyo
            End If
            If posApoyo < MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1 _
              AndAlso MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyo + 1).CantidadDeCatenariasDER <= 1 Then
                listadoApoyos = MConfiguracionEjecutable.General.GetListadoApoyos()
                pos = posApoyo + 1
                apoyo = listadoApoyos(pos)
                EliminarCabezaApoyo(apoyo, False)
                listadoApoyos(pos) = apoyo

                listadoApoyos = MConfiguracionEjecutable.General.GetListadoApoyos()
                pos = posApoyo + 1
                apoyo = listadoApoyos(pos)
                RedibujarDenominacionApoyoGUI(apoyo, True)
                listadoApoyos(pos) = apoyo
            End If
            If inmediato Then
                GUI.Update()
            End If
        End Sub
#End Region

#Region "Graficos"

        ''' <summary>
        ''' Catenary height above the terrain at the node's X: the origin Z plus the catenary's Z
        ''' offset at the horizontal distance from its origin, minus the terrain Z. For example,
        ''' origin 120, offset -8 and terrain 100 give 12.
        ''' </summary>
        Private Function AlturaCatenariaXPos(ByRef catenaria As CCatenaria, ByRef nodoPerfil As CPunto) As Double
            Return catenaria.GetPuntoOrigen.GetZ + catenaria.CalcularEjeZ(nodoPerfil.GetX - catenaria.GetPuntoOrigen.GetX) - nodoPerfil.GetZ
        End Function
#Region "Dibujos Generales del Perfil"


        ''' <summary>
        ''' Inserts a support at posX and returns its new list index, or -1 when the list is empty
        ''' or posX is not strictly inside the profile. It also returns -1 when the click is below
        ''' the terrain, not between two supports, or too close to a neighbour. The new support
        ''' takes index posApoyoDER, pushing the old right support to posApoyoDER+1.
        ''' </summary>
        Friend Function InsertarApoyo(posX As Double, posZ As Double, Optional ByVal calcularDistanciaOrigen As Boolean = True, Optional ByVal altura As Double = 25) As Integer
            Dim distOrigen As CPunto
            Dim ultimoApoyo As CApoyo
            Dim apoyoAInsertar As CApoyo

            Dim posApoyoIZQ As Integer
            Dim posApoyoDER As Integer
            Dim catenaria As CCatenaria

            Dim apoyo As CApoyo

            InsertarApoyo = -1


            If MConfiguracionEjecutable.General.GetListadoApoyos.Count > 0 Then
                If posX > 0 AndAlso posX < longitudTrazadoPerfil Then
                    'Obtener la coordenada Z en la Catenaria
                    distOrigen = Nothing
                    If calcularDistanciaOrigen Then
                        ' Normal insertion reads the terrain Z at posX; otherwise the given posZ
                        ' is treated as the terrain point.
                        distOrigen = Me.CalcularPuntoDistanciaOrigen(posX, New CPunto()) ' si se esta insertando un apoyo de forma normal , la distancia origen la calcula en el momento de crear una punto en la funcion de distancia al origen

                    Else
                        distOrigen = New CPunto(posX, 0, posZ)
                    End If

                    If posZ >= distOrigen.GetZ Then ' se esta insertando mas alto que el punto topográfico
                        If ObtenerPosicionApoyosLaterales(posX, posApoyoIZQ, posApoyoDER) Then 'debe estar entre un apoyo y otro para  su creación
                            'si to viene bien insertar el apoyo , por tanto entregará lso nuevos apoyos , y las catenarias con las que habrá que dibujar
                            ultimoApoyo = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyoIZQ)
                            apoyoAInsertar = MConfiguracionEjecutable.General.GetListadoApoyos.Item(posApoyoDER)
                            apoyo = Nothing

                            If VerificarDistanciaMinimaEntreApoyos(ultimoApoyo, posX, apoyoAInsertar) Then
                                ' Secondary catenaries of the left support are dropped first,
                                ' since the span they cover is about to be split.
                                EliminarCatenariasSecundarias(posApoyoIZQ, False, True, False)

                                ' Without a catenary for -2 on the right support, the new support
                                ' gets the requested height, which CrearEInsertarApoyo still
                                ' raises to the minimum clearance.
                                If apoyoAInsertar.GetCatenariaIZQ(-2) Is Nothing Then
                                    apoyo = CrearEInsertarApoyo(distOrigen, altura, posApoyoDER, False, Nothing, True)
                                Else
                                    ' With an existing catenary, its height above terrain at posX
                                    ' sets the support height, so the conductor passes through the
                                    ' new head. The original catenary then serves the left half
                                    ' and a clone serves the right half, linked to the old right
                                    ' support.
                                    apoyo = CrearEInsertarApoyo(distOrigen, AlturaCatenariaXPos(ultimoApoyo.GetCatenariaDER(-2), distOrigen), posApoyoDER, False, Nothing, True)
                                    catenaria = ultimoApoyo.GetCatenariaDER(-2).Clonar(False)
                                    apoyo.SetCatenariaIZQ(ultimoApoyo.GetCatenariaDER(-2), 0) ' envía la que está pickeada
                                    apoyo.SetCatenariaDER(catenaria, 0)
                                    apoyoAInsertar.SetCatenariaIZQ(catenaria, 0)
                                    ModificarCatenariaIZQApoyoDER(ultimoApoyo.GetCatenariaDER(-2), ultimoApoyo, apoyo, True)
                                    ModificarCatenariaDERApoyoIZQ(catenaria, apoyo, apoyoAInsertar, False)
                                    DibujarCatenaria(catenaria, False, True)
                                    'Si la insercion del apoyo provoca un descenso de la altura del nodo de un apoyo hay que recalcular su catenaria preferente
                                    CalcularYDibujarAlturaMinimaCatenariasApoyo(posApoyoIZQ + 1, True, True, Nothing, 0, True) 'siempre hay dos catenarias preferentes , y tengan aladas o no las catenarias con la altura mínima , se calcula su altura preferente 
                                    Call CrearOModificarPosicionTextoKCatenaria(apoyo.GetCatenariaDER(-2), True)

                                    ' Called with the new support's index, so it checks the two
                                    ' original supports, now on either side of it.
                                    EliminarCabezaApoyosLateralesSiEsNecesario(posApoyoDER, False)
                                End If
                                apoyo.CrearOActualizarPosicionTextoDenominacionGUI() 'para que cuando se redibuje acuda a la posición creada
                                DibujarEntidad(apoyo.GetDenominacionGUI, False)
                                ' Fan, conductor and preferred-catenary data are refreshed on the
                                ' left support and the new one before a single redraw.
                                ActualizarAbaniqueoApoyo(posApoyoIZQ)
                                ActualizarConductoresYPuntoCablesTrasInsertarApoyo(posApoyoDER)
                                ActualizarCatenariaPreferenteYKMaximaEnApoyo(posApoyoIZQ, True, False)
                                ActualizarCatenariaPreferenteYKMaximaEnApoyo(posApoyoDER, True, False)
                                GUI.Update()
                                ApoyosYCatenariasEnPrimerPlano()
                                InsertarApoyo = posApoyoDER
                            End If
                        End If
                    End If
                End If
            End If

        End Function


        ''' <summary>
        ''' Crear y insertar el apoyo en la lista y planta Si es el caso 
        ''' </summary>
        ''' <param name="nodo">el punto en el eje de planta</param>
        ''' <param name="altura">altura del poste </param>
        ''' <param name="pos">posicion del listado donde se quiere insertar </param>
        ''' <param name="esPrimerOUltimoApoyo">si el poste que se esta insertando es el inicial o el final o si la funcion esta en modo NL sirve para poner el poste en funcion por defeceto </param>
        ''' <param name="punTop">poste de angulo</param>
        Private Function CrearEInsertarApoyo(ByRef nodo As CPunto, altura As Double, Optional ByVal pos As Integer = -1, Optional esPrimerOUltimoApoyo As Boolean = False, Optional ByRef punTop As CPuntoTopografico = Nothing, Optional ByVal dibujar As Boolean = False) As CApoyo
            ' The support's function index is chosen here. In NL mode, ends take the first
            ' end-of-line type from the calculation parameters and others take the default.
            ' Otherwise, ends take the initial/final type, supports with a topographic point take
            ' the angle type, and the rest take the default.
            Dim funcionApoyo As Integer
            Dim apoyo As CApoyo


            If MConfiguracionEjecutable.General.EsModoNL Then
                funcionApoyo = If(esPrimerOUltimoApoyo, MConfiguracionEjecutable.General.GetParametrosDeCalculo.ObtenerPrimerTipoApoyoFinDeLinea, INDEX_FUNCION_APOYO_DEFAULT)
            Else
                funcionApoyo = If(esPrimerOUltimoApoyo, INDEX_FUNCION_APOYO_INICIAL_FINAL, If(punTop IsNot Nothing, INDEX_FUNCION_APOYO_ANGULO, INDEX_FUNCION_APOYO_DEFAULT))
            End If
            ' Height is raised to at least the minimum conductor-to-ground distance, e.g. a
            ' minimum of 12 with a request of 10 gives 12.
            altura = If(MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno() > altura, MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetDistMinCondTerreno(), altura)
            apoyo = New CApoyo(nodo, altura, funcionApoyo, _
                               False, punTop, MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexCircuitoPredominante, MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexCrucetaPredominante, MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexKTerreno, MConfiguracionEjecutable.General.GetDatosGenerales.GetAlfaTerreno, MConfiguracionEjecutable.General.GetDatosGenerales.GetSigmaTerreno, CrearDenominacionUnicaApoyo(), MConfiguracionEjecutable.General.GetDatosGenerales.GetIndexSentido)


            ' A negative pos appends, and pos is then set to the real index so the plan insert
            ' below targets the same slot.
            If pos < 0 Then 'se incluye al final 
                MConfiguracionEjecutable.General.GetListadoApoyos.Add(apoyo)
                pos = MConfiguracionEjecutable.General.GetListadoApoyos.Count - 1
            Else
                MConfiguracionEjecutable.General.GetListadoApoyos.Insert(pos, apoyo)
            End If
            If dibujar Then
                Call DibujarEntidad(apoyo.GetEntidadApoyo(), False) 'dibuja el icono del apoyo
            End If
            ' Virtual tangent-mode supports exist only in the profile list and are not added to
            ' the plan.
            If Not seHaCreadoApoyoVirtualModoTangente Then
                FPlanos.GetPlanta.InsertarApoyo(pos, True)
            End If
            Return apoyo
        End Function

        ''' <summary>
        ''' Denominacion del apoyo 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function CrearDenominacionUnicaApoyo() As Integer
            ' Returns one more than the largest numeric denomination in the list: names 3, 7 and A
            ' give 8. Non-numeric names are ignored, decimals are truncated by Int, and an empty
            ' list gives 1.
            Dim denomInt As Integer
            denomInt = 0

            For Each apoy In MConfiguracionEjecutable.General.GetListadoApoyos
                If IsNumeric(apoy.GetDenominacion) Then
                    If VB.Int(apoy.GetDenominacion) > denomInt Then
                        denomInt = VB.Int(apoy.GetDenominacion)
                    End If
                End If
            Next
            Return denomInt + 1
        End Function


        ''' <summary>
        ''' Checks the point against the segment's bounding box on X, then Z, each widened by 0.01
        ''' on both sides. For nodes at X 0 and 10, X 10.005 passes and X 10.02 fails. The point is
        ''' assumed to lie on the segment's line already, since only the box is tested.
        ''' </summary>
        Private Function PuntoInterseccionEstaDentroSegmento(ByRef nodo1 As CPunto, ByRef nodo2 As CPunto, ByRef puntoInterseccion As CPunto) As Boolean
            Dim min As Double
            Dim max As Double
            If nodo1.GetX() < nodo2.GetX Then
                min = nodo1.GetX()
                max = nodo2.GetX()
            Else
                min = nodo2.GetX()
                max = nodo1.GetX()
            End If

            If puntoInterseccion.GetX() >= min - 0.01 And puntoInterseccion.GetX() <= max + 0.01 Then
                If nodo1.GetZ() < nodo2.GetZ() Then
                    min = nodo1.GetZ()
                    max = nodo2.GetZ()
                Else
                    min = nodo2.GetZ()
                    max = nodo1.GetZ()
                End If
                If puntoInterseccion.GetZ() >= min - 0.01 And puntoInterseccion.GetZ() <= max + 0.01 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Function


#End Region


#End Region
    End Class
End Module
