' Reads the blocks section of a pipe-delimited text export into CBloque objects and appends them
' to the shared block list held by MConfiguracionEjecutable.General. CargarBloques resets that
' list, checks the [BLOQUES] header and reads a block count, then calls CargarBloque for each
' [INSERT] marker. CargarBloque reads the name, origin and entity count, then one tagged record
' per entity, and resolves each entity's colour and linetype from the record or from datosCapaTmp.
' Both methods read from the same StreamReader, so each record must be read with exactly its own
' line count or every later read shifts. Option Compare Text makes the = comparisons and Select
' Case tags case-insensitive.
Option Compare Text

Partial Module MPlanta
    Partial Class CPlanta
        ''' <summary>
        ''' Expects the reader to sit just after an [INSERT] marker, with the name line, an x|y|z
        ''' origin line, an entity count line and then the entity records. It returns the filled
        ''' block after appending it to the shared list.
        ''' </summary>
        Private Function CargarBloque(ByRef archivo As IO.StreamReader) As MClases_Genericas.CBloque
            Dim bloqueTmp As MClases_Genericas.CBloque
            Dim linea, lineaInsert As Integer
            Dim bloqueAux As MClases_Genericas.CBloque
            Dim entidad As MClases_Genericas.CEntidadBase
            Dim listaBloques As List(Of MClases_Genericas.CBloque)

            Dim grosorLineaTmp As Integer = 0
            bloqueTmp = Nothing
            linea = 0
            Dim numLineas As Integer = 0
            entidad = Nothing
            Dim datos() As String
            Dim tipoLinea As String = ""
            Dim capa As String = ""
            ' Reads the list that CargarBloques has already created or cleared, which is why that
            ' method must run first.
            listaBloques = MConfiguracionEjecutable.General.GetListadoBloques
            bloqueAux = Nothing

            'Lee el nombre del bloque
            bloqueTmp = New MClases_Genericas.CBloque("[INSERT]")
            bloqueTmp.SetNombre(archivo.ReadLine())

            'Lee el origen y lo establece
            datos = Split(archivo.ReadLine.Replace(".", ","), "|")
            bloqueTmp.SetOrigen(datos(0), datos(1), datos(2))

            'Lee el numero de entidades que componen el bloque
            numLineas = archivo.ReadLine
            'Lee las entidades contenidas en el bloque
            For lineaInsert = 1 To numLineas
                ' Only the first space-separated word selects the case, so any text after the tag
                ' is ignored.
                Select Case Split(archivo.ReadLine, " ")(0)
                    Case "[INSERT]"
                        Dim refBloqueTmp As MClases_Genericas.CReferenciaBloque
                        'Lee el nombre del bloque
                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                        refBloqueTmp = New MClases_Genericas.CReferenciaBloque("[INSERT]")
                        refBloqueTmp.SetNombreBloque(datos(0))
                        capa = datos(1)
                        refBloqueTmp.SetPuntoInserccion(New MClases_Genericas.CPunto(datos(2).Replace(".", ","), datos(3).Replace(".", ","), datos(4).Replace(".", ",")))
                        refBloqueTmp.SetEscala(New MClases_Genericas.CPunto(datos(5).Replace(".", ","), datos(6).Replace(".", ","), datos(7).Replace(".", ",")))
                        refBloqueTmp.SetAnguloRotacion(datos(8).Replace(".", ","))
                        tipoLinea = datos(9)
                        ' grosorLineaTmp holds the colour code that the colour step below reads.
                        grosorLineaTmp = datos(10)
                        entidad = refBloqueTmp
                    Case "[POLYLINE]", "[LWPOLYLINE]"
                        'Lee el numero de puntos que componen la polilinea
                        datos = Split(archivo.ReadLine, "|")
                        ' Header layout: pointCount|layer|linetype|closed|colour. The last field
                        ' is again the colour code.
                        Dim numPuntos As Integer = datos(0)

                        'La polilinea solo se carga si existe almenos 2 puntos
                        If numPuntos > 1 Then
                            'Crea la polilinea
                            Dim polilineaTmp As New MClases_Genericas.CPolilinea("[LWPOLYLINE]")

                            capa = datos(1)
                            tipoLinea = datos(2)
                            polilineaTmp.SetCerrado(Boolean.Parse(datos(3)))
                            grosorLineaTmp = datos(4)
                            Dim puntoTmp As MClases_Genericas.CPunto = Nothing

                            'Lee las coordenadas del lista de puntos de la polilinea
                            For linea = 0 To numPuntos - 1
                                datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                                ' Only x and y are read, and z is always 0.
                                puntoTmp = New MClases_Genericas.CPunto(datos(0), datos(1), 0)
                                'Si el punto es diferente al ultimo punto de la polilinea lo inerta
                                If (linea = 0) OrElse Not (puntoTmp.SonIguales(polilineaTmp.GetListaPuntos(polilineaTmp.GetListaPuntos.Count - 1))) Then
                                    polilineaTmp.InsertarPunto(puntoTmp)
                                End If
                            Next linea
                            entidad = polilineaTmp
                        Else
                            ' A count of 0 or less makes this loop run zero times.
                            For linea = 1 To numPuntos
                                archivo.ReadLine()
                            Next linea
                            entidad = Nothing
                        End If

                    Case "[LINE]"
                        Dim tmpLinea As New MClases_Genericas.CLinea("[LINE]")

                        'Lee los datos de la línea
                        datos = Split(archivo.ReadLine, "|")

                        ' Line header layout: layer|linetype|colour, followed by a geometry line
                        ' x1|y1|x2|y2.
                        capa = datos(0)
                        tipoLinea = datos(1)
                        grosorLineaTmp = datos(2)

                        'Lee la primera linea
                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")

                        tmpLinea.SetPuntoInicial(New MClases_Genericas.CPunto(datos(0), datos(1), 0))
                        tmpLinea.SetPuntoFinal(New MClases_Genericas.CPunto(datos(2), datos(3), 0))

                        entidad = tmpLinea

                    Case "[ARC]"
                        Dim tmpArco As New MClases_Genericas.CArco("[ARC]")

                        'Lee los datos del arco
                        datos = Split(archivo.ReadLine, "|")
                        capa = datos(0)
                        tipoLinea = datos(1)
                        grosorLineaTmp = datos(2)
                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                        tmpArco.SetCentro(New MClases_Genericas.CPunto(datos(0), datos(1), 0))
                        tmpArco.SetRadio(datos(2))

                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                        tmpArco.SetPuntoInicial(New MClases_Genericas.CPunto(datos(0), datos(1), 0))
                        tmpArco.SetPuntoFinal(New MClases_Genericas.CPunto(datos(2), datos(3), 0))

                        entidad = tmpArco

                    Case "[CIRCLE]"
                        Dim tmpCirculo As New MClases_Genericas.CCirculo("[CIRCLE]")

                        'Lee los datos del círculo
                        datos = Split(archivo.ReadLine, "|")
                        ' Circle records use two lines: the header, then centre x|y|radius.
                        capa = datos(0)
                        tipoLinea = datos(1)
                        grosorLineaTmp = datos(2)

                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                        tmpCirculo.SetCentro(New MClases_Genericas.CPunto(datos(0), datos(1), 0))
                        tmpCirculo.SetRadio(datos(2))

                        entidad = tmpCirculo

                    Case "[TEXT]"

                        'Lee los atributos principales y la cadena del texto
                        datos = Split(archivo.ReadLine, "|")
                        capa = datos(0)
                        tipoLinea = datos(1)
                        grosorLineaTmp = datos(2)
                        Dim textoTexto As New MClases_Genericas.CTexto("[TEXT]", archivo.ReadLine)

                        datos = Split(archivo.ReadLine.Replace(".", ","), "|")
                        textoTexto.SetPosicion(New MClases_Genericas.CPunto(datos(0), datos(1), 0))
                        textoTexto.SetAltoTexto(datos(2))
                        textoTexto.SetAnchoTexto(datos(3))
                        textoTexto.SetAnguloRotacion(datos(4))
                        textoTexto.SetAnguloObliquo(datos(5))
                        textoTexto.SetAlineacion(ObtenerAlineacionTextoCAD(datos(6), datos(7)))
                        entidad = textoTexto
                    Case "[MTEXT]"
                        'Lee los atributos principales 
                        datos = Split(archivo.ReadLine, "|")
                        capa = datos(0)
                        tipoLinea = datos(1)
                        grosorLineaTmp = datos(2)

                        'Lee la cadena del texto

                        Dim cadenatexto As String = ""
                        cadenatexto = archivo.ReadLine

                        ' Any following line without a "|" counts as more text and is appended
                        ' after a CRLF. The first line with a "|" is taken as the geometry, and
                        ' Peek returning -1 stops the loop at end of stream.
                        datos = Split(archivo.ReadLine, "|")
                        While (datos.Count = 1) AndAlso archivo.Peek <> -1
                            cadenatexto &= vbCrLf & datos(0)
                            datos = Split(archivo.ReadLine, "|")
                        End While
                        ' A file that ends inside the text has no geometry line, so the block
                        ' ends here.
                        If datos.Count = 1 Then Exit For

                        Dim textoMtexto As New MClases_Genericas.CMTexto("[MTEXT]", cadenatexto)
                        ' The geometry line was split without replacing dots, so each numeric
                        ' field is converted here.
                        textoMtexto.SetAnchoRectangulo(datos(0).Replace(".", ","))
                        textoMtexto.SetPosicion(New MClases_Genericas.CPunto(datos(1).Replace(".", ","), datos(2).Replace(".", ","), 0))
                        textoMtexto.SetAnguloRotacion(datos(3).Replace(".", ","))
                        textoMtexto.SetAlineacion(ObtenerAlineacionMTextoCAD(datos(4)))

                        entidad = textoMtexto

                    ' The end marker stops the loop even if fewer than numLineas entities were
                    ' read, and the block is still appended below.
                    Case "[FIN BLOQUES]"
                        Exit For
                    Case Else
                        ' An unknown tag consumes only its own line and adds nothing, but it still
                        ' uses up one of the numLineas iterations.
                        entidad = Nothing
                End Select
                'Si la entidad contiene alguna capa incluye la entidad en la capa
                If Not (IsNothing(entidad)) Then
                    'Establece el color de la nueva entidad
                    If (grosorLineaTmp = 7) Then
                        entidad.SetColor(248)
                    ElseIf grosorLineaTmp = 256 Then
                        entidad.SetColor(CType(datosCapaTmp(capa), MClases_Genericas.CDatosCapaTmp).GetColor)
                    Else
                        entidad.SetColor(grosorLineaTmp)
                    End If

                    'Fija el tipo de linea de la entidad
                    If GUI.GetLinetypeByName(tipoLinea) = 0 OrElse tipoLinea = "ByBlock" Then
                        entidad.SetTipoLinea("Continuous")
                    Else
                        entidad.SetTipoLinea(CType(datosCapaTmp(capa), MClases_Genericas.CDatosCapaTmp).GetTipoLinea())
                    End If

                    'Inserta la entidad en el bloque
                    bloqueTmp.GetListadoEntidadesBloque.Add(entidad)
                End If
            Next lineaInsert
            ' Inserting at Count appends, so blocks keep their file order.
            listaBloques.Insert(listaBloques.Count, bloqueTmp)
            Return bloqueTmp

        End Function

        ''' <summary>
        ''' Expects the reader at the [BLOQUES] line, followed by a count line, then count block
        ''' records and one closing line. It rebuilds the shared list before any block is loaded.
        ''' </summary>
        Private Sub CargarBloques(ByRef archivo As System.IO.StreamReader)
            Dim numBloques, nBloque, lineaBloque As Integer
            'Crea el listado de bloques o lo vacía si ya existe
            If MConfiguracionEjecutable.General.GetListadoBloques Is Nothing Then
                MConfiguracionEjecutable.General.CreartListadoBloques()
            Else
                'Elimina todos los elementos de la lista 
                MConfiguracionEjecutable.General.GetListadoBloques.Clear()
            End If

            'Comprueba si es inicio de la sección de bloques
            If StrComp(archivo.ReadLine(), "[BLOQUES]", CompareMethod.Text) = 0 Then
                'Lee el numero de bloques
                numBloques = archivo.ReadLine()
                'Carga los bloques en el vector bloques
                For nBloque = 1 To numBloques
                    'Carga el bloque dado
                    If StrComp(archivo.ReadLine, "[INSERT]", CompareMethod.Text) = 0 Then
                        ' The returned block is not used here, because CargarBloque has already
                        ' appended it to the shared list.
                        CargarBloque(archivo)
                    End If
                Next nBloque
                ' Consumes the line that follows the last block, which is only reached when the
                ' header matched.
                archivo.ReadLine()
            End If
        End Sub
    End Class
End Module
