' Imports a plan from an AIPP text file into the CPlanta layers and manages the polylines drawn
' for crossing borders. CargarPlantaAIPP reads one StreamReader forward in a fixed order: layers,
' then user settings, then CargarEntidadesDesdeAIPP. CargarEntidadesDesdeAIPP turns each tagged
' section into an entity, resolves its color and linetype through datosCapaTmp, and files it under
' its layer in General.GetListadoCapasPlanta. The crossing methods use the same layer lists, keyed
' by TIPOS_CRUZAMIENTOS, to add border polylines, draw them, and erase them from both the lists
' and the GUI.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports PosteWin_v4._0.MConfiguracion
Imports PosteWin_v4._0.MClases_Genericas

Partial Module MPlanta
    Partial Public Class CPlanta

#Region "ATRIBUTOS"

#End Region

#Region "METODOS IMPORTACION PLANTA AIPP"

        ''' <summary>
        ''' Returns False only when the first line is not a recognised plan tag, or when an MTEXT
        ''' runs to end of file without its geometry line; every other path returns True. Layer
        ''' code, linetype and color are held in variables that persist across loop iterations.
        ''' </summary>
        Private Function CargarEntidadesDesdeAIPP(ByRef archivo As StreamReader) As Boolean
            Dim dato As String
            Dim indicadorArchivoAntiguo As Boolean
            Dim codLayer As String = "0"
            Dim idColor As Integer

            Dim seguirLeyendo As Boolean

            dato = archivo.ReadLine
            ' A "[PLANTA_V2]" header is followed by a block section that CargarBloques reads
            ' first. A "[PLANTA]" header has none, so the existing block list is cleared instead.
            ' Any other header stops the import before anything is read or cleared.
            indicadorArchivoAntiguo = If(StrComp(dato, "[PLANTA_V2]", CompareMethod.Text) = 0, True, False)
            If (Not indicadorArchivoAntiguo) Then
                If (StrComp(dato, "[PLANTA]", CompareMethod.Text) <> 0) Then
                    Return False
                End If
            End If

            If indicadorArchivoAntiguo Then
                Call CargarBloques(archivo)
            Else
                If General.GetListadoBloques IsNot Nothing Then
                    General.GetListadoBloques.Clear()
                End If
            End If

            'Recorremos el archivo
            Dim tmp() As String
            Dim elementoCargar As CEntidadBase = Nothing
            Dim tipoLinea As String = ""
            Dim pIni As CPunto
            Dim lista_puntos As IList(Of CPunto)
            Dim epValido As Object
            Dim numPuntosInt As Integer
            Dim i As Integer

            Dim poli As CPolilinea
            Dim lin As CLinea
            Dim arc As CArco
            Dim circ As CCirculo
            Dim txt As CTexto
            Dim mtxt As CMTexto
            Dim multiLineaTexto As String

            Dim ref As CReferenciaBloque

            Dim tmp_string As String

            ' seguirLeyendo starts False and becomes True only at "[APOYOS]". The loop therefore
            ' stops at end of stream, or right after consuming that header.
            While (archivo.Peek <> -1) And Not seguirLeyendo
                ' Only the text before the first space is compared, so a section header may carry
                ' extra words after its tag.
                tmp_string = Split(archivo.ReadLine, " ")(0)
                If tmp_string = "[POLYLINE]" OrElse tmp_string = "[LWPOLYLINE]" Then
                    tmp = Split(archivo.ReadLine, "|")
                    ' The polyline header reads count|layer|linetype|closed|color. With a count of
                    ' 0 or 1, no point lines are read here. Those lines then come back as headers,
                    ' match no tag, and fall to the final Else, which ignores them.
                    numPuntosInt = CInt(tmp(0))
                    If (numPuntosInt > 1) Then
                        poli = New CPolilinea("[LWPOLYLINE]")
                        codLayer = tmp(1)
                        tipoLinea = tmp(2)
                        poli.SetCerrado(Boolean.Parse(tmp(3)))
                        idColor = CInt(tmp(4))
                        pIni = Nothing
                        For i = 0 To numPuntosInt - 1
                            ' Dots are turned into commas before the numbers are converted. The
                            ' layer and header lines are left untouched, so layer codes keep their
                            ' literal text.
                            tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                            pIni = New CPunto(tmp(0), tmp(1), 0)
                            lista_puntos = poli.GetListaPuntos
                            ' The first point is always kept; a later point is kept only if it
                            ' differs from the last one inserted. For example, (0,0), (0,0), (5,0)
                            ' yields a two-point polyline.
                            epValido = If(i = 0, True, Not pIni.SonIguales(lista_puntos(poli.GetListaPuntos.Count - 1)))
                            If epValido Then
                                poli.InsertarPunto(pIni)
                            End If
                        Next
                        elementoCargar = poli
                    Else
                        elementoCargar = Nothing
                    End If
                ElseIf tmp_string = "[LINE]" Then
                    lin = New CLinea("[LINE]")
                    tmp = Split(archivo.ReadLine(), "|")
                    codLayer = tmp(0)
                    tipoLinea = tmp(1)
                    idColor = CInt(tmp(2))
                    tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                    lin.SetPuntoInicial(New CPunto(CDbl(tmp(0)), CDbl(tmp(1)), 0))
                    lin.SetPuntoFinal(New CPunto(CDbl(tmp(2)), CDbl(tmp(3)), 0))
                    elementoCargar = lin
                ElseIf tmp_string = "[ARC]" Then
                    arc = New CArco("[ARC]")
                    tmp = Split(archivo.ReadLine(), "|")
                    codLayer = tmp(0)
                    tipoLinea = tmp(1)
                    idColor = CInt(tmp(2))
                    tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                    arc.SetCentro(New CPunto(CDbl(tmp(0)), CDbl(tmp(1)), 0))
                    arc.SetRadio(CDbl(tmp(2)))
                    tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                    arc.SetPuntoInicial(New CPunto(CDbl(tmp(0)), CDbl(tmp(1)), 0))
                    arc.SetPuntoFinal(New CPunto(CDbl(tmp(2)), CDbl(tmp(3)), 0))
                    elementoCargar = arc
                ElseIf tmp_string = "[CIRCLE]" Then
                    circ = New CCirculo("[CIRCLE]")
                    tmp = Split(archivo.ReadLine(), "|")
                    codLayer = tmp(0)
                    tipoLinea = tmp(1)
                    idColor = CInt(tmp(2))
                    tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                    circ.SetCentro(New CPunto(CDbl(tmp(0)), CDbl(tmp(1)), 0))
                    circ.SetRadio(CDbl(tmp(2)))
                    elementoCargar = circ
                    'txts
                ElseIf tmp_string = "[TEXT]" Then
                    tmp = Split(archivo.ReadLine(), "|")
                    codLayer = tmp(0)
                    tipoLinea = tmp(1)
                    idColor = CInt(tmp(2))
                    ' A TEXT section has three lines: layer|linetype|color, then the text itself,
                    ' then x|y|height|width|rotation|oblique followed by two alignment fields.
                    txt = New CTexto("[TEXT]", archivo.ReadLine)
                    tmp = Split(archivo.ReadLine().Replace(".", ","), "|")
                    txt.SetPosicion(New CPunto(CDbl(tmp(0)), CDbl(tmp(1)), 0))
                    txt.SetAltoTexto(CDbl(tmp(2)))
                    txt.SetAnchoTexto(CDbl(tmp(3)))
                    txt.SetAnguloRotacion(CDbl(tmp(4)))
                    txt.SetAnguloObliquo(CDbl(tmp(5)))
                    txt.SetAlineacion(ObtenerAlineacionTextoCAD(tmp(6), tmp(7)))
                    elementoCargar = txt
                    'MTxtS
                ElseIf tmp_string = "[MTEXT]" Then
                    tmp = Split(archivo.ReadLine(), "|")
                    codLayer = tmp(0)
                    tipoLinea = tmp(1)
                    idColor = CInt(tmp(2))
                    multiLineaTexto = ""
                    multiLineaTexto = archivo.ReadLine()

                    tmp = Split(archivo.ReadLine(), "|")
                    ' Lines without "|" are further lines of text and are joined with CRLF. The
                    ' first line with "|" is the geometry line width|x|y|rotation|alignment. For
                    ' example, "Hola", "mundo", "12.5|100|200|0|1" gives the text "Hola" CRLF
                    ' "mundo" with width 12.5.
                    While tmp.Count = 1 AndAlso archivo.Peek <> -1
                        multiLineaTexto = multiLineaTexto & vbCrLf & tmp(0)
                        tmp = Split(archivo.ReadLine(), "|")
                    End While
                    ' Reaching end of stream while the last line read still has no "|" means the
                    ' geometry line is missing, so the whole load fails.
                    If tmp.Count = 1 Then
                        Return False
                    End If
                    mtxt = New CMTexto("[MTEXT]", multiLineaTexto)
                    mtxt.SetAnchoRectangulo(CDbl(tmp(0).Replace(".", ",")))
                    mtxt.SetPosicion(New CPunto(CDbl(tmp(1).Replace(".", ",")), CDbl(tmp(2).Replace(".", ",")), 0))
                    mtxt.SetAnguloRotacion(CDbl(tmp(3).Replace(".", ",")))
                    mtxt.SetAlineacion(ObtenerAlineacionMTextoCAD(CInt(tmp(4))))
                    elementoCargar = mtxt
                    'bloques
                ElseIf tmp_string = "[INSERT]" Then
                    ' The INSERT line is block|layer|x|y|z|sx|sy|sz|rotation and carries no
                    ' linetype or color. The values left over from the previous entity are used
                    ' for it in the color and linetype steps below.
                    tmp = Split(archivo.ReadLine(), "|")
                    ref = New CReferenciaBloque("[INSERT]")
                    ref.SetNombreBloque(tmp(0))
                    codLayer = tmp(1)
                    ref.SetPuntoInserccion(New CPunto(CDbl(tmp(2).Replace(".", ",")), _
                                                      CDbl(tmp(3).Replace(".", ",")), _
                                                      CDbl(tmp(4).Replace(".", ","))))
                    ref.SetEscala(New CPunto(CDbl(tmp(5).Replace(".", ",")), _
                                                 CDbl(tmp(6).Replace(".", ",")), _
                                                 CDbl(tmp(7).Replace(".", ","))))
                    ref.SetAnguloRotacion(CDbl(tmp(8).Replace(".", ",")))

                    elementoCargar = ref
                    'fin de la planta
                ElseIf (tmp_string = "[APOYOS]") Then
                    seguirLeyendo = True
                    elementoCargar = Nothing
                Else
                    elementoCargar = Nothing
                End If

                ' Unknown lines, short polylines and the "[APOYOS]" marker leave elementoCargar as
                ' Nothing, so nothing is added for them.
                If Not IsNothing(elementoCargar) Then

                    If idColor = 7 Then
                        'blanco => naranja
                        elementoCargar.SetColor(248)
                    ElseIf idColor = 256 Then
                        'by Layer
                        elementoCargar.SetColor(DirectCast(datosCapaTmp(codLayer), CDatosCapaTmp).GetColor)
                    Else
                        'by Entity
                        elementoCargar.SetColor(idColor)
                    End If

                    ' When the entity's linetype name exists in the editor, the linetype applied
                    ' is the layer's, taken from datosCapaTmp, not the name read from the file.
                    If (GUI.GetLinetypeByName(tipoLinea) = 0) Or (tipoLinea = "ByBlock") Then
                        'no existe el tipo de linea en el editor, dejamos el tipo de linea por defecto
                        elementoCargar.SetTipoLinea("Continuous")
                    Else
                        elementoCargar.SetTipoLinea(DirectCast(datosCapaTmp(codLayer), CDatosCapaTmp).GetTipoLinea)
                    End If
                    'Insertamos en el planos segun su estructura dicha entidad
                    DirectCast(General.GetListadoCapasPlanta().Item(codLayer), Object).Add(elementoCargar)

                End If
            End While

            Return True

        End Function

        ''' <summary>
        ''' Each step reads further into the same reader, so the order of layers, user settings and
        ''' then entities must match the file layout. The first step that fails returns False. The
        ''' previous plan has already been removed by then, and any entities loaded before the
        ''' failure stay in place.
        ''' </summary>
        Friend Function CargarPlantaAIPP(ByRef archivo As StreamReader) As Boolean
            Dim continuar As Boolean

            Call EliminarTodaLaPlanta()
            If CargarCapas(archivo) Then
                continuar = CargarDatosConfigUsuario(archivo)
                If continuar Then
                    ' The layer form is shown before the entities are loaded. Its
                    ' ObtenerEquivalenciasCapas result is what
                    ' GuardarCruzamientosEnEstructuraAlImportar later uses to map the imported
                    ' layers to crossing types.
                    FCapasCruzamientos.Show(General.GetListadoCapasPlanta, General.GetNombreCapaTrazado)
                    colorOriginalEntidades = True

                    ' After a successful load, the trace is ordered first, then converted to real
                    ' coordinates, and only then measured. The length is therefore computed on the
                    ' final coordinates.
                    continuar = CargarEntidadesDesdeAIPP(archivo)
                    If continuar Then
                        'Ordenamos la planta
                        Call OrdenarSecuenciaTrazaPlanta()

                        ' Adaptamos la Planta de pixeles a Coordenadas Reales
                        AdaptarACoordenadasReales()

                        'Calculamos la Longitud Total que tiene el trazado del Proyecto
                        CalcularLongitudTrazadoPlanta()

                        'Una vez cargadas las entidades leemos la estructura
                        'de cruzamientos y la guardamos en condicGeneral
                        'Cargamos tambien los datos de las capas no conocidas
                        continuar = GuardarCruzamientosEnEstructuraAlImportar(FCapasCruzamientos.ObtenerEquivalenciasCapas)
                        If continuar Then
                            Call CrearBolaPlanta()
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Function

#End Region

#Region "METODOS CRUZAMIENTOS"

        ''' <summary>
        ''' The caller's entidad variable is replaced with a new open polyline. The new entity is
        ''' added to the crossing-type layer, colored, drawn, and also returned.
        ''' </summary>
        Private Function CrearYDibujarEntidadCruzamientoModificado(ByRef cruz As CCruzMadre, _
                                                                          ByRef entidad As CPolilinea, _
                                                                          ByRef border As List(Of CPunto)) As CEntidadBase
            Dim pto As CPunto

            entidad = New CPolilinea("[LWPOLYLINE]")

            entidad.SetTipoLinea("Continuous")

            entidad.SetCerrado(False)
            ' Each border point is copied into a new CPunto, so the polyline does not share point
            ' objects with border.
            For Each pto In border
                entidad.InsertarPunto(New CPunto(pto.GetX, pto.GetY, pto.GetZ))
            Next

            ' The crossing type indexes both TIPOS_CRUZAMIENTOS, which gives the layer name, and
            ' COLORES_CRUZAMIENTOS, which gives the color. Both arrays must have an entry for that
            ' type.
            DirectCast(General.GetListadoCapasPlanta(TIPOS_CRUZAMIENTOS(cruz.GetTipoCruzamiento)), Object).Add(entidad)

            entidad.SetColor(COLORES_CRUZAMIENTOS(cruz.GetTipoCruzamiento))
            entidad.SetGrosorLinea(2.0)

            Call DibujarEntidad(entidad, TIPOS_CRUZAMIENTOS(cruz.GetTipoCruzamiento))

            Return entidad
        End Function

        ''' <summary>
        ''' Empties every crossing layer. Entities with ID -1 skip the GUI erase but are still
        ''' emptied through VaciaEntidad. Each list is cleared after its loop, so nothing is removed
        ''' while the For Each is iterating. The GUI is refreshed once, at the end.
        ''' </summary>
        Friend Sub EliminarEntidadesDeLosCruzamientos()
            Dim entidades As List(Of CEntidadBase) = Nothing
            Dim cruz As String
            Dim entidad As CEntidadBase

            For Each cruz In TIPOS_CRUZAMIENTOS
                entidades = DirectCast(General.GetListadoCapasPlanta(cruz), List(Of CEntidadBase))
                If entidades IsNot Nothing Then
                    For Each entidad In entidades
                        If entidad.GetID() <> -1 Then
                            GUI.EntityErase(entidad.GetID, -1)
                        End If
                        entidad.VaciaEntidad()
                    Next
                    entidades.Clear()
                End If
            Next
            GUI.Update()
        End Sub

        ''' <summary>
        ''' cruzamiento is late-bound, so its getters are resolved at run time. Its first border
        ''' entity is erased from the GUI, emptied, and removed from its crossing-type layer list.
        ''' </summary>
        Friend Sub EliminarEntidadesDelCruzamientoEnGUI(ByRef cruzamiento As Object)

            Dim Entidades As List(Of CEntidadBase) = DirectCast(General.GetListadoCapasPlanta(TIPOS_CRUZAMIENTOS(cruzamiento.GetTipoCruzamiento)), List(Of CEntidadBase))
            Dim tipo_cruzamiento As Object

            If cruzamiento.GetEntidadBorder1 IsNot Nothing Then
                GUI.EntityErase(cruzamiento.GetEntidadBorder1.GetID, -1)
                cruzamiento.GetEntidadBorder1.VaciaEntidad()
                Entidades.Remove(cruzamiento.GetEntidadBorder1)
            End If

            tipo_cruzamiento = cruzamiento.GetTipoCruzamiento

            ' Only types 2, 3, 4, 5 and 8 go on to remove a second border. That step checks
            ' GetBorder2Tmp, then erases and removes the entity returned by GetEntidadBorder2.
            If tipo_cruzamiento = 2 OrElse _
                tipo_cruzamiento = 3 OrElse _
                tipo_cruzamiento = 4 OrElse _
                tipo_cruzamiento = 5 OrElse _
                tipo_cruzamiento = 8 Then

                If cruzamiento.GetBorder2Tmp IsNot Nothing Then
                    GUI.EntityErase(cruzamiento.GetEntidadBorder2.GetID, -1)
                    cruzamiento.GetEntidadBorder2.VaciaEntidad()
                    Entidades.Remove(cruzamiento.GetEntidadBorder2)
                End If
            End If

            ' Both erasures are shown with a single GUI refresh.
            GUI.Update()
        End Sub

#End Region

    End Class
End Module
