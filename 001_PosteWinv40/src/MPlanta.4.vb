Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas
Imports PosteWin_v4._0.MConfiguracion

Partial Module MPlanta

    Partial Public Class CPlanta

        ''' <summary>
        ''' Crea un punto por cada vez que el trazado colisiona en un camino u otro objeto relevante
        ''' </summary>
        ''' <param name="listadoEntidades">Capas de CAD usado para la creación de colisiones</param>
        ''' <param name="listadoColisiones">Lista de objetos que colisionan el trazado</param>
        ''' <param name="tipo">Tipo de colisiones a crear</param>
        ''' <returns>0 si no hay errores, otra cosa si es que lo hay</returns>
        ''' <remarks>Debe existir solo un punto de intersección por cada objeto que intersecte ya que el valor de la
        ''' función ya solo indica el valor minimo de distancia respecto al punto de origen</remarks>
        Private Function CrearPuntosColisionOrdenadosCad(ByRef listadoEntidades As List(Of CEntidadBase), _
                                                         ByRef listadoColisiones As List(Of CColision), _
                                                         ByVal tipo As Integer) As Integer

            ' 0 means no error, -1 means an entity that is not a line, -2 means an odd number of
            ' collisions and -3 means duplicated distances. Any nonzero value stops the loop.
            Dim codigo As Integer
            Dim contador As Integer
            Dim contadorColisiones As Integer
            ' Declared as Object, so calls such as GetListaPuntos are resolved at run time.
            Dim entidadColision As Object
            Dim listaDistanciasPto As List(Of Double)
            Dim distMinPuntoOrigen As Double

            codigo = 0
            contador = 0
            contadorColisiones = 0
            entidadColision = Nothing
            distMinPuntoOrigen = 0.0
            'Calculo todas las colisiones para el tipo de cruzamiento pasado como parámetro
            While codigo = 0 AndAlso contador < listadoEntidades.Count()
                entidadColision = listadoEntidades.Item(contador)

                ' Option Compare Text makes this string match ignore case.
                Select Case CType(entidadColision, CEntidadBase).GetTipo()
                    Case "[POLYLINE]", "[LWPOLYLINE]", "[LINE]"

                        ' Type 7 is the building type, built as CEdificio by the caller, and it
                        ' uses one representative collision per entity.
                        If tipo <> 7 Then
                            'Calcula lista de colisiones
                            listaDistanciasPto = CalcularListaDistPuntoOrigen(entidadColision.GetListaPuntos(), Nothing)

                            'Almacena TODAS las colisiones que existen para esta capa
                            For Each distanciaPtoOrgien In listaDistanciasPto
                                contadorColisiones += 1
                                ' The duplicate check below runs over the whole accumulated list.
                                ' Two entities of the same layer that hit the route at the same
                                ' distance also fail with -3.
                                listadoColisiones.Add(New CColision(entidadColision, distanciaPtoOrgien))
                            Next

                            'Confirma que no existan colisiones a la misma distancia del inicio con valor equivalente
                            'ya que esto podría significar entidades duplicadas en AUTOCAD
                            If ExistenColisionesDuplicadasEnCAD(listadoColisiones) Then codigo = -3

                            'Limpio la lista ya que no necesito estos valores nuevamente
                            listaDistanciasPto.Clear()

                        Else
                            'Calcula la colisión representativa del lado más cercano al punto origen
                            If CalcularDistanciaPuntoOrigenYAnchuraEdificio(entidadColision.GetListaPuntos, distMinPuntoOrigen, Nothing) Then

                                'Creo el nuevo punto de colisión y lo almaceno en la lista
                                listadoColisiones.Add(New CColision(entidadColision, distMinPuntoOrigen))
                                ' Buildings add one collision per entity, at the side closest to
                                ' the origin. Entities for which the calculation returns False are
                                ' skipped without an error.
                                contadorColisiones += 1

                            End If

                        End If

                    ' A single entity of any other type fails the whole layer.
                    Case Else
                        'Capa erronea
                        codigo = -1
                End Select

                contador += 1
            End While

            'Compruebo que el numero de colisiones existentes for a nivel global por cada objeto
            If codigo = 0 Then
                Select Case tipo
                    Case 2, 3, 4, 5, 8

                        ' The count is checked for the whole layer, not per entity. Two entities
                        ' with one collision each still pass, and they end up paired as one
                        ' crossing.
                        If (contadorColisiones Mod 2) <> 0 Then
                            'Aquellos objetos que son líneas DEBEN tener un numero de colisiones divisible entre 2
                            codigo = -2
                        End If

                End Select
            End If

            'Ordenamos la lista de colisiones por la distancia al punto de origen
            If codigo = 0 Then
                Dim tmp As CColision
                Dim minValor As Integer

                minValor = 0
                tmp = Nothing

                ' Ascending selection sort by distance. It is needed because the caller pairs
                ' consecutive collisions. A list of 0 or 1 items is left as is.
                For i As Integer = 0 To listadoColisiones.Count - 2

                    minValor = i

                    For j As Integer = i + 1 To listadoColisiones.Count - 1

                        ' The strict comparison keeps the earlier index on ties, but the swaps
                        ' still do not keep equal distances in their original order.
                        If listadoColisiones.Item(j).GetDistPuntoOrigen < listadoColisiones.Item(minValor).GetDistPuntoOrigen Then minValor = j

                    Next

                    If minValor <> i Then

                        'Asigno el valor en un temporal para no perderlo
                        tmp = listadoColisiones.Item(i)

                        'Cambio el valor segun el indice calculado en la colision
                        listadoColisiones.Item(i) = listadoColisiones.Item(minValor)

                        'Repito el proceso sobre el valor que queda anulado
                        listadoColisiones.Item(minValor) = tmp

                    End If

                Next
            End If

            'OK
            Return codigo
        End Function

        ''' <summary>
        ''' Guarda los cruzamientos existentes en la estructura de datos usada por
        ''' la ejecución de PosteWin a partir de los datos en el diccionario
        ''' </summary>
        ''' <param name="listaEquivalencias">Lista de cruzamientos a recuperar</param>
        ''' <returns>True si lo ha hecho, False en otro caso</returns>
        Private Function GuardarCruzamientosEnEstructuraAlImportar(ByRef listaEquivalencias As Hashtable) As Boolean

            Dim distanciaEnTraza As Double
            Dim nuevoCruzMadre As Object
            Dim entidadCruzamientoTemp As Object
            Dim listadoColisiones As List(Of CColision)
            Dim listadoCaminos As List(Of CEntidadBase) = Nothing
            Dim claves As ICollection
            Dim listadoCruzamientosTemp As List(Of CEntidadBase)
            Dim contadorCruzamientos As Integer
            Dim contador As Integer
            Dim idTipo As Integer
            Dim esLinea As Boolean
            Dim nombre As String

            distanciaEnTraza = 0.0
            nuevoCruzMadre = Nothing
            entidadCruzamientoTemp = Nothing

            contadorCruzamientos = 0
            contador = 0
            esLinea = True
            ' Hashtable keys come in no defined order, so crossing types are processed in an
            ' arbitrary order. The final sort by distance is what gives the global list its order.
            claves = listaEquivalencias.Keys
            idTipo = -1

            listadoColisiones = New List(Of CColision)()

            'Para cada equivalencia asociada al número de capa
            While esLinea And contador < claves.Count()

                'Obtengo el listado de caminos asociado a una de las equivalencias de diccionario en el mapa
                listadoCaminos = General.GetListadoCapasPlanta().Item(listaEquivalencias.Item(claves(contador)))

                listadoCruzamientosTemp = New List(Of CEntidadBase)()
                ' Numbering restarts for every type, so names read "<type name> 1", "<type name>
                ' 2" in distance order within that type.
                contadorCruzamientos = 1
                ' The position of the key in TIPOS_CRUZAMIENTOS is the type code used in every
                ' Select Case below. Reordering that array changes which class is built for each
                ' layer.
                idTipo = Array.IndexOf(TIPOS_CRUZAMIENTOS, claves(contador))

                ' listadoColisiones is shared and is cleared after every key, including error
                ' cases, so each call sees only the collisions of one type.
                Select Case CrearPuntosColisionOrdenadosCad(listadoCaminos, listadoColisiones, idTipo)

                    Case -3
                        MsgBox(String.Format("Existen colisiones con la misma distancia al punto de origen asociadas al cruzamiento {0}." & vbNewLine & "¿ Entidades duplicadas ?", ObtenerNombreTipoCruzamiento(idTipo)), _
                               MsgBoxStyle.Critical, "Error en cruzamiento")
                        esLinea = False

                    Case -2
                        MsgBox(String.Format("NO se admite un número impar de colisiones asociadas al cruzamiento '{0}'.", ObtenerNombreTipoCruzamiento(idTipo)), _
                               MsgBoxStyle.Critical, "Error en cruzamiento")
                        esLinea = False

                    Case -1
                        MsgBox(String.Format("NO todas las entidades de la capa '{0}' son líneas o polilíneas.", ObtenerNombreTipoCruzamiento(idTipo)), _
                               MsgBoxStyle.Critical, "Error en cruzamiento")
                        esLinea = False

                    Case 0

                        'Almacena el poste cruzamiento
                        Select Case idTipo

                            ' These types make one crossing per collision point, with a single
                            ' border.
                            Case 0, 1, 6, 7

                                'Roadwalkthrough iterando sobre los puntos calculados almacenando los datos relevantes
                                For Each punto In listadoColisiones

                                    'Conversión en cada iteración de la entidad padre en función de su tipo
                                    If punto.GetEntidad().GetTipo() = "[LINE]" Then
                                        ' LINE entities are cloned as polylines, so border
                                        ' entities and the rebuilt layer list hold polylines only.
                                        ' The originals stay untouched.
                                        entidadCruzamientoTemp = CType(punto.GetEntidad(), CLinea).ClonarAPolilinea()
                                    Else
                                        entidadCruzamientoTemp = punto.GetEntidad().Clonar()
                                    End If

                                    Select Case idTipo

                                        Case 0
                                            ' The id is the global count plus one at creation
                                            ' time. It follows insertion order, not the distance
                                            ' order set by the final sort.
                                            nuevoCruzMadre = New CLineaElectrica(General.GetListadoCruzamientos.Count + 1, _
                                                                                 idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                 " " & contadorCruzamientos, punto.GetDistPuntoOrigen())

                                        Case 1
                                            nuevoCruzMadre = New CLineaTelecomunicacion(General.GetListadoCruzamientos.Count + 1, _
                                                                                        idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                        " " & contadorCruzamientos, punto.GetDistPuntoOrigen())

                                        Case 6
                                            nuevoCruzMadre = New CTeleferico(General.GetListadoCruzamientos.Count + 1, _
                                                                             idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                             " " & contadorCruzamientos, punto.GetDistPuntoOrigen())

                                        Case 7
                                            nuevoCruzMadre = New CEdificio(General.GetListadoCruzamientos.Count + 1, _
                                                                                idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                " " & contadorCruzamientos, punto.GetDistPuntoOrigen())

                                    End Select

                                    'Seteos generales
                                    nuevoCruzMadre.SetModo(1)
                                    nuevoCruzMadre.SetEntidadBorder1(entidadCruzamientoTemp)
                                    nuevoCruzMadre.SetAnguloLinea(CalcularAnguloListaNodosConTrazado(entidadCruzamientoTemp.GetListaPuntos))

                                    ' Buildings get their distance only through the constructor.
                                    ' Here only the width is taken, from the third argument.
                                    If idTipo = 7 Then
                                        'Calcula la anchura y el centro del edificio y lo almacena en la clase principal para pintar correctamente
                                        CalcularDistanciaPuntoOrigenYAnchuraEdificio(entidadCruzamientoTemp.GetListaPuntos, punto.GetDistPuntoOrigen(), distanciaEnTraza)
                                        nuevoCruzMadre.SetAnchuraCruzEnTrazado(distanciaEnTraza)
                                    Else
                                        nuevoCruzMadre.SetDistanciaPuntoOrigen(punto.GetDistPuntoOrigen())
                                    End If

                                    'Organización de datos en la estructura de datos empleada para el cruzamiento
                                    General.GetListadoCruzamientos.Add(CType(nuevoCruzMadre, CCruzMadre))

                                    'Guarda el punto conflictivo en la lista temporal de entidades cruzamientos
                                    listadoCruzamientosTemp.Add(CType(entidadCruzamientoTemp, CEntidadBase))

                                    contadorCruzamientos += 1
                                Next

                            ' These types need two collisions per crossing, matching the even
                            ' count required earlier.
                            Case 2, 3, 4, 5, 8
                                'Roadwalkthrough iterando sobre los puntos calculados almacenando los datos relevantes
                                Dim esBorde1 As Boolean = True
                                ' The first border is kept so the width can be computed when the
                                ' second one arrives.
                                Dim previa1linea As CColision = Nothing

                                For Each nodoTrazado In listadoColisiones

                                    'Conversión en cada iteración de la entidad padre en función de su tipo
                                    If nodoTrazado.GetEntidad().GetTipo() = "[LINE]" Then
                                        entidadCruzamientoTemp = CType(nodoTrazado.GetEntidad, CLinea).ClonarAPolilinea()
                                    Else
                                        entidadCruzamientoTemp = nodoTrazado.GetEntidad().Clonar()
                                    End If

                                    ' Collisions are paired in sorted order. The first of each
                                    ' pair opens a crossing as border 1 and the next one closes it
                                    ' as border 2. Pairs come from the combined list of the whole
                                    ' layer, so the two borders may belong to different entities.
                                    ' This relies on the list being sorted and on the even count
                                    ' checked in CrearPuntosColisionOrdenadosCad.
                                    If esBorde1 Then

                                        Select Case idTipo

                                            Case 2
                                                nuevoCruzMadre = New CCarretera(General.GetListadoCruzamientos.Count + 1, _
                                                                                idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                            Case 3
                                                nuevoCruzMadre = New CCanada(General.GetListadoCruzamientos.Count + 1, _
                                                                             idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                             " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                            Case 4
                                                nuevoCruzMadre = New CFerrocarrilNOElectrificado(General.GetListadoCruzamientos.Count + 1, _
                                                                                                 idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                                 " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                            Case 5
                                                nuevoCruzMadre = New CFerrocarrilElectrificado(General.GetListadoCruzamientos.Count + 1, _
                                                                                               idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                               " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                            Case 7
                                                nuevoCruzMadre = New CEdificio(General.GetListadoCruzamientos.Count + 1, _
                                                                                    idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                    " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                            Case 8
                                                nuevoCruzMadre = New CRio(General.GetListadoCruzamientos.Count + 1, _
                                                                                       idTipo, ObtenerNombreTipoCruzamiento(idTipo) & _
                                                                                       " " & contadorCruzamientos, nodoTrazado.GetDistPuntoOrigen())

                                        End Select

                                        nuevoCruzMadre.SetModo(1)
                                        nuevoCruzMadre.SetEntidadBorder1(entidadCruzamientoTemp)
                                        nuevoCruzMadre.SetDistanciaPuntoOrigen(nodoTrazado.GetDistPuntoOrigen())
                                        previa1linea = nodoTrazado
                                        esBorde1 = False
                                    Else
                                        'La 1º parte de la linea ya está asignada correctamente, se tratará ahora la 2º
                                        nuevoCruzMadre.SetEntidadBorder2(entidadCruzamientoTemp)

                                        ' The width is the length between the route points
                                        ' computed for the two distances, not the plain difference
                                        ' of the distances. For borders at 120.0 and 128.5 on a
                                        ' straight stretch of route the width is 8.5.
                                        nuevoCruzMadre.SetAnchuraCruzEnTrazado(CalcularLongitudSegmento(CalcularPuntoDistanciaOrigen(nodoTrazado.GetDistPuntoOrigen(), New CPunto()), CalcularPuntoDistanciaOrigen(previa1linea.GetDistPuntoOrigen(), New CPunto()), True))
                                        nuevoCruzMadre.SetAnchuraCruz(-1)
                                        ' A two-border crossing is added to the global list only
                                        ' once both borders are set.
                                        General.GetListadoCruzamientos.Add(CType(nuevoCruzMadre, CCruzMadre))
                                        contadorCruzamientos += 1
                                        esBorde1 = True
                                    End If

                                    'Guarda el punto conflictivo en la lista temporal de entidades cruzamientos
                                    listadoCruzamientosTemp.Add(CType(entidadCruzamientoTemp, CEntidadBase))
                                Next

                        End Select

                        ' The layer list is touched only when at least one clone was produced.
                        If listadoCruzamientosTemp.Count > 0 Then

                            'Crea la capa para el estado si aún no existe
                            If General.GetListadoCapasPlanta.ContainsKey(TIPOS_CRUZAMIENTOS(idTipo)) Then

                                'Añade la capa para el plano que va en el fichero para el estado
                                nombre = TIPOS_CRUZAMIENTOS(idTipo).Substring(0, TIPOS_CRUZAMIENTOS(idTipo).Length - "__ptw_".Length)
                                ' The base layer name is the key without its last "__ptw_".Length
                                ' characters, so "ABC__ptw_" gives "ABC". The characters are cut
                                ' without checking their content, and a key shorter than that
                                ' length makes Substring throw.
                                If Not General.GetListadoCapasPlanta.ContainsKey(nombre) Then
                                    ' The original CAD entities are kept under the base name,
                                    ' while the suffixed key is switched to the clones just below.
                                    General.GetListadoCapasPlanta.Add(nombre, _
                                                                      General.GetListadoCapasPlanta.Item(TIPOS_CRUZAMIENTOS(idTipo)))
                                Else
                                    For Each caminoCruzamiento As CEntidadBase In General.GetListadoCapasPlanta.Item(TIPOS_CRUZAMIENTOS(idTipo))
                                        CType(General.GetListadoCapasPlanta.Item(nombre), List(Of CEntidadBase)).Add(caminoCruzamiento)
                                    Next
                                End If

                                'Actualiza el listado de objetos del tipo cruzamiento con los valores "definitivos"
                                General.GetListadoCapasPlanta.Item(TIPOS_CRUZAMIENTOS(idTipo)) = listadoCruzamientosTemp
                            Else
                                ' No layer with this key exists yet, so the clones become the
                                ' layer.
                                General.GetListadoCapasPlanta.Add(TIPOS_CRUZAMIENTOS(idTipo), listadoCruzamientosTemp)
                            End If
                        End If

                End Select

                'Borra la lista temporal para la siguiente iteración
                listadoColisiones.Clear()
                contador += 1
            End While

            'Se ordena el listado de cruzamientos
            If esLinea Then
                ' The sort runs only when every type loaded without error.
                OrdenarCruzamientosDistPuntoOrigenTrasCargar()
            End If

            'OK
            Return esLinea
        End Function


        ''' <summary>
        ''' Ordena la lista de cruzamiento madre del listado global de cruzamientos
        ''' </summary>
        Private Sub OrdenarCruzamientosDistPuntoOrigenTrasCargar()

            Dim TempMadre As CCruzMadre = Nothing

            ' Exchange sort. After the inner loop, position i holds the smallest remaining
            ' distance, and with 0 or 1 items nothing runs.
            For i As Integer = 0 To General.GetListadoCruzamientos.Count() - 2
                For j As Integer = i To General.GetListadoCruzamientos.Count() - 1

                    ' With j equal to i the comparison is always False, so that pass does nothing.
                    If General.GetListadoCruzamientos.Item(j).GetDistanciaPuntoOrigen() < General.GetListadoCruzamientos.Item(i).GetDistanciaPuntoOrigen() Then

                        TempMadre = General.GetListadoCruzamientos.Item(j)
                        General.GetListadoCruzamientos.Item(j) = General.GetListadoCruzamientos.Item(i)
                        General.GetListadoCruzamientos.Item(i) = TempMadre

                    End If

                Next
            Next

        End Sub

        ''' <summary>
        ''' Obtiene y extrae la información de los datos de configuración del usuario del archivo MAP
        ''' </summary>
        ''' <param name="archivo">Archivo MAP</param>
        ''' <returns>Retorna true si contiene la información, si no false.</returns>
        Private Function CargarDatosConfigUsuario(ByRef archivo As Object) As Boolean

            ' ReadLine consumes one line even when it is not the header, so the reader has moved
            ' on whichever value is returned. The header match ignores case.
            If StrComp(archivo.ReadLine, "[USUARIO]", CompareMethod.Text) = 0 Then
                ' Expected format is layer name|X|Y|Z. Fewer fields throw on indexing, and text
                ' that is not numeric throws in Double.Parse.
                Dim linea As String() = Split(archivo.ReadLine, "|")
                General.SetNombreCapaTrazado(linea(0))
                ' Values are parsed with the invariant culture. Swapping "," for "." accepts
                ' either decimal separator, so "412,5" becomes "412.5" and reads as 412.5.
                puntoOrigen.SetX(Double.Parse(linea(1).Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))
                puntoOrigen.SetY(Double.Parse(linea(2).Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))
                puntoOrigen.SetZ(Double.Parse(linea(3).Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))

                Return True

            End If

            ' Nothing is set when the header is missing.
            Return False

        End Function

    End Class

End Module
