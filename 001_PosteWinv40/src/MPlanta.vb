' Manages the plan-view drawing of an electric line in a VeCAD control, working on shared layer
' lists kept in MConfiguracionEjecutable.General and keyed by layer name. It measures the route
' length, switches entity colours between their own colour and a single colour, clears the whole
' plan, removes or shifts supports with their labels, finds a support by its GUI id, works out how
' far the cables reach on each side of a support, and erases the catenary entities drawn for a
' support. The "Apoyos__ptw_" and "Denominación apoyos__ptw_" layer lists are parallel by index,
' and the same index selects the support in GetListadoApoyos. Because of this, EliminarApoyo must
' erase the catenaries before it removes the entries at that index.
Option Compare Text
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MConstantes

Module MPlanta

    ''' <summary>
    ''' Clase que mantiene el proceso de generación de dibujo de planta de una línea eléctrica
    ''' </summary>
    ''' <remarks></remarks>
    Partial Public Class CPlanta
        'Variables y propiedades de la clase
        Private puntoOrigen As New CPunto(0, 0, 0)
        ''' <summary>
        ''' Only set back to 0 by EliminarTodaLaPlanta in this code.
        ''' </summary>
        Private ultimoAnguloRotacionEnGrados As Double = 0
        Private desplazamientoXPlanta As Double = 0
        Private desplazamientoYPlanta As Double = 0
        ''' <summary>
        ''' Cached result of CalcularLongitudTrazadoPlanta, read through GetLongitudTrazadoPlanta
        ''' and reset to 0 when the plan is cleared.
        ''' </summary>
        Private longitudTrazadoPlanta As Double = 0
        ''' <summary>
        ''' Circle entity that EliminarBolaPlanta erases from the control and then drops.
        ''' </summary>
        Private bolaPlanta As CCirculo = Nothing
        ''' <summary>
        ''' Starts True, so the first call to CambiarColoresEntidadesPlanta flips it to False and
        ''' paints everything in the uniform colour. The next call restores the original colours.
        ''' </summary>
        Private colorOriginalEntidades As Boolean = True
        ''' <summary>
        ''' Emptied at the start of EliminarTodaLaPlanta.
        ''' </summary>
        Private datosCapaTmp As New Hashtable   'Almacen temporal de datos de capa

        'Contructores de la clase
        ''' <summary>
        ''' Constructor de la clase
        ''' </summary>
        ''' <remarks></remarks>
        Friend Sub New(ByRef controlGui As AxVECAD_OCXLib.AxVecad)
            ' Every drawing, erasing and refreshing call in this class goes through this stored
            ' control.
            GUI = controlGui
        End Sub

        Friend Function GetLongitudTrazadoPlanta() As Double
            Return Me.longitudTrazadoPlanta
        End Function

        ''' <summary>
        ''' Sums segment lengths over every polyline in the route layer and casts each entity to
        ''' CPolilinea. A polyline with n points adds n-1 segments, each pairing point c with point
        ''' c-1, so a one-point polyline adds nothing. An empty route layer name leaves the total at
        ''' 0.
        ''' </summary>
        Private Sub CalcularLongitudTrazadoPlanta()
            Me.longitudTrazadoPlanta = 0
            If Not String.IsNullOrEmpty(MConfiguracionEjecutable.General.GetNombreCapaTrazado()) Then
                For Each entidad As CPolilinea In MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item(MConfiguracionEjecutable.General.GetNombreCapaTrazado())
                    Dim listaPuntos As List(Of CPunto) = entidad.GetListaPuntos()
                    For c As Integer = 1 To listaPuntos.Count - 1
                        ' The running total builds across all polylines, so several pieces of
                        ' route add up to one length.
                        Me.longitudTrazadoPlanta += MFuncionesGenericas.CalcularLongitudSegmento(listaPuntos.Item(c), listaPuntos.Item(c - 1), True)
                    Next
                Next
            End If
        End Sub

        ''' <summary>
        ''' The flag is toggled before any painting, so its new value picks the branch: True
        ''' restores each entity's stored colour and False applies colour 254. Entities of type
        ''' "[INSERT]" are skipped in both blocks and layers. The control is regenerated only once,
        ''' after every change.
        ''' </summary>
        Friend Sub CambiarColoresEntidadesPlanta()
            'Cambio colores de todos los bloques
            Me.colorOriginalEntidades = Not Me.colorOriginalEntidades
            ' The block list may be Nothing, so it is checked before iterating, while the layer
            ' dictionary is used without a check.
            If Not MConfiguracionEjecutable.General.GetListadoBloques() Is Nothing Then
                For Each bloque As CBloque In MConfiguracionEjecutable.General.GetListadoBloques()
                    For Each entidad As CEntidadBase In bloque.GetListadoEntidadesBloque
                        If Not entidad.GetTipo.Equals("[INSERT]") Then
                            If Me.colorOriginalEntidades Then
                                'Establezco color original de la entidad
                                GUI.EntityPutColor(entidad.GetID(), entidad.GetColor)
                            Else
                                GUI.EntityPutColor(entidad.GetID(), 254)
                            End If
                        End If
                    Next entidad
                Next bloque
            End If

            'Cambio colores y grosores de todas las capas
            Dim claves As System.Collections.ICollection = MConfiguracionEjecutable.General.GetListadoCapasPlanta().Keys
            For Each nombreCapa As String In claves
                For Each entidad As CEntidadBase In MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item(nombreCapa)
                    If Not entidad.GetTipo.Equals("[INSERT]") Then
                        ' Layer entities are handled by EstablecerColorEntidad, which receives the
                        ' layer name, rather than by the block logic above.
                        EstablecerColorEntidad(entidad, nombreCapa)
                    End If
                Next entidad
            Next nombreCapa
            GUI.Regen()
        End Sub

        ''' <summary>
        ''' Temporary data is cleared and RecalcularVar runs even when no layers exist. The GUI and
        ''' list cleanup below runs only when at least one layer is stored. The route name, angle
        ''' and length resets at the end run in every case.
        ''' </summary>
        Friend Sub EliminarTodaLaPlanta()
            'Borro posibles objetos en mem. reservada para datos de capa
            Me.datosCapaTmp.Clear()
            RecalcularVar()
            If MConfiguracionEjecutable.General.GetListadoCapasPlanta().Count > 0 Then
                'Borro circulo que indica traslape de apoyos
                Me.EliminarBolaPlanta()

                'Borro todo en GUI
                Me.EliminarTodoEnGUI()

                'Elimino todas las capas
                GUI.SetCurLayerByID(GUI.GetFirstLayer)
                For Each nombreCapa As String In MConfiguracionEjecutable.General.GetListadoCapasPlanta().Keys
                    ' Each layer's entity list is emptied before the dictionary itself is cleared,
                    ' so any other holder of one of those list objects also sees it empty.
                    MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item(nombreCapa).clear()
                Next
                MConfiguracionEjecutable.General.GetListadoCapasPlanta().Clear()

                'Borro entidades señaladoras de cruzamiento
                MConfiguracionEjecutable.General.GetListadoCruzamientos().Clear()

                'Borro lista de bloques
                If Not MConfiguracionEjecutable.General.GetListadoBloques() Is Nothing Then
                    MConfiguracionEjecutable.General.GetListadoBloques().Clear()
                End If
            End If
            MConfiguracionEjecutable.General.SetNombreCapaTrazado("")
            Me.ultimoAnguloRotacionEnGrados = 0
            Me.longitudTrazadoPlanta = 0
        End Sub

        ''' <summary>
        ''' The entity is erased from the control only when it has a real GUI id. The object is
        ''' still emptied and the reference set to Nothing either way, so a second call does
        ''' nothing.
        ''' </summary>
        Private Sub EliminarBolaPlanta()
            If Not (bolaPlanta Is Nothing) Then
                If Not bolaPlanta.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                    GUI.EntityErase(bolaPlanta.GetID, -1)
                    GUI.Update()
                End If
                bolaPlanta.VaciaEntidad()
                bolaPlanta = Nothing
            End If
        End Sub

#Region "Apoyos"
        ''' <summary>
        ''' The position indexes the support layer, the label layer and GetListadoApoyos together.
        ''' Catenaries are erased first, with their own update suppressed, so the single optional
        ''' Update below covers all erasures.
        ''' </summary>
        Friend Sub EliminarApoyo(ByVal posicionApoyo As Integer, Optional ByVal eliminarCatenarias As Boolean = True, Optional ByVal representar As Boolean = True)
            Dim datosCapaApoyos As Object = MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Apoyos__ptw_")
            ' Both parallel lists are read before anything is removed, so the support and its
            ' label come from the same index.
            Dim apoyo As CPolilinea = CType(datosCapaApoyos(posicionApoyo), CPolilinea)
            Dim datosCapaDenominaciones As Object = MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Denominación apoyos__ptw_")
            Dim denominacion As CMTexto = CType(datosCapaDenominaciones(posicionApoyo), CMTexto)

            'Elimino catenarias de apoyo
            If eliminarCatenarias Then
                EliminarCatenariasApoyo(posicionApoyo, True, True, False)
            End If

            'Borrado apoyo como polilinea anadida a mapa
            If Not apoyo.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                GUI.EntityErase(apoyo.GetID(), -1)
                GUI.EntityErase(denominacion.GetID(), -1)
            End If

            'Actualizo mapa si así se quiere
            If representar Then
                GUI.Update()
            End If

            'Elimino apoyo y denominacion de almacen interno de datos de capa
            MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Apoyos__ptw_").RemoveAt(posicionApoyo)
            MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Denominación apoyos__ptw_").RemoveAt(posicionApoyo)
        End Sub

        ''' <summary>
        ''' Runs only when the plans are synchronised and only for supports that are neither angle
        ''' supports nor the first or last. The support and its label are moved horizontally by the
        ''' same scaled amount, with no Y or Z offset.
        ''' </summary>
        Friend Sub MoverApoyo(ByVal posicionApoyo As Integer, ByVal despX As Double, Optional ByVal inmediato As Boolean = True)
            If My.Forms.FControladorMDI.GetPlanosSincronizados() Then
                'Solo se desplazan los apoyos que no son de ángulo ni primero o último
                If Not MConfiguracionEjecutable.General.GetListadoApoyos()(posicionApoyo).EsDeAngulo And _
                    Not MConfiguracionEjecutable.General.GetListadoApoyos()(posicionApoyo).EsPrimerOUltimoApoyo Then
                    GUI.EntityMove(MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Apoyos__ptw_")(posicionApoyo).GetID(), MFuncionesGenericas.CoordenadaXSegunEscala(despX), 0, 0)
                    GUI.EntityMove(MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Denominación apoyos__ptw_")(posicionApoyo).GetID(), MFuncionesGenericas.CoordenadaXSegunEscala(despX), 0, 0)

                    ' Passing inmediato False lets a caller move many supports and update and
                    ' refresh the control once.
                    If inmediato Then
                        GUI.Update()
                        GUI.Refresh()
                    End If
                End If
            End If
        End Sub


        ''' <summary>
        ''' Linear search that returns the first index whose entity has the given GUI id, or -1 when
        ''' the support layer is missing or no id matches. For example, ids [12, 40, 57] searched
        ''' for 40 return 1.
        ''' </summary>
        Friend Function PosApoyoIDGUI(ByVal IDGUIApoyo As Integer) As Integer
            'Devuelve la posicion del apoyo en la lista de apoyos que tiene ID=IDGUI
            If MConfiguracionEjecutable.General.GetListadoCapasPlanta().ContainsKey("Apoyos__ptw_") Then
                ' CType needs the stored layer value to be a List(Of CEntidadBase), or the
                ' conversion fails.
                Dim datosCapaApoyos As List(Of CEntidadBase) = CType(MConfiguracionEjecutable.General.GetListadoCapasPlanta().Item("Apoyos__ptw_"), List(Of CEntidadBase))

                Dim ap As Integer = 0
                Dim encontrado As Boolean = False
                While Not encontrado And ap < datosCapaApoyos.Count
                    If datosCapaApoyos(ap).GetID() = IDGUIApoyo Then
                        encontrado = True
                    Else
                        ap += 1
                    End If
                End While

                If encontrado Then
                    Return ap
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Function
#End Region

#Region "Catenarias"

        ''' <summary>
        ''' Gives the cable reach to the left and right of a support, chosen by circuit type and
        ''' then by arrangement. Fixed arrangements use the A, C and G dimensions, and other cases
        ''' scan the cable points.
        ''' </summary>
        Friend Sub CalcularMaximasDistanciasEnPuntosCables(ByVal posApoyo As Integer, ByRef maxDistanciaIZQ As Double, ByRef maxDistanciaDER As Double)
            Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo)
            Select Case apoyo.GetIndexCircuitoPredominante()
                Case CInt(EApoyoCircuito.TRES_LINEAS_SUPERIOR_LIN_HORZ)
                    Select Case apoyo.GetIndexArmado
                        Case CInt(EApoyoArmado.SIMPLE_TRESBOLILLO_LS)
                            ' Example: A=1.2, C=1.5, G=0.8 gives left 0.8 and right 1.5. With
                            ' INICIO_FINAL the two are swapped, giving left 1.5 and right 0.8.
                            maxDistanciaIZQ = apoyo.GetG
                            If apoyo.GetA >= apoyo.GetC Then
                                maxDistanciaDER = apoyo.GetA
                            Else
                                maxDistanciaDER = apoyo.GetC
                            End If

                            If apoyo.GetIndexSentido() = CInt(EApoyoSentido.INICIO_FINAL) Then
                                maxDistanciaIZQ = maxDistanciaDER
                                maxDistanciaDER = apoyo.GetG()
                            End If
                        Case CInt(EApoyoArmado.COMPACTO_SEPARACION), CInt(EApoyoArmado.COMPACTO_8CABLES)
                            maxDistanciaIZQ = apoyo.GetA()
                            maxDistanciaDER = apoyo.GetA()
                        Case CInt(EApoyoArmado.COMPACTO_MEDIOVANO), CInt(EApoyoArmado.COMPACTO_8CABLES_DC)
                            maxDistanciaIZQ = apoyo.GetA
                            maxDistanciaDER = apoyo.GetA()
                        Case CInt(EApoyoArmado.SIMPLE_FLECHA)
                            ' Right becomes the largest of A, G and C, with left 0. INICIO_FINAL
                            ' moves that value to the left and sets the right to 0.
                            maxDistanciaIZQ = 0
                            maxDistanciaDER = apoyo.GetA()
                            If apoyo.GetG > maxDistanciaDER Then
                                maxDistanciaDER = apoyo.GetG
                            End If
                            If apoyo.GetC > maxDistanciaDER Then
                                maxDistanciaDER = apoyo.GetC
                            End If
                            If apoyo.GetIndexSentido() = CInt(EApoyoSentido.INICIO_FINAL) Then
                                maxDistanciaIZQ = maxDistanciaDER
                                maxDistanciaDER = 0
                            End If
                        Case Else
                            maxDistanciaIZQ = 0
                            maxDistanciaDER = 0

                            ' Points with negative X count to the right and points with zero or
                            ' positive X count to the left, each side keeping its extreme.
                            ' Example: X values -0.9, 1.1, -1.4 and 0.7 give left 1.1 and right
                            ' -1.4, which Abs below turns into 1.4.
                            For Each puntoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                                'Se descartan los puntos de apoyo especial con posición de cruceta
                                If puntoCable.GetCamposApoyoEspecial Is Nothing OrElse puntoCable.GetCamposApoyoEspecial.GetPosCruceta = 0 Then
                                    If puntoCable.GetX < 0 Then
                                        If puntoCable.GetX < maxDistanciaDER Then
                                            maxDistanciaDER = puntoCable.GetX
                                        End If
                                    Else
                                        If puntoCable.GetX > maxDistanciaIZQ Then
                                            maxDistanciaIZQ = puntoCable.GetX
                                        End If
                                    End If
                                End If
                            Next
                            ' The right extreme is the most negative X, so Abs turns it into a
                            ' positive distance. With no negative points it stays 0.
                            maxDistanciaDER = Math.Abs(maxDistanciaDER)
                    End Select
                Case CInt(EApoyoCircuito.CUATRO_LINEAS_SUPERIOR_LIN_HORZ)
                    Select Case apoyo.GetIndexArmado
                        Case CInt(EApoyoArmado.SIMPLE_TRESBOLILLO_LS), CInt(EApoyoArmado.SIMPLE_TRESBOLILLO_SDC)
                            maxDistanciaIZQ = apoyo.GetA()
                            maxDistanciaDER = apoyo.GetA()
                            ' Both sides end up equal to the largest of A, G and C, because each
                            ' comparison is against the current left value and updates both sides
                            ' together.
                            If apoyo.GetG > maxDistanciaIZQ Then
                                maxDistanciaIZQ = apoyo.GetG
                                maxDistanciaDER = apoyo.GetG
                            End If
                            If apoyo.GetC > maxDistanciaIZQ Then
                                maxDistanciaIZQ = apoyo.GetC
                                maxDistanciaDER = apoyo.GetC
                            End If

                        Case CInt(EApoyoArmado.SIMPLE_CANTILEVER)
                            ' Reach is two and a half times A on each side, so A=1 gives 2.5.
                            maxDistanciaIZQ = 2 * apoyo.GetA() + (apoyo.GetA() / 2)
                            maxDistanciaDER = 2 * apoyo.GetA() + (apoyo.GetA() / 2)
                        Case CInt(EApoyoArmado.TIPO_NORMAL_ENTRECONDUCTORES)
                            maxDistanciaIZQ = apoyo.GetA()
                            maxDistanciaDER = apoyo.GetA()
                        Case Else
                            maxDistanciaIZQ = 0
                            maxDistanciaDER = 0

                            For Each puntoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                                'Se descartan los puntos de apoyo especial con posición de cruceta
                                If puntoCable.GetCamposApoyoEspecial Is Nothing OrElse puntoCable.GetCamposApoyoEspecial.GetPosCruceta = 0 Then
                                    If puntoCable.GetX < 0 Then
                                        If puntoCable.GetX < maxDistanciaDER Then
                                            maxDistanciaDER = puntoCable.GetX
                                        End If

                                    Else
                                        If puntoCable.GetX > maxDistanciaIZQ Then
                                            maxDistanciaIZQ = puntoCable.GetX
                                        End If
                                    End If
                                End If
                            Next
                            maxDistanciaDER = Math.Abs(maxDistanciaDER)
                    End Select
                Case Else
                    maxDistanciaIZQ = 0
                    maxDistanciaDER = 0
                    ' Same scan as in the fallback branches above, used for any circuit type not
                    ' handled explicitly.
                    For Each puntoCable As CPuntoCable In apoyo.GetVectorPuntosCable
                        'Se descartan los puntos de apoyo especial con posición de cruceta
                        If puntoCable.GetCamposApoyoEspecial Is Nothing OrElse puntoCable.GetCamposApoyoEspecial.GetPosCruceta = 0 Then
                            If puntoCable.GetX < 0 Then
                                If puntoCable.GetX < maxDistanciaDER Then
                                    maxDistanciaDER = puntoCable.GetX
                                End If
                            Else
                                If puntoCable.GetX > maxDistanciaIZQ Then
                                    maxDistanciaIZQ = puntoCable.GetX
                                End If
                            End If
                        End If
                    Next
                    maxDistanciaDER = Math.Abs(maxDistanciaDER)
            End Select
        End Sub

        ''' <summary>
        ''' Erases the lower and upper plan entities of every non-Nothing catenary on each requested
        ''' side that has at least one catenary. The support is looked up by the same index used by
        ''' the layer lists.
        ''' </summary>
        Friend Sub EliminarCatenariasApoyo(ByVal posApoyo As Integer, ByVal eliminarCatenariaIZQ As Boolean, ByVal eliminarCatenariaDER As Boolean, ByVal inmediato As Boolean)
            Dim apoyo As CApoyo = MConfiguracionEjecutable.General.GetListadoApoyos()(posApoyo)
            If apoyo.CantidadDeCatenariasIZQ > 0 AndAlso eliminarCatenariaIZQ Then
                For Each catenaria As CCatenaria In apoyo.GetCatenariasIZQ
                    If Not catenaria Is Nothing Then
                        'Borrado catenaria inferior
                        If Not catenaria.GetEntidadCatInferiorEnPlanta Is Nothing Then
                            ' The entity reference is cleared only after an actual erase. An
                            ' entity whose id is still unknown stays attached to the catenary.
                            If Not catenaria.GetEntidadCatInferiorEnPlanta.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                                GUI.EntityErase(catenaria.GetEntidadCatInferiorEnPlanta.GetID(), -1)
                                catenaria.SetEntidadCatInferiorEnPlanta(Nothing)
                            End If
                        End If

                        'Borrado catenaria superior
                        If Not catenaria.GetEntidadCatSuperiorEnPlanta Is Nothing Then
                            If Not catenaria.GetEntidadCatSuperiorEnPlanta.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                                GUI.EntityErase(catenaria.GetEntidadCatSuperiorEnPlanta.GetID(), -1)
                                catenaria.SetEntidadCatSuperiorEnPlanta(Nothing)
                            End If
                        End If
                    End If
                Next
            End If

            If apoyo.CantidadDeCatenariasDER > 0 AndAlso eliminarCatenariaDER Then
                For Each catenaria As CCatenaria In apoyo.GetCatenariasDER
                    If Not catenaria Is Nothing Then
                        'Borrado catenaria inferior
                        If Not catenaria.GetEntidadCatInferiorEnPlanta Is Nothing Then
                            If Not catenaria.GetEntidadCatInferiorEnPlanta.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                                GUI.EntityErase(catenaria.GetEntidadCatInferiorEnPlanta.GetID(), -1)
                                catenaria.SetEntidadCatInferiorEnPlanta(Nothing)
                            End If
                        End If

                        'Borrado catenaria superior
                        If Not catenaria.GetEntidadCatSuperiorEnPlanta Is Nothing Then
                            If Not catenaria.GetEntidadCatSuperiorEnPlanta.GetID = CInt(EIDGUINoExistente.DESCONOCIDO) Then
                                GUI.EntityErase(catenaria.GetEntidadCatSuperiorEnPlanta.GetID(), -1)
                                catenaria.SetEntidadCatSuperiorEnPlanta(Nothing)
                            End If
                        End If
                    End If
                Next
            End If

            ' Callers doing several erasures pass False and update the control once themselves, as
            ' EliminarApoyo does.
            If inmediato Then
                GUI.Update()
            End If
        End Sub

#End Region

    End Class

End Module
