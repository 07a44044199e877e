' Keeps the parallel cable-point and fan arrays of a support (apoyo) in step with its left and
' right catenary arrays, copies a support's full state into another instance, and derives two
' kinds of values: a suspension length and the largest phase-to-phase distances. Clonar writes
' into an object the caller supplies and returns that same object. With mismasCatenarias it reuses
' the catenary objects the target already holds instead of replacing them. The phase-distance
' maxima use -1 to mean "not computed": ResetearEstructurasEntreFasesMaximas sets it and
' EsDistanciaEntreFasesHorVer tests for it.
Option Compare Text
Option Strict Off
Option Explicit On

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports PosteWin_v4._0.TInterface.Auxiliar

Partial Public Module MClases_Genericas
    Partial Public Class CApoyo

        ''' <summary>
        ''' Removes the cable point at index, and its fan value, by shifting later elements left and
        ''' shrinking each array by one, so the two arrays stay the same length. The catenary arrays
        ''' are not shrunk at index. Each loses its first Nothing slot instead. index must lie
        ''' between 0 and the upper bound of both point arrays.
        ''' </summary>
        Public Sub EliminarPuntoCable(index As Integer)

            'Se elimina un elemento del vector vectorPuntosCable, para ello se hace
            Dim i As Integer
            ' Example: points {P0, P1, P2} with index 1 become {P0, P2, P2} here, and the ReDim
            ' below trims them to {P0, P2}. When index is the last position the loop does not run
            ' and only the trim applies.
            For i = index To UBound(vectorPuntosCable) - 1
                vectorPuntosCable(i) = vectorPuntosCable(i + 1)
            Next

            ' ReDim Preserve keeps the first elements and drops the last one, which after the
            ' shift is a duplicate. A one-element array becomes an empty array.
            ReDim Preserve vectorPuntosCable(UBound(vectorPuntosCable) - 1)

            'Se elimina un elemento del vector de abaniqueos
            For i = index To UBound(vectorAbaniqueo) - 1
                vectorAbaniqueo(i) = vectorAbaniqueo(i + 1)
            Next

            ReDim Preserve vectorAbaniqueo(UBound(vectorAbaniqueo) - 1)

            'Se ha eliminado una columna, hay que eliminarla del array de catenariasDER,
            'si no hay catenaria se pasará el valor a Nothing
            i = 0
            ' Finds the first empty right catenary slot. The scan relies on at least one Nothing
            ' entry being present, because it has no bound check.
            While Not catenariasDER(i) Is Nothing
                i = i + 1
            End While
            ' Shifts the entries after the empty slot one place left, which overwrites it.
            ' Example: {A, Nothing, B} gives i = 1 and becomes {A, B, B}, then the ReDim trims it
            ' to {A, B}.
            For j As Integer = i To UBound(catenariasDER) - 1
                catenariasDER(j) = catenariasDER(j + 1)
            Next
            ReDim Preserve catenariasDER(UBound(catenariasDER) - 1)

            i = 0
            ' The left catenaries use the same first-empty-slot removal as the right ones and
            ' carry the same need for a Nothing entry.
            While Not catenariasIZQ(i) Is Nothing
                i = i + 1
            End While
            For j As Integer = i To UBound(catenariasIZQ) - 1
                catenariasIZQ(j) = catenariasIZQ(j + 1)
            Next
            ReDim Preserve catenariasIZQ(UBound(catenariasIZQ) - 1)
        End Sub

        ''' <summary>
        ''' Devuelve el vector de puntos de cable del apoyo actual
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetVectorPuntosCable() As CPuntoCable()
            ' Returns the internal array itself rather than a copy, so changes the caller makes to
            ' its elements change this support.
            Return vectorPuntosCable
        End Function
        ''' <summary>
        ''' Establece el vector de puntos de cable del apoyo actual
        ''' </summary>
        ''' <param name="vectorPuntosCable"></param>
        ''' <remarks></remarks>
        Public Sub SetVectorPuntosCable(ByRef vectorPuntosCable As CPuntoCable())
            ' Stores the caller's array reference, so both sides share it afterwards.
            ' vectorAbaniqueo is not resized here, while Clonar and EliminarPuntoCable expect it
            ' to match this array's length.
            Me.vectorPuntosCable = vectorPuntosCable
        End Sub
        ''' <summary>
        ''' Devuelve el vector de abaniqueos del apoyo actual
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetVectorAbaniqueo() As Integer()
            ' Returns the internal array, shared with the caller in the same way as the cable
            ' points.
            Return vectorAbaniqueo
        End Function
        ''' <summary>
        ''' Devuelve la denominación del apoyo actual
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetDenominacion() As String
            Return denominacion
        End Function
        ''' <summary>
        ''' Establece la denominación del apoyo actual
        ''' </summary>
        ''' <param name="denominacion"></param>
        ''' <remarks></remarks>
        Public Sub SetDenominacion(denominacion As String)
            Me.denominacion = denominacion
        End Sub

        ''' <summary>
        ''' Clona el apoyo, copiando los valores en el apoyo pasado, devuelve el otro clon apoyo.
        ''' Mezcla por tanto shallow copy y deep copy.
        ''' </summary>
        ''' <param name="clon">Entrada, el clon en el que copiar los datos del apoyo</param>
        ''' <returns>El apoyo clonado</returns>
        Public Function Clonar(ByRef clon As CApoyo, Optional mismasCatenarias As Boolean = False) As CApoyo
            ' The entity and every field below are written into clon, overwriting its state. The
            ' object returned is clon itself, not a new instance.
            entidadApoyo.Clonar(clon.entidadApoyo)
            clon.punTopExistenteTrazado = punTopExistenteTrazado
            ' A Nothing source array gives a Nothing target array. Otherwise the target is sized
            ' to the source length before each slot is filled.
            If Not catenariasIZQ Is Nothing Then
                If mismasCatenarias Then
                    ' When reusing the target's catenaries and the target holds more left slots,
                    ' its Nothing slots are removed one at a time until the lengths match, so the
                    ' catenary objects it already holds are kept. This needs enough Nothing slots
                    ' and a non-Nothing clon.catenariasIZQ.
                    If clon.catenariasIZQ.Length > catenariasIZQ.Length Then
                        Dim i As Integer = 0
                        ' Example: a target {A, Nothing, B, Nothing} and a source of length 2 lose
                        ' slot 1 and become {A, B, Nothing}, then lose slot 2 and become {A, B}.
                        While clon.catenariasIZQ.Length <> catenariasIZQ.Length
                            i = 0
                            While Not clon.catenariasIZQ(i) Is Nothing
                                i = i + 1
                            End While
                            For j As Integer = i To UBound(clon.catenariasIZQ) - 1
                                clon.catenariasIZQ(j) = clon.catenariasIZQ(j + 1)
                            Next
                            ReDim Preserve clon.catenariasIZQ(UBound(clon.catenariasIZQ) - 1)
                        End While
                    Else
                        ' When the target is not longer, Preserve grows it or leaves it as it is,
                        ' keeping existing objects in their positions and adding Nothing slots at
                        ' the end.
                        ReDim Preserve clon.catenariasIZQ(catenariasIZQ.Length - 1)
                    End If
                Else
                    ' Without reuse, the target gets a fresh array of Nothing slots, so every
                    ' catenary below is a new object.
                    ReDim clon.catenariasIZQ(catenariasIZQ.Length - 1)
                End If
                For i = 0 To catenariasIZQ.Length - 1
                    If Not catenariasIZQ(i) Is Nothing Then
                        ' A new CCatenaria is created only when not reusing, or when the reused
                        ' slot is empty. Otherwise the existing target object receives the copy.
                        If (Not mismasCatenarias) OrElse (mismasCatenarias AndAlso clon.catenariasIZQ(i) Is Nothing) Then
                            clon.catenariasIZQ(i) = New CCatenaria
                        End If
                        ' The source catenary copies its data into the target slot. A source
                        ' Nothing always clears the matching target slot, even when reusing.
                        catenariasIZQ(i).Clonar(clon.catenariasIZQ(i), True)
                    Else
                        clon.catenariasIZQ(i) = Nothing
                    End If
                Next

            Else
                clon.catenariasIZQ = Nothing
            End If

            If Not catenariasDER Is Nothing Then
                If mismasCatenarias Then
                    ' Right catenaries are reused differently from left ones. Preserve cuts
                    ' surplus slots from the end, whatever they contain, instead of removing
                    ' Nothing slots first.
                    ReDim Preserve clon.catenariasDER(catenariasDER.Length - 1)
                Else
                    ReDim clon.catenariasDER(catenariasDER.Length - 1)
                End If

                For i = 0 To catenariasDER.Length - 1
                    If Not catenariasDER(i) Is Nothing Then
                        ' Uses non-short-circuit Or/And. Both sides are plain Boolean tests on an
                        ' array that already exists, so the outcome matches the left-side
                        ' condition.
                        If (Not mismasCatenarias) Or (mismasCatenarias And clon.catenariasDER(i) Is Nothing) Then
                            clon.catenariasDER(i) = New CCatenaria
                        End If
                        catenariasDER(i).Clonar(clon.catenariasDER(i), True)
                    Else
                        clon.catenariasDER(i) = Nothing
                    End If
                Next
            Else
                clon.catenariasDER = Nothing
            End If

            clon.cota = cota
            clon.altura = altura
            clon.funcion = funcion
            clon.indexTipoFuncionNL = indexTipoFuncionNL
            clon.denominacion = denominacion
            clon.denominacionGUI = denominacionGUI
            clon.banderaTextoGUI = banderaTextoGUI
            clon.bandera1PerfilGUI = bandera1PerfilGUI
            clon.bandera1RellenoGUI = bandera1RellenoGUI
            clon.bandera2PerfilGUI = bandera2PerfilGUI
            clon.bandera2RellenoGUI = bandera2RellenoGUI
            clon.seguridad = seguridad
            clon.circuitoPredominante = circuitoPredominante
            clon.armado = armado
            clon.N = N
            clon.kTerreno = kTerreno
            clon.alfaTerreno = alfaTerreno
            clon.sigmaTerreno = sigmaTerreno
            clon.distanciaEntreFasesMaxima = distanciaEntreFasesMaxima

            ' Array.Clone gives the target its own array with the same elements, so later changes
            ' to the source array's slots do not reach the target.
            clon.vectorDistanciasEntreFasesIZQ = If(vectorDistanciasEntreFasesIZQ IsNot Nothing, vectorDistanciasEntreFasesIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesDER = If(vectorDistanciasEntreFasesDER IsNot Nothing, vectorDistanciasEntreFasesDER.Clone, Nothing)
            clon.vectorDistanciasEntreFasesHorIZQ = If(vectorDistanciasEntreFasesHorIZQ IsNot Nothing, vectorDistanciasEntreFasesHorIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesHorDER = If(vectorDistanciasEntreFasesHorDER IsNot Nothing, vectorDistanciasEntreFasesHorDER.Clone, Nothing)
            clon.vectorDistanciasEntreFasesVerIZQ = If(vectorDistanciasEntreFasesVerIZQ IsNot Nothing, vectorDistanciasEntreFasesVerIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesVerDER = If(vectorDistanciasEntreFasesVerDER IsNot Nothing, vectorDistanciasEntreFasesVerDER.Clone, Nothing)
            ' The temporary data is set through the setter, either as its own Clonar copy or as
            ' Nothing.
            If datosTemporalesApoyoElegido Is Nothing Then
                clon.SetDatosTemporalesApoyoElegido(Nothing)
            Else
                clon.SetDatosTemporalesApoyoElegido(datosTemporalesApoyoElegido.Clonar())
            End If

            ' Each cable point is copied with its own Clonar, and fan values are copied by value.
            ' vectorAbaniqueo is indexed with the cable-point count, so both arrays must have the
            ' same length.
            If Not vectorPuntosCable Is Nothing Then
                ReDim clon.vectorPuntosCable(vectorPuntosCable.Length - 1)
                ReDim clon.vectorAbaniqueo(vectorAbaniqueo.Length - 1)

                For i = 0 To vectorPuntosCable.Count - 1
                    clon.vectorPuntosCable(i) = vectorPuntosCable(i).Clonar
                    clon.vectorAbaniqueo(i) = vectorAbaniqueo(i)
                Next
            Else
                clon.vectorPuntosCable = Nothing
                clon.vectorAbaniqueo = Nothing
            End If
            ' The percentages get a new array and are copied element by element, so the array is
            ' not shared.
            If Not vectorPorcentajes Is Nothing Then
                ReDim clon.vectorPorcentajes(vectorPorcentajes.Count - 1)
                For i = 0 To vectorPorcentajes.Count - 1
                    clon.vectorPorcentajes(i) = vectorPorcentajes(i)
                Next
            Else
                clon.vectorPorcentajes = Nothing
            End If

            clon.distMinFases = distMinFases
            clon.h = h
            clon.a = a
            clon.c = c
            clon.g = g
            clon.b = b
            clon.j = j
            clon.cumplirAnguloProteccion = cumplirAnguloProteccion

            ' The target's existing head polylines are cleared first. Otherwise the copies
            ' inserted below would be added to the ones it already had.
            clon.VaciarPolilineasCabezaApoyo()

            If Not cabezaApoyo Is Nothing Then
                'Clono by copy para clon el apoyo
                For Each polilinea As CPolilinea In cabezaApoyo
                    clon.InsertarPolilineaCabezaApoyo(polilinea.Clonar)
                Next
            End If

            clon.comentario = comentario
            clon.comentarioGUI = comentarioGUI
            clon.ab_minimaDistancia = ab_minimaDistancia
            clon.ab_distanciaMitadVano = ab_distanciaMitadVano
            clon.ab_posXMinimaDistancia = ab_posXMinimaDistancia
            If dataTableApoyosSeleccionados IsNot Nothing Then
                ' DataTable.Clone copies only the schema. The rows are then brought in with
                ' ImportRow, which copies their values, so the two tables do not share rows.
                clon.dataTableApoyosSeleccionados = dataTableApoyosSeleccionados.Clone()

                'Se copia por valor
                For Each row As System.Data.DataRow In dataTableApoyosSeleccionados.Rows
                    clon.dataTableApoyosSeleccionados.ImportRow(row)
                Next
            Else
                clon.dataTableApoyosSeleccionados = Nothing
            End If
            ' Copies into the target's existing coordinate object instead of replacing its
            ' reference.
            clon.coordenadasPlanta.CopiarDe(coordenadasPlanta)
            clon.indexApoyoSeleccionado = indexApoyoSeleccionado
            clon.sentido = sentido
            clon.abaniqueoAutomatico = abaniqueoAutomatico
            clon.alturaUtilInicialApoyoElegido = alturaUtilInicialApoyoElegido
            clon.permitirSeleccionarApoyo = permitirSeleccionarApoyo
            clon.distanciaAMasa = distanciaAMasa
            ' Returns the same object that was passed in, so a caller can either reuse its
            ' reference or take the return value.
            Return clon
        End Function
        ''' <summary>
        ''' Works like Clonar without catenary reuse, but only the right catenaries are copied,
        ''' always into new CCatenaria objects. The source must have a non-Nothing catenariasIZQ,
        ''' because its length is read below.
        ''' </summary>
        Public Function ClonarSoloConCatenariaDer(ByRef clon As CApoyo) As CApoyo
            'Uso mixto, la catenaria derecha se clona igual que antes, y NO se clonan las izquierdas
            entidadApoyo.Clonar(clon.entidadApoyo)
            clon.punTopExistenteTrazado = punTopExistenteTrazado
            ' The Nothing set here is replaced further down by an array of empty slots.
            clon.catenariasIZQ = Nothing
            If Not catenariasDER Is Nothing Then
                ReDim clon.catenariasDER(catenariasDER.Length - 1)
                For i = 0 To catenariasDER.Length - 1
                    If Not catenariasDER(i) Is Nothing Then
                        clon.catenariasDER(i) = New CCatenaria
                        catenariasDER(i).Clonar(clon.catenariasDER(i), True)
                    Else
                        clon.catenariasDER(i) = Nothing
                    End If
                Next
            Else
                clon.catenariasDER = Nothing
            End If

            ' Gives the target a left array of the source's length with every slot Nothing.
            ' Example: a source with 3 left catenaries gives {Nothing, Nothing, Nothing}.
            ReDim clon.catenariasIZQ(catenariasIZQ.Length - 1)

            clon.cota = cota
            clon.altura = altura
            clon.funcion = funcion
            clon.indexTipoFuncionNL = indexTipoFuncionNL
            clon.denominacion = denominacion
            clon.denominacionGUI = denominacionGUI
            clon.banderaTextoGUI = banderaTextoGUI
            clon.bandera1PerfilGUI = bandera1PerfilGUI
            clon.bandera1RellenoGUI = bandera1RellenoGUI
            clon.bandera2PerfilGUI = bandera2PerfilGUI
            clon.bandera2RellenoGUI = bandera2RellenoGUI
            clon.seguridad = seguridad
            clon.circuitoPredominante = circuitoPredominante
            clon.armado = armado
            clon.N = N
            clon.kTerreno = kTerreno
            clon.alfaTerreno = alfaTerreno
            clon.sigmaTerreno = sigmaTerreno

            clon.vectorDistanciasEntreFasesIZQ = If(vectorDistanciasEntreFasesIZQ IsNot Nothing, vectorDistanciasEntreFasesIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesDER = If(vectorDistanciasEntreFasesDER IsNot Nothing, vectorDistanciasEntreFasesDER.Clone, Nothing)
            clon.vectorDistanciasEntreFasesHorIZQ = If(vectorDistanciasEntreFasesHorIZQ IsNot Nothing, vectorDistanciasEntreFasesHorIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesHorDER = If(vectorDistanciasEntreFasesHorDER IsNot Nothing, vectorDistanciasEntreFasesHorDER.Clone, Nothing)
            clon.vectorDistanciasEntreFasesVerIZQ = If(vectorDistanciasEntreFasesVerIZQ IsNot Nothing, vectorDistanciasEntreFasesVerIZQ.Clone, Nothing)
            clon.vectorDistanciasEntreFasesVerDER = If(vectorDistanciasEntreFasesVerDER IsNot Nothing, vectorDistanciasEntreFasesVerDER.Clone, Nothing)


            If Not vectorPuntosCable Is Nothing Then
                ReDim clon.vectorPuntosCable(vectorPuntosCable.Length - 1)
                ReDim clon.vectorAbaniqueo(vectorAbaniqueo.Length - 1)

                For i = 0 To vectorPuntosCable.Count - 1
                    clon.vectorPuntosCable(i) = vectorPuntosCable(i).Clonar
                    clon.vectorAbaniqueo(i) = vectorAbaniqueo(i)
                Next
            Else
                clon.vectorPuntosCable = Nothing
                clon.vectorAbaniqueo = Nothing
            End If
            If Not vectorPorcentajes Is Nothing Then
                ReDim clon.vectorPorcentajes(vectorPorcentajes.Count - 1)
                For i = 0 To vectorPorcentajes.Count - 1
                    clon.vectorPorcentajes(i) = vectorPorcentajes(i)
                Next
            Else
                clon.vectorPorcentajes = Nothing
            End If


            clon.distMinFases = distMinFases
            clon.h = h
            clon.a = a
            clon.c = c
            clon.g = g
            clon.b = b
            clon.j = j

            clon.cumplirAnguloProteccion = cumplirAnguloProteccion

            clon.VaciarPolilineasCabezaApoyo()

            If Not cabezaApoyo Is Nothing Then
                'Clono by copy para clon el apoyo
                For Each polilinea As CPolilinea In cabezaApoyo
                    clon.InsertarPolilineaCabezaApoyo(polilinea.Clonar)
                Next
            End If

            clon.comentario = comentario
            clon.comentarioGUI = comentarioGUI
            clon.ab_minimaDistancia = ab_minimaDistancia
            clon.ab_distanciaMitadVano = ab_distanciaMitadVano
            clon.ab_posXMinimaDistancia = ab_posXMinimaDistancia
            If dataTableApoyosSeleccionados IsNot Nothing Then
                clon.dataTableApoyosSeleccionados = dataTableApoyosSeleccionados.Clone()

                'Se copia por valor
                For Each row As System.Data.DataRow In dataTableApoyosSeleccionados.Rows
                    clon.dataTableApoyosSeleccionados.ImportRow(row)
                Next
            Else
                clon.dataTableApoyosSeleccionados = Nothing
            End If

            If datosTemporalesApoyoElegido Is Nothing Then
                clon.SetDatosTemporalesApoyoElegido(Nothing)
            Else
                clon.SetDatosTemporalesApoyoElegido(datosTemporalesApoyoElegido.Clonar())
            End If
            clon.indexApoyoSeleccionado = indexApoyoSeleccionado
            clon.sentido = sentido
            clon.abaniqueoAutomatico = abaniqueoAutomatico
            clon.alturaUtilInicialApoyoElegido = alturaUtilInicialApoyoElegido
            clon.permitirSeleccionarApoyo = permitirSeleccionarApoyo
            clon.distanciaAMasa = distanciaAMasa
            Return clon
        End Function
        ''' <summary>
        ''' Clona el apoyo, devolviendo este apoyo
        ''' </summary>
        ''' <returns>El apoyo clonado</returns>
        Public Function Clonar() As CApoyo
            ' Copies into a newly constructed support with mismasCatenarias False, so all
            ' catenaries and arrays are rebuilt rather than reused.
            Return Clonar(New CApoyo)
        End Function

        Public Function GetDistanciaOrigen() As Double
            ' Returns the X coordinate of the node that GetPrimerNodo returns.
            Return GetPrimerNodo().GetX()
        End Function
        ''' <summary>
        ''' Retorna la longitud de suspensión máxima, si no hay aisladores de suspensión lL=0, si hay alguno se calcula el que menos se puede correr.
        ''' Si forzarASuspension es true, se realiza el cálculo de lL aunque haya conductores en amarre (el cálculo representa los conductores en suspensión), o no haya ninguno en amarre.
        ''' </summary>
        ''' <param name="forzarASuspension">Valor lógico indicando si se debe realizar el cálculo de longitud de suspensión máxima aunque haya conductores en amarre.</param>
        ''' <returns></returns>
        Public Function GetLSuspMaxima(Optional forzarASuspension As Boolean = False) As Double
            'Esquemas de aisladores
            If Not (forzarASuspension OrElse (funcion = 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().Count <> 0)) Then
                ' Returns 0 unless forzarASuspension is set, or unless funcion is 0 and the
                ' configured conductor list is not empty.
                Return 0
            Else
                ' When the configuration says cantons must be calculated, its global value is
                ' returned and this support's catenaries are not consulted.
                If MConfiguracionEjecutable.General.GetHayQueCalcularCantones() Then
                    Return MConfiguracionEjecutable.General.GetLSuspMaxima()
                Else
                    ' Starts at 0 and only raises the value, so the result is never negative. Each
                    ' side counts only when its catenary exists and the conductor position read
                    ' from the first cable point is 0 or more.
                    Dim lSuspMaxima As Double = 0
                    'Se obtiene la que se puede correr menos de las que hay en catenarias y en los conductores considerados
                    If GetCatenariaIZQ(-2) IsNot Nothing Then
                        ' Requires at least one cable point and a position inside the conductor
                        ' list. ElementAtOrDefault returns Nothing past the end, and the member
                        ' access that follows needs an object.
                        If vectorPuntosCable(0).GetPosConductorAnterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().ElementAtOrDefault(vectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud > lSuspMaxima Then
                            lSuspMaxima = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().ElementAtOrDefault(vectorPuntosCable(0).GetPosConductorAnterior).GetAisladorSuspension.GetLongitud
                        End If
                    End If

                    ' The following conductor is checked against the larger value found so far.
                    ' Example: 1.2 on the left and 0.9 on the right give 1.2, and 0.9 alone gives
                    ' 0.9.
                    If GetCatenariaDER(-2) IsNot Nothing Then
                        If vectorPuntosCable(0).GetPosConductorPosterior >= 0 AndAlso MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().ElementAtOrDefault(vectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud > lSuspMaxima Then
                            lSuspMaxima = MConfiguracionEjecutable.General.GetListadoConductoresEnLinea().ElementAtOrDefault(vectorPuntosCable(0).GetPosConductorPosterior).GetAisladorSuspension.GetLongitud
                        End If
                    End If
                    ' The result is the largest suspension insulator length among the qualifying
                    ' sides, or 0 if none qualifies.
                    Return lSuspMaxima
                End If

            End If
        End Function

        ''' <summary>
        ''' Has no declared return type, so under Option Strict Off the Boolean comparison is
        ''' returned as Object.
        ''' </summary>
        Public Function EsDistanciaEntreFasesHorVer() 'Cuando es -1 es entre fases horizonal o vertical
            Return distanciaEntreFasesMaxima = -1
        End Function

        Public Function GetDistanciaEntreFasesMaxima() As Double
            Return distanciaEntreFasesMaxima
        End Function
        Public Function GetDistanciaEntreFasesMaxHor() As Double
            Return distanciaEntreFasesMaxHor
        End Function
        Public Function GetDistanciaEntreFasesMaxVer() As Double
            Return distanciaEntreFasesMaxVer
        End Function

        Private Sub CalcularDistanciaEntreFasesMaximas()
            'La máxima del apoyo será el máximo de ambos máximos
            distanciaEntreFasesMaxima = MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesIZQ, -1)
            ' The left call passes -1 and the right call passes Double.MinValue. If both fall back
            ' to those arguments, the larger, -1, remains: the same value the reset sets and
            ' EsDistanciaEntreFasesHorVer tests for. The horizontal and vertical maxima below
            ' follow the same pattern.
            distanciaEntreFasesMaxima = MFuncionesGenericas.MaxDouble(distanciaEntreFasesMaxima, MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesDER, Double.MinValue))
            distanciaEntreFasesMaxHor = MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesHorIZQ, -1)
            distanciaEntreFasesMaxHor = MFuncionesGenericas.MaxDouble(distanciaEntreFasesMaxHor, MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesHorDER, Double.MinValue))
            distanciaEntreFasesMaxVer = MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesVerIZQ, -1)
            distanciaEntreFasesMaxVer = MFuncionesGenericas.MaxDouble(distanciaEntreFasesMaxVer, MFuncionesGenericas.CalcularMaximoEnVector(vectorDistanciasEntreFasesVerDER, Double.MinValue))
        End Sub
        ''' <summary>
        ''' Puts all three maxima back to -1 and drops the six per-side vectors, so
        ''' EsDistanciaEntreFasesHorVer returns True until the maxima are calculated again.
        ''' </summary>
        Public Sub ResetearEstructurasEntreFasesMaximas()
            distanciaEntreFasesMaxima = -1
            vectorDistanciasEntreFasesIZQ = Nothing
            vectorDistanciasEntreFasesDER = Nothing
            distanciaEntreFasesMaxHor = -1
            vectorDistanciasEntreFasesHorIZQ = Nothing
            vectorDistanciasEntreFasesHorDER = Nothing
            distanciaEntreFasesMaxVer = -1
            vectorDistanciasEntreFasesVerIZQ = Nothing
            vectorDistanciasEntreFasesVerDER = Nothing
        End Sub

    End Class

End Module
